' Prepares the entry screen for the 療養給付費等補助金対象費用額内訳表（合計） named in its heading. On every request
' it checks the session, redirecting to the login page when the "Param" object is gone, copies
' that object's values into page-level fields and builds the check key gchkkey. Only on the first,
' non-postback request does it set up the back, save and check buttons from the lock flag, mark a
' fixed set of text boxes read-only and add select-on-focus to the inputs. It then fills the date
' captions and header names, calls Data_Set, and moves focus to an editable text box. The session
' keys "Param" and "UpdChk" are the state this page shares with the other screens.
Imports System.Data.SqlClient
Partial Public Class H0703画
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Runs on every request, postbacks included. Everything above the IsPostBack test runs each
    ''' time, because any postback handler that reads the page-level fields needs them filled again.
    ''' Everything inside the test runs only on the first request and relies on view state to carry
    ''' the control settings forward.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        '初期処理
        If Session("Param") Is Nothing Then
            ' With a single argument Response.Redirect ends the response, so none of the code
            ' below runs when the session has no "Param" object.
            Response.Redirect("../KLKYO/login.aspx?mode=timeout")
        Else
            ' Every value read below comes through pm, so this assignment has to come before the
            ' field copies.
            pm = Session("Param")
        End If

        ' The session values are copied into page-level fields on every request, not only on first
        ' load, so event handlers on this page can use them without reading the session again.
        guserid = pm.guserid
        ' The prefecture and insurer numbers are later formatted with d2/d3 and 00/000, which
        ' needs integral values. They also drive the special case for 13 and 303 further down.
        gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = pm.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
        gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = pm.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
        ' gﾈﾝｹﾞﾂ and gﾈﾝﾄﾞ are formatted with date patterns such as yyyy and yyyyMM and are passed
        ' to DateAdd, so both must hold date values.
        gﾈﾝｹﾞﾂ = pm.gﾈﾝｹﾞﾂ
        gﾈﾝﾄﾞ = pm.gﾈﾝﾄﾞ
        ' gdiv is the last part of gchkkey and is zero-padded to two digits there.
        gdiv = pm.gdiv
        gmenu = pm.gmenu
        gikbn1 = pm.gikbn1
        gikbn2 = pm.gikbn2
        gikbn3 = pm.gikbn3
        gskbn1 = pm.gskbn1
        gskbn2 = pm.gskbn2
        gskbn3 = pm.gskbn3

        ' Builds the check key from fixed-width pieces: four digits of year from gﾈﾝﾄﾞ, six digits
        ' of year and month from gﾈﾝｹﾞﾂ, then prefecture, insurer and gdiv zero-padded to 2, 3 and
        ' 2 digits, 17 characters in all. For example, prefecture 7, insurer 5 and gdiv 1 give the
        ' tail 0700501. The d formats set only a minimum width, so an insurer number of 1234 would
        ' lengthen the key and shift the gdiv digits.
        gchkkey = gﾈﾝﾄﾞ.ToString("yyyy") & gﾈﾝｹﾞﾂ.ToString("yyyyMM") & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("d2") & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("d3") & gdiv.ToString("d2")

        ' UpdChk is optional. When the session has no such entry, gupdchk is left as it was rather
        ' than reset, so code that reads it must allow for that starting value.
        If Session("UpdChk") IsNot Nothing Then
            gupdchk = Session("UpdChk")
        End If

        ' Setup below runs only on the first request. ReadOnly, Visible, OnClientClick, Style and
        ' Attributes values set here are kept in view state, so they stay in force on later
        ' postbacks without being set again.
        If IsPostBack = False Then
            戻るボタン.OnClientClick = "return confirm('データの登録がされていません。よろしいですか？');"
            ' When the record is locked (gLock = 1), the save and check buttons are hidden and the
            ' back button's confirmation is cleared, so leaving a locked record asks nothing.
            ' Without the lock, the confirm returns false on Cancel, which stops the back button's
            ' postback.
            If pm.gLock = 1 Then 'ロック有りの場合
                登録ボタン.Visible = False
                ﾁｪｯｸボタン.Visible = False
                戻るボタン.OnClientClick = ""
            End If
            '非表示　読取専用
            NENDO.Visible = False

            '1-1
            H1021.ReadOnly = True
            ' These section 1-1 boxes are not for typing. A read-only TextBox still sends its
            ' value, but on postback ASP.NET does not copy the posted text into Text. So anything
            ' client script writes into these boxes is not seen by server code, and whatever they
            ' show has to be set on the server.
            H1023.ReadOnly = True
            H1031.ReadOnly = True
            H1033.ReadOnly = True
            ' In each row the 040, 041, 043, 046 and 047 columns are locked. The 044, 048 and 049
            ' columns of the same row appear only in the onfocus list below, so they stay
            ' editable.
            H104001.ReadOnly = True
            H104101.ReadOnly = True
            H104301.ReadOnly = True
            H104601.ReadOnly = True
            H104701.ReadOnly = True

            ' Each following group repeats the same five column codes with the next two-digit
            ' suffix, running from 01 through 09 for this section.
            H104002.ReadOnly = True
            H104102.ReadOnly = True
            H104302.ReadOnly = True
            H104602.ReadOnly = True
            H104702.ReadOnly = True

            H104003.ReadOnly = True
            H104103.ReadOnly = True
            H104303.ReadOnly = True
            H104603.ReadOnly = True
            H104703.ReadOnly = True

            H104004.ReadOnly = True
            H104104.ReadOnly = True
            H104304.ReadOnly = True
            H104604.ReadOnly = True
            H104704.ReadOnly = True

            H104005.ReadOnly = True
            H104105.ReadOnly = True
            H104305.ReadOnly = True
            H104605.ReadOnly = True
            H104705.ReadOnly = True

            H104006.ReadOnly = True
            H104106.ReadOnly = True
            H104306.ReadOnly = True
            H104606.ReadOnly = True
            H104706.ReadOnly = True

            H104007.ReadOnly = True
            H104107.ReadOnly = True
            H104307.ReadOnly = True
            H104607.ReadOnly = True
            H104707.ReadOnly = True

            H104008.ReadOnly = True
            H104108.ReadOnly = True
            H104308.ReadOnly = True
            H104608.ReadOnly = True
            H104708.ReadOnly = True

            H104009.ReadOnly = True
            H104109.ReadOnly = True
            H104309.ReadOnly = True
            H104609.ReadOnly = True
            H104709.ReadOnly = True

            ' Of the twelve 17x/18x boxes that later get select-on-focus, nine are locked here.
            ' H1184, H1188 and H1189 stay editable.
            H1171.ReadOnly = True
            H1173.ReadOnly = True
            H1174.ReadOnly = True
            H1178.ReadOnly = True
            H1179.ReadOnly = True
            H1177.ReadOnly = True
            H1181.ReadOnly = True
            H1183.ReadOnly = True
            H1187.ReadOnly = True
            '2-1
            H2021.ReadOnly = True
            ' Section 2-1 mirrors 1-1: the same four 02x/03x boxes, the same five locked columns
            ' over suffixes 01 to 09, and the same nine 17x/18x boxes.
            H2023.ReadOnly = True
            H2031.ReadOnly = True
            H2033.ReadOnly = True
            H204001.ReadOnly = True
            H204101.ReadOnly = True
            H204301.ReadOnly = True
            H204601.ReadOnly = True
            H204701.ReadOnly = True

            H204002.ReadOnly = True
            H204102.ReadOnly = True
            H204302.ReadOnly = True
            H204602.ReadOnly = True
            H204702.ReadOnly = True

            H204003.ReadOnly = True
            H204103.ReadOnly = True
            H204303.ReadOnly = True
            H204603.ReadOnly = True
            H204703.ReadOnly = True

            H204004.ReadOnly = True
            H204104.ReadOnly = True
            H204304.ReadOnly = True
            H204604.ReadOnly = True
            H204704.ReadOnly = True

            H204005.ReadOnly = True
            H204105.ReadOnly = True
            H204305.ReadOnly = True
            H204605.ReadOnly = True
            H204705.ReadOnly = True

            H204006.ReadOnly = True
            H204106.ReadOnly = True
            H204306.ReadOnly = True
            H204606.ReadOnly = True
            H204706.ReadOnly = True

            H204007.ReadOnly = True
            H204107.ReadOnly = True
            H204307.ReadOnly = True
            H204607.ReadOnly = True
            H204707.ReadOnly = True

            H204008.ReadOnly = True
            H204108.ReadOnly = True
            H204308.ReadOnly = True
            H204608.ReadOnly = True
            H204708.ReadOnly = True

            H204009.ReadOnly = True
            H204109.ReadOnly = True
            H204309.ReadOnly = True
            H204609.ReadOnly = True
            H204709.ReadOnly = True

            H2171.ReadOnly = True
            H2173.ReadOnly = True
            H2174.ReadOnly = True
            H2178.ReadOnly = True
            H2179.ReadOnly = True
            H2177.ReadOnly = True
            H2181.ReadOnly = True
            H2183.ReadOnly = True
            H2187.ReadOnly = True

            '3-1
            H3021.ReadOnly = True
            ' Section 3-1 follows the same pattern, but its rows run from suffix 01 to 07 only.
            H3023.ReadOnly = True
            H3031.ReadOnly = True
            H3033.ReadOnly = True
            H304001.ReadOnly = True
            H304101.ReadOnly = True
            H304301.ReadOnly = True
            H304601.ReadOnly = True
            H304701.ReadOnly = True

            H304002.ReadOnly = True
            H304102.ReadOnly = True
            H304302.ReadOnly = True
            H304602.ReadOnly = True
            H304702.ReadOnly = True

            H304003.ReadOnly = True
            H304103.ReadOnly = True
            H304303.ReadOnly = True
            H304603.ReadOnly = True
            H304703.ReadOnly = True

            H304004.ReadOnly = True
            H304104.ReadOnly = True
            H304304.ReadOnly = True
            H304604.ReadOnly = True
            H304704.ReadOnly = True

            H304005.ReadOnly = True
            H304105.ReadOnly = True
            H304305.ReadOnly = True
            H304605.ReadOnly = True
            H304705.ReadOnly = True

            H304006.ReadOnly = True
            H304106.ReadOnly = True
            H304306.ReadOnly = True
            H304606.ReadOnly = True
            H304706.ReadOnly = True

            H304007.ReadOnly = True
            H304107.ReadOnly = True
            H304307.ReadOnly = True
            H304607.ReadOnly = True
            H304707.ReadOnly = True

            H3171.ReadOnly = True
            H3173.ReadOnly = True
            H3174.ReadOnly = True
            H3178.ReadOnly = True
            H3179.ReadOnly = True
            H3177.ReadOnly = True
            H3181.ReadOnly = True
            H3183.ReadOnly = True
            H3187.ReadOnly = True

            '4-1
            H4021.ReadOnly = True
            ' Section 4-1 matches 3-1: suffixes 01 to 07, with the same split of locked and
            ' editable columns.
            H4023.ReadOnly = True
            H4031.ReadOnly = True
            H4033.ReadOnly = True
            H404001.ReadOnly = True
            H404101.ReadOnly = True
            H404301.ReadOnly = True
            H404601.ReadOnly = True
            H404701.ReadOnly = True

            H404002.ReadOnly = True
            H404102.ReadOnly = True
            H404302.ReadOnly = True
            H404602.ReadOnly = True
            H404702.ReadOnly = True

            H404003.ReadOnly = True
            H404103.ReadOnly = True
            H404303.ReadOnly = True
            H404603.ReadOnly = True
            H404703.ReadOnly = True

            H404004.ReadOnly = True
            H404104.ReadOnly = True
            H404304.ReadOnly = True
            H404604.ReadOnly = True
            H404704.ReadOnly = True

            H404005.ReadOnly = True
            H404105.ReadOnly = True
            H404305.ReadOnly = True
            H404605.ReadOnly = True
            H404705.ReadOnly = True

            H404006.ReadOnly = True
            H404106.ReadOnly = True
            H404306.ReadOnly = True
            H404606.ReadOnly = True
            H404706.ReadOnly = True

            H404007.ReadOnly = True
            H404107.ReadOnly = True
            H404307.ReadOnly = True
            H404607.ReadOnly = True
            H404707.ReadOnly = True

            H4171.ReadOnly = True
            H4173.ReadOnly = True
            H4174.ReadOnly = True
            H4178.ReadOnly = True
            H4179.ReadOnly = True
            H4177.ReadOnly = True
            H4181.ReadOnly = True
            H4183.ReadOnly = True
            H4187.ReadOnly = True

            '4-2
            H4201.ReadOnly = True
            ' All nine section 4-2 boxes are locked, and the onfocus list below names the same
            ' nine, so no box in this section takes typing.
            H4203.ReadOnly = True
            H4204.ReadOnly = True
            H4208.ReadOnly = True
            H4210.ReadOnly = True
            H4207.ReadOnly = True
            H4205.ReadOnly = True
            H4209.ReadOnly = True
            H4211.ReadOnly = True

            ' The x191 box of each of the five sections, H1191 through H5191, is locked.
            H1191.ReadOnly = True
            H2191.ReadOnly = True
            H3191.ReadOnly = True
            H4191.ReadOnly = True
            H5191.ReadOnly = True

            ' In each of the triples 528x, 532x and 543x, only the third box is locked. H5281,
            ' H5282, H5321, H5322, H5431 and H5432 stay editable.
            H5283.ReadOnly = True
            H5323.ReadOnly = True
            H5433.ReadOnly = True

            ' The 529x and 544x groups are locked in full. From the 531x group only H5314 is
            ' locked, while H5311 and H5312 stay editable.
            H5291.ReadOnly = True
            H5292.ReadOnly = True
            H5294.ReadOnly = True
            H5441.ReadOnly = True
            H5442.ReadOnly = True
            H5444.ReadOnly = True
            H5314.ReadOnly = True

            ' The 525x, 526x, 536x, 537x, 539x and 540x groups are locked in full. From 527x, 538x
            ' and 541x only the last box is locked, and from 542x only H5422 is left editable.
            H5251.ReadOnly = True
            H5252.ReadOnly = True
            H5254.ReadOnly = True
            H5261.ReadOnly = True
            H5262.ReadOnly = True
            H5264.ReadOnly = True
            H5274.ReadOnly = True
            H5361.ReadOnly = True
            H5362.ReadOnly = True
            H5363.ReadOnly = True
            H5371.ReadOnly = True
            H5372.ReadOnly = True
            H5373.ReadOnly = True
            H5383.ReadOnly = True
            H5391.ReadOnly = True
            H5392.ReadOnly = True
            H5393.ReadOnly = True
            H5401.ReadOnly = True
            H5402.ReadOnly = True
            H5403.ReadOnly = True
            H5413.ReadOnly = True
            H5421.ReadOnly = True
            H5423.ReadOnly = True
            H5424.ReadOnly = True

            ' H5471 and H5481 are locked, while H5491 receives only select-on-focus and stays
            ' editable.
            H5471.ReadOnly = True
            H5481.ReadOnly = True

            ' H5504, H5511 and H5521 are locked in every case, while H5531 stays editable.
            H5504.ReadOnly = True
            H5511.ReadOnly = True
            H5521.ReadOnly = True
            ' H5501 to H5503 are editable only for prefecture 13 together with insurer 303. Any
            ' other pairing, for example prefecture 13 with insurer 302 or prefecture 12 with
            ' insurer 303, makes the Not expression true and locks all three.
            If Not (gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = 13 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 303) Then
                H5501.ReadOnly = True
                H5502.ReadOnly = True
                H5503.ReadOnly = True
                ' The three boxes are tinted #FFFFC0 only when this branch locks them. None of the
                ' other read-only boxes above gets a style from this code.
                H5501.Style.Add("background-color", "#FFFFC0")
                H5502.Style.Add("background-color", "#FFFFC0")
                H5503.Style.Add("background-color", "#FFFFC0")
            End If

            ' Adds a client onfocus handler that selects the box's whole text when it gets focus,
            ' so typing replaces the value instead of inserting into it. The list covers locked
            ' and editable boxes alike. On a locked box the selection still happens, which lets
            ' the value be copied.
            NENDO.Attributes.Add("onfocus", "this.select();")
            ' The H00xx header inputs are never locked in this page, so they receive only the
            ' select-on-focus handler.
            H0012.Attributes.Add("onfocus", "this.select();")
            H0013.Attributes.Add("onfocus", "this.select();")
            H0016.Attributes.Add("onfocus", "this.select();")
            H0020.Attributes.Add("onfocus", "this.select();")
            H0023.Attributes.Add("onfocus", "this.select();")
            H1021.Attributes.Add("onfocus", "this.select();")
            H1023.Attributes.Add("onfocus", "this.select();")
            H1031.Attributes.Add("onfocus", "this.select();")
            H1033.Attributes.Add("onfocus", "this.select();")
            H104001.Attributes.Add("onfocus", "this.select();")
            H104101.Attributes.Add("onfocus", "this.select();")
            H104301.Attributes.Add("onfocus", "this.select();")
            ' The 044, 048 and 049 columns appear here but not in the ReadOnly list, which is what
            ' leaves them as the editable cells of each row in all four sections.
            H104401.Attributes.Add("onfocus", "this.select();")
            H104801.Attributes.Add("onfocus", "this.select();")
            H104901.Attributes.Add("onfocus", "this.select();")
            H104601.Attributes.Add("onfocus", "this.select();")
            H104701.Attributes.Add("onfocus", "this.select();")
            H104002.Attributes.Add("onfocus", "this.select();")
            H104102.Attributes.Add("onfocus", "this.select();")
            H104302.Attributes.Add("onfocus", "this.select();")
            H104402.Attributes.Add("onfocus", "this.select();")
            H104802.Attributes.Add("onfocus", "this.select();")
            H104902.Attributes.Add("onfocus", "this.select();")
            H104602.Attributes.Add("onfocus", "this.select();")
            H104702.Attributes.Add("onfocus", "this.select();")
            H104003.Attributes.Add("onfocus", "this.select();")
            H104103.Attributes.Add("onfocus", "this.select();")
            H104303.Attributes.Add("onfocus", "this.select();")
            H104403.Attributes.Add("onfocus", "this.select();")
            H104803.Attributes.Add("onfocus", "this.select();")
            H104903.Attributes.Add("onfocus", "this.select();")
            H104603.Attributes.Add("onfocus", "this.select();")
            H104703.Attributes.Add("onfocus", "this.select();")
            H104004.Attributes.Add("onfocus", "this.select();")
            H104104.Attributes.Add("onfocus", "this.select();")
            H104304.Attributes.Add("onfocus", "this.select();")
            H104404.Attributes.Add("onfocus", "this.select();")
            H104804.Attributes.Add("onfocus", "this.select();")
            H104904.Attributes.Add("onfocus", "this.select();")
            H104604.Attributes.Add("onfocus", "this.select();")
            H104704.Attributes.Add("onfocus", "this.select();")
            H104005.Attributes.Add("onfocus", "this.select();")
            H104105.Attributes.Add("onfocus", "this.select();")
            H104305.Attributes.Add("onfocus", "this.select();")
            H104405.Attributes.Add("onfocus", "this.select();")
            H104805.Attributes.Add("onfocus", "this.select();")
            H104905.Attributes.Add("onfocus", "this.select();")
            H104605.Attributes.Add("onfocus", "this.select();")
            H104705.Attributes.Add("onfocus", "this.select();")
            H104006.Attributes.Add("onfocus", "this.select();")
            H104106.Attributes.Add("onfocus", "this.select();")
            H104306.Attributes.Add("onfocus", "this.select();")
            H104406.Attributes.Add("onfocus", "this.select();")
            H104806.Attributes.Add("onfocus", "this.select();")
            H104906.Attributes.Add("onfocus", "this.select();")
            H104606.Attributes.Add("onfocus", "this.select();")
            H104706.Attributes.Add("onfocus", "this.select();")
            H104007.Attributes.Add("onfocus", "this.select();")
            H104107.Attributes.Add("onfocus", "this.select();")
            H104307.Attributes.Add("onfocus", "this.select();")
            H104407.Attributes.Add("onfocus", "this.select();")
            H104807.Attributes.Add("onfocus", "this.select();")
            H104907.Attributes.Add("onfocus", "this.select();")
            H104607.Attributes.Add("onfocus", "this.select();")
            H104707.Attributes.Add("onfocus", "this.select();")
            H104008.Attributes.Add("onfocus", "this.select();")
            H104108.Attributes.Add("onfocus", "this.select();")
            H104308.Attributes.Add("onfocus", "this.select();")
            H104408.Attributes.Add("onfocus", "this.select();")
            H104808.Attributes.Add("onfocus", "this.select();")
            H104908.Attributes.Add("onfocus", "this.select();")
            H104608.Attributes.Add("onfocus", "this.select();")
            H104708.Attributes.Add("onfocus", "this.select();")
            H104009.Attributes.Add("onfocus", "this.select();")
            H104109.Attributes.Add("onfocus", "this.select();")
            H104309.Attributes.Add("onfocus", "this.select();")
            H104409.Attributes.Add("onfocus", "this.select();")
            H104809.Attributes.Add("onfocus", "this.select();")
            H104909.Attributes.Add("onfocus", "this.select();")
            H104609.Attributes.Add("onfocus", "this.select();")
            H104709.Attributes.Add("onfocus", "this.select();")
            H1171.Attributes.Add("onfocus", "this.select();")
            H1173.Attributes.Add("onfocus", "this.select();")
            H1174.Attributes.Add("onfocus", "this.select();")
            H1178.Attributes.Add("onfocus", "this.select();")
            H1179.Attributes.Add("onfocus", "this.select();")
            H1177.Attributes.Add("onfocus", "this.select();")
            H1181.Attributes.Add("onfocus", "this.select();")
            H1183.Attributes.Add("onfocus", "this.select();")
            ' H1184, H1188 and H1189 join the nine locked 17x/18x boxes here as the editable
            ' members of that group. Sections 2 to 4 repeat this same set.
            H1184.Attributes.Add("onfocus", "this.select();")
            H1188.Attributes.Add("onfocus", "this.select();")
            H1189.Attributes.Add("onfocus", "this.select();")
            H1187.Attributes.Add("onfocus", "this.select();")
            '2-1
            H2021.Attributes.Add("onfocus", "this.select();")
            H2023.Attributes.Add("onfocus", "this.select();")
            H2031.Attributes.Add("onfocus", "this.select();")
            H2033.Attributes.Add("onfocus", "this.select();")
            H204001.Attributes.Add("onfocus", "this.select();")
            H204101.Attributes.Add("onfocus", "this.select();")
            H204301.Attributes.Add("onfocus", "this.select();")
            H204401.Attributes.Add("onfocus", "this.select();")
            H204801.Attributes.Add("onfocus", "this.select();")
            H204901.Attributes.Add("onfocus", "this.select();")
            H204601.Attributes.Add("onfocus", "this.select();")
            H204701.Attributes.Add("onfocus", "this.select();")
            H204002.Attributes.Add("onfocus", "this.select();")
            H204102.Attributes.Add("onfocus", "this.select();")
            H204302.Attributes.Add("onfocus", "this.select();")
            H204402.Attributes.Add("onfocus", "this.select();")
            H204802.Attributes.Add("onfocus", "this.select();")
            H204902.Attributes.Add("onfocus", "this.select();")
            H204602.Attributes.Add("onfocus", "this.select();")
            H204702.Attributes.Add("onfocus", "this.select();")
            H204003.Attributes.Add("onfocus", "this.select();")
            H204103.Attributes.Add("onfocus", "this.select();")
            H204303.Attributes.Add("onfocus", "this.select();")
            H204403.Attributes.Add("onfocus", "this.select();")
            H204803.Attributes.Add("onfocus", "this.select();")
            H204903.Attributes.Add("onfocus", "this.select();")
            H204603.Attributes.Add("onfocus", "this.select();")
            H204703.Attributes.Add("onfocus", "this.select();")
            H204004.Attributes.Add("onfocus", "this.select();")
            H204104.Attributes.Add("onfocus", "this.select();")
            H204304.Attributes.Add("onfocus", "this.select();")
            H204404.Attributes.Add("onfocus", "this.select();")
            H204804.Attributes.Add("onfocus", "this.select();")
            H204904.Attributes.Add("onfocus", "this.select();")
            H204604.Attributes.Add("onfocus", "this.select();")
            H204704.Attributes.Add("onfocus", "this.select();")
            H204005.Attributes.Add("onfocus", "this.select();")
            H204105.Attributes.Add("onfocus", "this.select();")
            H204305.Attributes.Add("onfocus", "this.select();")
            H204405.Attributes.Add("onfocus", "this.select();")
            H204805.Attributes.Add("onfocus", "this.select();")
            H204905.Attributes.Add("onfocus", "this.select();")
            H204605.Attributes.Add("onfocus", "this.select();")
            H204705.Attributes.Add("onfocus", "this.select();")
            H204006.Attributes.Add("onfocus", "this.select();")
            H204106.Attributes.Add("onfocus", "this.select();")
            H204306.Attributes.Add("onfocus", "this.select();")
            H204406.Attributes.Add("onfocus", "this.select();")
            H204806.Attributes.Add("onfocus", "this.select();")
            H204906.Attributes.Add("onfocus", "this.select();")
            H204606.Attributes.Add("onfocus", "this.select();")
            H204706.Attributes.Add("onfocus", "this.select();")
            H204007.Attributes.Add("onfocus", "this.select();")
            H204107.Attributes.Add("onfocus", "this.select();")
            H204307.Attributes.Add("onfocus", "this.select();")
            H204407.Attributes.Add("onfocus", "this.select();")
            H204807.Attributes.Add("onfocus", "this.select();")
            H204907.Attributes.Add("onfocus", "this.select();")
            H204607.Attributes.Add("onfocus", "this.select();")
            H204707.Attributes.Add("onfocus", "this.select();")
            H204008.Attributes.Add("onfocus", "this.select();")
            H204108.Attributes.Add("onfocus", "this.select();")
            H204308.Attributes.Add("onfocus", "this.select();")
            H204408.Attributes.Add("onfocus", "this.select();")
            H204808.Attributes.Add("onfocus", "this.select();")
            H204908.Attributes.Add("onfocus", "this.select();")
            H204608.Attributes.Add("onfocus", "this.select();")
            H204708.Attributes.Add("onfocus", "this.select();")
            H204009.Attributes.Add("onfocus", "this.select();")
            H204109.Attributes.Add("onfocus", "this.select();")
            H204309.Attributes.Add("onfocus", "this.select();")
            H204409.Attributes.Add("onfocus", "this.select();")
            H204809.Attributes.Add("onfocus", "this.select();")
            H204909.Attributes.Add("onfocus", "this.select();")
            H204609.Attributes.Add("onfocus", "this.select();")
            H204709.Attributes.Add("onfocus", "this.select();")

            H2171.Attributes.Add("onfocus", "this.select();")
            H2173.Attributes.Add("onfocus", "this.select();")
            H2174.Attributes.Add("onfocus", "this.select();")
            H2178.Attributes.Add("onfocus", "this.select();")
            H2179.Attributes.Add("onfocus", "this.select();")
            H2177.Attributes.Add("onfocus", "this.select();")
            H2181.Attributes.Add("onfocus", "this.select();")
            H2183.Attributes.Add("onfocus", "this.select();")
            H2184.Attributes.Add("onfocus", "this.select();")
            H2188.Attributes.Add("onfocus", "this.select();")
            H2189.Attributes.Add("onfocus", "this.select();")
            H2187.Attributes.Add("onfocus", "this.select();")
            '3-1
            H3021.Attributes.Add("onfocus", "this.select();")
            H3023.Attributes.Add("onfocus", "this.select();")
            H3031.Attributes.Add("onfocus", "this.select();")
            H3033.Attributes.Add("onfocus", "this.select();")
            H304001.Attributes.Add("onfocus", "this.select();")
            H304101.Attributes.Add("onfocus", "this.select();")
            H304301.Attributes.Add("onfocus", "this.select();")
            H304401.Attributes.Add("onfocus", "this.select();")
            H304801.Attributes.Add("onfocus", "this.select();")
            H304901.Attributes.Add("onfocus", "this.select();")
            H304601.Attributes.Add("onfocus", "this.select();")
            H304701.Attributes.Add("onfocus", "this.select();")
            H304002.Attributes.Add("onfocus", "this.select();")
            H304102.Attributes.Add("onfocus", "this.select();")
            H304302.Attributes.Add("onfocus", "this.select();")
            H304402.Attributes.Add("onfocus", "this.select();")
            H304802.Attributes.Add("onfocus", "this.select();")
            H304902.Attributes.Add("onfocus", "this.select();")
            H304602.Attributes.Add("onfocus", "this.select();")
            H304702.Attributes.Add("onfocus", "this.select();")
            H304003.Attributes.Add("onfocus", "this.select();")
            H304103.Attributes.Add("onfocus", "this.select();")
            H304303.Attributes.Add("onfocus", "this.select();")
            H304403.Attributes.Add("onfocus", "this.select();")
            H304803.Attributes.Add("onfocus", "this.select();")
            H304903.Attributes.Add("onfocus", "this.select();")
            H304603.Attributes.Add("onfocus", "this.select();")
            H304703.Attributes.Add("onfocus", "this.select();")
            H304004.Attributes.Add("onfocus", "this.select();")
            H304104.Attributes.Add("onfocus", "this.select();")
            H304304.Attributes.Add("onfocus", "this.select();")
            H304404.Attributes.Add("onfocus", "this.select();")
            H304804.Attributes.Add("onfocus", "this.select();")
            H304904.Attributes.Add("onfocus", "this.select();")
            H304604.Attributes.Add("onfocus", "this.select();")
            H304704.Attributes.Add("onfocus", "this.select();")
            H304005.Attributes.Add("onfocus", "this.select();")
            H304105.Attributes.Add("onfocus", "this.select();")
            H304305.Attributes.Add("onfocus", "this.select();")
            H304405.Attributes.Add("onfocus", "this.select();")
            H304805.Attributes.Add("onfocus", "this.select();")
            H304905.Attributes.Add("onfocus", "this.select();")
            H304605.Attributes.Add("onfocus", "this.select();")
            H304705.Attributes.Add("onfocus", "this.select();")
            H304006.Attributes.Add("onfocus", "this.select();")
            H304106.Attributes.Add("onfocus", "this.select();")
            H304306.Attributes.Add("onfocus", "this.select();")
            H304406.Attributes.Add("onfocus", "this.select();")
            H304806.Attributes.Add("onfocus", "this.select();")
            H304906.Attributes.Add("onfocus", "this.select();")
            H304606.Attributes.Add("onfocus", "this.select();")
            H304706.Attributes.Add("onfocus", "this.select();")
            H304007.Attributes.Add("onfocus", "this.select();")
            H304107.Attributes.Add("onfocus", "this.select();")
            H304307.Attributes.Add("onfocus", "this.select();")
            H304407.Attributes.Add("onfocus", "this.select();")
            H304807.Attributes.Add("onfocus", "this.select();")
            H304907.Attributes.Add("onfocus", "this.select();")
            H304607.Attributes.Add("onfocus", "this.select();")
            H304707.Attributes.Add("onfocus", "this.select();")
            H3171.Attributes.Add("onfocus", "this.select();")
            H3173.Attributes.Add("onfocus", "this.select();")
            H3174.Attributes.Add("onfocus", "this.select();")
            H3178.Attributes.Add("onfocus", "this.select();")
            H3179.Attributes.Add("onfocus", "this.select();")
            H3177.Attributes.Add("onfocus", "this.select();")
            H3181.Attributes.Add("onfocus", "this.select();")
            H3183.Attributes.Add("onfocus", "this.select();")
            H3184.Attributes.Add("onfocus", "this.select();")
            H3188.Attributes.Add("onfocus", "this.select();")
            H3189.Attributes.Add("onfocus", "this.select();")
            H3187.Attributes.Add("onfocus", "this.select();")

            '4-1
            H4021.Attributes.Add("onfocus", "this.select();")
            H4023.Attributes.Add("onfocus", "this.select();")
            H4031.Attributes.Add("onfocus", "this.select();")
            H4033.Attributes.Add("onfocus", "this.select();")
            H404001.Attributes.Add("onfocus", "this.select();")
            H404101.Attributes.Add("onfocus", "this.select();")
            H404301.Attributes.Add("onfocus", "this.select();")
            H404401.Attributes.Add("onfocus", "this.select();")
            H404801.Attributes.Add("onfocus", "this.select();")
            H404901.Attributes.Add("onfocus", "this.select();")
            H404601.Attributes.Add("onfocus", "this.select();")
            H404701.Attributes.Add("onfocus", "this.select();")
            H404002.Attributes.Add("onfocus", "this.select();")
            H404102.Attributes.Add("onfocus", "this.select();")
            H404302.Attributes.Add("onfocus", "this.select();")
            H404402.Attributes.Add("onfocus", "this.select();")
            H404802.Attributes.Add("onfocus", "this.select();")
            H404902.Attributes.Add("onfocus", "this.select();")
            H404602.Attributes.Add("onfocus", "this.select();")
            H404702.Attributes.Add("onfocus", "this.select();")
            H404003.Attributes.Add("onfocus", "this.select();")
            H404103.Attributes.Add("onfocus", "this.select();")
            H404303.Attributes.Add("onfocus", "this.select();")
            H404403.Attributes.Add("onfocus", "this.select();")
            H404803.Attributes.Add("onfocus", "this.select();")
            H404903.Attributes.Add("onfocus", "this.select();")
            H404603.Attributes.Add("onfocus", "this.select();")
            H404703.Attributes.Add("onfocus", "this.select();")
            H404004.Attributes.Add("onfocus", "this.select();")
            H404104.Attributes.Add("onfocus", "this.select();")
            H404304.Attributes.Add("onfocus", "this.select();")
            H404404.Attributes.Add("onfocus", "this.select();")
            H404804.Attributes.Add("onfocus", "this.select();")
            H404904.Attributes.Add("onfocus", "this.select();")
            H404604.Attributes.Add("onfocus", "this.select();")
            H404704.Attributes.Add("onfocus", "this.select();")
            H404005.Attributes.Add("onfocus", "this.select();")
            H404105.Attributes.Add("onfocus", "this.select();")
            H404305.Attributes.Add("onfocus", "this.select();")
            H404405.Attributes.Add("onfocus", "this.select();")
            H404805.Attributes.Add("onfocus", "this.select();")
            H404905.Attributes.Add("onfocus", "this.select();")
            H404605.Attributes.Add("onfocus", "this.select();")
            H404705.Attributes.Add("onfocus", "this.select();")
            H404006.Attributes.Add("onfocus", "this.select();")
            H404106.Attributes.Add("onfocus", "this.select();")
            H404306.Attributes.Add("onfocus", "this.select();")
            H404406.Attributes.Add("onfocus", "this.select();")
            H404806.Attributes.Add("onfocus", "this.select();")
            H404906.Attributes.Add("onfocus", "this.select();")
            H404606.Attributes.Add("onfocus", "this.select();")
            H404706.Attributes.Add("onfocus", "this.select();")
            H404007.Attributes.Add("onfocus", "this.select();")
            H404107.Attributes.Add("onfocus", "this.select();")
            H404307.Attributes.Add("onfocus", "this.select();")
            H404407.Attributes.Add("onfocus", "this.select();")
            H404807.Attributes.Add("onfocus", "this.select();")
            H404907.Attributes.Add("onfocus", "this.select();")
            H404607.Attributes.Add("onfocus", "this.select();")
            H404707.Attributes.Add("onfocus", "this.select();")
            H4171.Attributes.Add("onfocus", "this.select();")
            H4173.Attributes.Add("onfocus", "this.select();")
            H4174.Attributes.Add("onfocus", "this.select();")
            H4178.Attributes.Add("onfocus", "this.select();")
            H4179.Attributes.Add("onfocus", "this.select();")
            H4177.Attributes.Add("onfocus", "this.select();")
            H4181.Attributes.Add("onfocus", "this.select();")
            H4183.Attributes.Add("onfocus", "this.select();")
            H4184.Attributes.Add("onfocus", "this.select();")
            H4188.Attributes.Add("onfocus", "this.select();")
            H4189.Attributes.Add("onfocus", "this.select();")
            H4187.Attributes.Add("onfocus", "this.select();")

            '4-2
            H4201.Attributes.Add("onfocus", "this.select();")
            H4203.Attributes.Add("onfocus", "this.select();")
            H4204.Attributes.Add("onfocus", "this.select();")
            H4208.Attributes.Add("onfocus", "this.select();")
            H4210.Attributes.Add("onfocus", "this.select();")
            H4207.Attributes.Add("onfocus", "this.select();")
            H4205.Attributes.Add("onfocus", "this.select();")
            H4209.Attributes.Add("onfocus", "this.select();")
            H4211.Attributes.Add("onfocus", "this.select();")

            H1191.Attributes.Add("onfocus", "this.select();")
            H2191.Attributes.Add("onfocus", "this.select();")
            H3191.Attributes.Add("onfocus", "this.select();")
            H4191.Attributes.Add("onfocus", "this.select();")
            H5191.Attributes.Add("onfocus", "this.select();")

            ' Each 5xxx group is listed here in full, editable and locked members together. Which
            ' ones accept typing is decided only by the ReadOnly block and the prefecture/insurer
            ' test above.
            H5281.Attributes.Add("onfocus", "this.select();")
            H5282.Attributes.Add("onfocus", "this.select();")
            H5283.Attributes.Add("onfocus", "this.select();")
            H5321.Attributes.Add("onfocus", "this.select();")
            H5322.Attributes.Add("onfocus", "this.select();")
            H5323.Attributes.Add("onfocus", "this.select();")
            H5431.Attributes.Add("onfocus", "this.select();")
            H5432.Attributes.Add("onfocus", "this.select();")
            H5433.Attributes.Add("onfocus", "this.select();")
            H5291.Attributes.Add("onfocus", "this.select();")
            H5292.Attributes.Add("onfocus", "this.select();")
            H5294.Attributes.Add("onfocus", "this.select();")
            H5441.Attributes.Add("onfocus", "this.select();")
            H5442.Attributes.Add("onfocus", "this.select();")
            H5444.Attributes.Add("onfocus", "this.select();")
            H5311.Attributes.Add("onfocus", "this.select();")
            H5312.Attributes.Add("onfocus", "this.select();")
            H5314.Attributes.Add("onfocus", "this.select();")
            H5251.Attributes.Add("onfocus", "this.select();")
            H5252.Attributes.Add("onfocus", "this.select();")
            H5254.Attributes.Add("onfocus", "this.select();")
            H5261.Attributes.Add("onfocus", "this.select();")
            H5262.Attributes.Add("onfocus", "this.select();")
            H5264.Attributes.Add("onfocus", "this.select();")
            H5271.Attributes.Add("onfocus", "this.select();")
            H5272.Attributes.Add("onfocus", "this.select();")
            H5274.Attributes.Add("onfocus", "this.select();")
            H5361.Attributes.Add("onfocus", "this.select();")
            H5362.Attributes.Add("onfocus", "this.select();")
            H5363.Attributes.Add("onfocus", "this.select();")
            H5371.Attributes.Add("onfocus", "this.select();")
            H5372.Attributes.Add("onfocus", "this.select();")
            H5373.Attributes.Add("onfocus", "this.select();")
            H5381.Attributes.Add("onfocus", "this.select();")
            H5382.Attributes.Add("onfocus", "this.select();")
            H5383.Attributes.Add("onfocus", "this.select();")
            H5391.Attributes.Add("onfocus", "this.select();")
            H5392.Attributes.Add("onfocus", "this.select();")
            H5393.Attributes.Add("onfocus", "this.select();")
            H5401.Attributes.Add("onfocus", "this.select();")
            H5402.Attributes.Add("onfocus", "this.select();")
            H5403.Attributes.Add("onfocus", "this.select();")
            H5411.Attributes.Add("onfocus", "this.select();")
            H5412.Attributes.Add("onfocus", "this.select();")
            H5413.Attributes.Add("onfocus", "this.select();")
            H5421.Attributes.Add("onfocus", "this.select();")
            H5422.Attributes.Add("onfocus", "this.select();")
            H5423.Attributes.Add("onfocus", "this.select();")
            H5424.Attributes.Add("onfocus", "this.select();")
            H5471.Attributes.Add("onfocus", "this.select();")
            H5481.Attributes.Add("onfocus", "this.select();")
            H5491.Attributes.Add("onfocus", "this.select();")
            ' H5501 to H5503 get the handler in every case, whether or not the 13/303 test has
            ' locked them.
            H5501.Attributes.Add("onfocus", "this.select();")
            H5502.Attributes.Add("onfocus", "this.select();")
            H5503.Attributes.Add("onfocus", "this.select();")
            H5504.Attributes.Add("onfocus", "this.select();")
            H5511.Attributes.Add("onfocus", "this.select();")
            H5521.Attributes.Add("onfocus", "this.select();")
            ' H5531 closes the list. Each box gets the handler only by having its own line, so a
            ' new input box added to the form needs a line here too.
            H5531.Attributes.Add("onfocus", "this.select();")

            'データセット
            NENDO.Text = gﾈﾝﾄﾞ.ToString("yyyy/MM/dd")
            ' Each caption joins a year part from cm.GetWareki with fixed month and day text, so
            ' only the year follows gﾈﾝﾄﾞ, which is passed as an eight-digit yyyyMMdd string. The
            ' hidden NENDO box keeps the same date in yyyy/MM/dd form.
            Text001.Text = cm.GetWareki(gﾈﾝﾄﾞ.ToString("yyyyMMdd")) & "年 4月 1日"
            Text004.Text = cm.GetWareki(gﾈﾝﾄﾞ.ToString("yyyyMMdd")) & "年 3月から"
            ' Text003 and Text004 carry the same text. Text023 uses the same year but ends at
            ' October with 実績.
            Text003.Text = cm.GetWareki(gﾈﾝﾄﾞ.ToString("yyyyMMdd")) & "年 3月から"
            Text023.Text = cm.GetWareki(gﾈﾝﾄﾞ.ToString("yyyyMMdd")) & "年10月までの実績"
            Text005.Text = cm.GetWareki(gﾈﾝﾄﾞ.ToString("yyyyMMdd")) & "年 4月 1日"
            ' DateAdd with interval yyyy shifts gﾈﾝﾄﾞ by whole years before formatting. So for a
            ' gﾈﾝﾄﾞ in year N, Text007 and Text009 show year N+1 with 2月まで, closing the
            ' March-to-February span that Text003, Text004 and Text008 open in year N.
            Text007.Text = cm.GetWareki(DateAdd("yyyy", 1, gﾈﾝﾄﾞ).ToString("yyyyMMdd")) & "年 2月まで"
            Text008.Text = cm.GetWareki(gﾈﾝﾄﾞ.ToString("yyyyMMdd")) & "年 3月から"
            Text009.Text = cm.GetWareki(DateAdd("yyyy", 1, gﾈﾝﾄﾞ).ToString("yyyyMMdd")) & "年 2月まで"
            ' The span captions use year N-2 for the March start and year N-1 for the February
            ' end, both shifted from gﾈﾝﾄﾞ. Text015, Text016 and Text022 carry identical text.
            Text016.Text = cm.GetWareki(DateAdd("yyyy", -2, gﾈﾝﾄﾞ).ToString("yyyyMMdd")) & "年 3月～" & cm.GetWareki(DateAdd("yyyy", -1, gﾈﾝﾄﾞ).ToString("yyyyMMdd")) & "年 2月"
            Text015.Text = cm.GetWareki(DateAdd("yyyy", -2, gﾈﾝﾄﾞ).ToString("yyyyMMdd")) & "年 3月～" & cm.GetWareki(DateAdd("yyyy", -1, gﾈﾝﾄﾞ).ToString("yyyyMMdd")) & "年 2月"

            Text022.Text = cm.GetWareki(DateAdd("yyyy", -2, gﾈﾝﾄﾞ).ToString("yyyyMMdd")) & "年 3月～" & cm.GetWareki(DateAdd("yyyy", -1, gﾈﾝﾄﾞ).ToString("yyyyMMdd")) & "年 2月"

            ' The single-year captions (Text011, Text013, Text018, Text020) pass year N to
            ' GetWareki. Each paired 精算額 caption (Text012, Text014, Text017, Text019) passes year
            ' N-2 to GetWarekiR instead, so the pairs differ in both the year and the function
            ' used.
            Text011.Text = "(" & cm.GetWareki(gﾈﾝﾄﾞ.ToString("yyyyMMdd")) & "年度単年度分)"
            Text012.Text = "(" & cm.GetWarekiR(DateAdd("yyyy", -2, gﾈﾝﾄﾞ).ToString("yyyyMMdd")) & "年度精算額･調整金額)"
            Text013.Text = "(" & cm.GetWareki(gﾈﾝﾄﾞ.ToString("yyyyMMdd")) & "年度単年度分)"
            Text014.Text = "(" & cm.GetWarekiR(DateAdd("yyyy", -2, gﾈﾝﾄﾞ).ToString("yyyyMMdd")) & "年度精算額･調整金額)"
            Text018.Text = "(" & cm.GetWareki(gﾈﾝﾄﾞ.ToString("yyyyMMdd")) & "年度単年度分)"
            Text017.Text = "(" & cm.GetWarekiR(DateAdd("yyyy", -2, gﾈﾝﾄﾞ).ToString("yyyyMMdd")) & "年度精算額･調整金額)"
            Text020.Text = "(" & cm.GetWareki(gﾈﾝﾄﾞ.ToString("yyyyMMdd")) & "年度単年度分)"
            Text019.Text = "(" & cm.GetWarekiR(DateAdd("yyyy", -2, gﾈﾝﾄﾞ).ToString("yyyyMMdd")) & "年度精算額･調整金額)"

            見出し.Text = cm.GetWareki(gﾈﾝﾄﾞ.ToString("yyyyMMdd")) & "年度　国民健康保険組合　療養給付費等補助金対象費用額内訳表（合計）"
            'ヘッダー
            TCD.Text = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("00")
            ' TCD is padded to two digits before being put into the lookup condition text, so the
            ' condition depends on that format. The name shown in TNM is whatever cm.Refer returns
            ' for it.
            TNM.Text = cm.Refer("都道府県ﾏｽﾀ", "TNM", "TCD = " & TCD.Text, "")
            HCD.Text = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("000")
            ' HNM is looked up the same way from the three-digit HCD text.
            HNM.Text = cm.Refer("保険者マスタ", "HNM", "HCD = " & HCD.Text, "")

            'データセット
            Call Data_Set()

            '先頭のテキストボックスにフォーカスをセットする
            For Each ctr In Me.Page.Controls
                ' The search for a box to focus looks only two levels down: the page's direct
                ' child controls and their children. A TextBox nested deeper, for instance inside
                ' a panel within the form, is never considered.
                For Each ctl In ctr.Controls
                    ' The type is matched by its exact full name, so controls derived from TextBox
                    ' do not qualify. Requiring both visible and not read-only skips every box
                    ' locked above and the hidden NENDO.
                    If ctl.GetType.ToString() = "System.Web.UI.WebControls.TextBox" AndAlso (ctl.Visible = True And ctl.ReadOnly = False) Then
                        ctl.Focus()
                        ' Exit For leaves only the inner loop, so the outer loop goes on to the
                        ' next top-level control. Every top-level container holding a qualifying
                        ' box calls Focus, and the last such call decides where focus lands.
                        Exit For
                    End If
                Next
            Next
        End If
    End Sub

End Class
