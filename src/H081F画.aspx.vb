Imports System.Data.SqlClient
Imports Microsoft.Reporting.WebForms

Partial Public Class H081F画
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Handles every request to the page. The session values are copied on every request, first
    ''' load or postback. The control setup runs only on first load and relies on view state to
    ''' survive postbacks.
    ''' </summary>
    Private Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        'Sessionが切れた場合、ログインからやり直し
        If Session("Param") Is Nothing Then
            ' Response.Redirect with only a URL ends the response. Nothing below runs for an
            ' expired session, so pm is always set by the time it is read.
            Response.Redirect("../KLKYO/login.aspx?mode=timeout")
        Else
            ' The session value must be a ClsCommon.Param_Struct. Any other type stored under
            ' "Param" makes CType throw instead of redirecting.
            pm = CType(Session("Param"), ClsCommon.Param_Struct)
        End If

        ' These copies run before the IsPostBack test, so postback handlers see current session
        ' values in the page fields even though the control setup below does not run again.
        guserid = pm.guserid

        ' The prefecture and insurer numbers are used both in the padded key and for the header
        ' codes. The insurer number alone decides which boxes are locked or hidden on first load.
        gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = pm.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
        ' The insurer number stays numeric here and is used three ways later. The two range tests
        ' compare it with 300–887 and 1–299, gchkkey pads it with "d3", and HCD pads it with
        ' "000". For any value from 0 to 999 the two paddings give the same three characters, so
        ' 42 becomes "042" in both and the key and the header code agree. For -5 both give "-005",
        ' and from 1000 upward both give four digits.
        gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = pm.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
        ' gﾈﾝｹﾞﾂ is formatted as "yyyyMM" and gﾈﾝﾄﾞ as "yyyy" in the key, so both must hold date
        ' values.
        gﾈﾝｹﾞﾂ = pm.gﾈﾝｹﾞﾂ
        ' gﾈﾝﾄﾞ reaches the page three times: only its year goes into gchkkey, the full date goes
        ' into the hidden NENDO box as "yyyy/MM/dd", and the whole date decides the heading
        ' branch. Because only the year reaches the key, 2019/01/01 and 2019/04/01 both start the
        ' key with "2019", even though the heading branch treats those two dates differently.
        gﾈﾝﾄﾞ = pm.gﾈﾝﾄﾞ
        ' gdiv is padded to two digits in the key. Values of 100 or more lengthen it.
        gdiv = pm.gdiv
        ' Page_Load itself never reads gmenu, gikbn1–3 or gskbn1–3; its only effect on them is to
        ' set these page fields. Each is a direct member-to-field assignment with no check or
        ' default. Whatever pm holds, including a type's default value, is what the page field
        ' receives.
        gmenu = pm.gmenu
        gikbn1 = pm.gikbn1
        gikbn2 = pm.gikbn2
        gikbn3 = pm.gikbn3
        gskbn1 = pm.gskbn1
        gskbn2 = pm.gskbn2
        gskbn3 = pm.gskbn3

        'キーの設定
        gchkkey = gﾈﾝﾄﾞ.ToString("yyyy") &
                    gﾈﾝｹﾞﾂ.ToString("yyyyMM") &
                    gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("d2") &
                    gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("d3") &
                    gdiv.ToString("d2")

        ' gchkkey, built just above, is a fixed-width concatenation only while each part stays
        ' within its width. "d2" and "d3" pad with zeros but never truncate, so a value of 100 or
        ' more for a d2 part adds a digit and shifts every later field. Example: fiscal year 2020,
        ' month 2020/06, prefecture 13, insurer 5, div 1 gives "2020" & "202006" & "13" & "005" &
        ' "01" = "20202020061300501", 17 characters. UpdChk is taken from the session only when
        ' present. When it is absent, gupdchk is left as it was, not reset.
        If Not Session("UpdChk") Is Nothing Then
            ' Session returns Object, so this assignment converts the stored value to gupdchk's
            ' type at run time. A stored value that cannot be converted throws on this line.
            ' Because the line sits outside the IsPostBack test, it throws on every request, first
            ' load and postback alike, for as long as that value stays in the session.
            gupdchk = Session("UpdChk")
        End If


        ' Everything inside this block runs once per page visit. ReadOnly, Visible, OnClientClick
        ' and the added attributes are carried to postbacks only through view state. If view state
        ' is turned off for a control, that control loses these settings on the first postback.
        If Not IsPostBack Then
            戻るボタン.OnClientClick = "return confirm('データの登録がされていません。よろしいですか？');"

            事業名転記.Visible = False
            ' Only pm.gLock = 1 counts as locked; any other value leaves the buttons as they are.
            ' The lock hides the buttons only. The ReadOnly state of the input boxes below does
            ' not depend on it. Clearing OnClientClick lets the back button leave without the
            ' unsaved-data prompt, since the register button is gone.
            If pm.gLock = 1 Then
                登録ボタン.Visible = False
                ﾁｪｯｸボタン.Visible = False
                事業名転記.Visible = False
                戻るボタン.OnClientClick = ""

            End If

            'データ入力欄を一旦無効化
            DIV31.ReadOnly = True
            ' Visible = False keeps the control out of the rendered HTML entirely, so the box is
            ' neither shown nor posted back. Its ReadOnly setting only takes effect if something
            ' later makes the box visible again. Every DIVnn box from 01 to 60 gets the same pair
            ' of settings, in no particular numeric order.
            DIV31.Visible = False
            ' The DIV list interleaves the four blocks of 15. DIV31, DIV01, DIV46 and DIV16 are
            ' all offset 1, in the third, first, fourth and second blocks (31 − 30, 1 − 0, 46 −
            ' 45, 16 − 15). The quickest way to confirm that none of the 60 boxes was dropped
            ' after editing this list is to check that all four boxes of each offset appear.
            DIV01.ReadOnly = True
            ' Server-side Visible = False is not a CSS hide. The element is absent from the HTML,
            ' so browser script cannot find it by id or show it. Only server code that sets
            ' Visible back to True can bring the box back.
            DIV01.Visible = False
            ' DIV46 opens the fourth block. A hidden box sends nothing back with the form, so on a
            ' postback DIV46.Text is whatever the server last set, carried in view state, never
            ' something the user typed. The same holds for every DIV box while it stays hidden.
            DIV46.ReadOnly = True
            DIV46.Visible = False
            DIV16.ReadOnly = True
            DIV16.Visible = False

            ' From here on the DIV boxes are handled in small groups. Each box still gets both
            ' ReadOnly = True and Visible = False, so the grouping carries no meaning of its own.
            DIV02.ReadOnly = True
            ' Offset 2 follows the same scheme. DIV02, DIV47 and DIV17 are here, and DIV32 follows
            ' after the blank line. Those are rows 02, 47, 17 and 32 of the first, fourth, second
            ' and third blocks.
            DIV02.Visible = False
            DIV47.ReadOnly = True
            DIV47.Visible = False
            DIV17.ReadOnly = True
            DIV17.Visible = False


            DIV32.ReadOnly = True
            DIV32.Visible = False

            ' DIV48 and DIV33 are offset 3 of the fourth and third blocks (48 − 45, 33 − 30).
            ' DIV18 and DIV03 complete that offset on the following lines, and DIV19 then moves on
            ' to offset 4.
            DIV48.ReadOnly = True
            DIV48.Visible = False
            DIV33.ReadOnly = True
            DIV33.Visible = False

            DIV18.ReadOnly = True
            DIV18.Visible = False

            DIV03.ReadOnly = True
            DIV03.Visible = False
            DIV19.ReadOnly = True
            DIV19.Visible = False

            DIV04.ReadOnly = True
            DIV04.Visible = False
            DIV34.ReadOnly = True
            DIV34.Visible = False
            DIV49.ReadOnly = True
            DIV49.Visible = False


            DIV35.ReadOnly = True
            DIV35.Visible = False

            DIV50.ReadOnly = True
            DIV50.Visible = False
            DIV05.ReadOnly = True
            DIV05.Visible = False
            DIV20.ReadOnly = True
            DIV20.Visible = False


            ' DIV36 and DIV51 are offset 6 of the third and fourth blocks (36 − 30, 51 − 45).
            ' DIV21 and DIV06, just after the blank line, complete that offset.
            DIV36.ReadOnly = True
            DIV36.Visible = False
            DIV51.ReadOnly = True
            DIV51.Visible = False

            DIV21.ReadOnly = True
            DIV21.Visible = False
            DIV06.ReadOnly = True
            DIV06.Visible = False

            DIV52.ReadOnly = True
            DIV52.Visible = False
            DIV22.ReadOnly = True
            DIV22.Visible = False
            DIV07.ReadOnly = True
            DIV07.Visible = False


            ' Here the grouping by offset loosens. DIV52, DIV22 and DIV07 just above already cover
            ' three rows of offset 7, and DIV37 completes it. DIV38, DIV23, DIV08 and DIV53 then
            ' cover offset 8 (38 − 30, 23 − 15, 8 − 0, 53 − 45).
            DIV37.ReadOnly = True
            DIV37.Visible = False
            DIV38.ReadOnly = True
            DIV38.Visible = False
            DIV23.ReadOnly = True
            DIV23.Visible = False

            DIV08.ReadOnly = True
            DIV08.Visible = False
            DIV53.ReadOnly = True
            DIV53.Visible = False
            DIV39.ReadOnly = True
            DIV39.Visible = False
            DIV24.ReadOnly = True
            DIV24.Visible = False
            DIV09.ReadOnly = True
            DIV09.Visible = False


            DIV54.ReadOnly = True
            DIV54.Visible = False
            DIV10.ReadOnly = True
            DIV10.Visible = False
            DIV40.ReadOnly = True
            DIV40.Visible = False

            DIV55.ReadOnly = True
            DIV55.Visible = False
            DIV25.ReadOnly = True
            DIV25.Visible = False

            DIV26.ReadOnly = True
            DIV26.Visible = False

            DIV56.ReadOnly = True
            DIV56.Visible = False
            DIV41.ReadOnly = True
            DIV41.Visible = False


            DIV11.ReadOnly = True
            DIV11.Visible = False
            DIV42.ReadOnly = True
            DIV42.Visible = False


            DIV12.ReadOnly = True
            DIV12.Visible = False
            DIV57.ReadOnly = True
            DIV57.Visible = False
            DIV27.ReadOnly = True
            DIV27.Visible = False

            DIV58.ReadOnly = True
            DIV58.Visible = False
            DIV43.ReadOnly = True
            DIV43.Visible = False
            DIV28.ReadOnly = True
            DIV28.Visible = False
            DIV13.ReadOnly = True
            DIV13.Visible = False

            DIV44.ReadOnly = True
            DIV44.Visible = False
            DIV29.ReadOnly = True
            DIV29.Visible = False
            DIV14.ReadOnly = True
            DIV14.Visible = False
            DIV59.ReadOnly = True
            DIV59.Visible = False

            DIV45.ReadOnly = True
            DIV45.Visible = False
            DIV30.ReadOnly = True
            DIV30.Visible = False
            DIV15.ReadOnly = True
            DIV15.Visible = False
            ' DIV60 is offset 15 of the fourth block (60 − 45) and the last DIV pair. With it, all
            ' 60 DIV boxes are read-only and hidden: four boxes for each of fifteen offsets.
            DIV60.ReadOnly = True
            DIV60.Visible = False

            ' NENDO is hidden yet gets its Text below. The value exists only on the server side
            ' and in view state, not as a field the user can see or post.
            NENDO.ReadOnly = True
            NENDO.Visible = False

            ' H0151 is locked but, unlike NENDO and the DIV boxes, stays visible.
            H0151.ReadOnly = True

            ' Across rows 01–60 the H0010nn, H0013nn, H0017nn, H0018nn and H0019nn boxes are
            ' read-only for every insurer number. Only the sets handled in the range test further
            ' down differ by insurer.
            H001001.ReadOnly = True
            ' Every row from 01 to 60 receives these five locks in one fixed column order: H0010,
            ' H0013, H0017, H0018, H0019. For row 07 they are H001007, H001307, H001707, H001807
            ' and H001907. A row listed with fewer than five would leave one column editable for
            ' that row alone.
            H001301.ReadOnly = True
            H001701.ReadOnly = True
            H001801.ReadOnly = True
            H001901.ReadOnly = True
            ' ReadOnly matters on postback as well as in the browser. A read-only TextBox does not
            ' take its Text from the posted form. Even if client script changes one of these
            ' H0010, H0013, H0017, H0018 or H0019 boxes, the server keeps the Text it already had,
            ' so values in these boxes change only through server code.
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
            ' Rows 07–09 are locked here for every insurer, even though the 1–299 branch further
            ' down hides 入力07–09. Locking and hiding come from separate lists that never consult
            ' each other. A box locked here stays locked whatever the insurer number, and either
            ' list can be changed without touching the other.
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
            ' The H15xx boxes and H1311 follow row 15 and are read-only for every insurer. Note
            ' that H1507 is not in the list.
            H1501.ReadOnly = True
            H1502.ReadOnly = True
            H1503.ReadOnly = True
            ' H1311 sits fourth in this list, between H1503 and H1504, and it takes the same
            ' fourth place in the onfocus list further down. H2311 holds that place in the H25xx
            ' set. Each line sets one box, so position changes nothing at run time, but keeping
            ' the lists in step makes them easy to compare.
            H1311.ReadOnly = True
            H1504.ReadOnly = True
            H1505.ReadOnly = True
            H1506.ReadOnly = True
            ' After H1506 this list goes straight to H1508, and the onfocus list below does the
            ' same. The H25xx set also steps from 06 to 08, while the H35xx and H45xx sets step
            ' from 05 to 08.
            H1508.ReadOnly = True
            H1509.ReadOnly = True
            ' Row 16 opens the second block. Rows 16–30 get only the five locks per row, and
            ' unlike rows 31–60 none of their H0161nn or H0016nn boxes is hidden. As a result, the
            ' range test's locks on rows 25–30 show in the browser for all six of the sets it
            ' covers.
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
            H001019.ReadOnly = True
            H001319.ReadOnly = True
            H001719.ReadOnly = True
            H001819.ReadOnly = True
            H001919.ReadOnly = True
            H001020.ReadOnly = True
            H001320.ReadOnly = True
            H001720.ReadOnly = True
            H001820.ReadOnly = True
            H001920.ReadOnly = True
            H001021.ReadOnly = True
            H001321.ReadOnly = True
            H001721.ReadOnly = True
            H001821.ReadOnly = True
            H001921.ReadOnly = True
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
            H001025.ReadOnly = True
            H001325.ReadOnly = True
            H001725.ReadOnly = True
            H001825.ReadOnly = True
            H001925.ReadOnly = True
            H001026.ReadOnly = True
            H001326.ReadOnly = True
            H001726.ReadOnly = True
            H001826.ReadOnly = True
            H001926.ReadOnly = True
            H001027.ReadOnly = True
            H001327.ReadOnly = True
            H001727.ReadOnly = True
            H001827.ReadOnly = True
            H001927.ReadOnly = True
            H001028.ReadOnly = True
            H001328.ReadOnly = True
            H001728.ReadOnly = True
            H001828.ReadOnly = True
            H001928.ReadOnly = True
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
            ' The H25xx boxes and H2311 follow row 30 and are locked the same way as the H15xx
            ' set.
            H2501.ReadOnly = True
            H2502.ReadOnly = True
            H2503.ReadOnly = True
            ' H2311 follows H2503 here just as H1311 follows H1503. It is the only box in the
            ' H25xx lock list numbered outside the H25 series.
            H2311.ReadOnly = True
            H2504.ReadOnly = True
            H2505.ReadOnly = True
            H2506.ReadOnly = True
            H2508.ReadOnly = True
            H2509.ReadOnly = True
            ' Row 31 opens the third block, and the layout of this list changes from here: the
            ' hide pairs run ahead of the lock rows. After row 31's locks come the hides for rows
            ' 31–33, and after row 32's locks come those for 34 and 35. The list goes on two rows
            ' at a time, so every hide for rows 31–45 is done right after row 37's locks.
            H001031.ReadOnly = True
            H001331.ReadOnly = True
            H001731.ReadOnly = True
            H001831.ReadOnly = True
            H001931.ReadOnly = True
            ' From row 31 on, the H0161nn and H0016nn boxes for rows 31–60 are hidden rather than
            ' merely locked. Hidden boxes render nothing, so the range test further down has no
            ' visible effect on rows 40–45 and 55–60 of these two sets.
            H016131.Visible = False
            ' Both boxes of a row are hidden together, here H016131 and H001631 for row 31. No
            ' ReadOnly is set on them here, so outside 300–887 they are hidden but not locked.
            ' Since a hidden box is not rendered, the user cannot reach them either way. The focus
            ' search below also skips them, because it requires Visible.
            H001631.Visible = False
            H016132.Visible = False
            H001632.Visible = False
            H016133.Visible = False
            H001633.Visible = False
            H001032.ReadOnly = True
            H001332.ReadOnly = True
            H001732.ReadOnly = True
            H001832.ReadOnly = True
            H001932.ReadOnly = True
            H016134.Visible = False
            H001634.Visible = False
            H016135.Visible = False
            H001635.Visible = False
            H001033.ReadOnly = True
            H001333.ReadOnly = True
            H001733.ReadOnly = True
            H001833.ReadOnly = True
            H001933.ReadOnly = True
            H016136.Visible = False
            H001636.Visible = False
            H016137.Visible = False
            H001637.Visible = False
            H001034.ReadOnly = True
            H001334.ReadOnly = True
            H001734.ReadOnly = True
            H001834.ReadOnly = True
            H001934.ReadOnly = True
            H016138.Visible = False
            H001638.Visible = False
            H016139.Visible = False
            H001639.Visible = False
            H001035.ReadOnly = True
            H001335.ReadOnly = True
            H001735.ReadOnly = True
            H001835.ReadOnly = True
            H001935.ReadOnly = True
            H016140.Visible = False
            H001640.Visible = False
            H016141.Visible = False
            H001641.Visible = False
            H001036.ReadOnly = True
            H001336.ReadOnly = True
            H001736.ReadOnly = True
            H001836.ReadOnly = True
            H001936.ReadOnly = True
            H016142.Visible = False
            H001642.Visible = False
            H016143.Visible = False
            H001643.Visible = False
            H001037.ReadOnly = True
            H001337.ReadOnly = True
            H001737.ReadOnly = True
            H001837.ReadOnly = True
            H001937.ReadOnly = True
            H016144.Visible = False
            H001644.Visible = False
            H016145.Visible = False
            H001645.Visible = False
            ' The H0001nn boxes for rows 01–60 are both read-only and hidden for every insurer,
            ' set in groups of four spaced 15 apart (01, 16, 31, 46 and so on).
            H000101.ReadOnly = True
            H000101.Visible = False
            H000116.ReadOnly = True
            H000116.Visible = False
            H000131.ReadOnly = True
            H000131.Visible = False
            H000146.ReadOnly = True
            H000146.Visible = False
            ' Row 38's locks come after the first H0001nn group. From here to row 45, lock rows
            ' and H0001nn groups alternate in no fixed ratio; for example, three groups fall
            ' between rows 43 and 44. All fifteen groups, covering rows 01–60 of that set, are
            ' done before row 45's locks.
            H001038.ReadOnly = True
            H001338.ReadOnly = True
            H001738.ReadOnly = True
            H001838.ReadOnly = True
            H001938.ReadOnly = True
            ' Each H0001nn group covers one offset across all four blocks, here rows 02, 17, 32
            ' and 47. Each group sets both ReadOnly and Visible, whereas the H0161nn and H0016nn
            ' hides set Visible only.
            H000102.ReadOnly = True
            H000102.Visible = False
            H000117.ReadOnly = True
            H000117.Visible = False
            H000132.ReadOnly = True
            H000132.Visible = False
            H000147.ReadOnly = True
            H000147.Visible = False
            H000103.ReadOnly = True
            H000103.Visible = False
            H000118.ReadOnly = True
            H000118.Visible = False
            H000133.ReadOnly = True
            H000133.Visible = False
            H000148.ReadOnly = True
            H000148.Visible = False
            H001039.ReadOnly = True
            H001339.ReadOnly = True
            H001739.ReadOnly = True
            H001839.ReadOnly = True
            H001939.ReadOnly = True
            H000104.ReadOnly = True
            H000104.Visible = False
            H000119.ReadOnly = True
            H000119.Visible = False
            H000134.ReadOnly = True
            H000134.Visible = False
            H000149.ReadOnly = True
            H000149.Visible = False
            H000105.ReadOnly = True
            H000105.Visible = False
            H000120.ReadOnly = True
            H000120.Visible = False
            H000135.ReadOnly = True
            H000135.Visible = False
            H000150.ReadOnly = True
            H000150.Visible = False
            H001040.ReadOnly = True
            H001340.ReadOnly = True
            H001740.ReadOnly = True
            H001840.ReadOnly = True
            H001940.ReadOnly = True
            H000106.ReadOnly = True
            H000106.Visible = False
            H000121.ReadOnly = True
            H000121.Visible = False
            H000136.ReadOnly = True
            H000136.Visible = False
            H000151.ReadOnly = True
            H000151.Visible = False
            H000107.ReadOnly = True
            H000107.Visible = False
            H000122.ReadOnly = True
            H000122.Visible = False
            H000137.ReadOnly = True
            H000137.Visible = False
            H000152.ReadOnly = True
            H000152.Visible = False
            H001041.ReadOnly = True
            H001341.ReadOnly = True
            H001741.ReadOnly = True
            H001841.ReadOnly = True
            H001941.ReadOnly = True
            H000108.ReadOnly = True
            H000108.Visible = False
            H000123.ReadOnly = True
            H000123.Visible = False
            H000138.ReadOnly = True
            H000138.Visible = False
            H000153.ReadOnly = True
            H000153.Visible = False
            H000109.ReadOnly = True
            H000109.Visible = False
            H000124.ReadOnly = True
            H000124.Visible = False
            H000139.ReadOnly = True
            H000139.Visible = False
            H000154.ReadOnly = True
            H000154.Visible = False
            H001042.ReadOnly = True
            H001342.ReadOnly = True
            H001742.ReadOnly = True
            H001842.ReadOnly = True
            H001942.ReadOnly = True
            H000110.ReadOnly = True
            H000110.Visible = False
            H000125.ReadOnly = True
            H000125.Visible = False
            H000140.ReadOnly = True
            H000140.Visible = False
            H000155.ReadOnly = True
            H000155.Visible = False
            H000111.ReadOnly = True
            H000111.Visible = False
            H000126.ReadOnly = True
            H000126.Visible = False
            H000141.ReadOnly = True
            H000141.Visible = False
            H000156.ReadOnly = True
            H000156.Visible = False
            H001043.ReadOnly = True
            H001343.ReadOnly = True
            H001743.ReadOnly = True
            H001843.ReadOnly = True
            H001943.ReadOnly = True
            H000112.ReadOnly = True
            H000112.Visible = False
            H000127.ReadOnly = True
            H000127.Visible = False
            H000142.ReadOnly = True
            H000142.Visible = False
            H000157.ReadOnly = True
            H000157.Visible = False
            H000113.ReadOnly = True
            H000113.Visible = False
            H000128.ReadOnly = True
            H000128.Visible = False
            H000143.ReadOnly = True
            H000143.Visible = False
            H000158.ReadOnly = True
            H000158.Visible = False
            H000114.ReadOnly = True
            H000114.Visible = False
            H000129.ReadOnly = True
            H000129.Visible = False
            H000144.ReadOnly = True
            H000144.Visible = False
            H000159.ReadOnly = True
            H000159.Visible = False
            H001044.ReadOnly = True
            H001344.ReadOnly = True
            H001744.ReadOnly = True
            H001844.ReadOnly = True
            H001944.ReadOnly = True
            H000115.ReadOnly = True
            H000115.Visible = False
            H000130.ReadOnly = True
            H000130.Visible = False
            H000145.ReadOnly = True
            H000145.Visible = False
            H000160.ReadOnly = True
            H000160.Visible = False
            H001045.ReadOnly = True
            H001345.ReadOnly = True
            H001745.ReadOnly = True
            H001845.ReadOnly = True
            H001945.ReadOnly = True
            ' The H35xx set follows row 45. It has no H3506 and no H3x11 box, unlike the H15xx and
            ' H25xx sets.
            H3501.ReadOnly = True
            H3502.ReadOnly = True
            H3503.ReadOnly = True
            H3504.ReadOnly = True
            H3505.ReadOnly = True
            H3508.ReadOnly = True
            H3509.ReadOnly = True
            ' Row 46 opens the fourth block and repeats the third block's layout, with hide pairs
            ' running ahead of the lock rows. The hides start with rows 46–48 and end with rows 59
            ' and 60 right after row 52's locks.
            H001046.ReadOnly = True
            H001346.ReadOnly = True
            H001746.ReadOnly = True
            H001846.ReadOnly = True
            H001946.ReadOnly = True
            ' Rows 46–60 repeat the pattern of rows 31–45: the H0161nn and H0016nn pair is hidden
            ' for each row.
            H016146.Visible = False
            H001646.Visible = False
            H016147.Visible = False
            H001647.Visible = False
            H016148.Visible = False
            H001648.Visible = False
            H001047.ReadOnly = True
            H001347.ReadOnly = True
            H001747.ReadOnly = True
            H001847.ReadOnly = True
            H001947.ReadOnly = True
            H016149.Visible = False
            H001649.Visible = False
            H016150.Visible = False
            H001650.Visible = False
            H001048.ReadOnly = True
            H001348.ReadOnly = True
            H001748.ReadOnly = True
            H001848.ReadOnly = True
            H001948.ReadOnly = True
            H016151.Visible = False
            H001651.Visible = False
            H016152.Visible = False
            H001652.Visible = False
            H001049.ReadOnly = True
            H001349.ReadOnly = True
            H001749.ReadOnly = True
            H001849.ReadOnly = True
            H001949.ReadOnly = True
            H016153.Visible = False
            H001653.Visible = False
            H016154.Visible = False
            H001654.Visible = False
            H001050.ReadOnly = True
            H001350.ReadOnly = True
            H001750.ReadOnly = True
            H001850.ReadOnly = True
            H001950.ReadOnly = True
            H016155.Visible = False
            H001655.Visible = False
            H016156.Visible = False
            H001656.Visible = False
            H001051.ReadOnly = True
            H001351.ReadOnly = True
            H001751.ReadOnly = True
            H001851.ReadOnly = True
            H001951.ReadOnly = True
            H016157.Visible = False
            H001657.Visible = False
            H016158.Visible = False
            H001658.Visible = False
            H001052.ReadOnly = True
            H001352.ReadOnly = True
            H001752.ReadOnly = True
            H001852.ReadOnly = True
            H001952.ReadOnly = True
            H016159.Visible = False
            H001659.Visible = False
            H016160.Visible = False
            H001660.Visible = False
            H001053.ReadOnly = True
            H001353.ReadOnly = True
            H001753.ReadOnly = True
            H001853.ReadOnly = True
            H001953.ReadOnly = True
            ' Rows 53–60 only lock the five always-read-only sets here, because their H0161nn and
            ' H0016nn boxes were already hidden above.
            H001054.ReadOnly = True
            H001354.ReadOnly = True
            H001754.ReadOnly = True
            H001854.ReadOnly = True
            H001954.ReadOnly = True
            H001055.ReadOnly = True
            H001355.ReadOnly = True
            H001755.ReadOnly = True
            H001855.ReadOnly = True
            H001955.ReadOnly = True
            H001056.ReadOnly = True
            H001356.ReadOnly = True
            H001756.ReadOnly = True
            H001856.ReadOnly = True
            H001956.ReadOnly = True
            H001057.ReadOnly = True
            H001357.ReadOnly = True
            H001757.ReadOnly = True
            H001857.ReadOnly = True
            H001957.ReadOnly = True
            H001058.ReadOnly = True
            H001358.ReadOnly = True
            H001758.ReadOnly = True
            H001858.ReadOnly = True
            H001958.ReadOnly = True
            H001059.ReadOnly = True
            H001359.ReadOnly = True
            H001759.ReadOnly = True
            H001859.ReadOnly = True
            H001959.ReadOnly = True
            H001060.ReadOnly = True
            H001360.ReadOnly = True
            H001760.ReadOnly = True
            H001860.ReadOnly = True
            H001960.ReadOnly = True
            ' The H45xx set follows row 60 and matches the H35xx set's members.
            H4501.ReadOnly = True
            H4502.ReadOnly = True
            H4503.ReadOnly = True
            H4504.ReadOnly = True
            H4505.ReadOnly = True
            H4508.ReadOnly = True
            H4509.ReadOnly = True

            ' The range is inclusive at both ends. Insurer numbers 300 and 887 lock these boxes;
            ' 299 and 888 do not. Within the range, rows 10–15, 25–30, 40–45 and 55–60 become
            ' read-only in the H0011nn, H0012nn, H0014nn, H0015nn, H0016nn and H0161nn sets. Rows
            ' 01–09, 16–24, 31–39 and 46–54 of those sets keep whatever state earlier lines gave
            ' them. Outside the range, including 888 and above, none of these boxes is locked
            ' here.
            If (gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 300) And (gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 887) Then
                ' Each locked row sets six boxes in one fixed order: H0011, H0012, H0014, H0015,
                ' H0016, H0161. For row 10 that is H001110 through H016110. These are exactly the
                ' sets the unconditional list above leaves alone, so for insurers 300–887 rows
                ' 10–15 end up with all of their H0010–H0019 and H0161 boxes read-only. The same
                ' holds for the other three runs.
                H001110.ReadOnly = True
                H001210.ReadOnly = True
                H001410.ReadOnly = True
                H001510.ReadOnly = True
                H001610.ReadOnly = True
                H016110.ReadOnly = True
                H001111.ReadOnly = True
                H001211.ReadOnly = True
                H001411.ReadOnly = True
                H001511.ReadOnly = True
                H001611.ReadOnly = True
                H016111.ReadOnly = True
                ' The postback rule noted for the always-locked sets applies here too. For
                ' insurers 300–887, a value placed in one of these boxes by client script is not
                ' taken from the posted form, and the server keeps the Text it already had.
                H001112.ReadOnly = True
                H001212.ReadOnly = True
                H001412.ReadOnly = True
                H001512.ReadOnly = True
                H001612.ReadOnly = True
                H016112.ReadOnly = True
                ' Rows 13–15 are the last three of this run, and the same numbers belong to the 入力
                ' boxes that the Else branch below hides. For insurers 300–887 both things happen.
                ' For 0, negative numbers and 888 upward, only the hiding happens, and these six
                ' sets stay unlocked on those rows.
                H001113.ReadOnly = True
                H001213.ReadOnly = True
                H001413.ReadOnly = True
                H001513.ReadOnly = True
                H001613.ReadOnly = True
                H016113.ReadOnly = True
                H001114.ReadOnly = True
                H001214.ReadOnly = True
                H001414.ReadOnly = True
                H001514.ReadOnly = True
                H001614.ReadOnly = True
                H016114.ReadOnly = True
                ' Row 15 ends the first run. The test then jumps to row 25, so rows 16–24 of these
                ' six sets are never locked by insurer number.
                H001115.ReadOnly = True
                H001215.ReadOnly = True
                H001415.ReadOnly = True
                H001515.ReadOnly = True
                H001615.ReadOnly = True
                H016115.ReadOnly = True
                ' Rows 25–30 are offsets 10–15 of the second block (25 − 15 = 10, 30 − 15 = 15),
                ' the same offsets as rows 10–15 in the first block. Each run ends at its block's
                ' last row, so every run covers the final six rows of a block.
                H001125.ReadOnly = True
                H001225.ReadOnly = True
                H001425.ReadOnly = True
                H001525.ReadOnly = True
                H001625.ReadOnly = True
                H016125.ReadOnly = True
                H001126.ReadOnly = True
                H001226.ReadOnly = True
                H001426.ReadOnly = True
                H001526.ReadOnly = True
                H001626.ReadOnly = True
                H016126.ReadOnly = True
                H001127.ReadOnly = True
                H001227.ReadOnly = True
                H001427.ReadOnly = True
                H001527.ReadOnly = True
                H001627.ReadOnly = True
                H016127.ReadOnly = True
                H001128.ReadOnly = True
                H001228.ReadOnly = True
                H001428.ReadOnly = True
                H001528.ReadOnly = True
                H001628.ReadOnly = True
                H016128.ReadOnly = True
                H001129.ReadOnly = True
                H001229.ReadOnly = True
                H001429.ReadOnly = True
                H001529.ReadOnly = True
                H001629.ReadOnly = True
                H016129.ReadOnly = True
                H001130.ReadOnly = True
                H001230.ReadOnly = True
                H001430.ReadOnly = True
                H001530.ReadOnly = True
                H001630.ReadOnly = True
                H016130.ReadOnly = True
                ' Rows 40–45 are offsets 10–15 of the third block (40 − 30 = 10, 45 − 30 = 15),
                ' keeping the same six-row run in each block.
                H001140.ReadOnly = True
                H001240.ReadOnly = True
                H001440.ReadOnly = True
                H001540.ReadOnly = True
                H001640.ReadOnly = True
                H016140.ReadOnly = True
                H001141.ReadOnly = True
                H001241.ReadOnly = True
                H001441.ReadOnly = True
                H001541.ReadOnly = True
                H001641.ReadOnly = True
                H016141.ReadOnly = True
                H001142.ReadOnly = True
                H001242.ReadOnly = True
                H001442.ReadOnly = True
                H001542.ReadOnly = True
                H001642.ReadOnly = True
                H016142.ReadOnly = True
                H001143.ReadOnly = True
                H001243.ReadOnly = True
                H001443.ReadOnly = True
                H001543.ReadOnly = True
                H001643.ReadOnly = True
                H016143.ReadOnly = True
                H001144.ReadOnly = True
                H001244.ReadOnly = True
                H001444.ReadOnly = True
                H001544.ReadOnly = True
                H001644.ReadOnly = True
                H016144.ReadOnly = True
                H001145.ReadOnly = True
                H001245.ReadOnly = True
                H001445.ReadOnly = True
                H001545.ReadOnly = True
                H001645.ReadOnly = True
                H016145.ReadOnly = True
                ' Rows 55–60 are offsets 10–15 of the fourth block (55 − 45 = 10) and form the
                ' last run. In all, the test covers 24 rows, four runs of six, with six boxes per
                ' row: 144 ReadOnly settings.
                H001155.ReadOnly = True
                H001255.ReadOnly = True
                H001455.ReadOnly = True
                H001555.ReadOnly = True
                H001655.ReadOnly = True
                H016155.ReadOnly = True
                H001156.ReadOnly = True
                H001256.ReadOnly = True
                H001456.ReadOnly = True
                H001556.ReadOnly = True
                H001656.ReadOnly = True
                H016156.ReadOnly = True
                H001157.ReadOnly = True
                H001257.ReadOnly = True
                H001457.ReadOnly = True
                H001557.ReadOnly = True
                H001657.ReadOnly = True
                H016157.ReadOnly = True
                H001158.ReadOnly = True
                H001258.ReadOnly = True
                H001458.ReadOnly = True
                H001558.ReadOnly = True
                H001658.ReadOnly = True
                H016158.ReadOnly = True
                H001159.ReadOnly = True
                H001259.ReadOnly = True
                H001459.ReadOnly = True
                H001559.ReadOnly = True
                H001659.ReadOnly = True
                H016159.ReadOnly = True
                H001160.ReadOnly = True
                H001260.ReadOnly = True
                H001460.ReadOnly = True
                H001560.ReadOnly = True
                H001660.ReadOnly = True
                H016160.ReadOnly = True
            End If

            ' The two ranges are not complementary to the one above. Numbers 1–299 take this
            ' branch. Everything else takes the Else branch, including 0, negative values and
            ' anything from 888 up. For example, insurer 5 hides 入力07–09, 22–24, 37–39 and 52–54.
            ' Insurer 300 hides 入力13–15, 28–30, 43–45 and 58–60 and also gets the locks above.
            ' Insurer 900 hides the same 入力 set as 300 but keeps those boxes editable. Both hidden
            ' sets repeat every 15, matching the four blocks of 15 rows closed by the H15xx,
            ' H25xx, H35xx and H45xx boxes.
            If (gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1) And (gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299) Then
                入力07.Visible = False
                入力08.Visible = False
                入力09.Visible = False
                入力22.Visible = False
                入力23.Visible = False
                入力24.Visible = False
                入力37.Visible = False
                入力38.Visible = False
                入力39.Visible = False
                入力52.Visible = False
                入力53.Visible = False
                入力54.Visible = False
            Else
                入力13.Visible = False
                入力14.Visible = False
                入力15.Visible = False
                入力28.Visible = False
                入力29.Visible = False
                入力30.Visible = False
                入力43.Visible = False
                入力44.Visible = False
                入力45.Visible = False
                入力58.Visible = False
                入力59.Visible = False
                入力60.Visible = False
            End If

            ' Selecting the contents on focus means typing replaces the old value instead of
            ' appending to it. The handler is added to every box in the grid, including read-only
            ' ones. Boxes hidden above are not rendered, so their attribute never reaches the
            ' browser.
            DIV31.Attributes.Add("onfocus", "this.select();")
            ' Handlers are added to the DIV boxes in exactly the order they were locked and hidden
            ' above, starting DIV31, DIV01, DIV46, DIV16, so the two 60-line lists can be compared
            ' line for line. This runs after view-state tracking has begun, so each added
            ' attribute is saved in view state and is kept on postbacks without this block running
            ' again.
            DIV01.Attributes.Add("onfocus", "this.select();")
            DIV46.Attributes.Add("onfocus", "this.select();")
            DIV16.Attributes.Add("onfocus", "this.select();")
            DIV02.Attributes.Add("onfocus", "this.select();")
            DIV47.Attributes.Add("onfocus", "this.select();")
            DIV17.Attributes.Add("onfocus", "this.select();")
            DIV32.Attributes.Add("onfocus", "this.select();")
            DIV48.Attributes.Add("onfocus", "this.select();")
            DIV33.Attributes.Add("onfocus", "this.select();")
            DIV18.Attributes.Add("onfocus", "this.select();")
            DIV03.Attributes.Add("onfocus", "this.select();")
            DIV19.Attributes.Add("onfocus", "this.select();")
            DIV04.Attributes.Add("onfocus", "this.select();")
            DIV34.Attributes.Add("onfocus", "this.select();")
            DIV49.Attributes.Add("onfocus", "this.select();")
            DIV35.Attributes.Add("onfocus", "this.select();")

            DIV50.Attributes.Add("onfocus", "this.select();")
            DIV05.Attributes.Add("onfocus", "this.select();")
            DIV20.Attributes.Add("onfocus", "this.select();")
            DIV36.Attributes.Add("onfocus", "this.select();")
            DIV51.Attributes.Add("onfocus", "this.select();")
            DIV21.Attributes.Add("onfocus", "this.select();")
            DIV06.Attributes.Add("onfocus", "this.select();")

            DIV52.Attributes.Add("onfocus", "this.select();")
            DIV22.Attributes.Add("onfocus", "this.select();")
            DIV07.Attributes.Add("onfocus", "this.select();")
            DIV37.Attributes.Add("onfocus", "this.select();")
            DIV38.Attributes.Add("onfocus", "this.select();")
            DIV23.Attributes.Add("onfocus", "this.select();")
            DIV08.Attributes.Add("onfocus", "this.select();")

            DIV53.Attributes.Add("onfocus", "this.select();")
            DIV39.Attributes.Add("onfocus", "this.select();")
            DIV24.Attributes.Add("onfocus", "this.select();")
            DIV09.Attributes.Add("onfocus", "this.select();")
            DIV54.Attributes.Add("onfocus", "this.select();")
            DIV10.Attributes.Add("onfocus", "this.select();")
            DIV40.Attributes.Add("onfocus", "this.select();")
            DIV55.Attributes.Add("onfocus", "this.select();")
            DIV25.Attributes.Add("onfocus", "this.select();")
            DIV26.Attributes.Add("onfocus", "this.select();")
            DIV56.Attributes.Add("onfocus", "this.select();")
            DIV41.Attributes.Add("onfocus", "this.select();")
            DIV11.Attributes.Add("onfocus", "this.select();")
            DIV42.Attributes.Add("onfocus", "this.select();")
            DIV12.Attributes.Add("onfocus", "this.select();")
            DIV57.Attributes.Add("onfocus", "this.select();")
            DIV27.Attributes.Add("onfocus", "this.select();")
            DIV58.Attributes.Add("onfocus", "this.select();")
            DIV43.Attributes.Add("onfocus", "this.select();")
            DIV28.Attributes.Add("onfocus", "this.select();")
            DIV13.Attributes.Add("onfocus", "this.select();")
            DIV44.Attributes.Add("onfocus", "this.select();")
            DIV29.Attributes.Add("onfocus", "this.select();")
            DIV14.Attributes.Add("onfocus", "this.select();")
            DIV59.Attributes.Add("onfocus", "this.select();")
            DIV45.Attributes.Add("onfocus", "this.select();")
            DIV30.Attributes.Add("onfocus", "this.select();")
            DIV15.Attributes.Add("onfocus", "this.select();")
            DIV60.Attributes.Add("onfocus", "this.select();")

            ' NENDO is hidden, so its handler is never rendered. H0151 is read-only but visible,
            ' so selection still applies there.
            NENDO.Attributes.Add("onfocus", "this.select();")
            H0151.Attributes.Add("onfocus", "this.select();")
            ' Unlike the ReadOnly list, this list includes the H0011nn, H0012nn, H0014nn, H0015nn,
            ' H0016nn and H0161nn sets. Those boxes get select-on-focus whether or not the range
            ' test locked them.
            H001001.Attributes.Add("onfocus", "this.select();")
            ' For rows 01–30, each row gets eleven handlers in one column order: H0010, H0011,
            ' H0012, H0013, H0161, H0014, H0015, H0016, H0017, H0018, H0019. H0161 sits fifth,
            ' between H0013 and H0014. The hide and range-test lists instead place it next to
            ' H0016.
            H001101.Attributes.Add("onfocus", "this.select();")
            H001201.Attributes.Add("onfocus", "this.select();")
            H001301.Attributes.Add("onfocus", "this.select();")
            ' Page_Load sets neither ReadOnly nor Visible on rows 01–09 and 16–24 of the six
            ' range-test sets, H016101 among them, so those boxes keep their declared state for
            ' every insurer. The focus search below accepts only boxes that are visible and not
            ' read-only. Boxes from the five always-locked sets never qualify.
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
            ' Rows 07–09 get all eleven handlers even for insurers 1–299, where 入力07–09 are
            ' hidden. Nothing in this handler list tests the insurer number, so every insurer gets
            ' the same set of attributes.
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
            ' Row 10 is the first row where all six range-test boxes can be read-only. The handler
            ' list keeps the same shape for it, so locked and unlocked rows differ only in the
            ' range test above, not here.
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
            ' The summary boxes after each 15-row block get the same handler; the H25xx, H35xx and
            ' H45xx lists below follow the same rule.
            H1501.Attributes.Add("onfocus", "this.select();")
            H1502.Attributes.Add("onfocus", "this.select();")
            H1503.Attributes.Add("onfocus", "this.select();")
            H1311.Attributes.Add("onfocus", "this.select();")
            H1504.Attributes.Add("onfocus", "this.select();")
            H1505.Attributes.Add("onfocus", "this.select();")
            H1506.Attributes.Add("onfocus", "this.select();")
            H1508.Attributes.Add("onfocus", "this.select();")
            H1509.Attributes.Add("onfocus", "this.select();")
            ' Rows 16–30 repeat the eleven-handler row pattern of rows 01–15 unchanged. None of
            ' their boxes is hidden, and the lock list's layout only changes at row 31.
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
            H001019.Attributes.Add("onfocus", "this.select();")
            H001119.Attributes.Add("onfocus", "this.select();")
            H001219.Attributes.Add("onfocus", "this.select();")
            H001319.Attributes.Add("onfocus", "this.select();")
            H016119.Attributes.Add("onfocus", "this.select();")
            H001419.Attributes.Add("onfocus", "this.select();")
            H001519.Attributes.Add("onfocus", "this.select();")
            H001619.Attributes.Add("onfocus", "this.select();")
            H001719.Attributes.Add("onfocus", "this.select();")
            H001819.Attributes.Add("onfocus", "this.select();")
            H001919.Attributes.Add("onfocus", "this.select();")
            H001020.Attributes.Add("onfocus", "this.select();")
            H001120.Attributes.Add("onfocus", "this.select();")
            H001220.Attributes.Add("onfocus", "this.select();")
            H001320.Attributes.Add("onfocus", "this.select();")
            H016120.Attributes.Add("onfocus", "this.select();")
            H001420.Attributes.Add("onfocus", "this.select();")
            H001520.Attributes.Add("onfocus", "this.select();")
            H001620.Attributes.Add("onfocus", "this.select();")
            H001720.Attributes.Add("onfocus", "this.select();")
            H001820.Attributes.Add("onfocus", "this.select();")
            H001920.Attributes.Add("onfocus", "this.select();")
            H001021.Attributes.Add("onfocus", "this.select();")
            H001121.Attributes.Add("onfocus", "this.select();")
            H001221.Attributes.Add("onfocus", "this.select();")
            H001321.Attributes.Add("onfocus", "this.select();")
            H016121.Attributes.Add("onfocus", "this.select();")
            H001421.Attributes.Add("onfocus", "this.select();")
            H001521.Attributes.Add("onfocus", "this.select();")
            H001621.Attributes.Add("onfocus", "this.select();")
            H001721.Attributes.Add("onfocus", "this.select();")
            H001821.Attributes.Add("onfocus", "this.select();")
            H001921.Attributes.Add("onfocus", "this.select();")
            H001022.Attributes.Add("onfocus", "this.select();")
            H001122.Attributes.Add("onfocus", "this.select();")
            H001222.Attributes.Add("onfocus", "this.select();")
            H001322.Attributes.Add("onfocus", "this.select();")
            H016122.Attributes.Add("onfocus", "this.select();")
            H001422.Attributes.Add("onfocus", "this.select();")
            H001522.Attributes.Add("onfocus", "this.select();")
            H001622.Attributes.Add("onfocus", "this.select();")
            H001722.Attributes.Add("onfocus", "this.select();")
            H001822.Attributes.Add("onfocus", "this.select();")
            H001922.Attributes.Add("onfocus", "this.select();")
            H001023.Attributes.Add("onfocus", "this.select();")
            H001123.Attributes.Add("onfocus", "this.select();")
            H001223.Attributes.Add("onfocus", "this.select();")
            H001323.Attributes.Add("onfocus", "this.select();")
            H016123.Attributes.Add("onfocus", "this.select();")
            H001423.Attributes.Add("onfocus", "this.select();")
            H001523.Attributes.Add("onfocus", "this.select();")
            H001623.Attributes.Add("onfocus", "this.select();")
            H001723.Attributes.Add("onfocus", "this.select();")
            H001823.Attributes.Add("onfocus", "this.select();")
            H001923.Attributes.Add("onfocus", "this.select();")
            H001024.Attributes.Add("onfocus", "this.select();")
            H001124.Attributes.Add("onfocus", "this.select();")
            H001224.Attributes.Add("onfocus", "this.select();")
            H001324.Attributes.Add("onfocus", "this.select();")
            H016124.Attributes.Add("onfocus", "this.select();")
            H001424.Attributes.Add("onfocus", "this.select();")
            H001524.Attributes.Add("onfocus", "this.select();")
            H001624.Attributes.Add("onfocus", "this.select();")
            H001724.Attributes.Add("onfocus", "this.select();")
            H001824.Attributes.Add("onfocus", "this.select();")
            H001924.Attributes.Add("onfocus", "this.select();")
            H001025.Attributes.Add("onfocus", "this.select();")
            H001125.Attributes.Add("onfocus", "this.select();")
            H001225.Attributes.Add("onfocus", "this.select();")
            H001325.Attributes.Add("onfocus", "this.select();")
            H016125.Attributes.Add("onfocus", "this.select();")
            H001425.Attributes.Add("onfocus", "this.select();")
            H001525.Attributes.Add("onfocus", "this.select();")
            H001625.Attributes.Add("onfocus", "this.select();")
            H001725.Attributes.Add("onfocus", "this.select();")
            H001825.Attributes.Add("onfocus", "this.select();")
            H001925.Attributes.Add("onfocus", "this.select();")
            H001026.Attributes.Add("onfocus", "this.select();")
            H001126.Attributes.Add("onfocus", "this.select();")
            H001226.Attributes.Add("onfocus", "this.select();")
            H001326.Attributes.Add("onfocus", "this.select();")
            H016126.Attributes.Add("onfocus", "this.select();")
            H001426.Attributes.Add("onfocus", "this.select();")
            H001526.Attributes.Add("onfocus", "this.select();")
            H001626.Attributes.Add("onfocus", "this.select();")
            H001726.Attributes.Add("onfocus", "this.select();")
            H001826.Attributes.Add("onfocus", "this.select();")
            H001926.Attributes.Add("onfocus", "this.select();")

            H001027.Attributes.Add("onfocus", "this.select();")
            H001127.Attributes.Add("onfocus", "this.select();")
            H001227.Attributes.Add("onfocus", "this.select();")
            H001327.Attributes.Add("onfocus", "this.select();")
            H016127.Attributes.Add("onfocus", "this.select();")
            H001427.Attributes.Add("onfocus", "this.select();")
            H001527.Attributes.Add("onfocus", "this.select();")
            H001627.Attributes.Add("onfocus", "this.select();")
            H001727.Attributes.Add("onfocus", "this.select();")
            H001827.Attributes.Add("onfocus", "this.select();")
            H001927.Attributes.Add("onfocus", "this.select();")

            H001028.Attributes.Add("onfocus", "this.select();")
            H001128.Attributes.Add("onfocus", "this.select();")
            H001228.Attributes.Add("onfocus", "this.select();")
            H001328.Attributes.Add("onfocus", "this.select();")
            H016128.Attributes.Add("onfocus", "this.select();")
            H001428.Attributes.Add("onfocus", "this.select();")
            H001528.Attributes.Add("onfocus", "this.select();")
            H001628.Attributes.Add("onfocus", "this.select();")
            H001728.Attributes.Add("onfocus", "this.select();")
            H001828.Attributes.Add("onfocus", "this.select();")
            H001928.Attributes.Add("onfocus", "this.select();")
            H001029.Attributes.Add("onfocus", "this.select();")
            H001129.Attributes.Add("onfocus", "this.select();")
            H001229.Attributes.Add("onfocus", "this.select();")
            H001329.Attributes.Add("onfocus", "this.select();")
            H016129.Attributes.Add("onfocus", "this.select();")
            H001429.Attributes.Add("onfocus", "this.select();")
            H001529.Attributes.Add("onfocus", "this.select();")
            H001629.Attributes.Add("onfocus", "this.select();")
            H001729.Attributes.Add("onfocus", "this.select();")
            H001829.Attributes.Add("onfocus", "this.select();")
            H001929.Attributes.Add("onfocus", "this.select();")
            H001030.Attributes.Add("onfocus", "this.select();")
            H001130.Attributes.Add("onfocus", "this.select();")
            H001230.Attributes.Add("onfocus", "this.select();")
            H001330.Attributes.Add("onfocus", "this.select();")
            H016130.Attributes.Add("onfocus", "this.select();")
            H001430.Attributes.Add("onfocus", "this.select();")
            H001530.Attributes.Add("onfocus", "this.select();")
            H001630.Attributes.Add("onfocus", "this.select();")
            H001730.Attributes.Add("onfocus", "this.select();")
            H001830.Attributes.Add("onfocus", "this.select();")
            H001930.Attributes.Add("onfocus", "this.select();")
            ' The H25xx handlers repeat the nine H15xx entries in the same order, with H2311 in
            ' the fourth place that H1311 held.
            H2501.Attributes.Add("onfocus", "this.select();")
            H2502.Attributes.Add("onfocus", "this.select();")
            H2503.Attributes.Add("onfocus", "this.select();")
            H2311.Attributes.Add("onfocus", "this.select();")
            H2504.Attributes.Add("onfocus", "this.select();")
            H2505.Attributes.Add("onfocus", "this.select();")
            H2506.Attributes.Add("onfocus", "this.select();")
            H2508.Attributes.Add("onfocus", "this.select();")
            H2509.Attributes.Add("onfocus", "this.select();")
            ' From row 31 on, each row list has nine calls: H0010–H0015 and H0017–H0019. The row's
            ' H0016 and H0161 boxes are handled in the pairs instead.
            H001031.Attributes.Add("onfocus", "this.select();")
            H001131.Attributes.Add("onfocus", "this.select();")
            H001231.Attributes.Add("onfocus", "this.select();")
            H001331.Attributes.Add("onfocus", "this.select();")
            ' From row 31 on, the H0016nn and H0161nn handlers are added in separate pairs below,
            ' matching the order of the hide calls above rather than the column order.
            H001431.Attributes.Add("onfocus", "this.select();")
            H001531.Attributes.Add("onfocus", "this.select();")
            H001731.Attributes.Add("onfocus", "this.select();")
            H001831.Attributes.Add("onfocus", "this.select();")
            H001931.Attributes.Add("onfocus", "this.select();")
            ' Each pair names H0161 before H0016, as the hide list does. Like the hides, the pairs
            ' run ahead of the row lists, and all pairs for rows 31–45 are added before the list
            ' reaches row 38's boxes.
            H016131.Attributes.Add("onfocus", "this.select();")
            H001631.Attributes.Add("onfocus", "this.select();")
            H016132.Attributes.Add("onfocus", "this.select();")
            H001632.Attributes.Add("onfocus", "this.select();")
            H016133.Attributes.Add("onfocus", "this.select();")
            H001633.Attributes.Add("onfocus", "this.select();")
            H001032.Attributes.Add("onfocus", "this.select();")
            H001132.Attributes.Add("onfocus", "this.select();")
            H001232.Attributes.Add("onfocus", "this.select();")
            H001332.Attributes.Add("onfocus", "this.select();")
            H001432.Attributes.Add("onfocus", "this.select();")
            H001532.Attributes.Add("onfocus", "this.select();")
            H001732.Attributes.Add("onfocus", "this.select();")
            H001832.Attributes.Add("onfocus", "this.select();")
            H001932.Attributes.Add("onfocus", "this.select();")
            H016134.Attributes.Add("onfocus", "this.select();")
            H001634.Attributes.Add("onfocus", "this.select();")
            H016135.Attributes.Add("onfocus", "this.select();")
            H001635.Attributes.Add("onfocus", "this.select();")
            H001033.Attributes.Add("onfocus", "this.select();")
            H001133.Attributes.Add("onfocus", "this.select();")
            H001233.Attributes.Add("onfocus", "this.select();")
            H001333.Attributes.Add("onfocus", "this.select();")
            H001433.Attributes.Add("onfocus", "this.select();")
            H001533.Attributes.Add("onfocus", "this.select();")
            H001733.Attributes.Add("onfocus", "this.select();")
            H001833.Attributes.Add("onfocus", "this.select();")
            H001933.Attributes.Add("onfocus", "this.select();")
            H016136.Attributes.Add("onfocus", "this.select();")
            H001636.Attributes.Add("onfocus", "this.select();")
            H016137.Attributes.Add("onfocus", "this.select();")
            H001637.Attributes.Add("onfocus", "this.select();")
            H001034.Attributes.Add("onfocus", "this.select();")
            H001134.Attributes.Add("onfocus", "this.select();")
            H001234.Attributes.Add("onfocus", "this.select();")
            H001334.Attributes.Add("onfocus", "this.select();")
            H001434.Attributes.Add("onfocus", "this.select();")
            H001534.Attributes.Add("onfocus", "this.select();")
            H001734.Attributes.Add("onfocus", "this.select();")
            H001834.Attributes.Add("onfocus", "this.select();")
            H001934.Attributes.Add("onfocus", "this.select();")
            H016138.Attributes.Add("onfocus", "this.select();")
            H001638.Attributes.Add("onfocus", "this.select();")
            H016139.Attributes.Add("onfocus", "this.select();")
            H001639.Attributes.Add("onfocus", "this.select();")
            H001035.Attributes.Add("onfocus", "this.select();")
            H001135.Attributes.Add("onfocus", "this.select();")
            H001235.Attributes.Add("onfocus", "this.select();")
            H001335.Attributes.Add("onfocus", "this.select();")
            H001435.Attributes.Add("onfocus", "this.select();")
            H001535.Attributes.Add("onfocus", "this.select();")
            H001735.Attributes.Add("onfocus", "this.select();")
            H001835.Attributes.Add("onfocus", "this.select();")
            H001935.Attributes.Add("onfocus", "this.select();")
            ' For rows 40–45 these two handlers go to boxes that are hidden and, for insurers
            ' 300–887, also read-only. Neither state stops the attribute from being stored with
            ' the control.
            H016140.Attributes.Add("onfocus", "this.select();")
            H001640.Attributes.Add("onfocus", "this.select();")
            H016141.Attributes.Add("onfocus", "this.select();")
            H001641.Attributes.Add("onfocus", "this.select();")
            H001036.Attributes.Add("onfocus", "this.select();")
            H001136.Attributes.Add("onfocus", "this.select();")
            H001236.Attributes.Add("onfocus", "this.select();")
            H001336.Attributes.Add("onfocus", "this.select();")
            H001436.Attributes.Add("onfocus", "this.select();")
            H001536.Attributes.Add("onfocus", "this.select();")
            H001736.Attributes.Add("onfocus", "this.select();")
            H001836.Attributes.Add("onfocus", "this.select();")
            H001936.Attributes.Add("onfocus", "this.select();")
            H016142.Attributes.Add("onfocus", "this.select();")
            H001642.Attributes.Add("onfocus", "this.select();")
            H016143.Attributes.Add("onfocus", "this.select();")
            H001643.Attributes.Add("onfocus", "this.select();")
            H001037.Attributes.Add("onfocus", "this.select();")
            H001137.Attributes.Add("onfocus", "this.select();")
            H001237.Attributes.Add("onfocus", "this.select();")
            H001337.Attributes.Add("onfocus", "this.select();")
            H001437.Attributes.Add("onfocus", "this.select();")
            H001537.Attributes.Add("onfocus", "this.select();")
            H001737.Attributes.Add("onfocus", "this.select();")
            H001837.Attributes.Add("onfocus", "this.select();")
            H001937.Attributes.Add("onfocus", "this.select();")
            H016144.Attributes.Add("onfocus", "this.select();")
            H001644.Attributes.Add("onfocus", "this.select();")
            H016145.Attributes.Add("onfocus", "this.select();")
            H001645.Attributes.Add("onfocus", "this.select();")
            ' The H0001nn boxes are hidden, so these handlers only matter if some later code shows
            ' them.
            H000101.Attributes.Add("onfocus", "this.select();")
            H000116.Attributes.Add("onfocus", "this.select();")
            H000131.Attributes.Add("onfocus", "this.select();")
            H000146.Attributes.Add("onfocus", "this.select();")
            ' Row 38's handlers come after the first H0001nn group. From here to row 45 the groups
            ' and row lists alternate at exactly the places used in the lock-and-hide section
            ' above, including the three groups between rows 43 and 44.
            H001038.Attributes.Add("onfocus", "this.select();")
            H001138.Attributes.Add("onfocus", "this.select();")
            H001238.Attributes.Add("onfocus", "this.select();")
            H001338.Attributes.Add("onfocus", "this.select();")
            H001438.Attributes.Add("onfocus", "this.select();")
            H001538.Attributes.Add("onfocus", "this.select();")
            H001738.Attributes.Add("onfocus", "this.select();")
            H001838.Attributes.Add("onfocus", "this.select();")
            H001938.Attributes.Add("onfocus", "this.select();")
            H000102.Attributes.Add("onfocus", "this.select();")
            H000117.Attributes.Add("onfocus", "this.select();")
            H000132.Attributes.Add("onfocus", "this.select();")
            H000147.Attributes.Add("onfocus", "this.select();")
            H000103.Attributes.Add("onfocus", "this.select();")
            H000118.Attributes.Add("onfocus", "this.select();")
            H000133.Attributes.Add("onfocus", "this.select();")
            H000148.Attributes.Add("onfocus", "this.select();")
            H001039.Attributes.Add("onfocus", "this.select();")
            H001139.Attributes.Add("onfocus", "this.select();")
            H001239.Attributes.Add("onfocus", "this.select();")
            H001339.Attributes.Add("onfocus", "this.select();")
            H001439.Attributes.Add("onfocus", "this.select();")
            H001539.Attributes.Add("onfocus", "this.select();")
            H001739.Attributes.Add("onfocus", "this.select();")
            H001839.Attributes.Add("onfocus", "this.select();")
            H001939.Attributes.Add("onfocus", "this.select();")
            H000104.Attributes.Add("onfocus", "this.select();")
            H000119.Attributes.Add("onfocus", "this.select();")
            H000134.Attributes.Add("onfocus", "this.select();")
            H000149.Attributes.Add("onfocus", "this.select();")
            H000105.Attributes.Add("onfocus", "this.select();")
            H000120.Attributes.Add("onfocus", "this.select();")
            H000135.Attributes.Add("onfocus", "this.select();")
            H000150.Attributes.Add("onfocus", "this.select();")
            H001040.Attributes.Add("onfocus", "this.select();")
            H001140.Attributes.Add("onfocus", "this.select();")
            H001240.Attributes.Add("onfocus", "this.select();")
            H001340.Attributes.Add("onfocus", "this.select();")
            H001440.Attributes.Add("onfocus", "this.select();")
            H001540.Attributes.Add("onfocus", "this.select();")
            H001740.Attributes.Add("onfocus", "this.select();")
            H001840.Attributes.Add("onfocus", "this.select();")
            H001940.Attributes.Add("onfocus", "this.select();")
            H000106.Attributes.Add("onfocus", "this.select();")
            H000121.Attributes.Add("onfocus", "this.select();")
            H000136.Attributes.Add("onfocus", "this.select();")
            H000151.Attributes.Add("onfocus", "this.select();")
            H000107.Attributes.Add("onfocus", "this.select();")
            H000122.Attributes.Add("onfocus", "this.select();")
            H000137.Attributes.Add("onfocus", "this.select();")
            H000152.Attributes.Add("onfocus", "this.select();")
            H001041.Attributes.Add("onfocus", "this.select();")
            H001141.Attributes.Add("onfocus", "this.select();")
            H001241.Attributes.Add("onfocus", "this.select();")
            H001341.Attributes.Add("onfocus", "this.select();")
            H001441.Attributes.Add("onfocus", "this.select();")
            H001541.Attributes.Add("onfocus", "this.select();")
            H001741.Attributes.Add("onfocus", "this.select();")
            H001841.Attributes.Add("onfocus", "this.select();")
            H001941.Attributes.Add("onfocus", "this.select();")
            H000108.Attributes.Add("onfocus", "this.select();")
            H000123.Attributes.Add("onfocus", "this.select();")
            H000138.Attributes.Add("onfocus", "this.select();")
            H000153.Attributes.Add("onfocus", "this.select();")
            H000109.Attributes.Add("onfocus", "this.select();")
            H000124.Attributes.Add("onfocus", "this.select();")
            H000139.Attributes.Add("onfocus", "this.select();")
            H000154.Attributes.Add("onfocus", "this.select();")
            H001042.Attributes.Add("onfocus", "this.select();")
            H001142.Attributes.Add("onfocus", "this.select();")
            H001242.Attributes.Add("onfocus", "this.select();")
            H001342.Attributes.Add("onfocus", "this.select();")
            H001442.Attributes.Add("onfocus", "this.select();")
            H001542.Attributes.Add("onfocus", "this.select();")
            H001742.Attributes.Add("onfocus", "this.select();")
            H001842.Attributes.Add("onfocus", "this.select();")
            H001942.Attributes.Add("onfocus", "this.select();")
            H000110.Attributes.Add("onfocus", "this.select();")
            H000125.Attributes.Add("onfocus", "this.select();")
            H000140.Attributes.Add("onfocus", "this.select();")
            H000155.Attributes.Add("onfocus", "this.select();")
            H000111.Attributes.Add("onfocus", "this.select();")
            H000126.Attributes.Add("onfocus", "this.select();")
            H000141.Attributes.Add("onfocus", "this.select();")
            H000156.Attributes.Add("onfocus", "this.select();")
            H001043.Attributes.Add("onfocus", "this.select();")
            H001143.Attributes.Add("onfocus", "this.select();")
            H001243.Attributes.Add("onfocus", "this.select();")
            H001343.Attributes.Add("onfocus", "this.select();")
            H001443.Attributes.Add("onfocus", "this.select();")
            H001543.Attributes.Add("onfocus", "this.select();")
            H001743.Attributes.Add("onfocus", "this.select();")
            H001843.Attributes.Add("onfocus", "this.select();")
            H001943.Attributes.Add("onfocus", "this.select();")
            H000112.Attributes.Add("onfocus", "this.select();")
            H000127.Attributes.Add("onfocus", "this.select();")
            H000142.Attributes.Add("onfocus", "this.select();")
            H000157.Attributes.Add("onfocus", "this.select();")
            H000113.Attributes.Add("onfocus", "this.select();")
            H000128.Attributes.Add("onfocus", "this.select();")
            H000143.Attributes.Add("onfocus", "this.select();")
            H000158.Attributes.Add("onfocus", "this.select();")
            H000114.Attributes.Add("onfocus", "this.select();")
            H000129.Attributes.Add("onfocus", "this.select();")
            H000144.Attributes.Add("onfocus", "this.select();")
            H000159.Attributes.Add("onfocus", "this.select();")
            H001044.Attributes.Add("onfocus", "this.select();")
            H001144.Attributes.Add("onfocus", "this.select();")
            H001244.Attributes.Add("onfocus", "this.select();")
            H001344.Attributes.Add("onfocus", "this.select();")
            H001444.Attributes.Add("onfocus", "this.select();")
            H001544.Attributes.Add("onfocus", "this.select();")
            H001744.Attributes.Add("onfocus", "this.select();")
            H001844.Attributes.Add("onfocus", "this.select();")
            H001944.Attributes.Add("onfocus", "this.select();")
            H000115.Attributes.Add("onfocus", "this.select();")
            H000130.Attributes.Add("onfocus", "this.select();")
            H000145.Attributes.Add("onfocus", "this.select();")
            H000160.Attributes.Add("onfocus", "this.select();")
            H001045.Attributes.Add("onfocus", "this.select();")
            H001145.Attributes.Add("onfocus", "this.select();")
            H001245.Attributes.Add("onfocus", "this.select();")
            H001345.Attributes.Add("onfocus", "this.select();")
            H001445.Attributes.Add("onfocus", "this.select();")
            H001545.Attributes.Add("onfocus", "this.select();")
            H001745.Attributes.Add("onfocus", "this.select();")
            H001845.Attributes.Add("onfocus", "this.select();")
            H001945.Attributes.Add("onfocus", "this.select();")
            ' There are seven H35xx handlers, matching the seven H35xx boxes locked above. The
            ' H15xx and H25xx lists have nine entries each.
            H3501.Attributes.Add("onfocus", "this.select();")
            H3502.Attributes.Add("onfocus", "this.select();")
            H3503.Attributes.Add("onfocus", "this.select();")
            H3504.Attributes.Add("onfocus", "this.select();")
            H3505.Attributes.Add("onfocus", "this.select();")
            H3508.Attributes.Add("onfocus", "this.select();")
            H3509.Attributes.Add("onfocus", "this.select();")
            ' Rows 46–60 follow the layout used for rows 31–45: nine-call row lists, with the
            ' H0161/H0016 pairs running ahead. The last pair, for row 60, is added just before row
            ' 53's list.
            H001046.Attributes.Add("onfocus", "this.select();")
            H001146.Attributes.Add("onfocus", "this.select();")
            H001246.Attributes.Add("onfocus", "this.select();")
            H001346.Attributes.Add("onfocus", "this.select();")
            H001446.Attributes.Add("onfocus", "this.select();")
            H001546.Attributes.Add("onfocus", "this.select();")
            H001746.Attributes.Add("onfocus", "this.select();")
            H001846.Attributes.Add("onfocus", "this.select();")
            H001946.Attributes.Add("onfocus", "this.select();")
            H016146.Attributes.Add("onfocus", "this.select();")
            H001646.Attributes.Add("onfocus", "this.select();")
            H016147.Attributes.Add("onfocus", "this.select();")
            H001647.Attributes.Add("onfocus", "this.select();")
            H016148.Attributes.Add("onfocus", "this.select();")
            H001648.Attributes.Add("onfocus", "this.select();")
            H001047.Attributes.Add("onfocus", "this.select();")
            H001147.Attributes.Add("onfocus", "this.select();")
            H001247.Attributes.Add("onfocus", "this.select();")
            H001347.Attributes.Add("onfocus", "this.select();")
            H001447.Attributes.Add("onfocus", "this.select();")
            H001547.Attributes.Add("onfocus", "this.select();")
            H001747.Attributes.Add("onfocus", "this.select();")
            H001847.Attributes.Add("onfocus", "this.select();")
            H001947.Attributes.Add("onfocus", "this.select();")
            H016149.Attributes.Add("onfocus", "this.select();")
            H001649.Attributes.Add("onfocus", "this.select();")
            H016150.Attributes.Add("onfocus", "this.select();")
            H001650.Attributes.Add("onfocus", "this.select();")
            H001048.Attributes.Add("onfocus", "this.select();")
            H001148.Attributes.Add("onfocus", "this.select();")
            H001248.Attributes.Add("onfocus", "this.select();")
            H001348.Attributes.Add("onfocus", "this.select();")
            H001448.Attributes.Add("onfocus", "this.select();")
            H001548.Attributes.Add("onfocus", "this.select();")
            H001748.Attributes.Add("onfocus", "this.select();")
            H001848.Attributes.Add("onfocus", "this.select();")
            H001948.Attributes.Add("onfocus", "this.select();")
            H016151.Attributes.Add("onfocus", "this.select();")
            H001651.Attributes.Add("onfocus", "this.select();")
            H016152.Attributes.Add("onfocus", "this.select();")
            H001652.Attributes.Add("onfocus", "this.select();")
            H001049.Attributes.Add("onfocus", "this.select();")
            H001149.Attributes.Add("onfocus", "this.select();")
            H001249.Attributes.Add("onfocus", "this.select();")
            H001349.Attributes.Add("onfocus", "this.select();")
            H001449.Attributes.Add("onfocus", "this.select();")
            H001549.Attributes.Add("onfocus", "this.select();")
            H001749.Attributes.Add("onfocus", "this.select();")
            H001849.Attributes.Add("onfocus", "this.select();")
            H001949.Attributes.Add("onfocus", "this.select();")
            H016153.Attributes.Add("onfocus", "this.select();")
            H001653.Attributes.Add("onfocus", "this.select();")
            H016154.Attributes.Add("onfocus", "this.select();")
            H001654.Attributes.Add("onfocus", "this.select();")
            H001050.Attributes.Add("onfocus", "this.select();")
            H001150.Attributes.Add("onfocus", "this.select();")
            H001250.Attributes.Add("onfocus", "this.select();")
            H001350.Attributes.Add("onfocus", "this.select();")
            H001450.Attributes.Add("onfocus", "this.select();")
            H001550.Attributes.Add("onfocus", "this.select();")
            H001750.Attributes.Add("onfocus", "this.select();")
            H001850.Attributes.Add("onfocus", "this.select();")
            H001950.Attributes.Add("onfocus", "this.select();")
            H016155.Attributes.Add("onfocus", "this.select();")
            H001655.Attributes.Add("onfocus", "this.select();")
            H016156.Attributes.Add("onfocus", "this.select();")
            H001656.Attributes.Add("onfocus", "this.select();")
            H001051.Attributes.Add("onfocus", "this.select();")
            H001151.Attributes.Add("onfocus", "this.select();")
            H001251.Attributes.Add("onfocus", "this.select();")
            H001351.Attributes.Add("onfocus", "this.select();")
            H001451.Attributes.Add("onfocus", "this.select();")
            H001551.Attributes.Add("onfocus", "this.select();")
            H001751.Attributes.Add("onfocus", "this.select();")
            H001851.Attributes.Add("onfocus", "this.select();")
            H001951.Attributes.Add("onfocus", "this.select();")
            H016157.Attributes.Add("onfocus", "this.select();")
            H001657.Attributes.Add("onfocus", "this.select();")
            H016158.Attributes.Add("onfocus", "this.select();")
            H001658.Attributes.Add("onfocus", "this.select();")
            H001052.Attributes.Add("onfocus", "this.select();")
            H001152.Attributes.Add("onfocus", "this.select();")
            H001252.Attributes.Add("onfocus", "this.select();")
            H001352.Attributes.Add("onfocus", "this.select();")
            H001452.Attributes.Add("onfocus", "this.select();")
            H001552.Attributes.Add("onfocus", "this.select();")
            H001752.Attributes.Add("onfocus", "this.select();")
            H001852.Attributes.Add("onfocus", "this.select();")
            H001952.Attributes.Add("onfocus", "this.select();")
            H016159.Attributes.Add("onfocus", "this.select();")
            H001659.Attributes.Add("onfocus", "this.select();")
            H016160.Attributes.Add("onfocus", "this.select();")
            H001660.Attributes.Add("onfocus", "this.select();")
            H001053.Attributes.Add("onfocus", "this.select();")
            H001153.Attributes.Add("onfocus", "this.select();")
            H001253.Attributes.Add("onfocus", "this.select();")
            H001353.Attributes.Add("onfocus", "this.select();")
            H001453.Attributes.Add("onfocus", "this.select();")
            H001553.Attributes.Add("onfocus", "this.select();")
            H001753.Attributes.Add("onfocus", "this.select();")
            H001853.Attributes.Add("onfocus", "this.select();")
            H001953.Attributes.Add("onfocus", "this.select();")
            ' From row 54 on, only the nine-call row lists remain, because every pair in the
            ' fourth block has already been added.
            H001054.Attributes.Add("onfocus", "this.select();")
            H001154.Attributes.Add("onfocus", "this.select();")
            H001254.Attributes.Add("onfocus", "this.select();")
            H001354.Attributes.Add("onfocus", "this.select();")
            H001454.Attributes.Add("onfocus", "this.select();")
            H001554.Attributes.Add("onfocus", "this.select();")
            H001754.Attributes.Add("onfocus", "this.select();")
            H001854.Attributes.Add("onfocus", "this.select();")
            H001954.Attributes.Add("onfocus", "this.select();")
            H001055.Attributes.Add("onfocus", "this.select();")
            H001155.Attributes.Add("onfocus", "this.select();")
            H001255.Attributes.Add("onfocus", "this.select();")
            H001355.Attributes.Add("onfocus", "this.select();")
            H001455.Attributes.Add("onfocus", "this.select();")
            H001555.Attributes.Add("onfocus", "this.select();")
            H001755.Attributes.Add("onfocus", "this.select();")
            H001855.Attributes.Add("onfocus", "this.select();")
            H001955.Attributes.Add("onfocus", "this.select();")
            H001056.Attributes.Add("onfocus", "this.select();")
            H001156.Attributes.Add("onfocus", "this.select();")
            H001256.Attributes.Add("onfocus", "this.select();")
            H001356.Attributes.Add("onfocus", "this.select();")
            H001456.Attributes.Add("onfocus", "this.select();")
            H001556.Attributes.Add("onfocus", "this.select();")
            H001756.Attributes.Add("onfocus", "this.select();")
            H001856.Attributes.Add("onfocus", "this.select();")
            H001956.Attributes.Add("onfocus", "this.select();")
            H001057.Attributes.Add("onfocus", "this.select();")
            H001157.Attributes.Add("onfocus", "this.select();")
            H001257.Attributes.Add("onfocus", "this.select();")
            H001357.Attributes.Add("onfocus", "this.select();")
            H001457.Attributes.Add("onfocus", "this.select();")
            H001557.Attributes.Add("onfocus", "this.select();")
            H001757.Attributes.Add("onfocus", "this.select();")
            H001857.Attributes.Add("onfocus", "this.select();")
            H001957.Attributes.Add("onfocus", "this.select();")
            H001058.Attributes.Add("onfocus", "this.select();")
            H001158.Attributes.Add("onfocus", "this.select();")
            H001258.Attributes.Add("onfocus", "this.select();")
            H001358.Attributes.Add("onfocus", "this.select();")
            H001458.Attributes.Add("onfocus", "this.select();")
            H001558.Attributes.Add("onfocus", "this.select();")
            H001758.Attributes.Add("onfocus", "this.select();")
            H001858.Attributes.Add("onfocus", "this.select();")
            H001958.Attributes.Add("onfocus", "this.select();")
            H001059.Attributes.Add("onfocus", "this.select();")
            H001159.Attributes.Add("onfocus", "this.select();")
            H001259.Attributes.Add("onfocus", "this.select();")
            H001359.Attributes.Add("onfocus", "this.select();")
            H001459.Attributes.Add("onfocus", "this.select();")
            H001559.Attributes.Add("onfocus", "this.select();")
            H001759.Attributes.Add("onfocus", "this.select();")
            H001859.Attributes.Add("onfocus", "this.select();")
            H001959.Attributes.Add("onfocus", "this.select();")
            H001060.Attributes.Add("onfocus", "this.select();")
            H001160.Attributes.Add("onfocus", "this.select();")
            H001260.Attributes.Add("onfocus", "this.select();")
            H001360.Attributes.Add("onfocus", "this.select();")
            H001460.Attributes.Add("onfocus", "this.select();")
            H001560.Attributes.Add("onfocus", "this.select();")
            H001760.Attributes.Add("onfocus", "this.select();")
            H001860.Attributes.Add("onfocus", "this.select();")
            H001960.Attributes.Add("onfocus", "this.select();")
            ' H45xx ends the handler list with the same seven members, in the same order, as
            ' H35xx.
            H4501.Attributes.Add("onfocus", "this.select();")
            H4502.Attributes.Add("onfocus", "this.select();")
            H4503.Attributes.Add("onfocus", "this.select();")
            H4504.Attributes.Add("onfocus", "this.select();")
            H4505.Attributes.Add("onfocus", "this.select();")
            H4508.Attributes.Add("onfocus", "this.select();")
            H4509.Attributes.Add("onfocus", "this.select();")

            'ヘッダー部設定
            NENDO.Text = gﾈﾝﾄﾞ.ToString("yyyy/MM/dd")

            ' gﾈﾝﾄﾞ is a date compared against a string literal. The literal is converted to a
            ' date for the comparison, so the branch is taken only for that exact day with no time
            ' part. On that date the value passed on is moved forward five months. DateAdd("M", 5,
            ' 2019/01/01) gives 2019/06/01, sent as "20190601". Every other date is passed
            ' unchanged, e.g. 2019/04/01 is sent as "20190401". In both branches GetWareki
            ' receives an 8-digit yyyyMMdd string, and its result is placed in front of the fixed
            ' heading text.
            If gﾈﾝﾄﾞ = "2019/01/01" Then
                見出し.Text = cm.GetWareki(DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd")) &
                                 "年度　療養給付費負担（補助）金対象給付費算出表（内訳表）"
            Else
                見出し.Text = cm.GetWareki(gﾈﾝﾄﾞ.ToString("yyyyMMdd")) &
                           "年度　療養給付費負担（補助）金対象給付費算出表（内訳表）"
            End If

            ' "00" pads to two digits, e.g. 7 becomes "07"; a value of 100 or more would show
            ' three. The same padded text is what the lookup condition on the next line uses.
            TCD.Text = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("00")
            ' TCD.Text must already hold the two-digit code, because the condition string is read
            ' from the box. The code is appended without quotes, so prefecture 7 produces the
            ' condition "TCD = 07".
            TNM.Text = cm.Refer("都道府県ﾏｽﾀ", "TNM", "TCD = " & TCD.Text, "")
            ' "000" pads to three digits, e.g. 5 becomes "005", matching the d3 padding used in
            ' gchkkey.
            HCD.Text = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("000")
            ' As with the prefecture lookup, HCD.Text is filled first and used unquoted. Insurer 5
            ' produces "HCD = 005".
            HNM.Text = cm.Refer("保険者マスタ", "HNM", "HCD = " & HCD.Text, "")

            ' Runs after every ReadOnly and Visible setting and after the header boxes are filled.
            ' The focus search below runs after it, so it sees whatever state Data_Set leaves the
            ' controls in.
            Data_Set()

            '初期表示時にフォーカスをセットする。
            For Each ct As Object In Page.Controls
                ' Only two levels are searched: the page's direct children and their children. A
                ' TextBox nested any deeper, for example inside a panel or table within the form,
                ' is never a candidate for focus. Moving boxes into another container changes
                ' which one gets focus, or leaves none focused.
                For Each ct2 As Object In ct.Controls
                    ' The type test compares the exact type name, so a control of a class derived
                    ' from TextBox never matches. The ReadOnly check sits behind AndAlso, so it is
                    ' only read on objects that passed the type test. The objects are late-bound
                    ' as Object, and any other control type would not have that member.
                    If ct2.GetType().ToString() = "System.Web.UI.WebControls.TextBox" AndAlso
                       (ct2.Visible = True And ct2.ReadOnly = False) Then
                        ' Exit For leaves only the inner loop. The outer loop goes on to the next
                        ' top-level control, so more than one Focus call can happen in a single
                        ' load.
                        ct2.Focus()
                        ' The last match wins, because each Focus call replaces the page's pending
                        ' focus target. When two top-level controls each hold an editable, visible
                        ' box, the first such box in the later control is the one focused when the
                        ' page renders.
                        Exit For
                    End If
                Next
            Next

        End If

    End Sub

End Class
