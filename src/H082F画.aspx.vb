Option Strict Off
Imports System.Data.SqlClient
Imports SELNETIX.ClsCommon

Partial Public Class H082F画

    Inherits System.Web.UI.Page
    ''' <summary>
    ''' Runs on every request to the page. It checks that the session still holds the Param block,
    ''' copies that block's values into page fields, builds the check key and reads the update flag.
    ''' On the first request only (not a postback), it sets up the buttons and the lock state, sets
    ''' the read-only and hidden state and the select-on-focus script of the input boxes, and fills
    ''' the heading and the prefecture and insurer labels. It then calls Data_Set and puts the
    ''' cursor in the first editable box. Postbacks rely on view state to keep that first-request
    ''' setup.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' A missing Param entry means the session has no parameter block. Every later step reads
        ' from pm, so the page cannot go on without it. Response.Redirect with a single argument
        ' ends the response, so on this branch none of the code below runs and pm is never read
        ' while unset.
        If Session("Param") Is Nothing Then
            ' The relative path goes up one folder to the login page and passes mode=timeout in
            ' the query string, so the login page receives a marker that tells this case apart
            ' from a plain visit.
            Response.Redirect("../KLKYO/login.aspx?mode=timeout")
        Else
            ' CType converts the session object to Param_Struct. If an object of another type was
            ' stored under Param, this throws InvalidCastException instead of going on with
            ' mismatched values.
            pm = CType(Session("Param"), ClsCommon.Param_Struct)
        End If

        ' These copies are made on every request, postbacks included. A new page object is built
        ' for each request and its fields start from their defaults, so only the session entry
        ' carries these values from one request to the next.
        guserid = pm.guserid
        gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = pm.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
        gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = pm.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
        ' gﾈﾝｹﾞﾂ and gﾈﾝﾄﾞ are used as dates in this method. The check key formats both with date
        ' patterns, NENDO formats gﾈﾝﾄﾞ as yyyy/MM/dd, and the heading passes gﾈﾝﾄﾞ to DateAdd.
        gﾈﾝｹﾞﾂ = pm.gﾈﾝｹﾞﾂ
        gﾈﾝﾄﾞ = pm.gﾈﾝﾄﾞ
        ' gdiv is formatted with d2 in the check key, so it is used as an integer there, padded to
        ' at least two digits.
        gdiv = pm.gdiv
        ' gmenu and the six gikbn and gskbn values that follow are only copied into fields here.
        ' Nothing else in this method reads them again.
        gmenu = pm.gmenu
        gikbn1 = pm.gikbn1
        gikbn2 = pm.gikbn2
        gikbn3 = pm.gikbn3
        gskbn1 = pm.gskbn1
        gskbn2 = pm.gskbn2
        gskbn3 = pm.gskbn3
        ' Builds a key from five parts: the four-digit year of gﾈﾝﾄﾞ, the six-digit year and month
        ' of gﾈﾝｹﾞﾂ, a two-digit prefecture number, a three-digit insurer number and a two-digit
        ' division. For example, prefecture 5, insurer 7 and division 3 add 05, 007 and 03 after
        ' the ten date digits, 17 characters in all. d2 and d3 only pad with zeros and never cut
        ' digits. A value of 100 or more in a two-digit part would lengthen the key and shift
        ' every part after it.
        gchkkey = gﾈﾝﾄﾞ.ToString("yyyy") & gﾈﾝｹﾞﾂ.ToString("yyyyMM") & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("d2") & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("d3") & gdiv.ToString("d2")
        ' UpdChk is read only when the session holds it. When it is absent, gupdchk keeps whatever
        ' value the field already had, so code that reads gupdchk cannot count on it coming from
        ' the session on this request.
        If Not Session("UpdChk") Is Nothing Then
            gupdchk = Session("UpdChk")
        End If
        ' Everything in this block runs only when the page is first requested. ReadOnly, Visible,
        ' OnClientClick, Text and the entries added to Attributes are kept in view state, so
        ' postbacks show the same setup without running this block again. Turning off view state
        ' for these controls would lose that setup after the first postback.
        If Not IsPostBack Then
            '起動時処理
            戻るボタン.OnClientClick = "return confirm('データの登録がされていません。よろしいですか？');" '戻るボタンの送信先
            事業名転記.Visible = False '事業名転記ボタン非表示
            ' Outside the lock, the back button runs a confirm prompt, and when the user cancels,
            ' the script returns false and the browser does not post back. Only a gLock value of
            ' exactly 1 locks the form. The register and check buttons are then hidden, so they
            ' cannot post, and the prompt is cleared so the back button posts at once. 事業名転記 is
            ' hidden both before and inside this branch, so it stays hidden whatever gLock holds.
            If pm.gLock = 1 Then
                登録ボタン.Visible = False '登録ボタン非表示
                ﾁｪｯｸボタン.Visible = False 'ﾁｪｯｸボタン非表示
                事業名転記.Visible = False '事業名転記ボタン非表示
                戻るボタン.OnClientClick = "" '戻るボタンの送信先
            End If

            ' DIV01 to DIV60 each appear exactly once in this run, each made read-only and hidden.
            ' The run follows a column-wise order rather than numeric order. Each pair of
            ' statements stands alone, so reordering them changes nothing. A control with Visible
            ' False is not rendered to the browser, so these sixty boxes exist on the server side
            ' only while they stay hidden.
            DIV16.ReadOnly = True            '人員数・手当の額
            DIV16.Visible = False
            DIV01.ReadOnly = True
            DIV01.Visible = False
            DIV31.ReadOnly = True
            DIV31.Visible = False
            DIV46.ReadOnly = True
            DIV46.Visible = False
            DIV47.ReadOnly = True
            DIV47.Visible = False
            ' DIV02 belongs to the same run. Its read-only and hidden settings match every other
            ' DIV box, so nothing here sets one box apart from the others.
            DIV02.ReadOnly = True            '人員数・手当の額
            DIV02.Visible = False
            DIV17.ReadOnly = True
            DIV17.Visible = False
            DIV32.ReadOnly = True
            DIV32.Visible = False
            DIV18.ReadOnly = True            '人員数・手当の額
            DIV18.Visible = False
            DIV03.ReadOnly = True
            DIV03.Visible = False
            DIV33.ReadOnly = True
            DIV33.Visible = False
            DIV48.ReadOnly = True
            DIV48.Visible = False
            DIV04.ReadOnly = True            '人員数・手当の額
            DIV04.Visible = False
            DIV19.ReadOnly = True
            DIV19.Visible = False
            DIV49.ReadOnly = True
            DIV49.Visible = False
            DIV34.ReadOnly = True            '人員数・手当の額
            DIV34.Visible = False
            DIV05.ReadOnly = True
            DIV05.Visible = False
            DIV50.ReadOnly = True
            DIV50.Visible = False
            DIV35.ReadOnly = True            '人員数・手当の額
            DIV35.Visible = False
            DIV20.ReadOnly = True
            DIV20.Visible = False
            DIV36.ReadOnly = True
            DIV36.Visible = False
            DIV51.ReadOnly = True            '人員数・手当の額
            DIV51.Visible = False
            DIV21.ReadOnly = True
            DIV21.Visible = False
            DIV06.ReadOnly = True
            DIV06.Visible = False
            DIV52.ReadOnly = True            '人員数・手当の額
            DIV52.Visible = False
            DIV22.ReadOnly = True
            DIV22.Visible = False
            DIV37.ReadOnly = True
            DIV37.Visible = False
            DIV07.ReadOnly = True            '人員数・手当の額
            DIV07.Visible = False
            DIV53.ReadOnly = True
            DIV53.Visible = False
            DIV08.ReadOnly = True            '人員数・手当の額
            DIV08.Visible = False
            DIV38.ReadOnly = True
            DIV38.Visible = False
            DIV23.ReadOnly = True
            DIV23.Visible = False
            DIV24.ReadOnly = True            '人員数・手当の額
            DIV24.Visible = False
            DIV09.ReadOnly = True
            DIV09.Visible = False
            DIV39.ReadOnly = True
            DIV39.Visible = False
            DIV54.ReadOnly = True            '人員数・手当の額
            DIV54.Visible = False
            DIV25.ReadOnly = True
            DIV25.Visible = False
            DIV40.ReadOnly = True
            DIV40.Visible = False
            DIV55.ReadOnly = True            '人員数・手当の額
            DIV55.Visible = False
            DIV10.ReadOnly = True
            DIV10.Visible = False
            DIV26.ReadOnly = True
            DIV26.Visible = False
            DIV11.ReadOnly = True            '人員数・手当の額
            DIV11.Visible = False
            DIV41.ReadOnly = True
            DIV41.Visible = False
            DIV56.ReadOnly = True
            DIV56.Visible = False
            DIV42.ReadOnly = True            '人員数・手当の額
            DIV42.Visible = False
            DIV57.ReadOnly = True
            DIV57.Visible = False
            DIV27.ReadOnly = True
            DIV27.Visible = False
            DIV12.ReadOnly = True            '人員数・手当の額
            DIV12.Visible = False
            DIV28.ReadOnly = True
            DIV28.Visible = False
            DIV43.ReadOnly = True
            DIV43.Visible = False
            DIV58.ReadOnly = True            '人員数・手当の額
            DIV58.Visible = False
            DIV13.ReadOnly = True
            DIV13.Visible = False
            DIV29.ReadOnly = True
            DIV29.Visible = False
            DIV59.ReadOnly = True            '人員数・手当の額
            DIV59.Visible = False
            DIV14.ReadOnly = True
            DIV14.Visible = False
            DIV44.ReadOnly = True
            DIV44.Visible = False
            DIV45.ReadOnly = True
            DIV45.Visible = False
            ' DIV15, DIV60 and DIV30 close the run. After them every DIV number from 01 to 60 has
            ' been set read-only and hidden.
            DIV15.ReadOnly = True            '人員数・手当の額
            DIV15.Visible = False
            DIV60.ReadOnly = True
            DIV60.Visible = False
            DIV30.ReadOnly = True
            DIV30.Visible = False
            ' NENDO is hidden and read-only like the DIV boxes, but it still receives the year
            ' text near the end of this block. A hidden TextBox keeps its Text on the server and
            ' in view state, so code on the page can read it even though it is never shown.
            NENDO.ReadOnly = True
            NENDO.Visible = False
            ' H0151 is made read-only but, unlike the boxes above, stays visible, so the user can
            ' see it but not type into it. ASP.NET does not take posted text back into a read-only
            ' TextBox on postback, so its value can only be set by server code.
            H0151.ReadOnly = True 'H1.保険者番号(ハイフン前２桁)
            '各月分の所要額総計
            H001001.ReadOnly = True 'H10.所要額(4月～6月分)
            H001301.ReadOnly = True 'H13.所要額(4月～6月分)
            H001701.ReadOnly = True 'H17.所要額(4月～6月分)
            H001801.ReadOnly = True 'H18.所要額(4月～6月分)
            H001901.ReadOnly = True 'H19.所要額(4月～6月分)
            ' Rows 01 to 04 are the four quarters, starting from the April quarter. Each quarter
            ' row takes the same five read-only columns as row 01.
            H001002.ReadOnly = True 'H10.所要額(7月～9月分)
            H001302.ReadOnly = True 'H13.所要額(7月～9月分)
            H001702.ReadOnly = True 'H17.所要額(7月～9月分)
            H001802.ReadOnly = True 'H18.所要額(7月～9月分)
            H001902.ReadOnly = True 'H19.所要額(7月～9月分)
            H001003.ReadOnly = True 'H10.所要額(10月～12月分)
            H001303.ReadOnly = True 'H13.所要額(10月～12月分)
            H001703.ReadOnly = True 'H17.所要額(10月～12月分)
            H001803.ReadOnly = True 'H18.所要額(10月～12月分)
            H001903.ReadOnly = True 'H19.所要額(10月～12月分)
            H001004.ReadOnly = True 'H10.所要額(1月～3月分)
            H001304.ReadOnly = True 'H13.所要額(1月～3月分)
            H001704.ReadOnly = True 'H17.所要額(1月～3月分)
            H001804.ReadOnly = True 'H18.所要額(1月～3月分)
            H001904.ReadOnly = True 'H19.所要額(1月～3月分)
            ' Row 05 is the annual row and ends the group of summary rows. The monthly rows start
            ' right after it at row 06.
            H001005.ReadOnly = True 'H10.所要額(年間)
            H001305.ReadOnly = True 'H13.所要額(年間)
            H001705.ReadOnly = True 'H17.所要額(年間)
            H001805.ReadOnly = True 'H18.所要額(年間)
            H001905.ReadOnly = True 'H19.所要額(年間)
            '４月診療分の所要額（小計）
            H001006.ReadOnly = True 'H10.所要額(4診)
            H001306.ReadOnly = True 'H13.所要額(4診)
            H001706.ReadOnly = True 'H17.所要額(4診)
            H001806.ReadOnly = True 'H18.所要額(4診)
            H001906.ReadOnly = True 'H19.所要額(4診)
            '５月診療分の所要額（小計）
            H001007.ReadOnly = True 'H10.所要額(5診)
            H001307.ReadOnly = True 'H13.所要額(5診)
            H001707.ReadOnly = True 'H17.所要額(5診)
            H001807.ReadOnly = True 'H18.所要額(5診)
            H001907.ReadOnly = True 'H19.所要額(5診)
            '６月診療分の所要額（小計）
            H001008.ReadOnly = True 'H10.所要額(6診)
            H001308.ReadOnly = True 'H13.所要額(6診)
            H001708.ReadOnly = True 'H17.所要額(6診)
            H001808.ReadOnly = True 'H18.所要額(6診)
            H001908.ReadOnly = True 'H19.所要額(6診)
            '７月診療分の所要額（小計）
            H001009.ReadOnly = True 'H10.所要額(7診)
            H001309.ReadOnly = True 'H13.所要額(7診)
            H001709.ReadOnly = True 'H17.所要額(7診)
            H001809.ReadOnly = True 'H18.所要額(7診)
            H001909.ReadOnly = True 'H19.所要額(7診)
            '８月診療分の所要額（小計）
            H001010.ReadOnly = True 'H10.所要額(8診)
            H001310.ReadOnly = True 'H13.所要額(8診)
            H001710.ReadOnly = True 'H17.所要額(8診)
            H001810.ReadOnly = True 'H18.所要額(8診)
            H001910.ReadOnly = True 'H19.所要額(8診)
            '９月診療分の所要額（小計）
            H001011.ReadOnly = True 'H10.所要額(9診)
            H001311.ReadOnly = True 'H13.所要額(9診)
            H001711.ReadOnly = True 'H17.所要額(9診)
            H001811.ReadOnly = True 'H18.所要額(9診)
            H001911.ReadOnly = True 'H19.所要額(9診)
            '１０月診療分の所要額（小計）
            H001012.ReadOnly = True 'H10.所要額(10診)
            H001312.ReadOnly = True 'H13.所要額(10診)
            H001712.ReadOnly = True 'H17.所要額(10診)
            H001812.ReadOnly = True 'H18.所要額(10診)
            H001912.ReadOnly = True 'H19.所要額(10診)
            '１１月診療分の所要額（小計）
            H001013.ReadOnly = True 'H10.所要額(11診)
            H001313.ReadOnly = True 'H13.所要額(11診)
            H001713.ReadOnly = True 'H17.所要額(11診)
            H001813.ReadOnly = True 'H18.所要額(11診)
            H001913.ReadOnly = True 'H19.所要額(11診)
            '１２月診療分の所要額（小計）
            H001014.ReadOnly = True 'H10.所要額(12診)
            H001314.ReadOnly = True 'H13.所要額(12診)
            H001714.ReadOnly = True 'H17.所要額(12診)
            H001814.ReadOnly = True 'H18.所要額(12診)
            H001914.ReadOnly = True 'H19.所要額(12診)
            '１月診療分の所要額（小計）
            H001015.ReadOnly = True 'H10.所要額(1診)
            H001315.ReadOnly = True 'H13.所要額(1診)
            H001715.ReadOnly = True 'H17.所要額(1診)
            H001815.ReadOnly = True 'H18.所要額(1診)
            H001915.ReadOnly = True 'H19.所要額(1診)
            '２月診療分の所要額（小計）
            H1501.ReadOnly = True 'H15.所要額(2診)
            H1502.ReadOnly = True 'H15.所要額(2診)
            H1503.ReadOnly = True 'H15.所要額(2診)
            H1504.ReadOnly = True 'H15.所要額(2診)
            H1505.ReadOnly = True 'H15.所要額(2診)
            H1506.ReadOnly = True 'H15.所要額(2診)
            H1508.ReadOnly = True 'H15.所要額(2診)
            H1509.ReadOnly = True 'H15.所要額(2診)
            ' February's H00 boxes, row 16, follow the same rule as every other month row: columns
            ' 10, 13, 17, 18 and 19 read-only, the rest untouched. The H15 boxes just above only
            ' share the February position in this list.
            H001016.ReadOnly = True 'H10.所要額(2診)
            H001316.ReadOnly = True 'H13.所要額(2診)
            H001716.ReadOnly = True 'H17.所要額(2診)
            H001816.ReadOnly = True 'H18.所要額(2診)
            H001916.ReadOnly = True 'H19.所要額(2診)
            '３月診療分の所要額（小計）
            H001017.ReadOnly = True 'H10.所要額(3診)
            H001317.ReadOnly = True 'H13.所要額(3診)
            H001717.ReadOnly = True 'H17.所要額(3診)
            H001817.ReadOnly = True 'H18.所要額(3診)
            H001917.ReadOnly = True 'H19.所要額(3診)
            '１３番～１９番に記入のあったもののうち被保険者に係るものの所要額
            H001018.ReadOnly = True 'H10.所要額(1)(1)
            H001318.ReadOnly = True 'H13.所要額(1)(1)
            H001718.ReadOnly = True 'H17.所要額(1)(1)
            H001818.ReadOnly = True 'H18.所要額(1)(1)
            H001918.ReadOnly = True 'H19.所要額(1)(1)
            H001019.ReadOnly = True 'H10.所要額(1)(2)
            H001319.ReadOnly = True 'H13.所要額(1)(2)
            H001719.ReadOnly = True 'H17.所要額(1)(2)
            H001819.ReadOnly = True 'H18.所要額(1)(2)
            H001919.ReadOnly = True 'H19.所要額(1)(2)
            H001020.ReadOnly = True 'H10.所要額(1)(3)
            H001320.ReadOnly = True 'H13.所要額(1)(3)
            H001720.ReadOnly = True 'H17.所要額(1)(3)
            H001820.ReadOnly = True 'H18.所要額(1)(3)
            H001920.ReadOnly = True 'H19.所要額(1)(3)
            H001021.ReadOnly = True 'H10.所要額(1)(4)
            H001321.ReadOnly = True 'H13.所要額(1)(4)
            H001721.ReadOnly = True 'H17.所要額(1)(4)
            H001821.ReadOnly = True 'H18.所要額(1)(4)
            H001921.ReadOnly = True 'H19.所要額(1)(4)
            H001022.ReadOnly = True 'H10.所要額(1)(5)
            H001322.ReadOnly = True 'H13.所要額(1)(5)
            H001722.ReadOnly = True 'H17.所要額(1)(5)
            H001822.ReadOnly = True 'H18.所要額(1)(5)
            H001922.ReadOnly = True 'H19.所要額(1)(5)
            H001023.ReadOnly = True 'H10.所要額(1)(6)
            H001323.ReadOnly = True 'H13.所要額(1)(6)
            H001723.ReadOnly = True 'H17.所要額(1)(6)
            H001823.ReadOnly = True 'H18.所要額(1)(6)
            H001923.ReadOnly = True 'H19.所要額(1)(6)
            ' The names H001631 to H001660 are not treated as column 16 of rows 31 to 60. This
            ' method hides each of these thirty boxes without setting ReadOnly. Because hidden
            ' controls are not rendered, the select-on-focus script added to them later has no
            ' effect in the browser while they stay hidden.
            H001631.Visible = False '条例による所要額（虚弱）
            H001632.Visible = False '条例による所要額（結核）
            H001024.ReadOnly = True 'H10.所要額(1)(7)
            H001324.ReadOnly = True 'H13.所要額(1)(7)
            H001724.ReadOnly = True 'H17.所要額(1)(7)
            H001824.ReadOnly = True 'H18.所要額(1)(7)
            H001924.ReadOnly = True 'H19.所要額(1)(7)
            H001633.Visible = False '条例による所要額（虚弱）
            H001634.Visible = False '条例による所要額（結核）
            H001025.ReadOnly = True 'H10所要額(1)(8)
            H001325.ReadOnly = True 'H13所要額(1)(8)
            H001725.ReadOnly = True 'H17所要額(1)(8)
            H001825.ReadOnly = True 'H18所要額(1)(8)
            H001925.ReadOnly = True 'H19所要額(1)(8)
            H001635.Visible = False '条例による所要額（虚弱）
            H001636.Visible = False '条例による所要額（結核）
            H001026.ReadOnly = True 'H10.所要額(1)(9)
            H001326.ReadOnly = True 'H13.所要額(1)(9)
            H001726.ReadOnly = True 'H17.所要額(1)(9)
            H001826.ReadOnly = True 'H18.所要額(1)(9)
            H001926.ReadOnly = True 'H19.所要額(1)(9)
            H001637.Visible = False '条例による所要額（虚弱）
            H001638.Visible = False '条例による所要額（結核）
            H001027.ReadOnly = True 'H10.所要額(1)(10)
            H001327.ReadOnly = True 'H13.所要額(1)(10)
            H001727.ReadOnly = True 'H17.所要額(1)(10)
            H001827.ReadOnly = True 'H18.所要額(1)(10)
            H001927.ReadOnly = True 'H19.所要額(1)(10)
            H001639.Visible = False '条例による所要額（虚弱）
            H001640.Visible = False '条例による所要額（結核）
            ' The H0001nn boxes come in pairs fifteen apart. H000101 goes with H000116 and H000115
            ' with H000130, and the same offset holds from H000131 with H000146 up to H000145 with
            ' H000160. Every one of the sixty boxes from H000101 to H000160 is made both read-only
            ' and hidden, so none of them is rendered.
            H000101.ReadOnly = True 'H10.所要額(所得なしの者)
            H000101.Visible = False
            H000116.ReadOnly = True 'H16.所要額(所得なしの者)
            H000116.Visible = False
            H001641.Visible = False '　所定給与を受けない者(虚弱)
            ' Row 28 resumes the grid's five read-only columns after the hidden H0001 and H0016
            ' boxes set just above it.
            H001028.ReadOnly = True 'H10.所要額(1)(10) ※所定給与を受けない者(結核)
            H001328.ReadOnly = True 'H13.所要額(1)(10) ※所定給与を受けない者(結核)
            H001728.ReadOnly = True 'H17.所要額(1)(10) ※所定給与を受けない者(結核)
            H001828.ReadOnly = True 'H18.所要額(1)(10) ※所定給与を受けない者(結核)
            H001928.ReadOnly = True 'H19.所要額(1)(10) ※所定給与を受けない者(結核)
            H000102.ReadOnly = True 'H10.所要額(所得なしの者の内訳)
            H000102.Visible = False
            H000117.ReadOnly = True 'H16.所要額(所得なしの者の内訳)
            H000117.Visible = False
            H001642.Visible = False '条例による所要額（虚弱）
            H000103.ReadOnly = True 'H10.所要額(所得ありの者の内訳)
            H000103.Visible = False
            H000118.ReadOnly = True 'H16.所要額(所得ありの者の内訳)
            H000118.Visible = False
            H001643.Visible = False '条例による所要額（結核）
            ' Row 29 has its column-10, 13, 17 and 18 boxes here. Its column-19 box, H001929, is
            ' set a few statements later instead of in this run.
            H001029.ReadOnly = True 'H10.所要額(1)(11)(虚弱)
            H001329.ReadOnly = True 'H13.所要額(1)(11)(虚弱)
            H001729.ReadOnly = True 'H17.所要額(1)(11)(虚弱)
            H001829.ReadOnly = True 'H18.所要額(1)(11)(虚弱)
            H000104.ReadOnly = True 'H10.所要額(所得ありの者の内訳)
            H000104.Visible = False
            H000119.ReadOnly = True 'H16.所要額(所得ありの者の内訳)
            H000119.Visible = False
            ' H001929 is set here, between unrelated statements, rather than next to H001829.
            ' Since each statement stands alone, its position does not change the result.
            H001929.ReadOnly = True '79
            H001644.Visible = False '条例による所要額（結核）
            H000105.ReadOnly = True 'H10.所要額(所得ありの者の内訳)
            H000105.Visible = False
            H000120.ReadOnly = True 'H16.所要額(所得ありの者の内訳)
            H000120.Visible = False
            H001645.Visible = False '　所定給与を受けない者(虚弱)
            H000106.ReadOnly = True 'H10.所要額(所得ありの者の内訳)
            H000106.Visible = False
            H000121.ReadOnly = True 'H16.所要額(所得ありの者の内訳)
            H000121.Visible = False
            ' Row 30 is the last row whose column-16 box, H001630, is a grid box. It is not made
            ' read-only here and only gets the onfocus handler later.
            H001030.ReadOnly = True 'H10.所要額(1)(11)(結核) ※所定給与を受けない者(結核)
            H001330.ReadOnly = True 'H13.所要額(1)(11)(結核) ※所定給与を受けない者(結核)
            H001730.ReadOnly = True 'H17.所要額(1)(11)(結核) ※所定給与を受けない者(結核)
            H001830.ReadOnly = True 'H18.所要額(1)(11)(結核) ※所定給与を受けない者(結核)
            H001930.ReadOnly = True 'H19.所要額(1)(11)(結核) ※所定給与を受けない者(結核)
            '各月分の所要額総計(総数)
            H000107.ReadOnly = True 'H10.所要額(総数･総数既裏)
            H000107.Visible = False
            H000122.ReadOnly = True 'H16.所要額(総数･総数既裏)
            H000122.Visible = False
            H000108.ReadOnly = True 'H10.所要額(総数･うち特退被)
            H000108.Visible = False
            H000123.ReadOnly = True 'H16.所要額(総数･うち特退被)
            H000123.Visible = False
            '介護給付費分
            H2501.ReadOnly = True
            H2502.ReadOnly = True
            H2503.ReadOnly = True
            H2504.ReadOnly = True
            H2505.ReadOnly = True
            H2506.ReadOnly = True
            H2508.ReadOnly = True
            H2509.ReadOnly = True
            '医科の療養の給付等分
            H000109.ReadOnly = True 'H10.所要額(総数･うち特退被)
            H000109.Visible = False
            H000124.ReadOnly = True 'H16.所要額(総数･うち特退被)
            H000124.Visible = False
            H000110.ReadOnly = True 'H10.所要額(総数･療養の給付)
            H000110.Visible = False
            H000125.ReadOnly = True 'H16.所要額(総数･療養の給付)
            H000125.Visible = False
            H000111.ReadOnly = True 'H10.所要額(総数･療養費･移送費の支給)
            H000111.Visible = False
            H000126.ReadOnly = True 'H16.所要額(総数･療養費･移送費の支給)
            H000126.Visible = False
            H000112.ReadOnly = True 'H10.所要額(総数･家族療養費の支給)
            H000112.Visible = False
            H000127.ReadOnly = True 'H16.所要額(総数･家族療養費の支給)
            H000127.Visible = False
            H000113.ReadOnly = True 'H10.所要額(再掲．付加給付費の支給)
            H000113.Visible = False
            H000128.ReadOnly = True 'H16.所要額(再掲．付加給付費の支給)
            H000128.Visible = False
            H000114.ReadOnly = True 'H10.所要額(総数･家族付加給付費の支給)
            H000114.Visible = False
            H000129.ReadOnly = True 'H16.所要額(総数･家族付加給付費の支給)
            H000129.Visible = False
            H000115.ReadOnly = True 'H10.所要額(③①-②)
            H000115.Visible = False
            H000130.ReadOnly = True 'H16.所要額(38)
            H000130.Visible = False
            ' Rows 31 to 37 hold items (2)(1) to (2)(7) with the same five read-only columns.
            ' Between them sit hidden boxes from H001646 to H001657, each hidden here without
            ' being made read-only.
            H001031.ReadOnly = True 'H10.所要額(2)(1)
            H001331.ReadOnly = True 'H13.所要額(2)(1)
            H001731.ReadOnly = True 'H17.所要額(2)(1)
            H001831.ReadOnly = True 'H18.所要額(2)(1)
            H001931.ReadOnly = True 'H19.所要額(2)(1)
            H001646.Visible = False 'R3.所要額(2)(1)(d)
            H001032.ReadOnly = True 'H10.所要額(2)(2)
            H001332.ReadOnly = True 'H13.所要額(2)(2)
            H001732.ReadOnly = True 'H17.所要額(2)(2)
            H001832.ReadOnly = True 'H18.所要額(2)(2)
            H001932.ReadOnly = True 'H19.所要額(2)(2)
            H001647.Visible = False 'R3.所要額(2)(2)(d)
            H001648.Visible = False 'R3.所要額(2)(2)(f)
            H001033.ReadOnly = True 'H10.所要額(2)(3)
            H001333.ReadOnly = True 'H13.所要額(2)(3)
            H001733.ReadOnly = True 'H17.所要額(2)(3)
            H001833.ReadOnly = True 'H18.所要額(2)(3)
            H001933.ReadOnly = True 'H19.所要額(2)(3)
            H001649.Visible = False 'R3.所要額(2)(3)(d)
            H001650.Visible = False 'R3.所要額(2)(3)(f)
            H001651.Visible = False 'R3.所要額(2)(3)(g)
            H001034.ReadOnly = True 'H10.所要額(2)(4)
            H001334.ReadOnly = True 'H13.所要額(2)(4)
            H001734.ReadOnly = True 'H17.所要額(2)(4)
            H001834.ReadOnly = True 'H18.所要額(2)(4)
            H001934.ReadOnly = True 'H19.所要額(2)(4)
            H001652.Visible = False 'R3.所要額(2)(4)(d)
            H001653.Visible = False 'R3.所要額(2)(4)(g)
            H001035.ReadOnly = True 'H10.所要額(2)(5)
            H001335.ReadOnly = True 'H13.所要額(2)(5)
            H001735.ReadOnly = True 'H17.所要額(2)(5)
            H001835.ReadOnly = True 'H18.所要額(2)(5)
            H001935.ReadOnly = True 'H19.所要額(2)(5)
            H001654.Visible = False 'R3.所要額(2)(5)(d)
            H001655.Visible = False 'R3.所要額(2)(5)(g)
            ' H000131 and H000146 keep the pairing fifteen apart, like H000101 and H000116. Both
            ' are read-only and hidden.
            H000131.ReadOnly = True 'H10.所要額(2)(6)　(62)
            H000131.Visible = False
            H000146.ReadOnly = True 'H16.所要額(2)(6)　(61)
            H000146.Visible = False
            H001036.ReadOnly = True 'H10.所要額(2)(7)
            H001336.ReadOnly = True 'H13.所要額(2)(7)
            H001736.ReadOnly = True 'H17.所要額(2)(7)
            H001836.ReadOnly = True 'H18.所要額(2)(7)
            H001936.ReadOnly = True 'H19.所要額(2)(7)
            H001656.Visible = False 'R3.所要額(2)(7)(g)
            H000132.ReadOnly = True 'H10.所要額(2+3(①+②)-③)　(63)
            H000132.Visible = False
            H000147.ReadOnly = True 'H16.所要額(2+3(①+②)-③)　(62)
            H000147.Visible = False
            H001657.Visible = False 'R3.所要額(2)(7)(h)
            H000133.ReadOnly = True 'H10.介護給付費分
            H000133.Visible = False
            H000148.ReadOnly = True 'H16.介護給付費分
            H000148.Visible = False
            H001037.ReadOnly = True 'H10.その他の事業分
            H001337.ReadOnly = True 'H13.その他の事業分
            H001737.ReadOnly = True 'H17.その他の事業分
            H001837.ReadOnly = True 'H18.その他の事業分
            H001937.ReadOnly = True 'H19.その他の事業分
            H001658.Visible = False 'R3.その他の事業分(h)
            H000134.ReadOnly = True 'H10.
            H000134.Visible = False
            H000149.ReadOnly = True 'H16.
            H000149.Visible = False
            H001659.Visible = False 'R3.その他の事業分(h)+(外来)
            H000135.ReadOnly = True 'H10.
            H000135.Visible = False
            H000150.ReadOnly = True 'H16.そのほかの給付費分
            H000150.Visible = False
            ' Row 38 shares its label text with row 46, but the two are separate rows with
            ' separate boxes.
            H001038.ReadOnly = True 'H10.①＋②－（１）－（２）
            H001338.ReadOnly = True 'H13.①＋②－（１）－（２）
            H001738.ReadOnly = True 'H17.①＋②－（１）－（２）
            H001838.ReadOnly = True 'H18.①＋②－（１）－（２）
            H001938.ReadOnly = True 'H19.①＋②－（１）－（２）
            H001660.Visible = False 'R3.所定給与を受けない者(結核)
            H000136.ReadOnly = True 'H10.計(1.(1)+(2))
            H000136.Visible = False
            H000151.ReadOnly = True 'H16.計(1.(1)+(2))
            H000151.Visible = False
            H000137.ReadOnly = True 'H10.1.(2)
            H000137.Visible = False
            H000152.ReadOnly = True 'H16.1.(2)
            H000152.Visible = False
            ' Rows 39 to 42 are the subtotal rows. Between them, pairs of hidden H0001 boxes
            ' fifteen apart are set read-only and hidden.
            H001039.ReadOnly = True 'H10.2(中計)「Ａ」
            H001339.ReadOnly = True 'H13.2(中計)「Ａ」
            H001739.ReadOnly = True 'H17.2(中計)「Ａ」
            H001839.ReadOnly = True 'H18.2(中計)「Ａ」
            H001939.ReadOnly = True 'H19.2(中計)「Ａ」
            H000138.ReadOnly = True 'H10.
            H000138.Visible = False
            H000153.ReadOnly = True 'H16.
            H000153.Visible = False
            H000139.ReadOnly = True 'H10.
            H000139.Visible = False
            H000154.ReadOnly = True 'H16.
            H000154.Visible = False
            H001040.ReadOnly = True 'H10.3(中計)「Ｂ」
            H001340.ReadOnly = True 'H13.3(中計)「Ｂ」
            H001740.ReadOnly = True 'H17.3(中計)「Ｂ」
            H001840.ReadOnly = True 'H18.3(中計)「Ｂ」
            H001940.ReadOnly = True 'H19.3(中計)「Ｂ」
            H000140.ReadOnly = True 'H10.
            H000140.Visible = False
            H000155.ReadOnly = True 'H16.
            H000155.Visible = False
            H000141.ReadOnly = True 'H10.
            H000141.Visible = False
            H000156.ReadOnly = True 'H16.
            H000156.Visible = False
            H000142.ReadOnly = True 'H10.
            H000142.Visible = False
            H000157.ReadOnly = True 'H16.
            H000157.Visible = False
            H001041.ReadOnly = True 'H10.4(中計)「Ｂ」
            H001341.ReadOnly = True 'H13.4(中計)「Ｂ」
            H001741.ReadOnly = True 'H17.4(中計)「Ｂ」
            H001841.ReadOnly = True 'H18.4(中計)「Ｂ」
            H001941.ReadOnly = True 'H19.4(中計)「Ｂ」
            H000143.ReadOnly = True 'H10.
            H000143.Visible = False
            H000158.ReadOnly = True 'H16.
            H000158.Visible = False
            H000144.ReadOnly = True 'H10.
            H000144.Visible = False
            H000159.ReadOnly = True 'H16.
            H000159.Visible = False
            H001042.ReadOnly = True 'H10.5(中計)「Ｂ」
            H001342.ReadOnly = True 'H13.5(中計)「Ｂ」
            H001742.ReadOnly = True 'H17.5(中計)「Ｂ」
            H001842.ReadOnly = True 'H18.5(中計)「Ｂ」
            H001942.ReadOnly = True 'H19.5(中計)「Ｂ」
            H000145.ReadOnly = True 'H10.
            H000145.Visible = False
            H000160.ReadOnly = True 'H16.
            H000160.Visible = False
            ' Row 43 takes the usual five read-only columns. It is followed by rows 44 and 45,
            ' which finish the block before the H35 boxes.
            H001043.ReadOnly = True 'H10.①＋②－③－④＋⑤
            H001343.ReadOnly = True 'H13.①＋②－③－④＋⑤
            H001743.ReadOnly = True 'H17.①＋②－③－④＋⑤
            H001843.ReadOnly = True 'H18.①＋②－③－④＋⑤
            H001943.ReadOnly = True 'H19.①＋②－③－④＋⑤
            H001044.ReadOnly = True 'H10.計掲有
            H001344.ReadOnly = True 'H13.計掲有
            H001744.ReadOnly = True 'H17.計掲有
            H001844.ReadOnly = True 'H18.計掲有
            H001944.ReadOnly = True 'H19.計掲有
            H001045.ReadOnly = True 'H10.計掲無
            H001345.ReadOnly = True 'H13.計掲無
            H001745.ReadOnly = True 'H17.計掲無
            H001845.ReadOnly = True 'H18.計掲無
            H001945.ReadOnly = True 'H19.計掲無
            ' The H35nn boxes are numbered 01 to 05, 08 and 09, with no 06 and no 07, unlike the
            ' H15nn and H25nn sets, which have an 06. All seven are made read-only and stay
            ' visible.
            H3501.ReadOnly = True
            H3502.ReadOnly = True
            H3503.ReadOnly = True
            H3504.ReadOnly = True
            H3505.ReadOnly = True
            H3508.ReadOnly = True
            H3509.ReadOnly = True
            H001046.ReadOnly = True 'H10.①＋②－（１）－（２）
            H001346.ReadOnly = True 'H13.①＋②－（１）－（２）
            H001746.ReadOnly = True 'H17.①＋②－（１）－（２）
            H001846.ReadOnly = True 'H18.①＋②－（１）－（２）
            H001946.ReadOnly = True 'H19.①＋②－（１）－（２）
            ' Row 47 takes the same five read-only columns as the other rows. No other handling
            ' here is specific to it.
            H001047.ReadOnly = True 'H10.前月流用
            H001347.ReadOnly = True 'H13.前月流用
            H001747.ReadOnly = True 'H17.前月流用
            H001847.ReadOnly = True 'H18.前月流用
            H001947.ReadOnly = True 'H19.前月流用
            H001048.ReadOnly = True 'H10.介護給付費分
            H001348.ReadOnly = True 'H13.介護給付費分
            H001748.ReadOnly = True 'H17.介護給付費分
            H001848.ReadOnly = True 'H18.介護給付費分
            H001948.ReadOnly = True 'H19.介護給付費分
            ' Rows 49 and 55 carry the same label text but are different rows. Rows 50 to 54 and
            ' 56 to 60 have no label text at all, so a row can only be identified by its two-digit
            ' number.
            H001049.ReadOnly = True 'H10.計(1.(1)+(2))
            H001349.ReadOnly = True 'H13.計(1.(1)+(2))
            H001749.ReadOnly = True 'H17.計(1.(1)+(2))
            H001849.ReadOnly = True 'H18.計(1.(1)+(2))
            H001949.ReadOnly = True 'H19.計(1.(1)+(2))
            H001050.ReadOnly = True 'H10.
            H001350.ReadOnly = True 'H13.
            H001750.ReadOnly = True 'H17.
            H001850.ReadOnly = True 'H18.
            H001950.ReadOnly = True 'H19.
            H001051.ReadOnly = True 'H10.
            H001351.ReadOnly = True 'H13.
            H001751.ReadOnly = True 'H17.
            H001851.ReadOnly = True 'H18.
            H001951.ReadOnly = True 'H19.
            H001052.ReadOnly = True 'H10.
            H001352.ReadOnly = True 'H13.
            H001752.ReadOnly = True 'H17.
            H001852.ReadOnly = True 'H18.
            H001952.ReadOnly = True 'H19.
            H001053.ReadOnly = True 'H10.
            H001353.ReadOnly = True 'H13.
            H001753.ReadOnly = True 'H17.
            H001853.ReadOnly = True 'H18.
            H001953.ReadOnly = True 'H19.
            H001054.ReadOnly = True 'H10.
            H001354.ReadOnly = True 'H13.
            H001754.ReadOnly = True 'H17.
            H001854.ReadOnly = True 'H18.
            H001954.ReadOnly = True 'H19.
            H001055.ReadOnly = True 'H10.計(1.(1)+(2))
            H001355.ReadOnly = True 'H13.計(1.(1)+(2))
            H001755.ReadOnly = True 'H17.計(1.(1)+(2))
            H001855.ReadOnly = True 'H18.計(1.(1)+(2))
            H001955.ReadOnly = True 'H19.計(1.(1)+(2))
            H001056.ReadOnly = True 'H10.
            H001356.ReadOnly = True 'H13.
            H001756.ReadOnly = True 'H17.
            H001856.ReadOnly = True 'H18.
            H001956.ReadOnly = True 'H19.
            H001057.ReadOnly = True 'H10.
            H001357.ReadOnly = True 'H13.
            H001757.ReadOnly = True 'H17.
            H001857.ReadOnly = True 'H18.
            H001957.ReadOnly = True 'H19.
            H001058.ReadOnly = True 'H10.
            H001358.ReadOnly = True 'H13.
            H001758.ReadOnly = True 'H17.
            H001858.ReadOnly = True 'H18.
            H001958.ReadOnly = True 'H19.
            H001059.ReadOnly = True 'H10.
            H001359.ReadOnly = True 'H13.
            H001759.ReadOnly = True 'H17.
            H001859.ReadOnly = True 'H18.
            H001959.ReadOnly = True 'H19.
            H001060.ReadOnly = True 'H10.
            H001360.ReadOnly = True 'H13.
            H001760.ReadOnly = True 'H17.
            H001860.ReadOnly = True 'H18.
            H001960.ReadOnly = True 'H19.
            ' The H45nn boxes use the same numbers as H35nn: 01 to 05, 08 and 09. All seven are
            ' made read-only and stay visible. They are the last boxes whose ReadOnly state this
            ' method sets.
            H4501.ReadOnly = True
            H4502.ReadOnly = True
            H4503.ReadOnly = True
            H4504.ReadOnly = True
            H4505.ReadOnly = True
            H4508.ReadOnly = True
            H4509.ReadOnly = True

            ' Adds a browser onfocus handler that selects all of the box's text when it gets
            ' focus, so typing replaces the old value instead of adding to it. The block runs only
            ' on the first request, and Attributes are kept in view state, so the handler stays on
            ' postbacks without being added again. Hidden DIV boxes carry the attribute too, but
            ' it only reaches the browser if a box is made visible.
            DIV16.Attributes.Add("onfocus", "this.select();")            '人員数・手当の額
            DIV01.Attributes.Add("onfocus", "this.select();")
            DIV31.Attributes.Add("onfocus", "this.select();")
            DIV46.Attributes.Add("onfocus", "this.select();")
            DIV47.Attributes.Add("onfocus", "this.select();")
            DIV02.Attributes.Add("onfocus", "this.select();")            '人員数・手当の額
            DIV17.Attributes.Add("onfocus", "this.select();")
            DIV32.Attributes.Add("onfocus", "this.select();")
            DIV18.Attributes.Add("onfocus", "this.select();")            '人員数・手当の額
            DIV03.Attributes.Add("onfocus", "this.select();")
            DIV33.Attributes.Add("onfocus", "this.select();")
            DIV48.Attributes.Add("onfocus", "this.select();")
            DIV04.Attributes.Add("onfocus", "this.select();")            '人員数・手当の額
            DIV19.Attributes.Add("onfocus", "this.select();")
            DIV49.Attributes.Add("onfocus", "this.select();")
            DIV34.Attributes.Add("onfocus", "this.select();")            '人員数・手当の額
            DIV05.Attributes.Add("onfocus", "this.select();")
            DIV50.Attributes.Add("onfocus", "this.select();")
            DIV35.Attributes.Add("onfocus", "this.select();")            '人員数・手当の額
            DIV20.Attributes.Add("onfocus", "this.select();")
            DIV36.Attributes.Add("onfocus", "this.select();")
            DIV51.Attributes.Add("onfocus", "this.select();")            '人員数・手当の額
            DIV21.Attributes.Add("onfocus", "this.select();")
            DIV06.Attributes.Add("onfocus", "this.select();")
            DIV52.Attributes.Add("onfocus", "this.select();")            '人員数・手当の額
            DIV22.Attributes.Add("onfocus", "this.select();")
            DIV37.Attributes.Add("onfocus", "this.select();")
            DIV07.Attributes.Add("onfocus", "this.select();")            '人員数・手当の額
            DIV53.Attributes.Add("onfocus", "this.select();")
            DIV08.Attributes.Add("onfocus", "this.select();")            '人員数・手当の額
            DIV38.Attributes.Add("onfocus", "this.select();")
            DIV23.Attributes.Add("onfocus", "this.select();")
            DIV24.Attributes.Add("onfocus", "this.select();")            '人員数・手当の額
            DIV09.Attributes.Add("onfocus", "this.select();")
            DIV39.Attributes.Add("onfocus", "this.select();")
            DIV54.Attributes.Add("onfocus", "this.select();")            '人員数・手当の額
            DIV25.Attributes.Add("onfocus", "this.select();")
            DIV40.Attributes.Add("onfocus", "this.select();")
            DIV55.Attributes.Add("onfocus", "this.select();")            '人員数・手当の額
            DIV10.Attributes.Add("onfocus", "this.select();")
            DIV26.Attributes.Add("onfocus", "this.select();")
            DIV11.Attributes.Add("onfocus", "this.select();")            '人員数・手当の額
            DIV41.Attributes.Add("onfocus", "this.select();")
            DIV56.Attributes.Add("onfocus", "this.select();")
            DIV42.Attributes.Add("onfocus", "this.select();")            '人員数・手当の額
            DIV57.Attributes.Add("onfocus", "this.select();")
            DIV27.Attributes.Add("onfocus", "this.select();")
            DIV12.Attributes.Add("onfocus", "this.select();")            '人員数・手当の額
            DIV28.Attributes.Add("onfocus", "this.select();")
            DIV43.Attributes.Add("onfocus", "this.select();")
            DIV58.Attributes.Add("onfocus", "this.select();")            '人員数・手当の額
            DIV13.Attributes.Add("onfocus", "this.select();")
            DIV29.Attributes.Add("onfocus", "this.select();")
            DIV59.Attributes.Add("onfocus", "this.select();")            '人員数・手当の額
            DIV14.Attributes.Add("onfocus", "this.select();")
            DIV44.Attributes.Add("onfocus", "this.select();")
            DIV45.Attributes.Add("onfocus", "this.select();")
            DIV15.Attributes.Add("onfocus", "this.select();")            '人員数・手当の額
            DIV60.Attributes.Add("onfocus", "this.select();")
            DIV30.Attributes.Add("onfocus", "this.select();")
            NENDO.Attributes.Add("onfocus", "this.select();")
            ' H0151 is read-only but still gets the handler. A read-only input can still take
            ' focus and have its text selected, so the user can select its contents without being
            ' able to change them.
            H0151.Attributes.Add("onfocus", "this.select();") 'H1.保険者番号(ハイフン前２桁)
            '各月分の所要額総計
            H001001.Attributes.Add("onfocus", "this.select();") 'H10.所要額(4月～6月分)
            H001101.Attributes.Add("onfocus", "this.select();") 'H11.所要額(4月～6月分)
            H001201.Attributes.Add("onfocus", "this.select();") 'H12.所要額(4月～6月分)
            H001301.Attributes.Add("onfocus", "this.select();") 'H13.所要額(4月～6月分)
            H001401.Attributes.Add("onfocus", "this.select();") 'H14.所要額(4月～6月分)
            H001501.Attributes.Add("onfocus", "this.select();") 'H15.所要額(4月～6月分)
            H001601.Attributes.Add("onfocus", "this.select();") 'H16.所要額(4月～6月分)
            '《Ｒ3.9.9》
            H001701.Attributes.Add("onfocus", "this.select();") 'H17.所要額(4月～6月分)
            H001801.Attributes.Add("onfocus", "this.select();") 'H18.所要額(4月～6月分)
            H001901.Attributes.Add("onfocus", "this.select();") 'H19.所要額(4月～6月分)
            H001002.Attributes.Add("onfocus", "this.select();") 'H10.所要額(7月～9月分)
            H001102.Attributes.Add("onfocus", "this.select();") 'H11.所要額(7月～9月分)
            H001202.Attributes.Add("onfocus", "this.select();") 'H12.所要額(7月～9月分)
            H001302.Attributes.Add("onfocus", "this.select();") 'H13.所要額(7月～9月分)
            H001402.Attributes.Add("onfocus", "this.select();") 'H14.所要額(7月～9月分)
            H001502.Attributes.Add("onfocus", "this.select();") 'H15.所要額(7月～9月分)
            H001602.Attributes.Add("onfocus", "this.select();") 'H16.所要額(7月～9月分)
            '《Ｒ3.9.9》
            H001702.Attributes.Add("onfocus", "this.select();") 'H17.所要額(7月～9月分)
            H001802.Attributes.Add("onfocus", "this.select();") 'H18.所要額(7月～9月分)
            H001902.Attributes.Add("onfocus", "this.select();") 'H19.所要額(7月～9月分)
            H001003.Attributes.Add("onfocus", "this.select();") 'H10.所要額(10月～12月分)
            H001103.Attributes.Add("onfocus", "this.select();") 'H11.所要額(10月～12月分)
            H001203.Attributes.Add("onfocus", "this.select();") 'H12.所要額(10月～12月分)
            H001303.Attributes.Add("onfocus", "this.select();") 'H13.所要額(10月～12月分)
            H001403.Attributes.Add("onfocus", "this.select();") 'H14.所要額(10月～12月分)
            H001503.Attributes.Add("onfocus", "this.select();") 'H15.所要額(10月～12月分)
            H001603.Attributes.Add("onfocus", "this.select();") 'H16.所要額(10月～12月分)
            '《Ｒ3.9.9》
            H001703.Attributes.Add("onfocus", "this.select();") 'H17.所要額(10月～12月分)
            H001803.Attributes.Add("onfocus", "this.select();") 'H18.所要額(10月～12月分)
            H001903.Attributes.Add("onfocus", "this.select();") 'H19.所要額(10月～12月分)
            H001004.Attributes.Add("onfocus", "this.select();") 'H10.所要額(1月～3月分)
            H001104.Attributes.Add("onfocus", "this.select();") 'H11.所要額(1月～3月分)
            H001204.Attributes.Add("onfocus", "this.select();") 'H12.所要額(1月～3月分)
            H001304.Attributes.Add("onfocus", "this.select();") 'H13.所要額(1月～3月分)
            H001404.Attributes.Add("onfocus", "this.select();") 'H14.所要額(1月～3月分)
            H001504.Attributes.Add("onfocus", "this.select();") 'H15.所要額(1月～3月分)
            H001604.Attributes.Add("onfocus", "this.select();") 'H16.所要額(1月～3月分)
            '《Ｒ3.9.9》
            H001704.Attributes.Add("onfocus", "this.select();") 'H17.所要額(1月～3月分)
            H001804.Attributes.Add("onfocus", "this.select();") 'H18.所要額(1月～3月分)
            H001904.Attributes.Add("onfocus", "this.select();") 'H19.所要額(1月～3月分)
            H001005.Attributes.Add("onfocus", "this.select();") 'H10.所要額(年間)
            H001105.Attributes.Add("onfocus", "this.select();") 'H11.所要額(年間)
            H001205.Attributes.Add("onfocus", "this.select();") 'H12.所要額(年間)
            H001305.Attributes.Add("onfocus", "this.select();") 'H13.所要額(年間)
            H001405.Attributes.Add("onfocus", "this.select();") 'H14.所要額(年間)
            H001505.Attributes.Add("onfocus", "this.select();") 'H15.所要額(年間)
            H001605.Attributes.Add("onfocus", "this.select();") 'H16.所要額(年間)
            '《Ｒ3.9.9》
            H001705.Attributes.Add("onfocus", "this.select();") 'H17.所要額(年間)
            H001805.Attributes.Add("onfocus", "this.select();") 'H18.所要額(年間)
            H001905.Attributes.Add("onfocus", "this.select();") 'H19.所要額(年間)
            '４月診療分の所要額（小計）
            H001006.Attributes.Add("onfocus", "this.select();") 'H10.所要額(4診)
            H001106.Attributes.Add("onfocus", "this.select();") 'H11.所要額(4診)
            H001206.Attributes.Add("onfocus", "this.select();") 'H12.所要額(4診)
            H001306.Attributes.Add("onfocus", "this.select();") 'H13.所要額(4診)
            H001406.Attributes.Add("onfocus", "this.select();") 'H14.所要額(4診)
            H001506.Attributes.Add("onfocus", "this.select();") 'H15.所要額(4診)
            H001606.Attributes.Add("onfocus", "this.select();") 'H16.所要額(4診)
            '《Ｒ3.9.9》
            H001706.Attributes.Add("onfocus", "this.select();") 'H17.所要額(4診)
            H001806.Attributes.Add("onfocus", "this.select();") 'H18.所要額(4診)
            H001906.Attributes.Add("onfocus", "this.select();") 'H19.所要額(4診)
            '５月診療分の所要額（小計）
            H001007.Attributes.Add("onfocus", "this.select();") 'H10.所要額(5診)
            H001107.Attributes.Add("onfocus", "this.select();") 'H11.所要額(5診)
            H001207.Attributes.Add("onfocus", "this.select();") 'H12.所要額(5診)
            H001307.Attributes.Add("onfocus", "this.select();") 'H13.所要額(5診)
            H001407.Attributes.Add("onfocus", "this.select();") 'H14.所要額(5診)
            H001507.Attributes.Add("onfocus", "this.select();") 'H15.所要額(5診)
            H001607.Attributes.Add("onfocus", "this.select();") 'H16.所要額(5診)
            '《Ｒ3.9.9》
            H001707.Attributes.Add("onfocus", "this.select();") 'H17.所要額(5診)
            H001807.Attributes.Add("onfocus", "this.select();") 'H18.所要額(5診)
            H001907.Attributes.Add("onfocus", "this.select();") 'H19.所要額(5診)
            '６月診療分の所要額（小計）
            H001008.Attributes.Add("onfocus", "this.select();") 'H10.所要額(6診)
            H001108.Attributes.Add("onfocus", "this.select();") 'H11.所要額(6診)
            H001208.Attributes.Add("onfocus", "this.select();") 'H12.所要額(6診)
            H001308.Attributes.Add("onfocus", "this.select();") 'H13.所要額(6診)
            H001408.Attributes.Add("onfocus", "this.select();") 'H14.所要額(6診)
            H001508.Attributes.Add("onfocus", "this.select();") 'H15.所要額(6診)
            H001608.Attributes.Add("onfocus", "this.select();") 'H16.所要額(6診)
            '《Ｒ3.9.9》
            H001708.Attributes.Add("onfocus", "this.select();") 'H17.所要額(6診)
            H001808.Attributes.Add("onfocus", "this.select();") 'H18.所要額(6診)
            H001908.Attributes.Add("onfocus", "this.select();") 'H19.所要額(6診)
            '７月診療分の所要額（小計）
            H001009.Attributes.Add("onfocus", "this.select();") 'H10.所要額(7診)
            H001109.Attributes.Add("onfocus", "this.select();") 'H11.所要額(7診)
            H001209.Attributes.Add("onfocus", "this.select();") 'H12.所要額(7診)
            H001309.Attributes.Add("onfocus", "this.select();") 'H13.所要額(7診)
            H001409.Attributes.Add("onfocus", "this.select();") 'H14.所要額(7診)
            H001509.Attributes.Add("onfocus", "this.select();") 'H15.所要額(7診)
            H001609.Attributes.Add("onfocus", "this.select();") 'H16.所要額(7診)
            '《Ｒ3.9.9》
            H001709.Attributes.Add("onfocus", "this.select();") 'H17.所要額(7診)
            H001809.Attributes.Add("onfocus", "this.select();") 'H18.所要額(7診)
            H001909.Attributes.Add("onfocus", "this.select();") 'H19.所要額(7診)
            '８月診療分の所要額（小計）
            H001010.Attributes.Add("onfocus", "this.select();") 'H10.所要額(8診)
            H001110.Attributes.Add("onfocus", "this.select();") 'H11.所要額(8診)
            H001210.Attributes.Add("onfocus", "this.select();") 'H12.所要額(8診)
            H001310.Attributes.Add("onfocus", "this.select();") 'H13.所要額(8診)
            H001410.Attributes.Add("onfocus", "this.select();") 'H14.所要額(8診)
            H001510.Attributes.Add("onfocus", "this.select();") 'H15.所要額(8診)
            H001610.Attributes.Add("onfocus", "this.select();") 'H16.所要額(8診)
            '《Ｒ3.9.9》
            H001710.Attributes.Add("onfocus", "this.select();") 'H17.所要額(8診)
            H001810.Attributes.Add("onfocus", "this.select();") 'H18.所要額(8診)
            H001910.Attributes.Add("onfocus", "this.select();") 'H19.所要額(8診)
            '９月診療分の所要額（小計）
            H001011.Attributes.Add("onfocus", "this.select();") 'H10.所要額(9診)
            H001111.Attributes.Add("onfocus", "this.select();") 'H11.所要額(9診)
            H001211.Attributes.Add("onfocus", "this.select();") 'H12.所要額(9診)
            H001311.Attributes.Add("onfocus", "this.select();") 'H13.所要額(9診)
            H001411.Attributes.Add("onfocus", "this.select();") 'H14.所要額(9診)
            H001511.Attributes.Add("onfocus", "this.select();") 'H15.所要額(9診)
            H001611.Attributes.Add("onfocus", "this.select();") 'H16.所要額(9診)
            '《Ｒ3.9.9》
            H001711.Attributes.Add("onfocus", "this.select();") 'H17.所要額(9診)
            H001811.Attributes.Add("onfocus", "this.select();") 'H18.所要額(9診)
            H001911.Attributes.Add("onfocus", "this.select();") 'H19.所要額(9診)
            '１０月診療分の所要額（小計）
            H001012.Attributes.Add("onfocus", "this.select();") 'H10.所要額(10診)
            H001112.Attributes.Add("onfocus", "this.select();") 'H11.所要額(10診)
            H001212.Attributes.Add("onfocus", "this.select();") 'H12.所要額(10診)
            H001312.Attributes.Add("onfocus", "this.select();") 'H13.所要額(10診)
            H001412.Attributes.Add("onfocus", "this.select();") 'H14.所要額(10診)
            H001512.Attributes.Add("onfocus", "this.select();") 'H15.所要額(10診)
            H001612.Attributes.Add("onfocus", "this.select();") 'H16.所要額(10診)
            '《Ｒ3.9.9》
            H001712.Attributes.Add("onfocus", "this.select();") 'H17.所要額(10診)
            H001812.Attributes.Add("onfocus", "this.select();") 'H18.所要額(10診)
            H001912.Attributes.Add("onfocus", "this.select();") 'H19.所要額(10診)
            '１１月診療分の所要額（小計）
            H001013.Attributes.Add("onfocus", "this.select();") 'H10.所要額(11診)
            H001113.Attributes.Add("onfocus", "this.select();") 'H11.所要額(11診)
            H001213.Attributes.Add("onfocus", "this.select();") 'H12.所要額(11診)
            H001313.Attributes.Add("onfocus", "this.select();") 'H13.所要額(11診)
            H001413.Attributes.Add("onfocus", "this.select();") 'H14.所要額(11診)
            H001513.Attributes.Add("onfocus", "this.select();") 'H15.所要額(11診)
            H001613.Attributes.Add("onfocus", "this.select();") 'H16.所要額(11診)
            '《Ｒ3.9.9》
            H001713.Attributes.Add("onfocus", "this.select();") 'H17.所要額(11診)
            H001813.Attributes.Add("onfocus", "this.select();") 'H18.所要額(11診)
            H001913.Attributes.Add("onfocus", "this.select();") 'H19.所要額(11診)
            '１２月診療分の所要額（小計）
            H001014.Attributes.Add("onfocus", "this.select();") 'H10.所要額(12診)
            H001114.Attributes.Add("onfocus", "this.select();") 'H11.所要額(12診)
            H001214.Attributes.Add("onfocus", "this.select();") 'H12.所要額(12診)
            H001314.Attributes.Add("onfocus", "this.select();") 'H13.所要額(12診)
            H001414.Attributes.Add("onfocus", "this.select();") 'H14.所要額(12診)
            H001514.Attributes.Add("onfocus", "this.select();") 'H15.所要額(12診)
            H001614.Attributes.Add("onfocus", "this.select();") 'H16.所要額(12診)
            '《Ｒ3.9.9》
            H001714.Attributes.Add("onfocus", "this.select();") 'H17.所要額(12診)
            H001814.Attributes.Add("onfocus", "this.select();") 'H18.所要額(12診)
            H001914.Attributes.Add("onfocus", "this.select();") 'H19.所要額(12診)
            '１月診療分の所要額（小計）
            H001015.Attributes.Add("onfocus", "this.select();") 'H10.所要額(1診)
            H001115.Attributes.Add("onfocus", "this.select();") 'H11.所要額(1診)
            H001215.Attributes.Add("onfocus", "this.select();") 'H12.所要額(1診)
            H001315.Attributes.Add("onfocus", "this.select();") 'H13.所要額(1診)
            H001415.Attributes.Add("onfocus", "this.select();") 'H14.所要額(1診)
            H001515.Attributes.Add("onfocus", "this.select();") 'H15.所要額(1診)
            H001615.Attributes.Add("onfocus", "this.select();") 'H16.所要額(1診)
            '《Ｒ3.9.9》
            H001715.Attributes.Add("onfocus", "this.select();") 'H17.所要額(1診)
            H001815.Attributes.Add("onfocus", "this.select();") 'H18.所要額(1診)
            H001915.Attributes.Add("onfocus", "this.select();") 'H19.所要額(1診)
            '２月診療分の所要額（小計）
            H1501.Attributes.Add("onfocus", "this.select();") 'H15.所要額(2診)
            H1502.Attributes.Add("onfocus", "this.select();") 'H15.所要額(2診)
            H1503.Attributes.Add("onfocus", "this.select();") 'H15.所要額(2診)
            H1504.Attributes.Add("onfocus", "this.select();") 'H15.所要額(2診)
            H1505.Attributes.Add("onfocus", "this.select();") 'H15.所要額(2診)
            H1506.Attributes.Add("onfocus", "this.select();") 'H15.所要額(2診)
            H1508.Attributes.Add("onfocus", "this.select();") 'H15.所要額(2診)
            H1509.Attributes.Add("onfocus", "this.select();") 'H15.所要額(2診)
            H001016.Attributes.Add("onfocus", "this.select();") 'H10.所要額(2診)
            H001116.Attributes.Add("onfocus", "this.select();") 'H11.所要額(2診)
            H001216.Attributes.Add("onfocus", "this.select();") 'H12.所要額(2診)
            H001316.Attributes.Add("onfocus", "this.select();") 'H13.所要額(2診)
            H001416.Attributes.Add("onfocus", "this.select();") 'H14.所要額(2診)
            H001516.Attributes.Add("onfocus", "this.select();") 'H15.所要額(2診)
            H001616.Attributes.Add("onfocus", "this.select();") 'H16.所要額(2診)
            '《Ｒ3.9.9》
            H001716.Attributes.Add("onfocus", "this.select();") 'H17.所要額(2診)
            H001816.Attributes.Add("onfocus", "this.select();") 'H18.所要額(2診)
            H001916.Attributes.Add("onfocus", "this.select();") 'H19.所要額(2診)
            '３月診療分の所要額（小計）
            H001017.Attributes.Add("onfocus", "this.select();") 'H10.所要額(3診)
            H001117.Attributes.Add("onfocus", "this.select();") 'H11.所要額(3診)
            H001217.Attributes.Add("onfocus", "this.select();") 'H12.所要額(3診)
            H001317.Attributes.Add("onfocus", "this.select();") 'H13.所要額(3診)
            H001417.Attributes.Add("onfocus", "this.select();") 'H14.所要額(3診)
            H001517.Attributes.Add("onfocus", "this.select();") 'H15.所要額(3診)
            H001617.Attributes.Add("onfocus", "this.select();") 'H16.所要額(3診)
            '《Ｒ3.9.9》
            H001717.Attributes.Add("onfocus", "this.select();") 'H17.所要額(3診)
            H001817.Attributes.Add("onfocus", "this.select();") 'H18.所要額(3診)
            H001917.Attributes.Add("onfocus", "this.select();") 'H19.所要額(3診)
            '１３番～１９番に記入のあったもののうち被保険者に係るものの所要額
            H001018.Attributes.Add("onfocus", "this.select();") 'H10.所要額(1)(1)
            H001118.Attributes.Add("onfocus", "this.select();") 'H11.所要額(1)(1)
            H001218.Attributes.Add("onfocus", "this.select();") 'H12.所要額(1)(1)
            H001318.Attributes.Add("onfocus", "this.select();") 'H13.所要額(1)(1)
            H001418.Attributes.Add("onfocus", "this.select();") 'H14.所要額(1)(1)
            H001518.Attributes.Add("onfocus", "this.select();") 'H15.所要額(1)(1)
            H001618.Attributes.Add("onfocus", "this.select();") 'H16.所要額(1)(1)
            '《Ｒ3.9.9》
            H001718.Attributes.Add("onfocus", "this.select();") 'H17.所要額(1)(1)
            H001818.Attributes.Add("onfocus", "this.select();") 'H18.所要額(1)(1)
            H001918.Attributes.Add("onfocus", "this.select();") 'H19.所要額(1)(1)
            H001019.Attributes.Add("onfocus", "this.select();") 'H10.所要額(1)(2)
            H001119.Attributes.Add("onfocus", "this.select();") 'H11.所要額(1)(2)
            H001219.Attributes.Add("onfocus", "this.select();") 'H12.所要額(1)(2)
            H001319.Attributes.Add("onfocus", "this.select();") 'H13.所要額(1)(2)
            H001419.Attributes.Add("onfocus", "this.select();") 'H14.所要額(1)(2)
            H001519.Attributes.Add("onfocus", "this.select();") 'H15.所要額(1)(2)
            H001619.Attributes.Add("onfocus", "this.select();") 'H16.所要額(1)(2)
            '《Ｒ3.9.9》
            H001719.Attributes.Add("onfocus", "this.select();") 'H17.所要額(1)(2)
            H001819.Attributes.Add("onfocus", "this.select();") 'H18.所要額(1)(2)
            H001919.Attributes.Add("onfocus", "this.select();") 'H19.所要額(1)(2)
            H001020.Attributes.Add("onfocus", "this.select();") 'H10.所要額(1)(3)
            H001120.Attributes.Add("onfocus", "this.select();") 'H11.所要額(1)(3)
            H001220.Attributes.Add("onfocus", "this.select();") 'H12.所要額(1)(3)
            H001320.Attributes.Add("onfocus", "this.select();") 'H13.所要額(1)(3)
            H001420.Attributes.Add("onfocus", "this.select();") 'H14.所要額(1)(3)
            H001520.Attributes.Add("onfocus", "this.select();") 'H15.所要額(1)(3)
            H001620.Attributes.Add("onfocus", "this.select();") 'H16.所要額(1)(3)
            '《Ｒ3.9.9》
            H001720.Attributes.Add("onfocus", "this.select();") 'H17.所要額(1)(3)
            H001820.Attributes.Add("onfocus", "this.select();") 'H18.所要額(1)(3)
            H001920.Attributes.Add("onfocus", "this.select();") 'H19.所要額(1)(3)
            H001021.Attributes.Add("onfocus", "this.select();") 'H10.所要額(1)(4)
            H001121.Attributes.Add("onfocus", "this.select();") 'H11.所要額(1)(4)
            H001221.Attributes.Add("onfocus", "this.select();") 'H12.所要額(1)(4)
            H001321.Attributes.Add("onfocus", "this.select();") 'H13.所要額(1)(4)
            H001421.Attributes.Add("onfocus", "this.select();") 'H14.所要額(1)(4)
            H001521.Attributes.Add("onfocus", "this.select();") 'H15.所要額(1)(4)
            H001621.Attributes.Add("onfocus", "this.select();") 'H16.所要額(1)(4)
            '《Ｒ3.9.9》
            H001721.Attributes.Add("onfocus", "this.select();") 'H17.所要額(1)(4)
            H001821.Attributes.Add("onfocus", "this.select();") 'H18.所要額(1)(4)
            H001921.Attributes.Add("onfocus", "this.select();") 'H19.所要額(1)(4)
            H001022.Attributes.Add("onfocus", "this.select();") 'H10.所要額(1)(5)
            H001122.Attributes.Add("onfocus", "this.select();") 'H11.所要額(1)(5)
            H001222.Attributes.Add("onfocus", "this.select();") 'H12.所要額(1)(5)
            H001322.Attributes.Add("onfocus", "this.select();") 'H13.所要額(1)(5)
            H001422.Attributes.Add("onfocus", "this.select();") 'H14.所要額(1)(5)
            H001522.Attributes.Add("onfocus", "this.select();") 'H15.所要額(1)(5)
            H001622.Attributes.Add("onfocus", "this.select();") 'H16.所要額(1)(5)
            '《Ｒ3.9.9》
            H001722.Attributes.Add("onfocus", "this.select();") 'H17.所要額(1)(5)
            H001822.Attributes.Add("onfocus", "this.select();") 'H18.所要額(1)(5)
            H001922.Attributes.Add("onfocus", "this.select();") 'H19.所要額(1)(5)
            H001023.Attributes.Add("onfocus", "this.select();") 'H10.所要額(1)(6)
            H001123.Attributes.Add("onfocus", "this.select();") 'H11.所要額(1)(6)
            H001223.Attributes.Add("onfocus", "this.select();") 'H12.所要額(1)(6)
            H001323.Attributes.Add("onfocus", "this.select();") 'H13.所要額(1)(6)
            H001423.Attributes.Add("onfocus", "this.select();") 'H14.所要額(1)(6)
            H001523.Attributes.Add("onfocus", "this.select();") 'H15.所要額(1)(6)
            H001623.Attributes.Add("onfocus", "this.select();") 'H16.所要額(1)(6)
            '《Ｒ3.9.9》
            H001723.Attributes.Add("onfocus", "this.select();") 'H17.所要額(1)(6)
            H001823.Attributes.Add("onfocus", "this.select();") 'H18.所要額(1)(6)
            H001923.Attributes.Add("onfocus", "this.select();") 'H19.所要額(1)(6)
            ' The hidden H0016 boxes from 31 up get the handler as well. It is stored with each
            ' control but is not rendered while Visible stays False.
            H001631.Attributes.Add("onfocus", "this.select();") '条例による所要額（虚弱）
            H001632.Attributes.Add("onfocus", "this.select();") '条例による所要額（結核）
            H001024.Attributes.Add("onfocus", "this.select();") 'H10.所要額(1)(7)
            H001124.Attributes.Add("onfocus", "this.select();") 'H11.所要額(1)(7)
            H001224.Attributes.Add("onfocus", "this.select();") 'H12.所要額(1)(7)
            H001324.Attributes.Add("onfocus", "this.select();") 'H13.所要額(1)(7)
            H001424.Attributes.Add("onfocus", "this.select();") 'H14.所要額(1)(7)
            H001524.Attributes.Add("onfocus", "this.select();") 'H15.所要額(1)(7)
            H001624.Attributes.Add("onfocus", "this.select();") 'H16.所要額(1)(7)
            '《Ｒ3.9.9》
            H001724.Attributes.Add("onfocus", "this.select();") 'H17.所要額(1)(7)
            H001824.Attributes.Add("onfocus", "this.select();") 'H18.所要額(1)(7)
            H001924.Attributes.Add("onfocus", "this.select();") 'H19.所要額(1)(7)
            H001633.Attributes.Add("onfocus", "this.select();") '条例による所要額（虚弱）
            H001634.Attributes.Add("onfocus", "this.select();") '条例による所要額（結核）
            H001025.Attributes.Add("onfocus", "this.select();") 'H10所要額(1)(8)
            H001125.Attributes.Add("onfocus", "this.select();") 'H11所要額(1)(8)
            H001225.Attributes.Add("onfocus", "this.select();") 'H12所要額(1)(8)
            H001325.Attributes.Add("onfocus", "this.select();") 'H13所要額(1)(8)
            H001425.Attributes.Add("onfocus", "this.select();") 'H14所要額(1)(8)
            H001525.Attributes.Add("onfocus", "this.select();") 'H15所要額(1)(8)
            H001625.Attributes.Add("onfocus", "this.select();") 'H16所要額(1)(8)
            '《Ｒ3.9.9》
            H001725.Attributes.Add("onfocus", "this.select();") 'H17所要額(1)(8)
            H001825.Attributes.Add("onfocus", "this.select();") 'H18所要額(1)(8)
            H001925.Attributes.Add("onfocus", "this.select();") 'H19所要額(1)(8)
            H001635.Attributes.Add("onfocus", "this.select();") '条例による所要額（虚弱）
            H001636.Attributes.Add("onfocus", "this.select();") '条例による所要額（結核）
            H001026.Attributes.Add("onfocus", "this.select();") 'H10.所要額(1)(9)
            H001126.Attributes.Add("onfocus", "this.select();") 'H11.所要額(1)(9)
            H001226.Attributes.Add("onfocus", "this.select();") 'H12.所要額(1)(9)
            H001326.Attributes.Add("onfocus", "this.select();") 'H13.所要額(1)(9)
            H001426.Attributes.Add("onfocus", "this.select();") 'H14.所要額(1)(9)
            H001526.Attributes.Add("onfocus", "this.select();") 'H15.所要額(1)(9)
            H001626.Attributes.Add("onfocus", "this.select();") 'H16.所要額(1)(9)
            '《Ｒ3.9.9》
            H001726.Attributes.Add("onfocus", "this.select();") 'H17.所要額(1)(9)
            H001826.Attributes.Add("onfocus", "this.select();") 'H18.所要額(1)(9)
            H001926.Attributes.Add("onfocus", "this.select();") 'H19.所要額(1)(9)
            H001637.Attributes.Add("onfocus", "this.select();") '条例による所要額（虚弱）
            H001638.Attributes.Add("onfocus", "this.select();") '条例による所要額（結核）
            H001027.Attributes.Add("onfocus", "this.select();") 'H10.所要額(1)(10)
            H001127.Attributes.Add("onfocus", "this.select();") 'H11.所要額(1)(10)
            H001227.Attributes.Add("onfocus", "this.select();") 'H12.所要額(1)(10)
            H001327.Attributes.Add("onfocus", "this.select();") 'H13.所要額(1)(10)
            H001427.Attributes.Add("onfocus", "this.select();") 'H14.所要額(1)(10)
            H001527.Attributes.Add("onfocus", "this.select();") 'H15.所要額(1)(10)
            H001627.Attributes.Add("onfocus", "this.select();") 'H16.所要額(1)(10)
            '《Ｒ3.9.9》
            H001727.Attributes.Add("onfocus", "this.select();") 'H17.所要額(1)(10)
            H001827.Attributes.Add("onfocus", "this.select();") 'H18.所要額(1)(10)
            H001927.Attributes.Add("onfocus", "this.select();") 'H19.所要額(1)(10)
            H001639.Attributes.Add("onfocus", "this.select();") '条例による所要額（虚弱）
            H001640.Attributes.Add("onfocus", "this.select();") '条例による所要額（結核）
            ' H000101 and H000116 are hidden, so this attribute is kept on the server only. The
            ' same holds for every H0001 box in the lists below.
            H000101.Attributes.Add("onfocus", "this.select();") 'H10.所要額(所得なしの者)
            H000116.Attributes.Add("onfocus", "this.select();") 'H16.所要額(所得なしの者)
            H001641.Attributes.Add("onfocus", "this.select();") '　所定給与を受けない者(虚弱)
            H001028.Attributes.Add("onfocus", "this.select();") 'H10.所要額(1)(10) ※所定給与を受けない者(結核)
            H001128.Attributes.Add("onfocus", "this.select();") 'H11.所要額(1)(10) ※所定給与を受けない者(結核)
            H001228.Attributes.Add("onfocus", "this.select();") 'H12.所要額(1)(10) ※所定給与を受けない者(結核)
            H001328.Attributes.Add("onfocus", "this.select();") 'H13.所要額(1)(10) ※所定給与を受けない者(結核)
            H001428.Attributes.Add("onfocus", "this.select();") 'H14.所要額(1)(10) ※所定給与を受けない者(結核)
            H001528.Attributes.Add("onfocus", "this.select();") 'H15.所要額(1)(10) ※所定給与を受けない者(結核)
            H001628.Attributes.Add("onfocus", "this.select();") 'H16.所要額(1)(10) ※所定給与を受けない者(結核)
            '《Ｒ3.9.9》
            H001728.Attributes.Add("onfocus", "this.select();") 'H17.所要額(1)(10) ※所定給与を受けない者(結核)
            H001828.Attributes.Add("onfocus", "this.select();") 'H18.所要額(1)(10) ※所定給与を受けない者(結核)
            H001928.Attributes.Add("onfocus", "this.select();") 'H19.所要額(1)(10) ※所定給与を受けない者(結核)
            H000102.Attributes.Add("onfocus", "this.select();") 'H10.所要額(所得なしの者の内訳)
            H000117.Attributes.Add("onfocus", "this.select();") 'H16.所要額(所得なしの者の内訳)
            H001642.Attributes.Add("onfocus", "this.select();") '条例による所要額（虚弱）
            H000103.Attributes.Add("onfocus", "this.select();") 'H10.所要額(所得ありの者の内訳)
            H000118.Attributes.Add("onfocus", "this.select();") 'H16.所要額(所得ありの者の内訳)
            H001643.Attributes.Add("onfocus", "this.select();") '条例による所要額（結核）
            H001029.Attributes.Add("onfocus", "this.select();") 'H10.所要額(1)(11)(虚弱)
            H001129.Attributes.Add("onfocus", "this.select();") 'H11.所要額(1)(11)(虚弱)
            H001229.Attributes.Add("onfocus", "this.select();") 'H12.所要額(1)(11)(虚弱)
            H001329.Attributes.Add("onfocus", "this.select();") 'H13.所要額(1)(11)(虚弱)
            H001429.Attributes.Add("onfocus", "this.select();") 'H14.所要額(1)(11)(虚弱)
            H001529.Attributes.Add("onfocus", "this.select();") 'H15.所要額(1)(11)(虚弱)
            H001629.Attributes.Add("onfocus", "this.select();") 'H16.所要額(1)(11)(虚弱)
            '《Ｒ3.9.9》
            H001729.Attributes.Add("onfocus", "this.select();") 'H17.所要額(1)(11)(虚弱)
            H001829.Attributes.Add("onfocus", "this.select();") 'H18.所要額(1)(11)(虚弱)
            H000104.Attributes.Add("onfocus", "this.select();") 'H10.所要額(所得ありの者の内訳)
            H000119.Attributes.Add("onfocus", "this.select();") 'H16.所要額(所得ありの者の内訳)
            ' H001929 again appears apart from the rest of row 29, matching where it is made
            ' read-only above.
            H001929.Attributes.Add("onfocus", "this.select();") 'H19.所要額(79)
            H001644.Attributes.Add("onfocus", "this.select();") '条例による所要額（結核）
            H000105.Attributes.Add("onfocus", "this.select();") 'H10.所要額(所得ありの者の内訳)
            H000120.Attributes.Add("onfocus", "this.select();") 'H16.所要額(所得ありの者の内訳)
            H001645.Attributes.Add("onfocus", "this.select();") '　所定給与を受けない者(虚弱)
            H000106.Attributes.Add("onfocus", "this.select();") 'H10.所要額(所得ありの者の内訳)
            H000121.Attributes.Add("onfocus", "this.select();") 'H16.所要額(所得ありの者の内訳)
            H001030.Attributes.Add("onfocus", "this.select();") 'H10.所要額(1)(11)(結核) ※所定給与を受けない者(結核)
            H001130.Attributes.Add("onfocus", "this.select();") 'H11.所要額(1)(11)(結核) ※所定給与を受けない者(結核)
            H001230.Attributes.Add("onfocus", "this.select();") 'H12.所要額(1)(11)(結核) ※所定給与を受けない者(結核)
            H001330.Attributes.Add("onfocus", "this.select();") 'H13.所要額(1)(11)(結核) ※所定給与を受けない者(結核)
            H001430.Attributes.Add("onfocus", "this.select();") 'H14.所要額(1)(11)(結核) ※所定給与を受けない者(結核)
            H001530.Attributes.Add("onfocus", "this.select();") 'H15.所要額(1)(11)(結核) ※所定給与を受けない者(結核)
            H001630.Attributes.Add("onfocus", "this.select();") 'H16.所要額(1)(11)(結核) ※所定給与を受けない者(結核)
            '《Ｒ3.9.9》
            H001730.Attributes.Add("onfocus", "this.select();") 'H17.所要額(1)(11)(結核) ※所定給与を受けない者(結核)
            H001830.Attributes.Add("onfocus", "this.select();") 'H18.所要額(1)(11)(結核) ※所定給与を受けない者(結核)
            H001930.Attributes.Add("onfocus", "this.select();") 'H19.所要額(1)(11)(結核) ※所定給与を受けない者(結核)
            '各月分の所要額総計(総数)
            H000107.Attributes.Add("onfocus", "this.select();") 'H10.所要額(総数･総数既裏)
            H000122.Attributes.Add("onfocus", "this.select();") 'H16.所要額(総数･総数既裏)
            H000108.Attributes.Add("onfocus", "this.select();") 'H10.所要額(総数･うち特退被)
            H000123.Attributes.Add("onfocus", "this.select();") 'H16.所要額(総数･うち特退被)
            ' The H25nn boxes get the handler with the same numbers as in their read-only list, 01
            ' to 06, 08 and 09.
            H2501.Attributes.Add("onfocus", "this.select();")
            H2502.Attributes.Add("onfocus", "this.select();")
            H2503.Attributes.Add("onfocus", "this.select();")
            H2504.Attributes.Add("onfocus", "this.select();")
            H2505.Attributes.Add("onfocus", "this.select();")
            H2506.Attributes.Add("onfocus", "this.select();")
            H2508.Attributes.Add("onfocus", "this.select();")
            H2509.Attributes.Add("onfocus", "this.select();")
            '医科の療養の給付等分
            H000109.Attributes.Add("onfocus", "this.select();") 'H10.所要額(総数･うち特退被)
            H000124.Attributes.Add("onfocus", "this.select();") 'H16.所要額(総数･うち特退被)
            H000110.Attributes.Add("onfocus", "this.select();") 'H10.所要額(総数･療養の給付)
            H000125.Attributes.Add("onfocus", "this.select();") 'H16.所要額(総数･療養の給付)
            H000111.Attributes.Add("onfocus", "this.select();") 'H10.所要額(総数･療養費･移送費の支給)
            H000126.Attributes.Add("onfocus", "this.select();") 'H16.所要額(総数･療養費･移送費の支給)
            H000112.Attributes.Add("onfocus", "this.select();") 'H10.所要額(総数･家族療養費の支給)
            H000127.Attributes.Add("onfocus", "this.select();") 'H16.所要額(総数･家族療養費の支給)
            H000113.Attributes.Add("onfocus", "this.select();") 'H10.所要額(再掲．付加給付費の支給)
            H000128.Attributes.Add("onfocus", "this.select();") 'H16.所要額(再掲．付加給付費の支給)
            H000114.Attributes.Add("onfocus", "this.select();") 'H10.所要額(総数･家族付加給付費の支給)
            H000129.Attributes.Add("onfocus", "this.select();") 'H16.所要額(総数･家族付加給付費の支給)
            H000115.Attributes.Add("onfocus", "this.select();") 'H10.所要額(③①-②)
            H000130.Attributes.Add("onfocus", "this.select();") 'H16.所要額(38)
            ' From row 31 on, each row lists nine grid boxes. Column 16 is left out because the
            ' names H001631 and up belong to the separate hidden boxes, which get their handler on
            ' their own lines.
            H001031.Attributes.Add("onfocus", "this.select();") 'H10所要額(2)(1)
            H001131.Attributes.Add("onfocus", "this.select();") 'H11所要額(2)(1)
            H001231.Attributes.Add("onfocus", "this.select();") 'H12所要額(2)(1)
            H001331.Attributes.Add("onfocus", "this.select();") 'H13所要額(2)(1)
            H001431.Attributes.Add("onfocus", "this.select();") 'H14所要額(2)(1)
            H001531.Attributes.Add("onfocus", "this.select();") 'H15所要額(2)(1)
            H001731.Attributes.Add("onfocus", "this.select();") 'H17所要額(2)(1)
            H001831.Attributes.Add("onfocus", "this.select();") 'H18所要額(2)(1)
            H001931.Attributes.Add("onfocus", "this.select();") 'H19所要額(2)(1)
            H001646.Attributes.Add("onfocus", "this.select();") 'R3.所要額(2)(1)(d)
            H001032.Attributes.Add("onfocus", "this.select();") 'H10所要額(2)(2)
            H001132.Attributes.Add("onfocus", "this.select();") 'H11所要額(2)(2)
            H001232.Attributes.Add("onfocus", "this.select();") 'H12所要額(2)(2)
            H001332.Attributes.Add("onfocus", "this.select();") 'H13所要額(2)(2)
            H001432.Attributes.Add("onfocus", "this.select();") 'H14所要額(2)(2)
            H001532.Attributes.Add("onfocus", "this.select();") 'H15所要額(2)(2)
            H001732.Attributes.Add("onfocus", "this.select();") 'H17所要額(2)(2)
            H001832.Attributes.Add("onfocus", "this.select();") 'H18所要額(2)(2)
            H001932.Attributes.Add("onfocus", "this.select();") 'H19所要額(2)(2)
            H001647.Attributes.Add("onfocus", "this.select();") 'R3.所要額(2)(2)(d)
            H001648.Attributes.Add("onfocus", "this.select();") 'R3.所要額(2)(2)(f)
            H001033.Attributes.Add("onfocus", "this.select();") 'H10所要額(2)(3)
            H001133.Attributes.Add("onfocus", "this.select();") 'H11所要額(2)(3)
            H001233.Attributes.Add("onfocus", "this.select();") 'H12所要額(2)(3)
            H001333.Attributes.Add("onfocus", "this.select();") 'H13所要額(2)(3)
            H001433.Attributes.Add("onfocus", "this.select();") 'H14所要額(2)(3)
            H001533.Attributes.Add("onfocus", "this.select();") 'H15所要額(2)(3)
            H001733.Attributes.Add("onfocus", "this.select();") 'H17所要額(2)(3)
            H001833.Attributes.Add("onfocus", "this.select();") 'H18所要額(2)(3)
            H001933.Attributes.Add("onfocus", "this.select();") 'H19所要額(2)(3)
            H001649.Attributes.Add("onfocus", "this.select();") 'R3.所要額(2)(3)(d)
            H001650.Attributes.Add("onfocus", "this.select();") 'R3.所要額(2)(3)(f)
            H001651.Attributes.Add("onfocus", "this.select();") 'R3.所要額(2)(3)(g)
            H001034.Attributes.Add("onfocus", "this.select();") 'H10所要額(2)(4)
            H001134.Attributes.Add("onfocus", "this.select();") 'H11所要額(2)(4)
            H001234.Attributes.Add("onfocus", "this.select();") 'H12所要額(2)(4)
            H001334.Attributes.Add("onfocus", "this.select();") 'H13所要額(2)(4)
            H001434.Attributes.Add("onfocus", "this.select();") 'H14所要額(2)(4)
            H001534.Attributes.Add("onfocus", "this.select();") 'H15所要額(2)(4)
            H001734.Attributes.Add("onfocus", "this.select();") 'H17所要額(2)(4)
            H001834.Attributes.Add("onfocus", "this.select();") 'H18所要額(2)(4)
            H001934.Attributes.Add("onfocus", "this.select();") 'H19所要額(2)(4)
            H001652.Attributes.Add("onfocus", "this.select();") 'R3.所要額(2)(4)(d)
            H001653.Attributes.Add("onfocus", "this.select();") 'R3.所要額(2)(4)(g)
            H001035.Attributes.Add("onfocus", "this.select();") 'H10所要額(2)(5)
            H001135.Attributes.Add("onfocus", "this.select();") 'H11所要額(2)(5)
            H001235.Attributes.Add("onfocus", "this.select();") 'H12所要額(2)(5)
            H001335.Attributes.Add("onfocus", "this.select();") 'H13所要額(2)(5)
            H001435.Attributes.Add("onfocus", "this.select();") 'H14所要額(2)(5)
            H001535.Attributes.Add("onfocus", "this.select();") 'H15所要額(2)(5)
            H001735.Attributes.Add("onfocus", "this.select();") 'H17所要額(2)(5)
            H001835.Attributes.Add("onfocus", "this.select();") 'H18所要額(2)(5)
            H001935.Attributes.Add("onfocus", "this.select();") 'H19所要額(2)(5)
            H001654.Attributes.Add("onfocus", "this.select();") 'R3.所要額(2)(5)(d)
            H001655.Attributes.Add("onfocus", "this.select();") 'R3.所要額(2)(5)(g)
            ' H000131 and H000146 get the handler even though they are hidden, like the other
            ' H0001 pairs. The handler has no effect in the browser unless a box is shown.
            H000131.Attributes.Add("onfocus", "this.select();") 'H10.所要額(2)(6)　(62)
            H000146.Attributes.Add("onfocus", "this.select();") 'H16.所要額(2)(6)　(61)
            H001036.Attributes.Add("onfocus", "this.select();") 'H10所要額(2)(7)
            H001136.Attributes.Add("onfocus", "this.select();") 'H11所要額(2)(7)
            H001236.Attributes.Add("onfocus", "this.select();") 'H12所要額(2)(7)
            H001336.Attributes.Add("onfocus", "this.select();") 'H13所要額(2)(7)
            H001436.Attributes.Add("onfocus", "this.select();") 'H14所要額(2)(7)
            H001536.Attributes.Add("onfocus", "this.select();") 'H15所要額(2)(7)
            H001736.Attributes.Add("onfocus", "this.select();") 'H17所要額(2)(7)
            H001836.Attributes.Add("onfocus", "this.select();") 'H18所要額(2)(7)
            H001936.Attributes.Add("onfocus", "this.select();") 'H19所要額(2)(7)
            H001656.Attributes.Add("onfocus", "this.select();") 'R3.所要額(2)(7)(g)
            ' H000132 and H000147, fifteen apart, get the handler together, as the H0001 pairs do
            ' throughout these lists.
            H000132.Attributes.Add("onfocus", "this.select();") 'H10.所要額(2+3(①+②)-③)　(63)
            H000147.Attributes.Add("onfocus", "this.select();") 'H16所要額(2+3(①+②)-③)　(62)
            H001657.Attributes.Add("onfocus", "this.select();") 'R3.所要額(2)(7)(h)
            H000133.Attributes.Add("onfocus", "this.select();") 'H10.介護給付費分
            H000148.Attributes.Add("onfocus", "this.select();") 'H16介護給付費分
            H001037.Attributes.Add("onfocus", "this.select();") 'H10.その他の事業分
            H001137.Attributes.Add("onfocus", "this.select();") 'H11.その他の事業分
            H001237.Attributes.Add("onfocus", "this.select();") 'H12.その他の事業分
            H001337.Attributes.Add("onfocus", "this.select();") 'H13.その他の事業分
            H001437.Attributes.Add("onfocus", "this.select();") 'H14.その他の事業分
            H001537.Attributes.Add("onfocus", "this.select();") 'H15.その他の事業分
            H001737.Attributes.Add("onfocus", "this.select();") 'H17.その他の事業分
            H001837.Attributes.Add("onfocus", "this.select();") 'H18.その他の事業分
            H001937.Attributes.Add("onfocus", "this.select();") 'H19.その他の事業分
            H001658.Attributes.Add("onfocus", "this.select();") 'R3.その他の事業分(h)
            H000134.Attributes.Add("onfocus", "this.select();") 'H10.
            H000149.Attributes.Add("onfocus", "this.select();") 'H16.
            H001659.Attributes.Add("onfocus", "this.select();") 'R3.その他の事業分(h)+(外来)
            H000135.Attributes.Add("onfocus", "this.select();") 'H10.
            H000150.Attributes.Add("onfocus", "this.select();") 'H16そのほかの給付費分
            H001038.Attributes.Add("onfocus", "this.select();") 'H10.①＋②－（１）－（２）
            H001138.Attributes.Add("onfocus", "this.select();") 'H11.①＋②－（１）－（２）
            H001238.Attributes.Add("onfocus", "this.select();") 'H12.①＋②－（１）－（２）
            H001338.Attributes.Add("onfocus", "this.select();") 'H13.①＋②－（１）－（２）
            H001438.Attributes.Add("onfocus", "this.select();") 'H14.①＋②－（１）－（２）
            H001538.Attributes.Add("onfocus", "this.select();") 'H15.①＋②－（１）－（２）
            H001738.Attributes.Add("onfocus", "this.select();") 'H17.①＋②－（１）－（２）
            H001838.Attributes.Add("onfocus", "this.select();") 'H18.①＋②－（１）－（２）
            H001938.Attributes.Add("onfocus", "this.select();") 'H19.①＋②－（１）－（２）
            H001660.Attributes.Add("onfocus", "this.select();") 'R3.所定給与を受けない者(結核)
            H000136.Attributes.Add("onfocus", "this.select();") 'H10.計(1.(1)+(2))
            H000151.Attributes.Add("onfocus", "this.select();") 'H16.計(1.(1)+(2))
            H000137.Attributes.Add("onfocus", "this.select();") 'H10.1.(2)
            H000152.Attributes.Add("onfocus", "this.select();") 'H16.1.(2)
            H001039.Attributes.Add("onfocus", "this.select();") 'H10.2(中計)「Ａ」
            H001139.Attributes.Add("onfocus", "this.select();") 'H11.2(中計)「Ａ」
            H001239.Attributes.Add("onfocus", "this.select();") 'H12.2(中計)「Ａ」
            H001339.Attributes.Add("onfocus", "this.select();") 'H13.2(中計)「Ａ」
            H001439.Attributes.Add("onfocus", "this.select();") 'H14.2(中計)「Ａ」
            H001539.Attributes.Add("onfocus", "this.select();") 'H15.2(中計)「Ａ」
            H001739.Attributes.Add("onfocus", "this.select();") 'H17.2(中計)「Ａ」
            H001839.Attributes.Add("onfocus", "this.select();") 'H18.2(中計)「Ａ」
            H001939.Attributes.Add("onfocus", "this.select();") 'H19.2(中計)「Ａ」
            H000138.Attributes.Add("onfocus", "this.select();") 'H10.
            H000153.Attributes.Add("onfocus", "this.select();") 'H16.
            H000139.Attributes.Add("onfocus", "this.select();") 'H10.
            H000154.Attributes.Add("onfocus", "this.select();") 'H16.
            H001040.Attributes.Add("onfocus", "this.select();") 'H10.3(中計)「Ｂ」
            H001140.Attributes.Add("onfocus", "this.select();") 'H11.3(中計)「Ｂ」
            H001240.Attributes.Add("onfocus", "this.select();") 'H12.3(中計)「Ｂ」
            H001340.Attributes.Add("onfocus", "this.select();") 'H13.3(中計)「Ｂ」
            H001440.Attributes.Add("onfocus", "this.select();") 'H14.3(中計)「Ｂ」
            H001540.Attributes.Add("onfocus", "this.select();") 'H15.3(中計)「Ｂ」
            H001740.Attributes.Add("onfocus", "this.select();") 'H17.3(中計)「Ｂ」
            H001840.Attributes.Add("onfocus", "this.select();") 'H18.3(中計)「Ｂ」
            H001940.Attributes.Add("onfocus", "this.select();") 'H19.3(中計)「Ｂ」
            H000140.Attributes.Add("onfocus", "this.select();") 'H10.
            H000155.Attributes.Add("onfocus", "this.select();") 'H16.
            H000141.Attributes.Add("onfocus", "this.select();") 'H10.
            H000156.Attributes.Add("onfocus", "this.select();") 'H16.
            H000142.Attributes.Add("onfocus", "this.select();") 'H10.
            H000157.Attributes.Add("onfocus", "this.select();") 'H16.
            H001041.Attributes.Add("onfocus", "this.select();") 'H10.4(中計)「Ｂ」
            H001141.Attributes.Add("onfocus", "this.select();") 'H11.4(中計)「Ｂ」
            H001241.Attributes.Add("onfocus", "this.select();") 'H12.4(中計)「Ｂ」
            H001341.Attributes.Add("onfocus", "this.select();") 'H13.4(中計)「Ｂ」
            H001441.Attributes.Add("onfocus", "this.select();") 'H14.4(中計)「Ｂ」
            H001541.Attributes.Add("onfocus", "this.select();") 'H15.4(中計)「Ｂ」
            H001741.Attributes.Add("onfocus", "this.select();") 'H17.4(中計)「Ｂ」
            H001841.Attributes.Add("onfocus", "this.select();") 'H18.4(中計)「Ｂ」
            H001941.Attributes.Add("onfocus", "this.select();") 'H19.4(中計)「Ｂ」
            H000143.Attributes.Add("onfocus", "this.select();") 'H10.
            H000158.Attributes.Add("onfocus", "this.select();") 'H16.
            H000144.Attributes.Add("onfocus", "this.select();") 'H10.
            H000159.Attributes.Add("onfocus", "this.select();") 'H16.
            H001042.Attributes.Add("onfocus", "this.select();") 'H10.5(中計)「Ｂ」
            H001142.Attributes.Add("onfocus", "this.select();") 'H11.5(中計)「Ｂ」
            H001242.Attributes.Add("onfocus", "this.select();") 'H12.5(中計)「Ｂ」
            H001342.Attributes.Add("onfocus", "this.select();") 'H13.5(中計)「Ｂ」
            H001442.Attributes.Add("onfocus", "this.select();") 'H14.5(中計)「Ｂ」
            H001542.Attributes.Add("onfocus", "this.select();") 'H15.5(中計)「Ｂ」
            H001742.Attributes.Add("onfocus", "this.select();") 'H17.5(中計)「Ｂ」
            H001842.Attributes.Add("onfocus", "this.select();") 'H18.5(中計)「Ｂ」
            H001942.Attributes.Add("onfocus", "this.select();") 'H19.5(中計)「Ｂ」
            H000145.Attributes.Add("onfocus", "this.select();") 'H10.
            H000160.Attributes.Add("onfocus", "this.select();") 'H16.
            ' Row 43 gets the handler in its nine grid columns, then rows 44 and 45 follow in the
            ' same layout.
            H001043.Attributes.Add("onfocus", "this.select();") 'H10.①＋②－③－④＋⑤
            H001143.Attributes.Add("onfocus", "this.select();") 'H11.①＋②－③－④＋⑤
            H001243.Attributes.Add("onfocus", "this.select();") 'H12.①＋②－③－④＋⑤
            H001343.Attributes.Add("onfocus", "this.select();") 'H13.①＋②－③－④＋⑤
            H001443.Attributes.Add("onfocus", "this.select();") 'H14.①＋②－③－④＋⑤
            H001543.Attributes.Add("onfocus", "this.select();") 'H15.①＋②－③－④＋⑤
            H001743.Attributes.Add("onfocus", "this.select();") 'H17.①＋②－③－④＋⑤
            H001843.Attributes.Add("onfocus", "this.select();") 'H18.①＋②－③－④＋⑤
            H001943.Attributes.Add("onfocus", "this.select();") 'H19.①＋②－③－④＋⑤
            H001044.Attributes.Add("onfocus", "this.select();") 'H10.計掲有
            H001144.Attributes.Add("onfocus", "this.select();") 'H11.計掲有
            H001244.Attributes.Add("onfocus", "this.select();") 'H12.計掲有
            H001344.Attributes.Add("onfocus", "this.select();") 'H13.計掲有
            H001444.Attributes.Add("onfocus", "this.select();") 'H14.計掲有
            H001544.Attributes.Add("onfocus", "this.select();") 'H15.計掲有
            H001744.Attributes.Add("onfocus", "this.select();") 'H17.計掲有
            H001844.Attributes.Add("onfocus", "this.select();") 'H18.計掲有
            H001944.Attributes.Add("onfocus", "this.select();") 'H19.計掲有
            H001045.Attributes.Add("onfocus", "this.select();") 'H10.計掲無
            H001145.Attributes.Add("onfocus", "this.select();") 'H11.計掲無
            H001245.Attributes.Add("onfocus", "this.select();") 'H12.計掲無
            H001345.Attributes.Add("onfocus", "this.select();") 'H13.計掲無
            H001445.Attributes.Add("onfocus", "this.select();") 'H14.計掲無
            H001545.Attributes.Add("onfocus", "this.select();") 'H15.計掲無
            H001745.Attributes.Add("onfocus", "this.select();") 'H17.計掲無
            H001845.Attributes.Add("onfocus", "this.select();") 'H18.計掲無
            H001945.Attributes.Add("onfocus", "this.select();") 'H19.計掲無
            ' The H35nn boxes get the handler with the same numbers as in their read-only list, 01
            ' to 05, 08 and 09.
            H3501.Attributes.Add("onfocus", "this.select();")
            H3502.Attributes.Add("onfocus", "this.select();")
            H3503.Attributes.Add("onfocus", "this.select();")
            H3504.Attributes.Add("onfocus", "this.select();")
            H3505.Attributes.Add("onfocus", "this.select();")
            H3508.Attributes.Add("onfocus", "this.select();")
            H3509.Attributes.Add("onfocus", "this.select();")
            H001046.Attributes.Add("onfocus", "this.select();") 'H10.①＋②－（１）－（２）
            H001146.Attributes.Add("onfocus", "this.select();") 'H11.①＋②－（１）－（２）
            H001246.Attributes.Add("onfocus", "this.select();") 'H12.①＋②－（１）－（２）
            H001346.Attributes.Add("onfocus", "this.select();") 'H13.①＋②－（１）－（２）
            H001446.Attributes.Add("onfocus", "this.select();") 'H14.①＋②－（１）－（２）
            H001546.Attributes.Add("onfocus", "this.select();") 'H15.①＋②－（１）－（２）
            H001746.Attributes.Add("onfocus", "this.select();") 'H17.①＋②－（１）－（２）
            H001846.Attributes.Add("onfocus", "this.select();") 'H18.①＋②－（１）－（２）
            H001946.Attributes.Add("onfocus", "this.select();") 'H19.①＋②－（１）－（２）
            ' Row 47 gets the handler in its nine grid columns, so focusing any of them selects
            ' the text the same way as in other rows.
            H001047.Attributes.Add("onfocus", "this.select();") 'H10.前月流用
            H001147.Attributes.Add("onfocus", "this.select();") 'H11.前月流用
            H001247.Attributes.Add("onfocus", "this.select();") 'H12.前月流用
            H001347.Attributes.Add("onfocus", "this.select();") 'H13.前月流用
            H001447.Attributes.Add("onfocus", "this.select();") 'H14.前月流用
            H001547.Attributes.Add("onfocus", "this.select();") 'H15.前月流用
            H001747.Attributes.Add("onfocus", "this.select();") 'H17.前月流用
            H001847.Attributes.Add("onfocus", "this.select();") 'H18.前月流用
            H001947.Attributes.Add("onfocus", "this.select();") 'H19.前月流用
            H001048.Attributes.Add("onfocus", "this.select();") 'H10.介護給付費分
            H001148.Attributes.Add("onfocus", "this.select();") 'H11.介護給付費分
            H001248.Attributes.Add("onfocus", "this.select();") 'H12.介護給付費分
            H001348.Attributes.Add("onfocus", "this.select();") 'H13.介護給付費分
            H001448.Attributes.Add("onfocus", "this.select();") 'H14.介護給付費分
            H001548.Attributes.Add("onfocus", "this.select();") 'H15.介護給付費分
            H001748.Attributes.Add("onfocus", "this.select();") 'H17.介護給付費分
            H001848.Attributes.Add("onfocus", "this.select();") 'H18.介護給付費分
            H001948.Attributes.Add("onfocus", "this.select();") 'H19.介護給付費分
            H001049.Attributes.Add("onfocus", "this.select();") 'H10.計(1.(1)+(2))
            H001149.Attributes.Add("onfocus", "this.select();") 'H11.計(1.(1)+(2))
            H001249.Attributes.Add("onfocus", "this.select();") 'H12.計(1.(1)+(2))
            H001349.Attributes.Add("onfocus", "this.select();") 'H13.計(1.(1)+(2))
            H001449.Attributes.Add("onfocus", "this.select();") 'H14.計(1.(1)+(2))
            H001549.Attributes.Add("onfocus", "this.select();") 'H15.計(1.(1)+(2))
            H001749.Attributes.Add("onfocus", "this.select();") 'H17.計(1.(1)+(2))
            H001849.Attributes.Add("onfocus", "this.select();") 'H18.計(1.(1)+(2))
            H001949.Attributes.Add("onfocus", "this.select();") 'H19.計(1.(1)+(2))
            ' Rows 50 to 54 have no label text in these comments. The two-digit row number in each
            ' name is the only thing that sets them apart.
            H001050.Attributes.Add("onfocus", "this.select();") 'H10.
            H001150.Attributes.Add("onfocus", "this.select();") 'H11.
            H001250.Attributes.Add("onfocus", "this.select();") 'H12.
            H001350.Attributes.Add("onfocus", "this.select();") 'H13.
            H001450.Attributes.Add("onfocus", "this.select();") 'H14.
            H001550.Attributes.Add("onfocus", "this.select();") 'H15.
            H001750.Attributes.Add("onfocus", "this.select();") 'H17.
            H001850.Attributes.Add("onfocus", "this.select();") 'H18.
            H001950.Attributes.Add("onfocus", "this.select();") 'H19.
            H001051.Attributes.Add("onfocus", "this.select();") 'H10.
            H001151.Attributes.Add("onfocus", "this.select();") 'H11.
            H001251.Attributes.Add("onfocus", "this.select();") 'H12.
            H001351.Attributes.Add("onfocus", "this.select();") 'H13.
            H001451.Attributes.Add("onfocus", "this.select();") 'H14.
            H001551.Attributes.Add("onfocus", "this.select();") 'H15.
            H001751.Attributes.Add("onfocus", "this.select();") 'H17.
            H001851.Attributes.Add("onfocus", "this.select();") 'H18.
            H001951.Attributes.Add("onfocus", "this.select();") 'H19.
            H001052.Attributes.Add("onfocus", "this.select();") 'H10.
            H001152.Attributes.Add("onfocus", "this.select();") 'H11.
            H001252.Attributes.Add("onfocus", "this.select();") 'H12.
            H001352.Attributes.Add("onfocus", "this.select();") 'H13.
            H001452.Attributes.Add("onfocus", "this.select();") 'H14.
            H001552.Attributes.Add("onfocus", "this.select();") 'H15.
            H001752.Attributes.Add("onfocus", "this.select();") 'H17.
            H001852.Attributes.Add("onfocus", "this.select();") 'H18.
            H001952.Attributes.Add("onfocus", "this.select();") 'H19.
            H001053.Attributes.Add("onfocus", "this.select();") 'H10.
            H001153.Attributes.Add("onfocus", "this.select();") 'H11.
            H001253.Attributes.Add("onfocus", "this.select();") 'H12.
            H001353.Attributes.Add("onfocus", "this.select();") 'H13.
            H001453.Attributes.Add("onfocus", "this.select();") 'H14.
            H001553.Attributes.Add("onfocus", "this.select();") 'H15.
            H001753.Attributes.Add("onfocus", "this.select();") 'H17.
            H001853.Attributes.Add("onfocus", "this.select();") 'H18.
            H001953.Attributes.Add("onfocus", "this.select();") 'H19.
            H001054.Attributes.Add("onfocus", "this.select();") 'H10.
            H001154.Attributes.Add("onfocus", "this.select();") 'H11.
            H001254.Attributes.Add("onfocus", "this.select();") 'H12.
            H001354.Attributes.Add("onfocus", "this.select();") 'H13.
            H001454.Attributes.Add("onfocus", "this.select();") 'H14.
            H001554.Attributes.Add("onfocus", "this.select();") 'H15.
            H001754.Attributes.Add("onfocus", "this.select();") 'H17.
            H001854.Attributes.Add("onfocus", "this.select();") 'H18.
            H001954.Attributes.Add("onfocus", "this.select();") 'H19.
            ' Row 55 repeats row 49's label but is listed as its own row with its own nine boxes.
            H001055.Attributes.Add("onfocus", "this.select();") 'H10.計(1.(1)+(2))
            H001155.Attributes.Add("onfocus", "this.select();") 'H11.計(1.(1)+(2))
            H001255.Attributes.Add("onfocus", "this.select();") 'H12.計(1.(1)+(2))
            H001355.Attributes.Add("onfocus", "this.select();") 'H13.計(1.(1)+(2))
            H001455.Attributes.Add("onfocus", "this.select();") 'H14.計(1.(1)+(2))
            H001555.Attributes.Add("onfocus", "this.select();") 'H15.計(1.(1)+(2))
            H001755.Attributes.Add("onfocus", "this.select();") 'H17.計(1.(1)+(2))
            H001855.Attributes.Add("onfocus", "this.select();") 'H18.計(1.(1)+(2))
            H001955.Attributes.Add("onfocus", "this.select();") 'H19.計(1.(1)+(2))
            H001056.Attributes.Add("onfocus", "this.select();") 'H10.
            H001156.Attributes.Add("onfocus", "this.select();") 'H11.
            H001256.Attributes.Add("onfocus", "this.select();") 'H12.
            H001356.Attributes.Add("onfocus", "this.select();") 'H13.
            H001456.Attributes.Add("onfocus", "this.select();") 'H14.
            H001556.Attributes.Add("onfocus", "this.select();") 'H15.
            H001756.Attributes.Add("onfocus", "this.select();") 'H17.
            H001856.Attributes.Add("onfocus", "this.select();") 'H18.
            H001956.Attributes.Add("onfocus", "this.select();") 'H19.
            H001057.Attributes.Add("onfocus", "this.select();") 'H10.
            H001157.Attributes.Add("onfocus", "this.select();") 'H11.
            H001257.Attributes.Add("onfocus", "this.select();") 'H12.
            H001357.Attributes.Add("onfocus", "this.select();") 'H13.
            H001457.Attributes.Add("onfocus", "this.select();") 'H14.
            H001557.Attributes.Add("onfocus", "this.select();") 'H15.
            H001757.Attributes.Add("onfocus", "this.select();") 'H17.
            H001857.Attributes.Add("onfocus", "this.select();") 'H18.
            H001957.Attributes.Add("onfocus", "this.select();") 'H19.
            H001058.Attributes.Add("onfocus", "this.select();") 'H10.
            H001158.Attributes.Add("onfocus", "this.select();") 'H11.
            H001258.Attributes.Add("onfocus", "this.select();") 'H12.
            H001358.Attributes.Add("onfocus", "this.select();") 'H13.
            H001458.Attributes.Add("onfocus", "this.select();") 'H14.
            H001558.Attributes.Add("onfocus", "this.select();") 'H15.
            H001758.Attributes.Add("onfocus", "this.select();") 'H17.
            H001858.Attributes.Add("onfocus", "this.select();") 'H18.
            H001958.Attributes.Add("onfocus", "this.select();") 'H19.
            H001059.Attributes.Add("onfocus", "this.select();") 'H10.
            H001159.Attributes.Add("onfocus", "this.select();") 'H11.
            H001259.Attributes.Add("onfocus", "this.select();") 'H12.
            H001359.Attributes.Add("onfocus", "this.select();") 'H13.
            H001459.Attributes.Add("onfocus", "this.select();") 'H14.
            H001559.Attributes.Add("onfocus", "this.select();") 'H15.
            H001759.Attributes.Add("onfocus", "this.select();") 'H17.
            H001859.Attributes.Add("onfocus", "this.select();") 'H18.
            H001959.Attributes.Add("onfocus", "this.select();") 'H19.
            H001060.Attributes.Add("onfocus", "this.select();") 'H10.
            H001160.Attributes.Add("onfocus", "this.select();") 'H11.
            H001260.Attributes.Add("onfocus", "this.select();") 'H12.
            H001360.Attributes.Add("onfocus", "this.select();") 'H13.
            H001460.Attributes.Add("onfocus", "this.select();") 'H14.
            H001560.Attributes.Add("onfocus", "this.select();") 'H15.
            H001760.Attributes.Add("onfocus", "this.select();") 'H17.
            H001860.Attributes.Add("onfocus", "this.select();") 'H18.
            H001960.Attributes.Add("onfocus", "this.select();") 'H19.
            ' The H45nn boxes are the last ones to get the handler, with the same numbers as in
            ' their read-only list.
            H4501.Attributes.Add("onfocus", "this.select();")
            H4502.Attributes.Add("onfocus", "this.select();")
            H4503.Attributes.Add("onfocus", "this.select();")
            H4504.Attributes.Add("onfocus", "this.select();")
            H4505.Attributes.Add("onfocus", "this.select();")
            H4508.Attributes.Add("onfocus", "this.select();")
            H4509.Attributes.Add("onfocus", "this.select();")
            ' NENDO receives gﾈﾝﾄﾞ as a four-digit year, two-digit month and two-digit day. In a
            ' .NET custom date format the slash stands for the current culture's date separator,
            ' so the exact separator in the text follows the server culture.
            NENDO.Text = gﾈﾝﾄﾞ.ToString("yyyy/MM/dd")

            ' gﾈﾝﾄﾞ, a date, is compared with a string literal. With Option Strict Off, the
            ' literal is converted to a date using the current culture before the comparison. Only
            ' on an exact match does the heading use the date five months later: DateAdd with
            ' interval "M" adds five months, and the result is formatted as eight yyyyMMdd digits
            ' and passed to cm.GetWareki. Any other value of gﾈﾝﾄﾞ is formatted and passed as it
            ' is. Either way, the returned string is placed in front of the fixed heading text.
            If gﾈﾝﾄﾞ = "2019/01/01" Then
                見出し.Text = cm.GetWareki(DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd")) & "年度　療養給付費負担（補助）金対象給付費算出表（内訳表）"
            Else
                見出し.Text = cm.GetWareki(gﾈﾝﾄﾞ.ToString("yyyyMMdd")) & "年度　療養給付費負担（補助）金対象給付費算出表（内訳表）"
            End If
            ' TCD must be filled before the next line, because the lookup condition there is built
            ' from TCD.Text. The format 00 pads to at least two digits, so prefecture 5 becomes 05
            ' and 13 stays 13.
            TCD.Text = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("00")
            ' The condition is plain text built by concatenation, for example "TCD = 05" for
            ' prefecture 5. It is passed with 都道府県ﾏｽﾀ, TNM and an empty string to cm.Refer, and
            ' whatever comes back is shown in the TNM label.
            TNM.Text = cm.Refer("都道府県ﾏｽﾀ", "TNM", "TCD = " & TCD.Text, "")
            ' HCD must be filled before the next line uses it. The format 000 pads to at least
            ' three digits, so insurer 7 becomes 007 and 123 stays 123.
            HCD.Text = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("000")
            ' The same pattern as the prefecture lookup: insurer 7 gives the condition "HCD =
            ' 007", which is passed with 保険者マスタ and HNM to cm.Refer, and the result is shown in
            ' HNM.
            HNM.Text = cm.Refer("保険者マスタ", "HNM", "HCD = " & HCD.Text, "")

            ' Data_Set is called once, on the first request, after the read-only and visible
            ' states, the onfocus handlers and the header labels are set. The focus search below
            ' runs only after it returns.
            Data_Set()

            ' Looks for a box that can take input. The outer loop walks the page's top-level
            ' controls and the inner loop their direct children, so only controls exactly two
            ' levels down are checked. A TextBox nested deeper, inside a panel or another
            ' container at that level, is never found. Both loop variables are typed Object, so
            ' every member used on them is resolved at run time.
            For Each ctl々 As Object In Page.Controls
                ' Each top-level control is searched in turn, and a control with no children
                ' simply gives an empty inner loop.
                For Each ctl々々 As Object In ctl々.Controls
                    ' The type is matched on its full name as a string, so only plain TextBox
                    ' objects match and a class derived from TextBox does not. AndAlso makes
                    ' Visible and ReadOnly be read only after the type matched. With late binding,
                    ' reading ReadOnly on a control that lacks it would throw. The inner And reads
                    ' both members, and both exist on a TextBox. Hidden boxes and the read-only
                    ' columns are skipped, so the cursor lands on an editable box.
                    If ctl々々.GetType().ToString() = "System.Web.UI.WebControls.TextBox" _
                    AndAlso (ctl々々.Visible = True And ctl々々.ReadOnly = False) Then
                        ' Focus asks the page to place the cursor on this box when the page is
                        ' rendered in the browser.
                        ctl々々.Focus()
                        ' Exit For leaves only the inner loop. The outer loop goes on to the next
                        ' top-level control and can call Focus again if it finds another editable
                        ' box under that one.
                        Exit For
                    End If
                Next
            Next
        End If
    End Sub
End Class
