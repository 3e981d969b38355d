Imports System.Data.SqlClient
Imports SELNETIX.ClsCommon

Partial Public Class H092FZ画
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Runs on every request, first load and postbacks alike. Each run reloads the values held in
    ''' session and rebuilds gchkkey and gupdchk. The long setup of controls, headings, lookups,
    ''' Data_Set and the initial focus runs only on the first GET, and later postbacks depend on
    ''' view state to keep what that setup set. Control event handlers of this page fire after Load
    ''' in the Web Forms lifecycle, so they see the g-values already refreshed from session.
    ''' </summary>
    Protected Sub Page_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' Nothing below can be computed without a Param entry. The Is Nothing test comes first
        ' because reading any member such as pm.guserid through a null reference would throw.
        If Session("Param") Is Nothing Then
            ' In Web Forms, Response.Redirect with only a URL ends the response by aborting the
            ' current thread. The copies from pm that follow therefore run only on the Else path.
            ' The mode=timeout query value is passed on to the login page in the redirect URL.
            Response.Redirect("../KLKYO/login.aspx?mode=timeout")
        Else
            ' Session returns Object, so this assignment relies on implicit or late-bound
            ' conversion into pm. A stored object of an unexpected type fails here or at the first
            ' member read below, not when it is stored.
            pm = Session("Param")
        End If
        ' The session object is copied member by member into the g-variables on every request,
        ' postbacks included, so a value written to Session("Param") between requests is picked up
        ' here. The rest of Page_Load reads these copies, except gLock, which it reads directly
        ' from pm.
        guserid = pm.guserid
        ' gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ must be integral numbers. Further down they are
        ' formatted with the d2/d3 and 00/000 patterns, which pad with leading zeros.
        gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = pm.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
        gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = pm.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
        ' gﾈﾝｹﾞﾂ and gﾈﾝﾄﾞ must hold Date values. Both are formatted with date patterns when
        ' gchkkey is built, and gﾈﾝﾄﾞ is later compared with a Date and passed to DateAdd.
        gﾈﾝｹﾞﾂ = pm.gﾈﾝｹﾞﾂ
        gﾈﾝﾄﾞ = pm.gﾈﾝﾄﾞ
        ' gdiv must be of an integral type, because the d2 standard format used for gchkkey is
        ' defined only for integers and raises FormatException for Double or Decimal values.
        gdiv = pm.gdiv
        gmenu = pm.gmenu
        gikbn1 = pm.gikbn1
        gikbn2 = pm.gikbn2
        gikbn3 = pm.gikbn3
        gskbn1 = pm.gskbn1
        gskbn2 = pm.gskbn2
        gskbn3 = pm.gskbn3
        ' Builds one string from five parts in a fixed order: the four-digit year of gﾈﾝﾄﾞ, the
        ' year and month of gﾈﾝｹﾞﾂ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ padded to two digits, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ padded to
        ' three and gdiv padded to two. For example, 2019/04/01, 2019/05/01, 13, 7 and 1 give
        ' "2019" & "201905" & "13" & "007" & "01" = "20192019051300701", which is 17 characters.
        ' The d formats pad but never truncate, so 100 in a two-digit slot lengthens the key and
        ' shifts every later part. A negative value adds a minus sign.
        gchkkey = gﾈﾝﾄﾞ.ToString("yyyy") & gﾈﾝｹﾞﾂ.ToString("yyyyMM") & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("d2") & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("d3") & gdiv.ToString("d2")

        ' UpdChk is optional. When it is absent, gupdchk is not reset to Nothing and keeps
        ' whatever value it already held.
        If Not Session("UpdChk") Is Nothing Then
            ' CType requires the stored object to be exactly a String array and throws
            ' InvalidCastException for anything else, for example a List(Of String). Arrays are
            ' reference types, so with in-process session state, element changes made through
            ' gupdchk also change the array held in Session.
            gupdchk = CType(Session("UpdChk"), String())
        End If

        ' IsPostBack is False only on the first request for the page, so the ReadOnly, Visible,
        ' OnClientClick, attribute and Text settings below are made once. On postbacks they are
        ' restored from view state, so a control with view state turned off loses them after the
        ' first postback. Data_Set and the focus search below are also limited to this first load.
        If Not IsPostBack Then

            ' OnClientClick script runs in the browser before the back button posts back. confirm
            ' returns false when the user picks Cancel, and returning that value stops the
            ' postback, so leaving the page requires an explicit OK. The prompt is set here first
            ' and may be cleared just below.
            Me.戻るボタン.OnClientClick = "return confirm('データの登録がされていません。よろしいですか？');"
            ' Only a gLock of exactly 1 switches the page to view-only mode. Any other value,
            ' including 0 or 2, leaves both action buttons shown and keeps the leave prompt. The
            ' value is read from pm directly, not from a g-copy.
            If pm.gLock = 1 Then
                ' Visible False means the button is not rendered at all, rather than hidden by
                ' style. Controls that are not rendered do not raise postback events, so the
                ' register action cannot be triggered from this page while locked.
                Me.登録ボタン.Visible = False
                ' The check button is removed in the same way, so with gLock = 1 neither server
                ' action can be started from the rendered page.
                Me.ﾁｪｯｸボタン.Visible = False
                ' An empty OnClientClick emits no onclick script, so on a locked page the back
                ' button posts back at once without asking.
                Me.戻るボタン.OnClientClick = ""
            End If

            ' The 36 DIV boxes numbered 01 to 36 are made read-only and are not rendered. ASP.NET
            ' sends no markup for them, but their Text still lives on the server and in view
            ' state, so only server code can set or read them. The statement order has no effect,
            ' because each line sets an independent property of one control.
            DIV28.ReadOnly = True
            DIV28.Visible = False
            DIV01.ReadOnly = True
            DIV01.Visible = False
            DIV10.ReadOnly = True
            DIV10.Visible = False
            DIV19.ReadOnly = True
            DIV19.Visible = False
            DIV29.ReadOnly = True
            DIV29.Visible = False
            DIV11.ReadOnly = True
            DIV11.Visible = False
            DIV02.ReadOnly = True
            DIV02.Visible = False
            DIV20.ReadOnly = True
            DIV20.Visible = False
            DIV30.ReadOnly = True
            DIV30.Visible = False
            DIV12.ReadOnly = True
            DIV12.Visible = False
            DIV03.ReadOnly = True
            DIV03.Visible = False
            DIV21.ReadOnly = True
            DIV21.Visible = False
            DIV04.ReadOnly = True
            DIV04.Visible = False
            DIV13.ReadOnly = True
            DIV13.Visible = False
            DIV22.ReadOnly = True
            DIV22.Visible = False
            DIV31.ReadOnly = True
            DIV31.Visible = False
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
            DIV18.Visible = False
            ' ZFLG01 to ZFLG09 get the same read-only, hidden treatment. The pattern repeats in
            ' blocks of nine that alternate between ZFLG and DIV8 boxes, up to ZFLG36 and DIV836,
            ' with NENDO placed between the first DIV8 block and ZFLG10.
            ZFLG01.ReadOnly = True
            ZFLG01.Visible = False
            ZFLG02.ReadOnly = True
            ZFLG02.Visible = False
            ZFLG03.ReadOnly = True
            ZFLG03.Visible = False
            ZFLG04.ReadOnly = True
            ZFLG04.Visible = False
            ZFLG05.ReadOnly = True
            ZFLG05.Visible = False
            ZFLG06.ReadOnly = True
            ZFLG06.Visible = False
            ZFLG07.ReadOnly = True
            ZFLG07.Visible = False
            ZFLG08.ReadOnly = True
            ZFLG08.Visible = False
            ZFLG09.ReadOnly = True
            ZFLG09.Visible = False
            ' DIV801 to DIV809 come next. On postback a ReadOnly TextBox ignores the value the
            ' browser posts, so even if these boxes were shown later, their Text could change only
            ' through server code.
            DIV801.ReadOnly = True
            DIV801.Visible = False
            DIV802.ReadOnly = True
            DIV802.Visible = False
            DIV803.ReadOnly = True
            DIV803.Visible = False
            DIV804.ReadOnly = True
            DIV804.Visible = False
            DIV805.ReadOnly = True
            DIV805.Visible = False
            DIV806.ReadOnly = True
            DIV806.Visible = False
            DIV807.ReadOnly = True
            DIV807.Visible = False
            DIV808.ReadOnly = True
            DIV808.Visible = False
            DIV809.ReadOnly = True
            DIV809.Visible = False
            ' NENDO is hidden and read-only like its neighbours. It is given a Text value from
            ' gﾈﾝﾄﾞ later in this branch, so it carries that date on the server in view state
            ' across postbacks without displaying it.
            NENDO.ReadOnly = True
            NENDO.Visible = False
            ' Second ZFLG block, ZFLG10 to ZFLG18, handled the same way as the first.
            ZFLG10.ReadOnly = True
            ZFLG10.Visible = False
            ZFLG11.ReadOnly = True
            ZFLG11.Visible = False
            ZFLG12.ReadOnly = True
            ZFLG12.Visible = False
            ZFLG13.ReadOnly = True
            ZFLG13.Visible = False
            ZFLG14.ReadOnly = True
            ZFLG14.Visible = False
            ZFLG15.ReadOnly = True
            ZFLG15.Visible = False
            ZFLG16.ReadOnly = True
            ZFLG16.Visible = False
            ZFLG17.ReadOnly = True
            ZFLG17.Visible = False
            ZFLG18.ReadOnly = True
            ZFLG18.Visible = False
            ' Second DIV8 block, DIV810 to DIV818.
            DIV810.ReadOnly = True
            DIV810.Visible = False
            DIV811.ReadOnly = True
            DIV811.Visible = False
            DIV812.ReadOnly = True
            DIV812.Visible = False
            DIV813.ReadOnly = True
            DIV813.Visible = False
            DIV814.ReadOnly = True
            DIV814.Visible = False
            DIV815.ReadOnly = True
            DIV815.Visible = False
            DIV816.ReadOnly = True
            DIV816.Visible = False
            DIV817.ReadOnly = True
            DIV817.Visible = False
            DIV818.ReadOnly = True
            DIV818.Visible = False
            ' Third ZFLG block, ZFLG19 to ZFLG27.
            ZFLG19.ReadOnly = True
            ZFLG19.Visible = False
            ZFLG20.ReadOnly = True
            ZFLG20.Visible = False
            ZFLG21.ReadOnly = True
            ZFLG21.Visible = False
            ZFLG22.ReadOnly = True
            ZFLG22.Visible = False
            ZFLG23.ReadOnly = True
            ZFLG23.Visible = False
            ZFLG24.ReadOnly = True
            ZFLG24.Visible = False
            ZFLG25.ReadOnly = True
            ZFLG25.Visible = False
            ZFLG26.ReadOnly = True
            ZFLG26.Visible = False
            ZFLG27.ReadOnly = True
            ZFLG27.Visible = False
            ' Third DIV8 block, DIV819 to DIV827.
            DIV819.ReadOnly = True
            DIV819.Visible = False
            DIV820.ReadOnly = True
            DIV820.Visible = False
            DIV821.ReadOnly = True
            DIV821.Visible = False
            DIV822.ReadOnly = True
            DIV822.Visible = False
            DIV823.ReadOnly = True
            DIV823.Visible = False
            DIV824.ReadOnly = True
            DIV824.Visible = False
            DIV825.ReadOnly = True
            DIV825.Visible = False
            DIV826.ReadOnly = True
            DIV826.Visible = False
            DIV827.ReadOnly = True
            DIV827.Visible = False
            ' Fourth ZFLG block, ZFLG28 to ZFLG36.
            ZFLG28.ReadOnly = True
            ZFLG28.Visible = False
            ZFLG29.ReadOnly = True
            ZFLG29.Visible = False
            ZFLG30.ReadOnly = True
            ZFLG30.Visible = False
            ZFLG31.ReadOnly = True
            ZFLG31.Visible = False
            ZFLG32.ReadOnly = True
            ZFLG32.Visible = False
            ZFLG33.ReadOnly = True
            ZFLG33.Visible = False
            ZFLG34.ReadOnly = True
            ZFLG34.Visible = False
            ZFLG35.ReadOnly = True
            ZFLG35.Visible = False
            ZFLG36.ReadOnly = True
            ZFLG36.Visible = False
            ' Fourth DIV8 block, DIV828 to DIV836, which ends the hidden working boxes before the
            ' visible grid.
            DIV828.ReadOnly = True
            DIV828.Visible = False
            DIV829.ReadOnly = True
            DIV829.Visible = False
            DIV830.ReadOnly = True
            DIV830.Visible = False
            DIV831.ReadOnly = True
            DIV831.Visible = False
            DIV832.ReadOnly = True
            DIV832.Visible = False
            DIV833.ReadOnly = True
            DIV833.Visible = False
            DIV834.ReadOnly = True
            DIV834.Visible = False
            DIV835.ReadOnly = True
            DIV835.Visible = False
            DIV836.ReadOnly = True
            DIV836.Visible = False
            ' From here the H boxes stay visible but are made read-only. They render as input tags
            ' carrying the readonly attribute, so the user can see them but not type into them.
            ' H0151 stands on its own before the grid rows.
            H0151.ReadOnly = True
            ' In each grid row, where the last two digits give the row, only columns 10, 13, 17,
            ' 18 and 19 are locked. H0011xx, H0012xx, H0014xx, H0015xx and, for rows 01 to 18,
            ' H0016xx are never set ReadOnly, so they stay editable. These are the boxes the focus
            ' search at the end of Page_Load can choose. Rows 01 to 09 are listed first.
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
            ' After rows 01 to 09 come H1141 to H1146, H1148 and H1149, all read-only. No H1147
            ' appears in this list. H214x follows row 18 with the same numbers.
            H1141.ReadOnly = True
            H1142.ReadOnly = True
            H1143.ReadOnly = True
            H1144.ReadOnly = True
            H1145.ReadOnly = True
            H1146.ReadOnly = True
            H1148.ReadOnly = True
            H1149.ReadOnly = True
            ' Rows 10 to 18 lock the same five columns as rows 01 to 09.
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
            ' H2141 to H2146, H2148 and H2149 are read-only, mirroring the H114x set.
            H2141.ReadOnly = True
            H2142.ReadOnly = True
            H2143.ReadOnly = True
            H2144.ReadOnly = True
            H2145.ReadOnly = True
            H2146.ReadOnly = True
            H2148.ReadOnly = True
            H2149.ReadOnly = True
            ' From row 19 on, column 16 is handled differently. H001619 to H001636 are hidden
            ' without being made read-only, and they appear singly or in pairs between the row
            ' groups instead of inside them. The other editable columns, 11, 12, 14 and 15, remain
            ' shown.
            H001619.Visible = False
            H001620.Visible = False
            H001621.Visible = False
            H001622.Visible = False
            H001623.Visible = False
            H001624.Visible = False
            H001625.Visible = False
            H001626.Visible = False
            ' The H0001 boxes 01 to 36 are read-only and hidden. They are listed in pairs nine
            ' apart: 01 with 10, up to 09 with 18, then 19 with 28, up to 27 with 36. Like the DIV
            ' boxes, they hold values on the server only.
            H000101.ReadOnly = True
            H000101.Visible = False
            H000110.ReadOnly = True
            H000110.Visible = False
            H001627.Visible = False
            H000102.ReadOnly = True
            H000102.Visible = False
            H000111.ReadOnly = True
            H000111.Visible = False
            H000103.ReadOnly = True
            H000103.Visible = False
            H000112.ReadOnly = True
            H000112.Visible = False
            H000104.ReadOnly = True
            H000104.Visible = False
            H000113.ReadOnly = True
            H000113.Visible = False
            ' Row 19 locks the usual five columns. Its column 16 box is not in the row, because
            ' H001619 was already hidden above.
            H001019.ReadOnly = True
            H001319.ReadOnly = True
            H001719.ReadOnly = True
            H001819.ReadOnly = True
            H001919.ReadOnly = True
            H000105.ReadOnly = True
            H000105.Visible = False
            H000114.ReadOnly = True
            H000114.Visible = False
            H000106.ReadOnly = True
            H000106.Visible = False
            H000115.ReadOnly = True
            H000115.Visible = False
            H001020.ReadOnly = True
            H001320.ReadOnly = True
            H001720.ReadOnly = True
            H001820.ReadOnly = True
            H001920.ReadOnly = True
            H000107.ReadOnly = True
            H000107.Visible = False
            H000116.ReadOnly = True
            H000116.Visible = False
            H000108.ReadOnly = True
            H000108.Visible = False
            H000117.ReadOnly = True
            H000117.Visible = False
            H001021.ReadOnly = True
            H001321.ReadOnly = True
            H001721.ReadOnly = True
            H001821.ReadOnly = True
            H001921.ReadOnly = True
            H000109.ReadOnly = True
            H000109.Visible = False
            H000118.ReadOnly = True
            H000118.Visible = False
            H001022.ReadOnly = True
            H001322.ReadOnly = True
            H001722.ReadOnly = True
            H001822.ReadOnly = True
            H001922.ReadOnly = True
            H001023.ReadOnly = True
            H001323.ReadOnly = True
            H001723.ReadOnly = True
            H001823.ReadOnly = True
            H001923.ReadOnly = True
            H001024.ReadOnly = True
            H001324.ReadOnly = True
            H001724.ReadOnly = True
            H001824.ReadOnly = True
            H001924.ReadOnly = True
            ' H001628 is hidden with the same single-line treatment as the other column 16 boxes
            ' from row 19 on.
            H001628.Visible = False
            H001025.ReadOnly = True
            H001325.ReadOnly = True
            H001725.ReadOnly = True
            H001825.ReadOnly = True
            H001925.ReadOnly = True
            H001629.Visible = False
            H001630.Visible = False
            H001026.ReadOnly = True
            H001326.ReadOnly = True
            H001726.ReadOnly = True
            H001826.ReadOnly = True
            H001926.ReadOnly = True
            H001631.Visible = False
            H001632.Visible = False
            H001027.ReadOnly = True
            H001327.ReadOnly = True
            H001727.ReadOnly = True
            H001827.ReadOnly = True
            H001927.ReadOnly = True
            H001633.Visible = False
            H001634.Visible = False
            H001635.Visible = False
            ' H314x has seven boxes: 1 to 5, 8 and 9. Unlike H114x and H214x, it has no H3146. All
            ' seven are read-only.
            H3141.ReadOnly = True
            H3142.ReadOnly = True
            H3143.ReadOnly = True
            H3144.ReadOnly = True
            H3145.ReadOnly = True
            H3148.ReadOnly = True
            H3149.ReadOnly = True
            ' The H0001 pairs resume with 19 and 28, nine apart as in the first half of the list.
            H000119.ReadOnly = True
            H000119.Visible = False
            H000128.ReadOnly = True
            H000128.Visible = False
            ' H001636 is the last column 16 box to be hidden. It sits between the H0001 pairs
            ' rather than after its own row.
            H001636.Visible = False
            H000120.ReadOnly = True
            H000120.Visible = False
            H000129.ReadOnly = True
            H000129.Visible = False
            H000121.ReadOnly = True
            H000121.Visible = False
            H000130.ReadOnly = True
            H000130.Visible = False
            H000122.ReadOnly = True
            H000122.Visible = False
            H000131.ReadOnly = True
            H000131.Visible = False
            H000123.ReadOnly = True
            H000123.Visible = False
            H000132.ReadOnly = True
            H000132.Visible = False
            H000124.ReadOnly = True
            H000124.Visible = False
            H000133.ReadOnly = True
            H000133.Visible = False
            H000125.ReadOnly = True
            H000125.Visible = False
            H000134.ReadOnly = True
            H000134.Visible = False
            H000126.ReadOnly = True
            H000126.Visible = False
            H000135.ReadOnly = True
            H000135.Visible = False
            ' Rows 28 to 36 lock columns 10, 13, 17, 18 and 19, the same as every earlier row.
            H001028.ReadOnly = True
            H001328.ReadOnly = True
            H001728.ReadOnly = True
            H001828.ReadOnly = True
            H001928.ReadOnly = True
            H000127.ReadOnly = True
            H000127.Visible = False
            H000136.ReadOnly = True
            H000136.Visible = False
            H001029.ReadOnly = True
            H001329.ReadOnly = True
            H001729.ReadOnly = True
            H001829.ReadOnly = True
            H001929.ReadOnly = True
            H001030.ReadOnly = True
            H001330.ReadOnly = True
            H001730.ReadOnly = True
            H001830.ReadOnly = True
            H001930.ReadOnly = True
            H001031.ReadOnly = True
            H001331.ReadOnly = True
            H001731.ReadOnly = True
            H001831.ReadOnly = True
            H001931.ReadOnly = True
            H001032.ReadOnly = True
            H001332.ReadOnly = True
            H001732.ReadOnly = True
            H001832.ReadOnly = True
            H001932.ReadOnly = True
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
            ' H414x closes the read-only list with the same seven numbers as H314x: 1 to 5, 8 and
            ' 9.
            H4141.ReadOnly = True
            H4142.ReadOnly = True
            H4143.ReadOnly = True
            H4144.ReadOnly = True
            H4145.ReadOnly = True
            H4148.ReadOnly = True
            H4149.ReadOnly = True

            'テキストボックスクリック時の文字列選択（テキストボックス内にカーソルが入った場合全選択）
            DIV28.Attributes.Add("onfocus", "this.select();")
            ' The handler is added on the server as a plain attribute, so it appears on the
            ' rendered input tag and runs in the browser without a postback. select() also
            ' highlights text in a read-only input. WebControl keeps attributes in view state, so
            ' setting them once on first load is enough for later postbacks.
            DIV01.Attributes.Add("onfocus", "this.select();")
            DIV10.Attributes.Add("onfocus", "this.select();")
            DIV19.Attributes.Add("onfocus", "this.select();")
            DIV29.Attributes.Add("onfocus", "this.select();")
            DIV11.Attributes.Add("onfocus", "this.select();")
            DIV02.Attributes.Add("onfocus", "this.select();")
            DIV20.Attributes.Add("onfocus", "this.select();")
            DIV30.Attributes.Add("onfocus", "this.select();")
            DIV12.Attributes.Add("onfocus", "this.select();")
            DIV03.Attributes.Add("onfocus", "this.select();")
            DIV21.Attributes.Add("onfocus", "this.select();")
            DIV04.Attributes.Add("onfocus", "this.select();")
            DIV13.Attributes.Add("onfocus", "this.select();")
            DIV22.Attributes.Add("onfocus", "this.select();")
            DIV31.Attributes.Add("onfocus", "this.select();")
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
            ' The ZFLG, DIV8 and NENDO boxes receive the handler as well, even though they were
            ' hidden above. A hidden control renders nothing, so the handler reaches the browser
            ' only while that control is visible.
            ZFLG01.Attributes.Add("onfocus", "this.select();")
            ZFLG02.Attributes.Add("onfocus", "this.select();")
            ZFLG03.Attributes.Add("onfocus", "this.select();")
            ZFLG04.Attributes.Add("onfocus", "this.select();")
            ZFLG05.Attributes.Add("onfocus", "this.select();")
            ZFLG06.Attributes.Add("onfocus", "this.select();")
            ZFLG07.Attributes.Add("onfocus", "this.select();")
            ZFLG08.Attributes.Add("onfocus", "this.select();")
            ZFLG09.Attributes.Add("onfocus", "this.select();")
            DIV801.Attributes.Add("onfocus", "this.select();")
            DIV802.Attributes.Add("onfocus", "this.select();")
            DIV803.Attributes.Add("onfocus", "this.select();")
            DIV804.Attributes.Add("onfocus", "this.select();")
            DIV805.Attributes.Add("onfocus", "this.select();")
            DIV806.Attributes.Add("onfocus", "this.select();")
            DIV807.Attributes.Add("onfocus", "this.select();")
            DIV808.Attributes.Add("onfocus", "this.select();")
            DIV809.Attributes.Add("onfocus", "this.select();")
            NENDO.Attributes.Add("onfocus", "this.select();")
            ZFLG10.Attributes.Add("onfocus", "this.select();")
            ZFLG11.Attributes.Add("onfocus", "this.select();")
            ZFLG12.Attributes.Add("onfocus", "this.select();")
            ZFLG13.Attributes.Add("onfocus", "this.select();")
            ZFLG14.Attributes.Add("onfocus", "this.select();")
            ZFLG15.Attributes.Add("onfocus", "this.select();")
            ZFLG16.Attributes.Add("onfocus", "this.select();")
            ZFLG17.Attributes.Add("onfocus", "this.select();")
            ZFLG18.Attributes.Add("onfocus", "this.select();")
            DIV810.Attributes.Add("onfocus", "this.select();")
            DIV811.Attributes.Add("onfocus", "this.select();")
            DIV812.Attributes.Add("onfocus", "this.select();")
            DIV813.Attributes.Add("onfocus", "this.select();")
            DIV814.Attributes.Add("onfocus", "this.select();")
            DIV815.Attributes.Add("onfocus", "this.select();")
            DIV816.Attributes.Add("onfocus", "this.select();")
            DIV817.Attributes.Add("onfocus", "this.select();")
            DIV818.Attributes.Add("onfocus", "this.select();")
            ZFLG19.Attributes.Add("onfocus", "this.select();")
            ZFLG20.Attributes.Add("onfocus", "this.select();")
            ZFLG21.Attributes.Add("onfocus", "this.select();")
            ZFLG22.Attributes.Add("onfocus", "this.select();")
            ZFLG23.Attributes.Add("onfocus", "this.select();")
            ZFLG24.Attributes.Add("onfocus", "this.select();")
            ZFLG25.Attributes.Add("onfocus", "this.select();")
            ZFLG26.Attributes.Add("onfocus", "this.select();")
            ZFLG27.Attributes.Add("onfocus", "this.select();")
            DIV819.Attributes.Add("onfocus", "this.select();")
            DIV820.Attributes.Add("onfocus", "this.select();")
            DIV821.Attributes.Add("onfocus", "this.select();")
            DIV822.Attributes.Add("onfocus", "this.select();")
            DIV823.Attributes.Add("onfocus", "this.select();")
            DIV824.Attributes.Add("onfocus", "this.select();")
            DIV825.Attributes.Add("onfocus", "this.select();")
            DIV826.Attributes.Add("onfocus", "this.select();")
            DIV827.Attributes.Add("onfocus", "this.select();")
            ZFLG28.Attributes.Add("onfocus", "this.select();")
            ZFLG29.Attributes.Add("onfocus", "this.select();")
            ZFLG30.Attributes.Add("onfocus", "this.select();")
            ZFLG31.Attributes.Add("onfocus", "this.select();")
            ZFLG32.Attributes.Add("onfocus", "this.select();")
            ZFLG33.Attributes.Add("onfocus", "this.select();")
            ZFLG34.Attributes.Add("onfocus", "this.select();")
            ZFLG35.Attributes.Add("onfocus", "this.select();")
            ZFLG36.Attributes.Add("onfocus", "this.select();")
            DIV828.Attributes.Add("onfocus", "this.select();")
            DIV829.Attributes.Add("onfocus", "this.select();")
            DIV830.Attributes.Add("onfocus", "this.select();")
            DIV831.Attributes.Add("onfocus", "this.select();")
            DIV832.Attributes.Add("onfocus", "this.select();")
            DIV833.Attributes.Add("onfocus", "this.select();")
            DIV834.Attributes.Add("onfocus", "this.select();")
            DIV835.Attributes.Add("onfocus", "this.select();")
            DIV836.Attributes.Add("onfocus", "this.select();")
            ' H0151 and the grid boxes get the handler in row order. Unlike the ReadOnly list,
            ' rows 01 to 18 include every column from 10 to 19, so the editable columns also
            ' select their content on focus.
            H0151.Attributes.Add("onfocus", "this.select();")
            H001001.Attributes.Add("onfocus", "this.select();")
            ' H001101 is the first editable grid box to receive the handler. It was not made
            ' read-only above.
            H001101.Attributes.Add("onfocus", "this.select();")
            H001201.Attributes.Add("onfocus", "this.select();")
            H001301.Attributes.Add("onfocus", "this.select();")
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
            H001409.Attributes.Add("onfocus", "this.select();")
            H001509.Attributes.Add("onfocus", "this.select();")
            H001609.Attributes.Add("onfocus", "this.select();")
            H001709.Attributes.Add("onfocus", "this.select();")
            H001809.Attributes.Add("onfocus", "this.select();")
            H001909.Attributes.Add("onfocus", "this.select();")
            ' H114x gets the handler right after row 09, following the same layout order as the
            ' ReadOnly list.
            H1141.Attributes.Add("onfocus", "this.select();")
            H1142.Attributes.Add("onfocus", "this.select();")
            H1143.Attributes.Add("onfocus", "this.select();")
            H1144.Attributes.Add("onfocus", "this.select();")
            H1145.Attributes.Add("onfocus", "this.select();")
            H1146.Attributes.Add("onfocus", "this.select();")
            H1148.Attributes.Add("onfocus", "this.select();")
            H1149.Attributes.Add("onfocus", "this.select();")
            H001010.Attributes.Add("onfocus", "this.select();")
            H001110.Attributes.Add("onfocus", "this.select();")
            H001210.Attributes.Add("onfocus", "this.select();")
            H001310.Attributes.Add("onfocus", "this.select();")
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
            H001418.Attributes.Add("onfocus", "this.select();")
            H001518.Attributes.Add("onfocus", "this.select();")
            H001618.Attributes.Add("onfocus", "this.select();")
            H001718.Attributes.Add("onfocus", "this.select();")
            H001818.Attributes.Add("onfocus", "this.select();")
            H001918.Attributes.Add("onfocus", "this.select();")
            ' H214x follows row 18 in the same way.
            H2141.Attributes.Add("onfocus", "this.select();")
            H2142.Attributes.Add("onfocus", "this.select();")
            H2143.Attributes.Add("onfocus", "this.select();")
            H2144.Attributes.Add("onfocus", "this.select();")
            H2145.Attributes.Add("onfocus", "this.select();")
            H2146.Attributes.Add("onfocus", "this.select();")
            H2148.Attributes.Add("onfocus", "this.select();")
            H2149.Attributes.Add("onfocus", "this.select();")
            ' For rows 19 to 36, the column 16 boxes get the handler one by one, in the same
            ' interleaved order used when they were hidden. Each row block after this lists only
            ' nine columns and leaves out 16.
            H001619.Attributes.Add("onfocus", "this.select();")
            H001620.Attributes.Add("onfocus", "this.select();")
            H001621.Attributes.Add("onfocus", "this.select();")
            H001622.Attributes.Add("onfocus", "this.select();")
            H001623.Attributes.Add("onfocus", "this.select();")
            H001624.Attributes.Add("onfocus", "this.select();")
            H001625.Attributes.Add("onfocus", "this.select();")
            H001626.Attributes.Add("onfocus", "this.select();")
            ' The hidden H0001 boxes also get the handler, in the same pairings used when they
            ' were hidden.
            H000101.Attributes.Add("onfocus", "this.select();")
            H000110.Attributes.Add("onfocus", "this.select();")
            H001627.Attributes.Add("onfocus", "this.select();")
            H000102.Attributes.Add("onfocus", "this.select();")
            H000111.Attributes.Add("onfocus", "this.select();")
            H000103.Attributes.Add("onfocus", "this.select();")
            H000112.Attributes.Add("onfocus", "this.select();")
            H000104.Attributes.Add("onfocus", "this.select();")
            H000113.Attributes.Add("onfocus", "this.select();")
            ' Row 19 lists columns 10 to 15 and 17 to 19. Its column 16 box was attached
            ' separately just above.
            H001019.Attributes.Add("onfocus", "this.select();")
            H001119.Attributes.Add("onfocus", "this.select();")
            H001219.Attributes.Add("onfocus", "this.select();")
            H001319.Attributes.Add("onfocus", "this.select();")
            H001419.Attributes.Add("onfocus", "this.select();")
            H001519.Attributes.Add("onfocus", "this.select();")
            H001719.Attributes.Add("onfocus", "this.select();")
            H001819.Attributes.Add("onfocus", "this.select();")
            H001919.Attributes.Add("onfocus", "this.select();")
            H000105.Attributes.Add("onfocus", "this.select();")
            H000114.Attributes.Add("onfocus", "this.select();")
            H000106.Attributes.Add("onfocus", "this.select();")
            H000115.Attributes.Add("onfocus", "this.select();")
            H001020.Attributes.Add("onfocus", "this.select();")
            H001120.Attributes.Add("onfocus", "this.select();")
            H001220.Attributes.Add("onfocus", "this.select();")
            H001320.Attributes.Add("onfocus", "this.select();")
            H001420.Attributes.Add("onfocus", "this.select();")
            H001520.Attributes.Add("onfocus", "this.select();")
            H001720.Attributes.Add("onfocus", "this.select();")
            H001820.Attributes.Add("onfocus", "this.select();")
            H001920.Attributes.Add("onfocus", "this.select();")
            H000107.Attributes.Add("onfocus", "this.select();")
            H000116.Attributes.Add("onfocus", "this.select();")
            H000108.Attributes.Add("onfocus", "this.select();")
            H000117.Attributes.Add("onfocus", "this.select();")
            H001021.Attributes.Add("onfocus", "this.select();")
            H001121.Attributes.Add("onfocus", "this.select();")
            H001221.Attributes.Add("onfocus", "this.select();")
            H001321.Attributes.Add("onfocus", "this.select();")
            H001421.Attributes.Add("onfocus", "this.select();")
            H001521.Attributes.Add("onfocus", "this.select();")
            H001721.Attributes.Add("onfocus", "this.select();")
            H001821.Attributes.Add("onfocus", "this.select();")
            H001921.Attributes.Add("onfocus", "this.select();")
            H000109.Attributes.Add("onfocus", "this.select();")
            H000118.Attributes.Add("onfocus", "this.select();")
            H001022.Attributes.Add("onfocus", "this.select();")
            H001122.Attributes.Add("onfocus", "this.select();")
            H001222.Attributes.Add("onfocus", "this.select();")
            H001322.Attributes.Add("onfocus", "this.select();")
            H001422.Attributes.Add("onfocus", "this.select();")
            H001522.Attributes.Add("onfocus", "this.select();")
            H001722.Attributes.Add("onfocus", "this.select();")
            H001822.Attributes.Add("onfocus", "this.select();")
            H001922.Attributes.Add("onfocus", "this.select();")
            H001023.Attributes.Add("onfocus", "this.select();")
            H001123.Attributes.Add("onfocus", "this.select();")
            H001223.Attributes.Add("onfocus", "this.select();")
            H001323.Attributes.Add("onfocus", "this.select();")
            H001423.Attributes.Add("onfocus", "this.select();")
            H001523.Attributes.Add("onfocus", "this.select();")
            H001723.Attributes.Add("onfocus", "this.select();")
            H001823.Attributes.Add("onfocus", "this.select();")
            H001923.Attributes.Add("onfocus", "this.select();")
            H001024.Attributes.Add("onfocus", "this.select();")
            H001124.Attributes.Add("onfocus", "this.select();")
            H001224.Attributes.Add("onfocus", "this.select();")
            H001324.Attributes.Add("onfocus", "this.select();")
            H001424.Attributes.Add("onfocus", "this.select();")
            H001524.Attributes.Add("onfocus", "this.select();")
            H001724.Attributes.Add("onfocus", "this.select();")
            H001824.Attributes.Add("onfocus", "this.select();")
            H001924.Attributes.Add("onfocus", "this.select();")
            H001628.Attributes.Add("onfocus", "this.select();")
            H001025.Attributes.Add("onfocus", "this.select();")
            H001125.Attributes.Add("onfocus", "this.select();")
            H001225.Attributes.Add("onfocus", "this.select();")
            H001325.Attributes.Add("onfocus", "this.select();")
            H001425.Attributes.Add("onfocus", "this.select();")
            H001525.Attributes.Add("onfocus", "this.select();")
            H001725.Attributes.Add("onfocus", "this.select();")
            H001825.Attributes.Add("onfocus", "this.select();")
            H001925.Attributes.Add("onfocus", "this.select();")
            H001629.Attributes.Add("onfocus", "this.select();")
            H001630.Attributes.Add("onfocus", "this.select();")
            H001026.Attributes.Add("onfocus", "this.select();")
            H001126.Attributes.Add("onfocus", "this.select();")
            H001226.Attributes.Add("onfocus", "this.select();")
            H001326.Attributes.Add("onfocus", "this.select();")
            H001426.Attributes.Add("onfocus", "this.select();")
            H001526.Attributes.Add("onfocus", "this.select();")
            H001726.Attributes.Add("onfocus", "this.select();")
            H001826.Attributes.Add("onfocus", "this.select();")
            H001926.Attributes.Add("onfocus", "this.select();")
            H001631.Attributes.Add("onfocus", "this.select();")
            H001632.Attributes.Add("onfocus", "this.select();")
            H001027.Attributes.Add("onfocus", "this.select();")
            H001127.Attributes.Add("onfocus", "this.select();")
            H001227.Attributes.Add("onfocus", "this.select();")
            H001327.Attributes.Add("onfocus", "this.select();")
            H001427.Attributes.Add("onfocus", "this.select();")
            H001527.Attributes.Add("onfocus", "this.select();")
            H001727.Attributes.Add("onfocus", "this.select();")
            H001827.Attributes.Add("onfocus", "this.select();")
            H001927.Attributes.Add("onfocus", "this.select();")
            H001633.Attributes.Add("onfocus", "this.select();")
            H001634.Attributes.Add("onfocus", "this.select();")
            H001635.Attributes.Add("onfocus", "this.select();")
            ' H314x gets the handler after row 27, again without a 6 or a 7.
            H3141.Attributes.Add("onfocus", "this.select();")
            H3142.Attributes.Add("onfocus", "this.select();")
            H3143.Attributes.Add("onfocus", "this.select();")
            H3144.Attributes.Add("onfocus", "this.select();")
            H3145.Attributes.Add("onfocus", "this.select();")
            H3148.Attributes.Add("onfocus", "this.select();")
            H3149.Attributes.Add("onfocus", "this.select();")
            H000119.Attributes.Add("onfocus", "this.select();")
            H000128.Attributes.Add("onfocus", "this.select();")
            H001636.Attributes.Add("onfocus", "this.select();")
            H000120.Attributes.Add("onfocus", "this.select();")
            H000129.Attributes.Add("onfocus", "this.select();")
            H000121.Attributes.Add("onfocus", "this.select();")
            H000130.Attributes.Add("onfocus", "this.select();")
            H000122.Attributes.Add("onfocus", "this.select();")
            H000131.Attributes.Add("onfocus", "this.select();")
            H000123.Attributes.Add("onfocus", "this.select();")
            H000132.Attributes.Add("onfocus", "this.select();")
            H000124.Attributes.Add("onfocus", "this.select();")
            H000133.Attributes.Add("onfocus", "this.select();")
            H000125.Attributes.Add("onfocus", "this.select();")
            H000134.Attributes.Add("onfocus", "this.select();")
            H000126.Attributes.Add("onfocus", "this.select();")
            H000135.Attributes.Add("onfocus", "this.select();")
            H001028.Attributes.Add("onfocus", "this.select();")
            H001128.Attributes.Add("onfocus", "this.select();")
            H001228.Attributes.Add("onfocus", "this.select();")
            H001328.Attributes.Add("onfocus", "this.select();")
            H001428.Attributes.Add("onfocus", "this.select();")
            H001528.Attributes.Add("onfocus", "this.select();")
            H001728.Attributes.Add("onfocus", "this.select();")
            H001828.Attributes.Add("onfocus", "this.select();")
            H001928.Attributes.Add("onfocus", "this.select();")
            H000127.Attributes.Add("onfocus", "this.select();")
            H000136.Attributes.Add("onfocus", "this.select();")
            H001029.Attributes.Add("onfocus", "this.select();")
            H001129.Attributes.Add("onfocus", "this.select();")
            H001229.Attributes.Add("onfocus", "this.select();")
            H001329.Attributes.Add("onfocus", "this.select();")
            H001429.Attributes.Add("onfocus", "this.select();")
            H001529.Attributes.Add("onfocus", "this.select();")
            H001729.Attributes.Add("onfocus", "this.select();")
            H001829.Attributes.Add("onfocus", "this.select();")
            H001929.Attributes.Add("onfocus", "this.select();")
            H001030.Attributes.Add("onfocus", "this.select();")
            H001130.Attributes.Add("onfocus", "this.select();")
            H001230.Attributes.Add("onfocus", "this.select();")
            H001330.Attributes.Add("onfocus", "this.select();")
            H001430.Attributes.Add("onfocus", "this.select();")
            H001530.Attributes.Add("onfocus", "this.select();")
            H001730.Attributes.Add("onfocus", "this.select();")
            H001830.Attributes.Add("onfocus", "this.select();")
            H001930.Attributes.Add("onfocus", "this.select();")
            H001031.Attributes.Add("onfocus", "this.select();")
            H001131.Attributes.Add("onfocus", "this.select();")
            H001231.Attributes.Add("onfocus", "this.select();")
            H001331.Attributes.Add("onfocus", "this.select();")
            H001431.Attributes.Add("onfocus", "this.select();")
            H001531.Attributes.Add("onfocus", "this.select();")
            H001731.Attributes.Add("onfocus", "this.select();")
            H001831.Attributes.Add("onfocus", "this.select();")
            H001931.Attributes.Add("onfocus", "this.select();")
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
            ' H414x ends the handler list. A new grid box needs entries both in the setup list
            ' above and here to behave like its neighbours.
            H4141.Attributes.Add("onfocus", "this.select();")
            H4142.Attributes.Add("onfocus", "this.select();")
            H4143.Attributes.Add("onfocus", "this.select();")
            H4144.Attributes.Add("onfocus", "this.select();")
            H4145.Attributes.Add("onfocus", "this.select();")
            H4148.Attributes.Add("onfocus", "this.select();")
            H4149.Attributes.Add("onfocus", "this.select();")

            ' The custom pattern treats / as the current culture's date separator. Under a culture
            ' that uses /, 1 April 2019 becomes "2019/04/01". A culture with a different separator
            ' produces a different string.
            NENDO.Text = gﾈﾝﾄﾞ.ToString("yyyy/MM/dd")

            ' The string literal is converted to a Date using the current culture's rules, then
            ' compared for exact equality, time of day included. Only when gﾈﾝﾄﾞ is exactly
            ' 2019/01/01 does the heading use the date five months later: DateAdd("M", 5, ...)
            ' gives 2019/06/01, formatted as "20190601". Any other value, such as 2019/04/01, is
            ' passed on as "20190401" unchanged. In both cases, the text returned by cm.GetWareki
            ' is placed in front of the fixed heading suffix and assigned to 見出し.
            If gﾈﾝﾄﾞ = CType("2019/01/01", Date) Then
                見出し.Text = cm.GetWareki(DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd")) + "年度　国民健康保険組合　療養給付費補助金対象給付費算出表（内訳表）"
            Else
                見出し.Text = cm.GetWareki(gﾈﾝﾄﾞ.ToString("yyyyMMdd")) + "年度　国民健康保険組合　療養給付費補助金対象給付費算出表（内訳表）"
            End If

            ' TCD must be filled before the next line, because that lookup builds its condition
            ' from TCD.Text rather than from the number. The 00 pattern pads 7 to "07", matching
            ' the two-digit width used in gchkkey, while a value of 100 or more prints in full.
            TCD.Text = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("00")
            ' The condition string is built by concatenation, for example "TCD = 07". Whatever
            ' cm.Refer returns for these arguments is shown in TNM.
            TNM.Text = cm.Refer("都道府県ﾏｽﾀ", "TNM", "TCD = " & TCD.Text, "")
            ' HCD is padded to three digits, so 7 becomes "007", matching the d3 width in gchkkey.
            ' As with TCD, the text is set before the lookup that reads it.
            HCD.Text = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("000")
            ' HNM is filled the same way from HCD.Text, with a condition such as "HCD = 007".
            HNM.Text = cm.Refer("保険者マスタ", "HNM", "HCD = " & HCD.Text, "")

            'データセット
            Data_Set()
            '2019/03/01 追加
            Dim objctl
            ' objctl and objtxt are declared without a type, so they are Object and every member
            ' access below is late bound and resolved at run time. This compiles only with Option
            ' Strict Off, and a missing member would fail only when that line is reached.
            Dim objtxt
            ' Chooses the TextBox that gets initial focus. It runs after Data_Set, so any ReadOnly
            ' or Visible changes Data_Set makes are taken into account. It looks only two levels
            ' down, at the page's own child controls and their direct children. Boxes nested
            ' deeper, for example inside a Panel, are not visited.
            For Each objctl In Me.Page.Controls
                ' LiteralControl and other controls without children expose an empty Controls
                ' collection, so the inner loop does nothing for them.
                For Each objtxt In objctl.Controls
                    ' The full type name must match exactly, so a class derived from TextBox is
                    ' skipped by this test.
                    If objtxt.GetType.ToString = "System.Web.UI.WebControls.TextBox" Then
                        ' Visible returns False when any parent is hidden, so boxes inside an
                        ' invisible container are passed over. And evaluates both sides, and both
                        ' properties exist on every TextBox. The read-only and hidden boxes set up
                        ' above all fail this test, leaving only the unlocked columns as
                        ' candidates.
                        If objtxt.Visible = True And objtxt.ReadOnly = False Then
                            ' Focus records this control on the page, and ASP.NET emits client
                            ' script that moves the cursor into it once the page loads in the
                            ' browser.
                            objtxt.Focus()
                            ' Exit For leaves only the inner loop. The outer loop moves on to the
                            ' next top-level control, where another match would call Focus again,
                            ' and the page uses the control from the last Focus call.
                            Exit For
                        End If
                    End If
                Next
            Next
        End If

    End Sub


End Class
