Option Strict Off
Imports System.Web
Imports System.Web.UI.WebControls

Partial Public Class H091F画
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Runs on every request. The session copy at the top repeats on postbacks as well, because the
    ''' page object and its fields are created anew for each request. Everything inside the
    ''' IsPostBack test runs only on the first display and relies on view state to carry control
    ''' settings forward.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' A missing "Param" entry is treated as an expired session. Nothing below can work without
        ' it, since every page field is read from pm.
        If Session("Param") Is Nothing Then
            ' Response.Redirect with a single argument ends the response by aborting the current
            ' thread, so the code after this If block never runs with pm unset on this path.
            Response.Redirect("../KLKYO/login.aspx?mode=timeout")
        Else
            ' Session returns Object, and under Option Strict Off the value is converted to the
            ' declared type of pm at run time. An entry of another type stored under "Param"
            ' therefore fails here with InvalidCastException rather than at compile time. Only the
            ' entry's presence is tested above, not its contents. An entry whose members hold
            ' default values still passes, and those defaults flow into every field and into
            ' gchkkey below.
            pm = Session("Param")
        End If

        ' These page fields are refilled from the session object on every request, postbacks
        ' included. Event handlers that read them depend on this block having run first in the
        ' same request.
        guserid = pm.guserid
        ' This code is formatted twice on the first display: with "d2" for gchkkey and with "00"
        ' for TCD. For a non-negative integer both formats give the same digits, so 13 gives "13"
        ' and 7 gives "07" in the key and in the lookup condition alike. The "d" format applies
        ' only to integral types, so the key line further down depends on this value being one.
        gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = pm.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
        ' Like the prefecture code, this is formatted twice, as "d3" for the key and "000" for
        ' HCD. With an insurer code of 42, the key carries "042" and the lookup condition reads
        ' "HCD = 042", so the two stay in step. A value of 1000 or more is written in full by both
        ' formats, so they still agree with each other.
        gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = pm.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
        ' Only the year and month of this value are used here, through the "yyyyMM" part of
        ' gchkkey. The day and time are dropped, so 2019/05/01 and 2019/05/31 both give the same
        ' six characters, "201905".
        gﾈﾝｹﾞﾂ = pm.gﾈﾝｹﾞﾂ
        ' gﾈﾝﾄﾞ is read in four places: its year in gchkkey, its full date in NENDO, its
        ' comparison with "2019/01/01", and its yyyyMMdd form for the heading. The comparison
        ' includes the time of day, so 2019/01/01 with a nonzero time does not match and takes the
        ' ordinary heading branch. In the key only the year counts, so 2019/01/01 and 2019/04/01
        ' both give "2019".
        gﾈﾝﾄﾞ = pm.gﾈﾝﾄﾞ
        ' gdiv fills the last part of gchkkey through "d2": 3 gives "03" and 12 stays "12". With
        ' the other parts from the example below, a gdiv of 3 would end the key in "00503" instead
        ' of "00501".
        gdiv = pm.gdiv
        gmenu = pm.gmenu
        gikbn1 = pm.gikbn1
        gikbn2 = pm.gikbn2
        gikbn3 = pm.gikbn3
        gskbn1 = pm.gskbn1
        gskbn2 = pm.gskbn2
        ' These fields and gchkkey are rebuilt from the session on every request. TCD, HCD, TNM,
        ' HNM, NENDO and the heading are set only on the first display and are then carried by
        ' view state. If the session entry is replaced between the first display and a postback,
        ' handlers see the new values in the fields but the old ones on screen.
        gskbn3 = pm.gskbn3
        ' Builds a fixed-layout key from year, month, prefecture, insurer and gdiv. For example,
        ' gﾈﾝﾄﾞ 2019/04/01, gﾈﾝｹﾞﾂ 2019/05/01, prefecture 13, insurer 5 and gdiv 1 give "2019" &
        ' "201905" & "13" & "005" & "01" = "20192019051300501", which is 17 characters. "d2" and
        ' "d3" only pad and never truncate. A prefecture or gdiv of 100 or more, or an insurer of
        ' 1000 or more, makes the key longer and shifts every later part.
        gchkkey = gﾈﾝﾄﾞ.ToString("yyyy") & gﾈﾝｹﾞﾂ.ToString("yyyyMM") & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("d2") & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("d3") & gdiv.ToString("d2")

        ' When the session has no "UpdChk" entry, gupdchk is left as it is rather than cleared.
        ' CType to String() throws InvalidCastException if the entry holds anything other than a
        ' string array.
        If Not Session("UpdChk") Is Nothing Then gupdchk = CType(Session("UpdChk"), String())

        ' This block covers the initial display only. ReadOnly, Visible, Attributes and Text are
        ' kept in view state, so they are not set again on postback.
        If Not IsPostBack Then
            戻るボタン.OnClientClick = "return confirm('データの登録がされていません。よろしいですか？');"
            ' Only a gLock value of exactly 1 locks the screen. Hiding the register and check
            ' buttons removes the ways to save. The back button's unsaved-data confirmation is
            ' dropped, so a locked screen can be left without a prompt.
            If pm.gLock = 1 Then
                登録ボタン.Visible = False
                ﾁｪｯｸボタン.Visible = False
                戻るボタン.OnClientClick = ""
            End If

            'データセット前に初期化
            DIV28.ReadOnly = True
            ' Every DIV box starts both read-only and hidden. Because this block runs before
            ' Data_Set, any ReadOnly or Visible value set there takes precedence. Moving these
            ' lines after Data_Set would undo those settings.
            DIV28.Visible = False
            ' DIV01 to DIV36 each appear once in this run, but not in numeric order: DIV28 comes
            ' first and DIV18 last. The onfocus list below uses the same order. A new box
            ' therefore needs its ReadOnly, Visible and onfocus lines added together if it is to
            ' be handled like the others.
            DIV01.ReadOnly = True
            DIV01.Visible = False
            DIV10.ReadOnly = True
            DIV10.Visible = False
            DIV19.ReadOnly = True
            DIV19.Visible = False
            DIV11.ReadOnly = True
            DIV11.Visible = False
            DIV02.ReadOnly = True
            DIV02.Visible = False
            DIV29.ReadOnly = True
            DIV29.Visible = False
            DIV20.ReadOnly = True
            DIV20.Visible = False
            DIV30.ReadOnly = True
            DIV30.Visible = False
            ' ReadOnly matters on postback as well as on screen. A read-only TextBox does not take
            ' its Text from the posted form value, so the value held in view state is kept even if
            ' script in the browser changes the box. A box that Data_Set makes visible but leaves
            ' read-only therefore shows, and returns to the server, only text set on the server.
            DIV12.ReadOnly = True
            DIV12.Visible = False
            DIV03.ReadOnly = True
            DIV03.Visible = False
            DIV21.ReadOnly = True
            DIV21.Visible = False
            DIV31.ReadOnly = True
            DIV31.Visible = False
            DIV13.ReadOnly = True
            DIV13.Visible = False
            DIV22.ReadOnly = True
            DIV22.Visible = False
            DIV04.ReadOnly = True
            DIV04.Visible = False
            ' These settings are made in Load, after view state tracking has begun, so they are
            ' saved and restored on each postback. A later request that sets Visible to True on
            ' one of these boxes keeps that change for the requests after it as well, without this
            ' block running again.
            DIV05.ReadOnly = True
            DIV05.Visible = False
            DIV14.ReadOnly = True
            DIV14.Visible = False
            DIV32.ReadOnly = True
            DIV32.Visible = False
            DIV23.ReadOnly = True
            DIV23.Visible = False
            DIV24.ReadOnly = True
            DIV24.Visible = False
            DIV15.ReadOnly = True
            DIV15.Visible = False
            ' Visible = False keeps the box out of the HTML entirely, so the browser neither shows
            ' it nor posts it. Its Text, ReadOnly and attributes stay in view state. That is how a
            ' value set on the first display is still present on a postback for a box that stays
            ' hidden.
            DIV33.ReadOnly = True
            DIV33.Visible = False
            DIV06.ReadOnly = True
            DIV06.Visible = False
            DIV34.ReadOnly = True
            DIV34.Visible = False
            DIV16.ReadOnly = True
            DIV16.Visible = False
            DIV25.ReadOnly = True
            DIV25.Visible = False
            DIV07.ReadOnly = True
            DIV07.Visible = False
            DIV35.ReadOnly = True
            DIV35.Visible = False
            DIV26.ReadOnly = True
            DIV26.Visible = False
            DIV08.ReadOnly = True
            DIV08.Visible = False
            DIV17.ReadOnly = True
            DIV17.Visible = False
            DIV09.ReadOnly = True
            DIV09.Visible = False
            DIV27.ReadOnly = True
            DIV27.Visible = False
            DIV36.ReadOnly = True
            DIV36.Visible = False
            DIV18.ReadOnly = True
            ' DIV18 completes the set of 36. After this line every DIV box is read-only and hidden
            ' unless Data_Set changes it. As things stand here, none of them can be picked by the
            ' initial-focus loop.
            DIV18.Visible = False
            ' NENDO is hidden, so it is not rendered and the user cannot change it. The date
            ' written into it below comes back on postback only through view state, not as a
            ' posted form field.
            NENDO.ReadOnly = True
            ' NENDO.Text is written once from gﾈﾝﾄﾞ further down, while gﾈﾝﾄﾞ itself is reloaded
            ' from the session on each request. On a postback the two usually agree. They differ
            ' only if the session entry has been replaced since the first display, so a handler
            ' must decide which of the two to read.
            NENDO.Visible = False
            ' H0151 is made read-only but stays visible.
            H0151.ReadOnly = True
            ' In rows 01 to 09 (the last two digits), only columns 10, 13, 17, 18 and 19 are
            ' locked. The H0011nn, H0012nn, H0014nn, H0015nn, H0016nn and H0161nn boxes are not
            ' touched here, so whatever ReadOnly state they have is not set by this block.
            H001001.ReadOnly = True
            ' The same five columns, 10, 13, 17, 18 and 19, are locked for every row from 01
            ' through 36 further down, so the lock follows the column rather than the row. For row
            ' 01 these are H001001, H001301, H001701, H001801 and H001901. The row's other boxes
            ' keep whatever ReadOnly value the markup or Data_Set gives them.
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
            ' Row 06 as a worked case: H001006, H001306, H001706, H001806 and H001906 are locked
            ' here. H001106, H001206, H016106, H001406, H001506 and H001606 are not mentioned.
            ' They are therefore the only boxes in that row that this block leaves free to be
            ' editable and to be chosen by the initial-focus loop.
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
            H001008.ReadOnly = True
            H001308.ReadOnly = True
            H001708.ReadOnly = True
            H001808.ReadOnly = True
            H001908.ReadOnly = True
            H001009.ReadOnly = True
            H001309.ReadOnly = True
            H001709.ReadOnly = True
            H001809.ReadOnly = True
            ' Row 09 ends the first run of rows. The whole block runs in this order: rows 01 to
            ' 09, H11xx, rows 10 to 18, H21xx, rows 19 to 27 mixed with the H0001nn groups, H31xx,
            ' rows 28 to 36, and H41xx. Knowing this order helps when looking for the line that
            ' sets a given box.
            H001909.ReadOnly = True
            ' H1141 to H1149 are locked as a group. There is no H1147 in this list or in the
            ' focus-select list below.
            H1141.ReadOnly = True
            H1142.ReadOnly = True
            H1143.ReadOnly = True
            ' H1291 sits inside the H114x run, between H1143 and H1144, and holds the same place
            ' again in the onfocus list. The H21xx group has a matching H2291 at the same
            ' position. The H31xx and H41xx groups have no x291 box in either list.
            H1291.ReadOnly = True
            H1144.ReadOnly = True
            H1145.ReadOnly = True
            H1146.ReadOnly = True
            H1148.ReadOnly = True
            H1149.ReadOnly = True
            ' Rows 10 to 18 follow the H11xx group and repeat the row 01 to 09 pattern box for
            ' box. Each row is written out rather than looped, so changing which columns are
            ' locked means editing all 36 rows.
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
            H001015.ReadOnly = True
            H001315.ReadOnly = True
            H001715.ReadOnly = True
            H001815.ReadOnly = True
            H001915.ReadOnly = True
            H001016.ReadOnly = True
            H001316.ReadOnly = True
            H001716.ReadOnly = True
            H001816.ReadOnly = True
            H001916.ReadOnly = True
            H001017.ReadOnly = True
            H001317.ReadOnly = True
            H001717.ReadOnly = True
            H001817.ReadOnly = True
            H001917.ReadOnly = True
            H001018.ReadOnly = True
            H001318.ReadOnly = True
            H001718.ReadOnly = True
            H001818.ReadOnly = True
            H001918.ReadOnly = True
            ' The H21xx group mirrors the H11xx group name for name, including H2291 and H2146,
            ' and sits between rows 18 and 19. All nine boxes are locked here and get the
            ' select-on-focus attribute below.
            H2141.ReadOnly = True
            H2142.ReadOnly = True
            H2143.ReadOnly = True
            H2291.ReadOnly = True
            H2144.ReadOnly = True
            H2145.ReadOnly = True
            H2146.ReadOnly = True
            H2148.ReadOnly = True
            H2149.ReadOnly = True
            ' Row 19 is still locked in the usual five columns. What changes from here on is that
            ' its H0161 and H0016 boxes are hidden. From row 19 onward, the boxes that stay
            ' visible and are not locked by this block are only columns 11, 12, 14 and 15.
            H001019.ReadOnly = True
            H001319.ReadOnly = True
            H001719.ReadOnly = True
            H001819.ReadOnly = True
            H001919.ReadOnly = True
            ' From row 19 on, the H0161nn and H0016nn boxes are hidden rather than locked. Visible
            ' = False keeps them out of the rendered page and out of the initial-focus search,
            ' whatever their ReadOnly value.
            H016119.Visible = False
            ' From row 19 on, H0016nn is always hidden together with H0161nn for the same row,
            ' with the H0161nn line first. The pair for a row does not always sit next to that
            ' row's lock lines.
            H001619.Visible = False
            H016120.Visible = False
            H001620.Visible = False
            H016121.Visible = False
            H001621.Visible = False
            ' The hidden pairs for rows 19, 20 and 21 are all set before row 20's lock, and those
            ' for rows 22 and 23 come before row 21's. The lines are independent of one another,
            ' so this mixed order has no effect on the result. Searching by the row number is the
            ' surest way to check every setting for a given row.
            H001020.ReadOnly = True
            H001320.ReadOnly = True
            H001720.ReadOnly = True
            H001820.ReadOnly = True
            H001920.ReadOnly = True
            H016122.Visible = False
            H001622.Visible = False
            H016123.Visible = False
            H001623.Visible = False
            H001021.ReadOnly = True
            H001321.ReadOnly = True
            H001721.ReadOnly = True
            H001821.ReadOnly = True
            H001921.ReadOnly = True
            H016124.Visible = False
            H001624.Visible = False
            H016125.Visible = False
            H001625.Visible = False
            H001022.ReadOnly = True
            H001322.ReadOnly = True
            H001722.ReadOnly = True
            H001822.ReadOnly = True
            H001922.ReadOnly = True
            H016126.Visible = False
            H001626.Visible = False
            H016127.Visible = False
            H001627.Visible = False
            H001023.ReadOnly = True
            H001323.ReadOnly = True
            H001723.ReadOnly = True
            H001823.ReadOnly = True
            H001923.ReadOnly = True
            ' H0001nn boxes 01 to 36 are all locked and hidden. They are set in groups of four
            ' interleaved with the rows (01, 10, 19, 28, then 02, 11, 20, 29, and so on). The
            ' assignments are independent, so only the set of boxes matters, not the order.
            H000101.ReadOnly = True
            ' Each H0001nn box is both read-only and hidden, so it is never rendered and never
            ' posts a value. Its Text can come only from server code and view state. The groups
            ' run n, n + 9, n + 18, n + 27; for n = 4 that is H000104, H000113, H000122 and
            ' H000131.
            H000101.Visible = False
            H000110.ReadOnly = True
            H000110.Visible = False
            H000119.ReadOnly = True
            H000119.Visible = False
            H000128.ReadOnly = True
            H000128.Visible = False
            H000102.ReadOnly = True
            H000102.Visible = False
            H000111.ReadOnly = True
            H000111.Visible = False
            H000120.ReadOnly = True
            H000120.Visible = False
            H000129.ReadOnly = True
            H000129.Visible = False
            ' Rows 24 to 27 each follow a pair of H0001nn groups: row 24 comes after n = 1 and 2,
            ' row 25 after 3 and 4, row 26 after 5 and 6, and row 27 after 7 and 8. The group for
            ' n = 9 comes last, just before H31xx.
            H001024.ReadOnly = True
            H001324.ReadOnly = True
            H001724.ReadOnly = True
            H001824.ReadOnly = True
            H001924.ReadOnly = True
            H000103.ReadOnly = True
            H000103.Visible = False
            H000112.ReadOnly = True
            H000112.Visible = False
            H000121.ReadOnly = True
            H000121.Visible = False
            H000130.ReadOnly = True
            H000130.Visible = False
            H000104.ReadOnly = True
            H000104.Visible = False
            H000113.ReadOnly = True
            H000113.Visible = False
            H000122.ReadOnly = True
            H000122.Visible = False
            H000131.ReadOnly = True
            H000131.Visible = False
            H001025.ReadOnly = True
            H001325.ReadOnly = True
            H001725.ReadOnly = True
            H001825.ReadOnly = True
            H001925.ReadOnly = True
            H000105.ReadOnly = True
            H000105.Visible = False
            H000114.ReadOnly = True
            H000114.Visible = False
            H000123.ReadOnly = True
            H000123.Visible = False
            H000132.ReadOnly = True
            H000132.Visible = False
            H000106.ReadOnly = True
            H000106.Visible = False
            H000115.ReadOnly = True
            H000115.Visible = False
            H000124.ReadOnly = True
            H000124.Visible = False
            H000133.ReadOnly = True
            H000133.Visible = False
            H001026.ReadOnly = True
            H001326.ReadOnly = True
            H001726.ReadOnly = True
            H001826.ReadOnly = True
            H001926.ReadOnly = True
            H000107.ReadOnly = True
            H000107.Visible = False
            H000116.ReadOnly = True
            H000116.Visible = False
            H000125.ReadOnly = True
            H000125.Visible = False
            H000134.ReadOnly = True
            H000134.Visible = False
            H000108.ReadOnly = True
            H000108.Visible = False
            H000117.ReadOnly = True
            H000117.Visible = False
            H000126.ReadOnly = True
            H000126.Visible = False
            H000135.ReadOnly = True
            H000135.Visible = False
            H001027.ReadOnly = True
            H001327.ReadOnly = True
            H001727.ReadOnly = True
            H001827.ReadOnly = True
            H001927.ReadOnly = True
            H000109.ReadOnly = True
            H000109.Visible = False
            H000118.ReadOnly = True
            H000118.Visible = False
            H000127.ReadOnly = True
            H000127.Visible = False
            H000136.ReadOnly = True
            H000136.Visible = False
            ' Unlike the H11xx and H21xx groups, this group and the H41xx group have no 46 entry.
            H3141.ReadOnly = True
            ' The H31xx group also has no x291 box, so it has seven members against nine in the
            ' H11xx and H21xx groups. The onfocus list further down names the same seven.
            H3142.ReadOnly = True
            H3143.ReadOnly = True
            H3144.ReadOnly = True
            H3145.ReadOnly = True
            H3148.ReadOnly = True
            H3149.ReadOnly = True
            H001028.ReadOnly = True
            H001328.ReadOnly = True
            H001728.ReadOnly = True
            H001828.ReadOnly = True
            H001928.ReadOnly = True
            ' Rows 28 to 36 repeat the hiding done for rows 19 to 27. Across the two runs, H0161nn
            ' and H0016nn are hidden exactly once for each row from 19 through 36. Rows 01 to 18
            ' are not hidden by this block.
            H016128.Visible = False
            H001628.Visible = False
            H016129.Visible = False
            H001629.Visible = False
            H016130.Visible = False
            H001630.Visible = False
            H001029.ReadOnly = True
            H001329.ReadOnly = True
            H001729.ReadOnly = True
            H001829.ReadOnly = True
            H001929.ReadOnly = True
            H016131.Visible = False
            H001631.Visible = False
            H016132.Visible = False
            H001632.Visible = False
            H001030.ReadOnly = True
            H001330.ReadOnly = True
            H001730.ReadOnly = True
            H001830.ReadOnly = True
            H001930.ReadOnly = True
            H016133.Visible = False
            H001633.Visible = False
            H016134.Visible = False
            H001634.Visible = False
            H001031.ReadOnly = True
            H001331.ReadOnly = True
            H001731.ReadOnly = True
            H001831.ReadOnly = True
            H001931.ReadOnly = True
            H016135.Visible = False
            H001635.Visible = False
            H016136.Visible = False
            H001636.Visible = False
            H001032.ReadOnly = True
            H001332.ReadOnly = True
            H001732.ReadOnly = True
            H001832.ReadOnly = True
            H001932.ReadOnly = True
            ' Rows 33 to 36 are locked one after another with no hidden pairs between them. The
            ' pairs for those rows were already set earlier in this run: 33 and 34 next to row 30,
            ' and 35 and 36 next to row 31.
            H001033.ReadOnly = True
            H001333.ReadOnly = True
            H001733.ReadOnly = True
            H001833.ReadOnly = True
            H001933.ReadOnly = True
            H001034.ReadOnly = True
            H001334.ReadOnly = True
            H001734.ReadOnly = True
            H001834.ReadOnly = True
            H001934.ReadOnly = True
            H001035.ReadOnly = True
            H001335.ReadOnly = True
            H001735.ReadOnly = True
            H001835.ReadOnly = True
            H001935.ReadOnly = True
            H001036.ReadOnly = True
            H001336.ReadOnly = True
            H001736.ReadOnly = True
            H001836.ReadOnly = True
            H001936.ReadOnly = True
            ' H41xx is the last group locked and matches H31xx member for member, with no 291 box
            ' and no 46 box. Once this group is done, every ReadOnly and Visible setting in this
            ' block is in place. Data_Set, called further down, starts from that state.
            H4141.ReadOnly = True
            H4142.ReadOnly = True
            H4143.ReadOnly = True
            H4144.ReadOnly = True
            H4145.ReadOnly = True
            H4148.ReadOnly = True
            H4149.ReadOnly = True

            ' "this.select()" selects the whole contents when a box gets focus, so typing replaces
            ' the value instead of inserting into it. It is also added to boxes hidden above.
            ' Those are not rendered, so the attribute only matters if a later step makes them
            ' visible. Each Attributes.Add runs once per control, because this block is skipped on
            ' postback.
            DIV28.Attributes.Add("onfocus", "this.select();")
            ' The onfocus list starts with the DIV boxes in the same order as the block above. For
            ' a visible box, each call writes an onfocus attribute into the rendered input tag.
            ' The selection then happens in the browser, with no postback.
            DIV01.Attributes.Add("onfocus", "this.select();")
            DIV10.Attributes.Add("onfocus", "this.select();")
            DIV19.Attributes.Add("onfocus", "this.select();")
            DIV11.Attributes.Add("onfocus", "this.select();")
            DIV02.Attributes.Add("onfocus", "this.select();")
            DIV29.Attributes.Add("onfocus", "this.select();")
            DIV20.Attributes.Add("onfocus", "this.select();")
            DIV30.Attributes.Add("onfocus", "this.select();")
            DIV12.Attributes.Add("onfocus", "this.select();")
            DIV03.Attributes.Add("onfocus", "this.select();")
            DIV21.Attributes.Add("onfocus", "this.select();")
            DIV31.Attributes.Add("onfocus", "this.select();")
            DIV13.Attributes.Add("onfocus", "this.select();")
            DIV22.Attributes.Add("onfocus", "this.select();")
            DIV04.Attributes.Add("onfocus", "this.select();")
            DIV05.Attributes.Add("onfocus", "this.select();")
            DIV14.Attributes.Add("onfocus", "this.select();")
            DIV32.Attributes.Add("onfocus", "this.select();")
            DIV23.Attributes.Add("onfocus", "this.select();")
            DIV24.Attributes.Add("onfocus", "this.select();")
            DIV15.Attributes.Add("onfocus", "this.select();")
            DIV33.Attributes.Add("onfocus", "this.select();")
            DIV06.Attributes.Add("onfocus", "this.select();")
            DIV34.Attributes.Add("onfocus", "this.select();")
            DIV16.Attributes.Add("onfocus", "this.select();")
            DIV25.Attributes.Add("onfocus", "this.select();")
            DIV07.Attributes.Add("onfocus", "this.select();")
            DIV35.Attributes.Add("onfocus", "this.select();")
            DIV26.Attributes.Add("onfocus", "this.select();")
            DIV08.Attributes.Add("onfocus", "this.select();")
            DIV17.Attributes.Add("onfocus", "this.select();")
            DIV09.Attributes.Add("onfocus", "this.select();")
            DIV27.Attributes.Add("onfocus", "this.select();")
            DIV36.Attributes.Add("onfocus", "this.select();")
            DIV18.Attributes.Add("onfocus", "this.select();")
            ' NENDO is hidden, so this attribute does not reach the browser on the first display.
            ' It is kept in view state with the control and would be rendered if NENDO were made
            ' visible on a later request.
            NENDO.Attributes.Add("onfocus", "this.select();")
            ' A read-only input can still take focus by click or tab, so selecting its whole
            ' contents lets the user highlight H0151's value without being able to change it. The
            ' initial-focus loop never picks H0151 unless Data_Set makes it editable, because that
            ' loop skips read-only boxes.
            H0151.Attributes.Add("onfocus", "this.select();")
            ' For rows 01 to 18, each row is listed as eleven boxes in one run: columns 10, 11, 12
            ' and 13, then H0161nn, then columns 14 to 19. Locked columns are included, so tabbing
            ' into a locked box also selects its text.
            H001001.Attributes.Add("onfocus", "this.select();")
            H001101.Attributes.Add("onfocus", "this.select();")
            H001201.Attributes.Add("onfocus", "this.select();")
            H001301.Attributes.Add("onfocus", "this.select();")
            H016101.Attributes.Add("onfocus", "this.select();")
            H001401.Attributes.Add("onfocus", "this.select();")
            H001501.Attributes.Add("onfocus", "this.select();")
            H001601.Attributes.Add("onfocus", "this.select();")
            H001701.Attributes.Add("onfocus", "this.select();")
            H001801.Attributes.Add("onfocus", "this.select();")
            H001901.Attributes.Add("onfocus", "this.select();")
            H001002.Attributes.Add("onfocus", "this.select();")
            H001102.Attributes.Add("onfocus", "this.select();")
            H001202.Attributes.Add("onfocus", "this.select();")
            H001302.Attributes.Add("onfocus", "this.select();")
            H016102.Attributes.Add("onfocus", "this.select();")
            H001402.Attributes.Add("onfocus", "this.select();")
            H001502.Attributes.Add("onfocus", "this.select();")
            H001602.Attributes.Add("onfocus", "this.select();")
            H001702.Attributes.Add("onfocus", "this.select();")
            H001802.Attributes.Add("onfocus", "this.select();")
            H001902.Attributes.Add("onfocus", "this.select();")
            H001003.Attributes.Add("onfocus", "this.select();")
            H001103.Attributes.Add("onfocus", "this.select();")
            H001203.Attributes.Add("onfocus", "this.select();")
            H001303.Attributes.Add("onfocus", "this.select();")
            H016103.Attributes.Add("onfocus", "this.select();")
            H001403.Attributes.Add("onfocus", "this.select();")
            H001503.Attributes.Add("onfocus", "this.select();")
            H001603.Attributes.Add("onfocus", "this.select();")
            H001703.Attributes.Add("onfocus", "this.select();")
            H001803.Attributes.Add("onfocus", "this.select();")
            H001903.Attributes.Add("onfocus", "this.select();")
            H001004.Attributes.Add("onfocus", "this.select();")
            H001104.Attributes.Add("onfocus", "this.select();")
            H001204.Attributes.Add("onfocus", "this.select();")
            H001304.Attributes.Add("onfocus", "this.select();")
            H016104.Attributes.Add("onfocus", "this.select();")
            H001404.Attributes.Add("onfocus", "this.select();")
            H001504.Attributes.Add("onfocus", "this.select();")
            H001604.Attributes.Add("onfocus", "this.select();")
            H001704.Attributes.Add("onfocus", "this.select();")
            H001804.Attributes.Add("onfocus", "this.select();")
            H001904.Attributes.Add("onfocus", "this.select();")
            H001005.Attributes.Add("onfocus", "this.select();")
            H001105.Attributes.Add("onfocus", "this.select();")
            H001205.Attributes.Add("onfocus", "this.select();")
            H001305.Attributes.Add("onfocus", "this.select();")
            H016105.Attributes.Add("onfocus", "this.select();")
            H001405.Attributes.Add("onfocus", "this.select();")
            H001505.Attributes.Add("onfocus", "this.select();")
            H001605.Attributes.Add("onfocus", "this.select();")
            H001705.Attributes.Add("onfocus", "this.select();")
            H001805.Attributes.Add("onfocus", "this.select();")
            H001905.Attributes.Add("onfocus", "this.select();")
            H001006.Attributes.Add("onfocus", "this.select();")
            H001106.Attributes.Add("onfocus", "this.select();")
            H001206.Attributes.Add("onfocus", "this.select();")
            H001306.Attributes.Add("onfocus", "this.select();")
            H016106.Attributes.Add("onfocus", "this.select();")
            H001406.Attributes.Add("onfocus", "this.select();")
            H001506.Attributes.Add("onfocus", "this.select();")
            H001606.Attributes.Add("onfocus", "this.select();")
            H001706.Attributes.Add("onfocus", "this.select();")
            H001806.Attributes.Add("onfocus", "this.select();")
            H001906.Attributes.Add("onfocus", "this.select();")
            H001007.Attributes.Add("onfocus", "this.select();")
            H001107.Attributes.Add("onfocus", "this.select();")
            H001207.Attributes.Add("onfocus", "this.select();")
            H001307.Attributes.Add("onfocus", "this.select();")
            H016107.Attributes.Add("onfocus", "this.select();")
            H001407.Attributes.Add("onfocus", "this.select();")
            H001507.Attributes.Add("onfocus", "this.select();")
            H001607.Attributes.Add("onfocus", "this.select();")
            H001707.Attributes.Add("onfocus", "this.select();")
            H001807.Attributes.Add("onfocus", "this.select();")
            H001907.Attributes.Add("onfocus", "this.select();")
            H001008.Attributes.Add("onfocus", "this.select();")
            H001108.Attributes.Add("onfocus", "this.select();")
            H001208.Attributes.Add("onfocus", "this.select();")
            H001308.Attributes.Add("onfocus", "this.select();")
            H016108.Attributes.Add("onfocus", "this.select();")
            H001408.Attributes.Add("onfocus", "this.select();")
            H001508.Attributes.Add("onfocus", "this.select();")
            H001608.Attributes.Add("onfocus", "this.select();")
            H001708.Attributes.Add("onfocus", "this.select();")
            H001808.Attributes.Add("onfocus", "this.select();")
            H001908.Attributes.Add("onfocus", "this.select();")
            H001009.Attributes.Add("onfocus", "this.select();")
            H001109.Attributes.Add("onfocus", "this.select();")
            H001209.Attributes.Add("onfocus", "this.select();")
            H001309.Attributes.Add("onfocus", "this.select();")
            H016109.Attributes.Add("onfocus", "this.select();")
            H001409.Attributes.Add("onfocus", "this.select();")
            H001509.Attributes.Add("onfocus", "this.select();")
            H001609.Attributes.Add("onfocus", "this.select();")
            H001709.Attributes.Add("onfocus", "this.select();")
            H001809.Attributes.Add("onfocus", "this.select();")
            H001909.Attributes.Add("onfocus", "this.select();")
            ' The H11xx boxes get the attribute in the same order in which they were locked, H1291
            ' included. All nine are read-only at this point, so the selection only highlights
            ' their values.
            H1141.Attributes.Add("onfocus", "this.select();")
            H1142.Attributes.Add("onfocus", "this.select();")
            H1143.Attributes.Add("onfocus", "this.select();")
            H1291.Attributes.Add("onfocus", "this.select();")
            H1144.Attributes.Add("onfocus", "this.select();")
            H1145.Attributes.Add("onfocus", "this.select();")
            H1146.Attributes.Add("onfocus", "this.select();")
            H1148.Attributes.Add("onfocus", "this.select();")
            H1149.Attributes.Add("onfocus", "this.select();")
            ' Rows 10 to 18 use the same eleven-box order as rows 01 to 09, with H0161nn again
            ' placed between column 13 and column 14.
            H001010.Attributes.Add("onfocus", "this.select();")
            H001110.Attributes.Add("onfocus", "this.select();")
            H001210.Attributes.Add("onfocus", "this.select();")
            H001310.Attributes.Add("onfocus", "this.select();")
            H016110.Attributes.Add("onfocus", "this.select();")
            H001410.Attributes.Add("onfocus", "this.select();")
            H001510.Attributes.Add("onfocus", "this.select();")
            H001610.Attributes.Add("onfocus", "this.select();")
            H001710.Attributes.Add("onfocus", "this.select();")
            H001810.Attributes.Add("onfocus", "this.select();")
            H001910.Attributes.Add("onfocus", "this.select();")
            H001011.Attributes.Add("onfocus", "this.select();")
            H001111.Attributes.Add("onfocus", "this.select();")
            H001211.Attributes.Add("onfocus", "this.select();")
            H001311.Attributes.Add("onfocus", "this.select();")
            H016111.Attributes.Add("onfocus", "this.select();")
            H001411.Attributes.Add("onfocus", "this.select();")
            H001511.Attributes.Add("onfocus", "this.select();")
            H001611.Attributes.Add("onfocus", "this.select();")
            H001711.Attributes.Add("onfocus", "this.select();")
            H001811.Attributes.Add("onfocus", "this.select();")
            H001911.Attributes.Add("onfocus", "this.select();")
            H001012.Attributes.Add("onfocus", "this.select();")
            H001112.Attributes.Add("onfocus", "this.select();")
            H001212.Attributes.Add("onfocus", "this.select();")
            H001312.Attributes.Add("onfocus", "this.select();")
            H016112.Attributes.Add("onfocus", "this.select();")
            H001412.Attributes.Add("onfocus", "this.select();")
            H001512.Attributes.Add("onfocus", "this.select();")
            H001612.Attributes.Add("onfocus", "this.select();")
            H001712.Attributes.Add("onfocus", "this.select();")
            H001812.Attributes.Add("onfocus", "this.select();")
            H001912.Attributes.Add("onfocus", "this.select();")
            H001013.Attributes.Add("onfocus", "this.select();")
            H001113.Attributes.Add("onfocus", "this.select();")
            H001213.Attributes.Add("onfocus", "this.select();")
            H001313.Attributes.Add("onfocus", "this.select();")
            H016113.Attributes.Add("onfocus", "this.select();")
            H001413.Attributes.Add("onfocus", "this.select();")
            H001513.Attributes.Add("onfocus", "this.select();")
            H001613.Attributes.Add("onfocus", "this.select();")
            H001713.Attributes.Add("onfocus", "this.select();")
            H001813.Attributes.Add("onfocus", "this.select();")
            H001913.Attributes.Add("onfocus", "this.select();")
            H001014.Attributes.Add("onfocus", "this.select();")
            H001114.Attributes.Add("onfocus", "this.select();")
            H001214.Attributes.Add("onfocus", "this.select();")
            H001314.Attributes.Add("onfocus", "this.select();")
            H016114.Attributes.Add("onfocus", "this.select();")
            H001414.Attributes.Add("onfocus", "this.select();")
            H001514.Attributes.Add("onfocus", "this.select();")
            H001614.Attributes.Add("onfocus", "this.select();")
            H001714.Attributes.Add("onfocus", "this.select();")
            H001814.Attributes.Add("onfocus", "this.select();")
            H001914.Attributes.Add("onfocus", "this.select();")
            H001015.Attributes.Add("onfocus", "this.select();")
            H001115.Attributes.Add("onfocus", "this.select();")
            H001215.Attributes.Add("onfocus", "this.select();")
            H001315.Attributes.Add("onfocus", "this.select();")
            H016115.Attributes.Add("onfocus", "this.select();")
            H001415.Attributes.Add("onfocus", "this.select();")
            H001515.Attributes.Add("onfocus", "this.select();")
            H001615.Attributes.Add("onfocus", "this.select();")
            H001715.Attributes.Add("onfocus", "this.select();")
            H001815.Attributes.Add("onfocus", "this.select();")
            H001915.Attributes.Add("onfocus", "this.select();")
            H001016.Attributes.Add("onfocus", "this.select();")
            H001116.Attributes.Add("onfocus", "this.select();")
            H001216.Attributes.Add("onfocus", "this.select();")
            H001316.Attributes.Add("onfocus", "this.select();")
            H016116.Attributes.Add("onfocus", "this.select();")
            H001416.Attributes.Add("onfocus", "this.select();")
            H001516.Attributes.Add("onfocus", "this.select();")
            H001616.Attributes.Add("onfocus", "this.select();")
            H001716.Attributes.Add("onfocus", "this.select();")
            H001816.Attributes.Add("onfocus", "this.select();")
            H001916.Attributes.Add("onfocus", "this.select();")
            H001017.Attributes.Add("onfocus", "this.select();")
            H001117.Attributes.Add("onfocus", "this.select();")
            H001217.Attributes.Add("onfocus", "this.select();")
            H001317.Attributes.Add("onfocus", "this.select();")
            H016117.Attributes.Add("onfocus", "this.select();")
            H001417.Attributes.Add("onfocus", "this.select();")
            H001517.Attributes.Add("onfocus", "this.select();")
            H001617.Attributes.Add("onfocus", "this.select();")
            H001717.Attributes.Add("onfocus", "this.select();")
            H001817.Attributes.Add("onfocus", "this.select();")
            H001917.Attributes.Add("onfocus", "this.select();")
            H001018.Attributes.Add("onfocus", "this.select();")
            H001118.Attributes.Add("onfocus", "this.select();")
            H001218.Attributes.Add("onfocus", "this.select();")
            H001318.Attributes.Add("onfocus", "this.select();")
            H016118.Attributes.Add("onfocus", "this.select();")
            H001418.Attributes.Add("onfocus", "this.select();")
            H001518.Attributes.Add("onfocus", "this.select();")
            H001618.Attributes.Add("onfocus", "this.select();")
            H001718.Attributes.Add("onfocus", "this.select();")
            H001818.Attributes.Add("onfocus", "this.select();")
            H001918.Attributes.Add("onfocus", "this.select();")
            ' The H21xx attributes follow the nine-box order of the H21xx lock list, with H2291
            ' between H2143 and H2144.
            H2141.Attributes.Add("onfocus", "this.select();")
            H2142.Attributes.Add("onfocus", "this.select();")
            H2143.Attributes.Add("onfocus", "this.select();")
            H2291.Attributes.Add("onfocus", "this.select();")
            H2144.Attributes.Add("onfocus", "this.select();")
            H2145.Attributes.Add("onfocus", "this.select();")
            H2146.Attributes.Add("onfocus", "this.select();")
            H2148.Attributes.Add("onfocus", "this.select();")
            H2149.Attributes.Add("onfocus", "this.select();")
            ' From row 19 on, the nine boxes that are still rendered are listed first. The hidden
            ' H0161nn and H0016nn pairs follow in the grouping used when they were hidden, so the
            ' pairs for rows 19 to 21 appear before row 20's boxes.
            H001019.Attributes.Add("onfocus", "this.select();")
            H001119.Attributes.Add("onfocus", "this.select();")
            H001219.Attributes.Add("onfocus", "this.select();")
            H001319.Attributes.Add("onfocus", "this.select();")
            H001419.Attributes.Add("onfocus", "this.select();")
            H001519.Attributes.Add("onfocus", "this.select();")
            H001719.Attributes.Add("onfocus", "this.select();")
            H001819.Attributes.Add("onfocus", "this.select();")
            H001919.Attributes.Add("onfocus", "this.select();")
            H016119.Attributes.Add("onfocus", "this.select();")
            H001619.Attributes.Add("onfocus", "this.select();")
            H016120.Attributes.Add("onfocus", "this.select();")
            H001620.Attributes.Add("onfocus", "this.select();")
            H016121.Attributes.Add("onfocus", "this.select();")
            H001621.Attributes.Add("onfocus", "this.select();")
            H001020.Attributes.Add("onfocus", "this.select();")
            H001120.Attributes.Add("onfocus", "this.select();")
            H001220.Attributes.Add("onfocus", "this.select();")
            H001320.Attributes.Add("onfocus", "this.select();")
            H001420.Attributes.Add("onfocus", "this.select();")
            H001520.Attributes.Add("onfocus", "this.select();")
            H001720.Attributes.Add("onfocus", "this.select();")
            H001820.Attributes.Add("onfocus", "this.select();")
            H001920.Attributes.Add("onfocus", "this.select();")
            H016122.Attributes.Add("onfocus", "this.select();")
            H001622.Attributes.Add("onfocus", "this.select();")
            H016123.Attributes.Add("onfocus", "this.select();")
            H001623.Attributes.Add("onfocus", "this.select();")
            H001021.Attributes.Add("onfocus", "this.select();")
            H001121.Attributes.Add("onfocus", "this.select();")
            H001221.Attributes.Add("onfocus", "this.select();")
            H001321.Attributes.Add("onfocus", "this.select();")
            H001421.Attributes.Add("onfocus", "this.select();")
            H001521.Attributes.Add("onfocus", "this.select();")
            H001721.Attributes.Add("onfocus", "this.select();")
            H001821.Attributes.Add("onfocus", "this.select();")
            H001921.Attributes.Add("onfocus", "this.select();")
            H016124.Attributes.Add("onfocus", "this.select();")
            H001624.Attributes.Add("onfocus", "this.select();")
            H016125.Attributes.Add("onfocus", "this.select();")
            H001625.Attributes.Add("onfocus", "this.select();")
            H001022.Attributes.Add("onfocus", "this.select();")
            H001122.Attributes.Add("onfocus", "this.select();")
            H001222.Attributes.Add("onfocus", "this.select();")
            H001322.Attributes.Add("onfocus", "this.select();")
            H001422.Attributes.Add("onfocus", "this.select();")
            H001522.Attributes.Add("onfocus", "this.select();")
            H001722.Attributes.Add("onfocus", "this.select();")
            H001822.Attributes.Add("onfocus", "this.select();")
            H001922.Attributes.Add("onfocus", "this.select();")
            H016126.Attributes.Add("onfocus", "this.select();")
            H001626.Attributes.Add("onfocus", "this.select();")
            H016127.Attributes.Add("onfocus", "this.select();")
            H001627.Attributes.Add("onfocus", "this.select();")
            H001023.Attributes.Add("onfocus", "this.select();")
            H001123.Attributes.Add("onfocus", "this.select();")
            H001223.Attributes.Add("onfocus", "this.select();")
            H001323.Attributes.Add("onfocus", "this.select();")
            H001423.Attributes.Add("onfocus", "this.select();")
            H001523.Attributes.Add("onfocus", "this.select();")
            H001723.Attributes.Add("onfocus", "this.select();")
            H001823.Attributes.Add("onfocus", "this.select();")
            H001923.Attributes.Add("onfocus", "this.select();")
            ' The H0001nn boxes get the attribute in the interleaved order used above. They are
            ' hidden, so, as with NENDO, the attribute stays in view state and is not rendered.
            H000101.Attributes.Add("onfocus", "this.select();")
            H000110.Attributes.Add("onfocus", "this.select();")
            H000119.Attributes.Add("onfocus", "this.select();")
            H000128.Attributes.Add("onfocus", "this.select();")
            H000102.Attributes.Add("onfocus", "this.select();")
            H000111.Attributes.Add("onfocus", "this.select();")
            H000120.Attributes.Add("onfocus", "this.select();")
            H000129.Attributes.Add("onfocus", "this.select();")
            H001024.Attributes.Add("onfocus", "this.select();")
            H001124.Attributes.Add("onfocus", "this.select();")
            H001224.Attributes.Add("onfocus", "this.select();")
            H001324.Attributes.Add("onfocus", "this.select();")
            H001424.Attributes.Add("onfocus", "this.select();")
            H001524.Attributes.Add("onfocus", "this.select();")
            H001724.Attributes.Add("onfocus", "this.select();")
            H001824.Attributes.Add("onfocus", "this.select();")
            H001924.Attributes.Add("onfocus", "this.select();")
            H000103.Attributes.Add("onfocus", "this.select();")
            H000112.Attributes.Add("onfocus", "this.select();")
            H000121.Attributes.Add("onfocus", "this.select();")
            H000130.Attributes.Add("onfocus", "this.select();")
            H000104.Attributes.Add("onfocus", "this.select();")
            H000113.Attributes.Add("onfocus", "this.select();")
            H000122.Attributes.Add("onfocus", "this.select();")
            H000131.Attributes.Add("onfocus", "this.select();")
            H001025.Attributes.Add("onfocus", "this.select();")
            H001125.Attributes.Add("onfocus", "this.select();")
            H001225.Attributes.Add("onfocus", "this.select();")
            H001325.Attributes.Add("onfocus", "this.select();")
            H001425.Attributes.Add("onfocus", "this.select();")
            H001525.Attributes.Add("onfocus", "this.select();")
            H001725.Attributes.Add("onfocus", "this.select();")
            H001825.Attributes.Add("onfocus", "this.select();")
            H001925.Attributes.Add("onfocus", "this.select();")
            H000105.Attributes.Add("onfocus", "this.select();")
            H000114.Attributes.Add("onfocus", "this.select();")
            H000123.Attributes.Add("onfocus", "this.select();")
            H000132.Attributes.Add("onfocus", "this.select();")
            H000106.Attributes.Add("onfocus", "this.select();")
            H000115.Attributes.Add("onfocus", "this.select();")
            H000124.Attributes.Add("onfocus", "this.select();")
            H000133.Attributes.Add("onfocus", "this.select();")
            H001026.Attributes.Add("onfocus", "this.select();")
            H001126.Attributes.Add("onfocus", "this.select();")
            H001226.Attributes.Add("onfocus", "this.select();")
            H001326.Attributes.Add("onfocus", "this.select();")
            H001426.Attributes.Add("onfocus", "this.select();")
            H001526.Attributes.Add("onfocus", "this.select();")
            H001726.Attributes.Add("onfocus", "this.select();")
            H001826.Attributes.Add("onfocus", "this.select();")
            H001926.Attributes.Add("onfocus", "this.select();")
            H000107.Attributes.Add("onfocus", "this.select();")
            H000116.Attributes.Add("onfocus", "this.select();")
            H000125.Attributes.Add("onfocus", "this.select();")
            H000134.Attributes.Add("onfocus", "this.select();")
            H000108.Attributes.Add("onfocus", "this.select();")
            H000117.Attributes.Add("onfocus", "this.select();")
            H000126.Attributes.Add("onfocus", "this.select();")
            H000135.Attributes.Add("onfocus", "this.select();")
            H001027.Attributes.Add("onfocus", "this.select();")
            H001127.Attributes.Add("onfocus", "this.select();")
            H001227.Attributes.Add("onfocus", "this.select();")
            H001327.Attributes.Add("onfocus", "this.select();")
            H001427.Attributes.Add("onfocus", "this.select();")
            H001527.Attributes.Add("onfocus", "this.select();")
            H001727.Attributes.Add("onfocus", "this.select();")
            H001827.Attributes.Add("onfocus", "this.select();")
            H001927.Attributes.Add("onfocus", "this.select();")
            H000109.Attributes.Add("onfocus", "this.select();")
            H000118.Attributes.Add("onfocus", "this.select();")
            H000127.Attributes.Add("onfocus", "this.select();")
            H000136.Attributes.Add("onfocus", "this.select();")
            ' The H31xx attribute list matches its lock list: seven boxes, with no H3146 and no
            ' H3291.
            H3141.Attributes.Add("onfocus", "this.select();")
            H3142.Attributes.Add("onfocus", "this.select();")
            H3143.Attributes.Add("onfocus", "this.select();")
            H3144.Attributes.Add("onfocus", "this.select();")
            H3145.Attributes.Add("onfocus", "this.select();")
            H3148.Attributes.Add("onfocus", "this.select();")
            H3149.Attributes.Add("onfocus", "this.select();")
            ' Rows 28 to 36 repeat the pattern used for rows 19 to 27 in this list. The nine
            ' rendered boxes of a row come first, and the hidden pairs follow in the grouping used
            ' when they were hidden.
            H001028.Attributes.Add("onfocus", "this.select();")
            H001128.Attributes.Add("onfocus", "this.select();")
            H001228.Attributes.Add("onfocus", "this.select();")
            H001328.Attributes.Add("onfocus", "this.select();")
            H001428.Attributes.Add("onfocus", "this.select();")
            H001528.Attributes.Add("onfocus", "this.select();")
            H001728.Attributes.Add("onfocus", "this.select();")
            H001828.Attributes.Add("onfocus", "this.select();")
            H001928.Attributes.Add("onfocus", "this.select();")
            H016128.Attributes.Add("onfocus", "this.select();")
            H001628.Attributes.Add("onfocus", "this.select();")
            H016129.Attributes.Add("onfocus", "this.select();")
            H001629.Attributes.Add("onfocus", "this.select();")
            H016130.Attributes.Add("onfocus", "this.select();")
            H001630.Attributes.Add("onfocus", "this.select();")
            H001029.Attributes.Add("onfocus", "this.select();")
            H001129.Attributes.Add("onfocus", "this.select();")
            H001229.Attributes.Add("onfocus", "this.select();")
            H001329.Attributes.Add("onfocus", "this.select();")
            H001429.Attributes.Add("onfocus", "this.select();")
            H001529.Attributes.Add("onfocus", "this.select();")
            H001729.Attributes.Add("onfocus", "this.select();")
            H001829.Attributes.Add("onfocus", "this.select();")
            H001929.Attributes.Add("onfocus", "this.select();")
            H016131.Attributes.Add("onfocus", "this.select();")
            H001631.Attributes.Add("onfocus", "this.select();")
            H016132.Attributes.Add("onfocus", "this.select();")
            H001632.Attributes.Add("onfocus", "this.select();")
            H001030.Attributes.Add("onfocus", "this.select();")
            H001130.Attributes.Add("onfocus", "this.select();")
            H001230.Attributes.Add("onfocus", "this.select();")
            H001330.Attributes.Add("onfocus", "this.select();")
            H001430.Attributes.Add("onfocus", "this.select();")
            H001530.Attributes.Add("onfocus", "this.select();")
            H001730.Attributes.Add("onfocus", "this.select();")
            H001830.Attributes.Add("onfocus", "this.select();")
            H001930.Attributes.Add("onfocus", "this.select();")
            H016133.Attributes.Add("onfocus", "this.select();")
            H001633.Attributes.Add("onfocus", "this.select();")
            H016134.Attributes.Add("onfocus", "this.select();")
            H001634.Attributes.Add("onfocus", "this.select();")
            H001031.Attributes.Add("onfocus", "this.select();")
            H001131.Attributes.Add("onfocus", "this.select();")
            H001231.Attributes.Add("onfocus", "this.select();")
            H001331.Attributes.Add("onfocus", "this.select();")
            H001431.Attributes.Add("onfocus", "this.select();")
            H001531.Attributes.Add("onfocus", "this.select();")
            H001731.Attributes.Add("onfocus", "this.select();")
            H001831.Attributes.Add("onfocus", "this.select();")
            H001931.Attributes.Add("onfocus", "this.select();")
            H016135.Attributes.Add("onfocus", "this.select();")
            H001635.Attributes.Add("onfocus", "this.select();")
            H016136.Attributes.Add("onfocus", "this.select();")
            H001636.Attributes.Add("onfocus", "this.select();")
            H001032.Attributes.Add("onfocus", "this.select();")
            H001132.Attributes.Add("onfocus", "this.select();")
            H001232.Attributes.Add("onfocus", "this.select();")
            H001332.Attributes.Add("onfocus", "this.select();")
            H001432.Attributes.Add("onfocus", "this.select();")
            H001532.Attributes.Add("onfocus", "this.select();")
            H001732.Attributes.Add("onfocus", "this.select();")
            H001832.Attributes.Add("onfocus", "this.select();")
            H001932.Attributes.Add("onfocus", "this.select();")
            H001033.Attributes.Add("onfocus", "this.select();")
            H001133.Attributes.Add("onfocus", "this.select();")
            H001233.Attributes.Add("onfocus", "this.select();")
            H001333.Attributes.Add("onfocus", "this.select();")
            H001433.Attributes.Add("onfocus", "this.select();")
            H001533.Attributes.Add("onfocus", "this.select();")
            H001733.Attributes.Add("onfocus", "this.select();")
            H001833.Attributes.Add("onfocus", "this.select();")
            H001933.Attributes.Add("onfocus", "this.select();")
            H001034.Attributes.Add("onfocus", "this.select();")
            H001134.Attributes.Add("onfocus", "this.select();")
            H001234.Attributes.Add("onfocus", "this.select();")
            H001334.Attributes.Add("onfocus", "this.select();")
            H001434.Attributes.Add("onfocus", "this.select();")
            H001534.Attributes.Add("onfocus", "this.select();")
            H001734.Attributes.Add("onfocus", "this.select();")
            H001834.Attributes.Add("onfocus", "this.select();")
            H001934.Attributes.Add("onfocus", "this.select();")
            H001035.Attributes.Add("onfocus", "this.select();")
            H001135.Attributes.Add("onfocus", "this.select();")
            H001235.Attributes.Add("onfocus", "this.select();")
            H001335.Attributes.Add("onfocus", "this.select();")
            H001435.Attributes.Add("onfocus", "this.select();")
            H001535.Attributes.Add("onfocus", "this.select();")
            H001735.Attributes.Add("onfocus", "this.select();")
            H001835.Attributes.Add("onfocus", "this.select();")
            H001935.Attributes.Add("onfocus", "this.select();")
            H001036.Attributes.Add("onfocus", "this.select();")
            H001136.Attributes.Add("onfocus", "this.select();")
            H001236.Attributes.Add("onfocus", "this.select();")
            H001336.Attributes.Add("onfocus", "this.select();")
            H001436.Attributes.Add("onfocus", "this.select();")
            H001536.Attributes.Add("onfocus", "this.select();")
            H001736.Attributes.Add("onfocus", "this.select();")
            H001836.Attributes.Add("onfocus", "this.select();")
            H001936.Attributes.Add("onfocus", "this.select();")
            ' H41xx is the last group to get the attribute. After it, every text box this method
            ' locks or hides has select-on-focus, and so do the boxes of rows 01 to 36 that it
            ' leaves alone.
            H4141.Attributes.Add("onfocus", "this.select();")
            H4142.Attributes.Add("onfocus", "this.select();")
            H4143.Attributes.Add("onfocus", "this.select();")
            H4144.Attributes.Add("onfocus", "this.select();")
            H4145.Attributes.Add("onfocus", "this.select();")
            H4148.Attributes.Add("onfocus", "this.select();")
            H4149.Attributes.Add("onfocus", "this.select();")

            ' In a custom date format, "/" is the current culture's date separator, so NENDO's
            ' text depends on the thread culture. Under ja-JP, 2019/04/01 gives "2019/04/01". For
            ' the heading below, gﾈﾝﾄﾞ is compared with the string "2019/01/01" through an Option
            ' Strict Off conversion. Only for that exact date is the date passed to cm.GetWareki
            ' moved five months on ("M" is the month interval), so 2019/01/01 is passed as
            ' "20190601". Every other date is passed as gﾈﾝﾄﾞ itself in yyyyMMdd form; for
            ' example, 2020/01/01 is passed as "20200101".
            NENDO.Text = gﾈﾝﾄﾞ.ToString("yyyy/MM/dd")

            '見出し
            If gﾈﾝﾄﾞ = "2019/01/01" Then
                見出し.Text = cm.GetWareki(DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd")) & "年度　国民健康保険組合　療養給付費補助金対象給付費算出表（内訳表）"
            Else
                見出し.Text = cm.GetWareki(gﾈﾝﾄﾞ.ToString("yyyyMMdd")) & "年度　国民健康保険組合　療養給付費補助金対象給付費算出表（内訳表）"
            End If
            ' The prefecture code is zero-padded to two digits (5 gives "05") and written to TCD
            ' before the lookup. This order matters because the condition on the next line is
            ' built from TCD.Text rather than from the field, giving "TCD = 05".
            TCD.Text = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("00")
            ' TNM is filled only here, on the first display, and keeps this text through view
            ' state on later postbacks. TCD.Text holds only digits made by formatting a number, so
            ' the condition always has the form "TCD = " followed by the padded code. Nothing in
            ' this method catches exceptions, so one thrown by this call or the next ends
            ' Page_Load before Data_Set and the focus search run.
            TNM.Text = cm.Refer("都道府県ﾏｽﾀ", "TNM", "TCD = " & TCD.Text, "")
            ' The insurer code follows the same rule with three digits: 7 gives "007", and the
            ' condition becomes "HCD = 007". HCD.Text must be set before the next line reads it.
            HCD.Text = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("000")
            ' The insurer name follows the prefecture name in the same way. Both labels are filled
            ' before Data_Set is called, so Data_Set runs with TCD, TNM, HCD and HNM already
            ' holding this request's values.
            HNM.Text = cm.Refer("保険者マスタ", "HNM", "HCD = " & HCD.Text, "")
            'データセット
            Data_Set()

            '初期フォーカス
            For Each ctrl In Page.Controls
                ' Only two levels are searched: the page's direct children and their children. A
                ' text box nested deeper, for example inside a panel within the form, is never a
                ' candidate. Controls are visited in markup order. Exit For ends only the inner
                ' loop, so the outer loop goes on to the next top-level control.
                For Each ctrl2 In ctrl.Controls
                    ' The type is matched by exact full name, so a class derived from TextBox does
                    ' not match. ctrl and ctrl2 are late-bound Objects under Option Strict Off.
                    ' ReadOnly is read only after this check, because reading it on a control
                    ' without that member would throw at run time.
                    If ctrl2.GetType.ToString = "System.Web.UI.WebControls.TextBox" Then
                        ' Visible is false when the box or any of its parents is hidden, so DIV,
                        ' NENDO and the other boxes hidden above are skipped. And evaluates both
                        ' sides, which works here because both properties exist on TextBox. This
                        ' runs after Data_Set, so the choice reflects the state Data_Set leaves
                        ' behind.
                        If ctrl2.Visible = True And ctrl2.ReadOnly = False Then
                            ' Focus only records the control. The script that focuses it on the
                            ' client is emitted when the page renders.
                            ctrl2.Focus()
                            ' Exit For leaves only the inner loop, so Focus can be called once for
                            ' each top-level control that has a matching child. Each call replaces
                            ' the control recorded before it, so the last call made decides where
                            ' focus lands. On a page whose text boxes all sit directly in the
                            ' form, only one such call happens, for the first candidate in markup
                            ' order.
                            Exit For
                        End If
                    End If
                Next
            Next
        End If
    End Sub

End Class
