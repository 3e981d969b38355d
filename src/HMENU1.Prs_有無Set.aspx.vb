Option Strict On
Imports Microsoft.AspNet.FriendlyUrls
Imports System.Data.Odbc
Imports SELNETIX.Cls各帳票基本
Imports SELNETIX.Cls共通

Partial Public Class HMENU1
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Recomputes the change-flag file for the current year, prefecture and insurer, then loads its
    ''' stored row into g有無f1 and paints each report's 有/無 label. When no row matches, every label
    ''' is blanked instead.
    ''' </summary>
    Private Sub Prs_有無Set()
        ' Stays Nothing until ExecuteSql2 returns inside the Try. It is read only after that call,
        ' so the two early returns before the query never touch it.
        Dim rd As OdbcDataReader = Nothing
        ' Built up piece by piece below and sent once to ExecuteSql2. It is filled only when both
        ' file steps have succeeded.
        Dim sel As String = ""
        ' A new OdbcDbIf is made on each call. No connection opens until Connect inside the Try,
        ' and the two file steps below do not use this instance.
        Dim OdbcDb As New OdbcDbIf
        ' Loop counter for the reset below. It is declared here because that loop ends with Next
        ' x.
        Dim x As Integer = 0

        'ファイル開け
        If Not (Han.HAN作成(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, Mn.複保F, 1, 887)) Then
            ' The file steps return without querying, so on failure the page shows the message and
            ' nothing else changes.
            JMsgBox("変更有無ファイル", "作成に失敗しました。")

            ' This is a Sub with no result, so callers cannot tell it stopped early.
            ' HCD_TextChanged still goes on to Prs_状況Set and Prs_ボタンCtrl, which then work from the
            ' flags left by the previous load.
            Return
        End If

        ' Runs only after HAN作成 has succeeded, with the same year, prefecture, insurer, Mn.複保F and
        ' numeric arguments. If either step fails the method returns before the reset below, so
        ' g有無f1 and the labels keep whatever they held before.
        If Not (Han.HAN更新(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, Mn.複保F, 1, 887)) Then
            ' Both failures use the same title but different messages, so the box shows which of
            ' the two file steps stopped the refresh.
            JMsgBox("変更有無ファイル", "更新に失敗しました。")

            ' Same early exit as above. The select text has not been built yet at this point.
            Return
        End If

        ' One row per year, prefecture and insurer is expected. All FLG01 to FLG99 columns must
        ' exist, because each is read by name.
        sel = "Select"
        ' Selecting every column makes FLG01 to FLG99 available by name below, so their position
        ' in the table does not matter.
        sel = sel & " *"
        sel = sel & " From 変更有無表"
        ' NENDO is compared as quoted text, while TCD and HCD below are compared unquoted as
        ' numbers.
        sel = sel & " Where NENDO ='" & gﾈﾝﾄﾞ & "'"
        ' Worked example: with prefecture 13 and insurer 7, the statement ends in "   And TCD =13
        ' And HCD =7;". The leading spaces keep the keywords apart. The insurer is the plain
        ' integer 7, not the three-digit "007" that HCD_TextChanged puts in the box.
        sel = sel & "   And TCD =" & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
        sel = sel & "   And HCD =" & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
        ' The trailing semicolon is part of the text handed to the ODBC driver.
        sel = sel & ";"

        'initialize
        For x = 0 To 99
            ' The reset runs after the two file steps, not before them. Every slot 0 to 99 is
            ' written, so g有無f1 must have an upper bound of at least 99. Slot 0 is never loaded
            ' from the table and stays 0.
            g有無f1(x) = 0
        Next x

        ' Connecting, querying and label painting all share one handler. Any failure ends in a
        ' message box instead of a partial refresh being rethrown.
        Try
            ' Connecting happens after the reset. A connection failure therefore leaves every slot
            ' at 0 while the labels still show the previous 有/無 text.
            OdbcDb.Connect("kokuho")
            ' If the query throws, for example on a missing table, control goes straight to the
            ' Catch and the slots stay at 0 from the reset.
            rd = OdbcDb.ExecuteSql2(sel, -1)

            ' Only the first matching row is read; any further rows for the same year, prefecture
            ' and insurer are ignored.
            If rd.HasRows Then
                ' The Boolean result of Read is not checked. The HasRows test above is what
                ' guarantees this first row exists.
                rd.Read()

                ' CInt throws on a NULL column. The Catch below then reports the message, and
                ' labels not yet painted keep their earlier text.
                g有無f1(1) = CInt(rd.Item("FLG01"))
                ' Column FLGnn lands in slot nn, one to one. For example, FLG55 fills slot 55,
                ' which both the 有無Y0601 label below and the 様0601 check in Prs_ボタンCtrlFk read.
                g有無f1(2) = CInt(rd.Item("FLG02"))
                g有無f1(3) = CInt(rd.Item("FLG03"))
                g有無f1(4) = CInt(rd.Item("FLG04"))
                ' No label below reads slot 5, and no check in Prs_ボタンCtrlFk reads it either. The
                ' value is only stored.
                g有無f1(5) = CInt(rd.Item("FLG05"))
                g有無f1(6) = CInt(rd.Item("FLG06"))
                g有無f1(7) = CInt(rd.Item("FLG07"))
                g有無f1(8) = CInt(rd.Item("FLG08"))
                g有無f1(9) = CInt(rd.Item("FLG09"))
                g有無f1(10) = CInt(rd.Item("FLG10"))
                ' Slots 11 and 12 are also stored without a label, so the labelled slots jump from
                ' 10 (0801) to 13 (0901F).
                g有無f1(11) = CInt(rd.Item("FLG11"))
                g有無f1(12) = CInt(rd.Item("FLG12"))
                g有無f1(13) = CInt(rd.Item("FLG13"))
                g有無f1(14) = CInt(rd.Item("FLG14"))

                ' Flags are read for all 99 columns even though only some of them reach a label
                ' below. The rest are kept only in g有無f1.
                g有無f1(15) = CInt(rd.Item("FLG15"))
                g有無f1(16) = CInt(rd.Item("FLG16"))
                g有無f1(17) = CInt(rd.Item("FLG17"))
                ' Slots 18 and 19 have no label. Labelled slots resume at 20 with 070A.
                g有無f1(18) = CInt(rd.Item("FLG18"))
                g有無f1(19) = CInt(rd.Item("FLG19"))
                g有無f1(20) = CInt(rd.Item("FLG20"))
                g有無f1(21) = CInt(rd.Item("FLG21"))
                g有無f1(22) = CInt(rd.Item("FLG22"))
                g有無f1(23) = CInt(rd.Item("FLG23"))
                g有無f1(24) = CInt(rd.Item("FLG24"))
                g有無f1(25) = CInt(rd.Item("FLG25"))
                g有無f1(26) = CInt(rd.Item("FLG26"))
                g有無f1(27) = CInt(rd.Item("FLG27"))
                g有無f1(28) = CInt(rd.Item("FLG28"))

                ' Slot 29 is the unlabelled gap between the 12 label (slot 28) and the 0100 label
                ' (slot 30).
                g有無f1(29) = CInt(rd.Item("FLG29"))
                g有無f1(30) = CInt(rd.Item("FLG30"))
                g有無f1(31) = CInt(rd.Item("FLG31"))
                g有無f1(32) = CInt(rd.Item("FLG32"))
                g有無f1(33) = CInt(rd.Item("FLG33"))
                g有無f1(34) = CInt(rd.Item("FLG34"))
                g有無f1(35) = CInt(rd.Item("FLG35"))
                ' Of slots 36 to 42, only 37 (0802) and 40 (0803) reach a label.
                g有無f1(36) = CInt(rd.Item("FLG36"))
                g有無f1(37) = CInt(rd.Item("FLG37"))
                g有無f1(38) = CInt(rd.Item("FLG38"))
                g有無f1(39) = CInt(rd.Item("FLG39"))
                g有無f1(40) = CInt(rd.Item("FLG40"))
                g有無f1(41) = CInt(rd.Item("FLG41"))
                g有無f1(42) = CInt(rd.Item("FLG42"))

                ' The plain forms 0802, 0803, 0804, 0902, 0903 and 0904 use every third slot: 37,
                ' 40, 43, 46, 49 and 52. That leaves 44, 45, 47, 48, 50, 51, 53 and 54 without a
                ' label.
                g有無f1(43) = CInt(rd.Item("FLG43"))
                g有無f1(44) = CInt(rd.Item("FLG44"))
                g有無f1(45) = CInt(rd.Item("FLG45"))
                g有無f1(46) = CInt(rd.Item("FLG46"))
                g有無f1(47) = CInt(rd.Item("FLG47"))
                g有無f1(48) = CInt(rd.Item("FLG48"))
                g有無f1(49) = CInt(rd.Item("FLG49"))
                g有無f1(50) = CInt(rd.Item("FLG50"))
                g有無f1(51) = CInt(rd.Item("FLG51"))
                g有無f1(52) = CInt(rd.Item("FLG52"))
                g有無f1(53) = CInt(rd.Item("FLG53"))
                g有無f1(54) = CInt(rd.Item("FLG54"))
                ' Slots 55 and 56 feed the 0601 and 0602 labels, even though those labels are
                ' painted right after 0600, which reads slot 4.
                g有無f1(55) = CInt(rd.Item("FLG55"))
                g有無f1(56) = CInt(rd.Item("FLG56"))

                ' Slots 57 to 63 are the Z variants, in slot order: 0802FZ, 0902FZ, 070AZ, 0701Z,
                ' 0702Z, 0703Z and 0801FZ.
                g有無f1(57) = CInt(rd.Item("FLG57"))
                g有無f1(58) = CInt(rd.Item("FLG58"))
                g有無f1(59) = CInt(rd.Item("FLG59"))
                g有無f1(60) = CInt(rd.Item("FLG60"))
                g有無f1(61) = CInt(rd.Item("FLG61"))
                g有無f1(62) = CInt(rd.Item("FLG62"))
                g有無f1(63) = CInt(rd.Item("FLG63"))
                ' From slot 64 to 99 no label is painted, and Prs_ボタンCtrlFk checks none of these
                ' slots.
                g有無f1(64) = CInt(rd.Item("FLG64"))
                g有無f1(65) = CInt(rd.Item("FLG65"))
                g有無f1(66) = CInt(rd.Item("FLG66"))
                g有無f1(67) = CInt(rd.Item("FLG67"))
                g有無f1(68) = CInt(rd.Item("FLG68"))
                g有無f1(69) = CInt(rd.Item("FLG69"))
                g有無f1(70) = CInt(rd.Item("FLG70"))

                g有無f1(71) = CInt(rd.Item("FLG71"))
                g有無f1(72) = CInt(rd.Item("FLG72"))
                g有無f1(73) = CInt(rd.Item("FLG73"))
                g有無f1(74) = CInt(rd.Item("FLG74"))
                g有無f1(75) = CInt(rd.Item("FLG75"))
                g有無f1(76) = CInt(rd.Item("FLG76"))
                g有無f1(77) = CInt(rd.Item("FLG77"))
                g有無f1(78) = CInt(rd.Item("FLG78"))
                g有無f1(79) = CInt(rd.Item("FLG79"))
                g有無f1(80) = CInt(rd.Item("FLG80"))
                g有無f1(81) = CInt(rd.Item("FLG81"))
                g有無f1(82) = CInt(rd.Item("FLG82"))
                g有無f1(83) = CInt(rd.Item("FLG83"))
                g有無f1(84) = CInt(rd.Item("FLG84"))

                g有無f1(85) = CInt(rd.Item("FLG85"))
                g有無f1(86) = CInt(rd.Item("FLG86"))
                g有無f1(87) = CInt(rd.Item("FLG87"))
                g有無f1(88) = CInt(rd.Item("FLG88"))
                g有無f1(89) = CInt(rd.Item("FLG89"))
                g有無f1(90) = CInt(rd.Item("FLG90"))
                g有無f1(91) = CInt(rd.Item("FLG91"))
                g有無f1(92) = CInt(rd.Item("FLG92"))
                g有無f1(93) = CInt(rd.Item("FLG93"))
                g有無f1(94) = CInt(rd.Item("FLG94"))
                g有無f1(95) = CInt(rd.Item("FLG95"))
                g有無f1(96) = CInt(rd.Item("FLG96"))
                g有無f1(97) = CInt(rd.Item("FLG97"))
                g有無f1(98) = CInt(rd.Item("FLG98"))
                ' FLG99 is the highest column read, which matches the top of the reset loop. A
                ' column numbered past 99 would not be loaded.
                g有無f1(99) = CInt(rd.Item("FLG99"))


                ' Each label reads a fixed flag number, and the numbers do not follow the label
                ' order on the page (Y0601 uses 55, Y0801FZ uses 63). Check the column before
                ' moving or adding a label. Only the value 1 shows 有 in blue; 0 or any other value
                ' shows 無 in red.
                If g有無f1(1) = 1 Then
                    有無Y02.Text = "有"
                    有無Y02.ForeColor = Drawing.Color.Blue
                Else
                    有無Y02.Text = "無"
                    有無Y02.ForeColor = Drawing.Color.Red
                End If

                ' Each label tests the same slot that Prs_ボタンCtrlFk tests for the matching form
                ' button, for example slot 2 for both 有無Y04 and 様04. A slot change has to be made
                ' in both places.
                If g有無f1(2) = 1 Then
                    有無Y04.Text = "有"
                    有無Y04.ForeColor = Drawing.Color.Blue
                Else
                    有無Y04.Text = "無"
                    有無Y04.ForeColor = Drawing.Color.Red
                End If

                If g有無f1(3) = 1 Then
                    有無Y05.Text = "有"
                    有無Y05.ForeColor = Drawing.Color.Blue
                Else
                    有無Y05.Text = "無"
                    有無Y05.ForeColor = Drawing.Color.Red
                End If

                If g有無f1(4) = 1 Then
                    有無Y0600.Text = "有"
                    有無Y0600.ForeColor = Drawing.Color.Blue
                Else
                    有無Y0600.Text = "無"
                    有無Y0600.ForeColor = Drawing.Color.Red
                End If

                ' Slot 55 drives the fifth label painted. In Prs_ボタンCtrlFk the same slot gates
                ' 様0601 and SEL_005.
                If g有無f1(55) = 1 Then
                    有無Y0601.Text = "有"
                    有無Y0601.ForeColor = Drawing.Color.Blue
                Else
                    有無Y0601.Text = "無"
                    有無Y0601.ForeColor = Drawing.Color.Red
                End If

                ' Slot 56 is the second of the pair used by 0601 and 0602. The 0602 button check
                ' in Prs_ボタンCtrlFk reads the same slot and opens SEL_006.
                If g有無f1(56) = 1 Then
                    有無Y0602.Text = "有"
                    有無Y0602.ForeColor = Drawing.Color.Blue
                Else
                    有無Y0602.Text = "無"
                    有無Y0602.ForeColor = Drawing.Color.Red
                End If

                ' The F and plain versions of a form use unrelated slots: 0801F reads 6 here,
                ' while 0801 reads 10 two labels later.
                If g有無f1(6) = 1 Then
                    有無Y0801F.Text = "有"
                    有無Y0801F.ForeColor = Drawing.Color.Blue
                Else
                    有無Y0801F.Text = "無"
                    有無Y0801F.ForeColor = Drawing.Color.Red
                End If

                ' Slot 63 is the highest slot that reaches any label.
                If g有無f1(63) = 1 Then
                    有無Y0801FZ.Text = "有"
                    有無Y0801FZ.ForeColor = Drawing.Color.Blue
                Else
                    有無Y0801FZ.Text = "無"
                    有無Y0801FZ.ForeColor = Drawing.Color.Red
                End If

                If g有無f1(10) = 1 Then
                    有無Y0801.Text = "有"
                    有無Y0801.ForeColor = Drawing.Color.Blue
                Else
                    有無Y0801.Text = "無"
                    有無Y0801.ForeColor = Drawing.Color.Red
                End If

                If g有無f1(7) = 1 Then
                    有無Y0802F.Text = "有"
                    有無Y0802F.ForeColor = Drawing.Color.Blue
                Else
                    有無Y0802F.Text = "無"
                    有無Y0802F.ForeColor = Drawing.Color.Red
                End If

                If g有無f1(57) = 1 Then
                    有無Y0802FZ.Text = "有"
                    有無Y0802FZ.ForeColor = Drawing.Color.Blue
                Else
                    有無Y0802FZ.Text = "無"
                    有無Y0802FZ.ForeColor = Drawing.Color.Red
                End If

                ' The F partners 0802F, 0803F and 0804F read 7, 8 and 9, while these plain forms
                ' read 37, 40 and 43.
                If g有無f1(37) = 1 Then
                    有無Y0802.Text = "有"
                    有無Y0802.ForeColor = Drawing.Color.Blue
                Else
                    有無Y0802.Text = "無"
                    有無Y0802.ForeColor = Drawing.Color.Red
                End If

                If g有無f1(8) = 1 Then
                    有無Y0803F.Text = "有"
                    有無Y0803F.ForeColor = Drawing.Color.Blue
                Else
                    有無Y0803F.Text = "無"
                    有無Y0803F.ForeColor = Drawing.Color.Red
                End If

                If g有無f1(40) = 1 Then
                    有無Y0803.Text = "有"
                    有無Y0803.ForeColor = Drawing.Color.Blue
                Else
                    有無Y0803.Text = "無"
                    有無Y0803.ForeColor = Drawing.Color.Red
                End If

                If g有無f1(9) = 1 Then
                    有無Y0804F.Text = "有"
                    有無Y0804F.ForeColor = Drawing.Color.Blue
                Else
                    有無Y0804F.Text = "無"
                    有無Y0804F.ForeColor = Drawing.Color.Red
                End If

                If g有無f1(43) = 1 Then
                    有無Y0804.Text = "有"
                    有無Y0804.ForeColor = Drawing.Color.Blue
                Else
                    有無Y0804.Text = "無"
                    有無Y0804.ForeColor = Drawing.Color.Red
                End If

                If g有無f1(13) = 1 Then
                    有無Y0901F.Text = "有"
                    有無Y0901F.ForeColor = Drawing.Color.Blue
                Else
                    有無Y0901F.Text = "無"
                    有無Y0901F.ForeColor = Drawing.Color.Red
                End If

                ' Plain 0901 breaks the every-third-slot pattern of the other plain forms. It
                ' reads 17, the slot just after 0904F's 16.
                If g有無f1(17) = 1 Then
                    有無Y0901.Text = "有"
                    有無Y0901.ForeColor = Drawing.Color.Blue
                Else
                    有無Y0901.Text = "無"
                    有無Y0901.ForeColor = Drawing.Color.Red
                End If

                If g有無f1(14) = 1 Then
                    有無Y0902F.Text = "有"
                    有無Y0902F.ForeColor = Drawing.Color.Blue
                Else
                    有無Y0902F.Text = "無"
                    有無Y0902F.ForeColor = Drawing.Color.Red
                End If

                ' 0902FZ reads 58, so a Z variant is not next to its base forms: 0902F reads 14
                ' and 0902 reads 46.
                If g有無f1(58) = 1 Then
                    有無Y0902FZ.Text = "有"
                    有無Y0902FZ.ForeColor = Drawing.Color.Blue
                Else
                    有無Y0902FZ.Text = "無"
                    有無Y0902FZ.ForeColor = Drawing.Color.Red
                End If

                If g有無f1(46) = 1 Then
                    有無Y0902.Text = "有"
                    有無Y0902.ForeColor = Drawing.Color.Blue
                Else
                    有無Y0902.Text = "無"
                    有無Y0902.ForeColor = Drawing.Color.Red
                End If

                If g有無f1(15) = 1 Then
                    有無Y0903F.Text = "有"
                    有無Y0903F.ForeColor = Drawing.Color.Blue
                Else
                    有無Y0903F.Text = "無"
                    有無Y0903F.ForeColor = Drawing.Color.Red
                End If

                If g有無f1(49) = 1 Then
                    有無Y0903.Text = "有"
                    有無Y0903.ForeColor = Drawing.Color.Blue
                Else
                    有無Y0903.Text = "無"
                    有無Y0903.ForeColor = Drawing.Color.Red
                End If

                If g有無f1(16) = 1 Then
                    有無Y0904F.Text = "有"
                    有無Y0904F.ForeColor = Drawing.Color.Blue
                Else
                    有無Y0904F.Text = "無"
                    有無Y0904F.ForeColor = Drawing.Color.Red
                End If

                If g有無f1(52) = 1 Then
                    有無Y0904.Text = "有"
                    有無Y0904.ForeColor = Drawing.Color.Blue
                Else
                    有無Y0904.Text = "無"
                    有無Y0904.ForeColor = Drawing.Color.Red
                End If

                ' 070A, 0701, 0702 and 0703 read the consecutive slots 20 to 23. Their Z versions
                ' read 59 to 62 in the same order.
                If g有無f1(20) = 1 Then
                    有無Y070A.Text = "有"
                    有無Y070A.ForeColor = Drawing.Color.Blue
                Else
                    有無Y070A.Text = "無"
                    有無Y070A.ForeColor = Drawing.Color.Red
                End If

                If g有無f1(59) = 1 Then
                    有無Y070AZ.Text = "有"
                    有無Y070AZ.ForeColor = Drawing.Color.Blue
                Else
                    有無Y070AZ.Text = "無"
                    有無Y070AZ.ForeColor = Drawing.Color.Red
                End If

                If g有無f1(21) = 1 Then
                    有無Y0701.Text = "有"
                    有無Y0701.ForeColor = Drawing.Color.Blue
                Else
                    有無Y0701.Text = "無"
                    有無Y0701.ForeColor = Drawing.Color.Red
                End If

                If g有無f1(60) = 1 Then
                    有無Y0701Z.Text = "有"
                    有無Y0701Z.ForeColor = Drawing.Color.Blue
                Else
                    有無Y0701Z.Text = "無"
                    有無Y0701Z.ForeColor = Drawing.Color.Red
                End If

                If g有無f1(22) = 1 Then
                    有無Y0702.Text = "有"
                    有無Y0702.ForeColor = Drawing.Color.Blue
                Else
                    有無Y0702.Text = "無"
                    有無Y0702.ForeColor = Drawing.Color.Red
                End If

                If g有無f1(61) = 1 Then
                    有無Y0702Z.Text = "有"
                    有無Y0702Z.ForeColor = Drawing.Color.Blue
                Else
                    有無Y0702Z.Text = "無"
                    有無Y0702Z.ForeColor = Drawing.Color.Red
                End If

                If g有無f1(23) = 1 Then
                    有無Y0703.Text = "有"
                    有無Y0703.ForeColor = Drawing.Color.Blue
                Else
                    有無Y0703.Text = "無"
                    有無Y0703.ForeColor = Drawing.Color.Red
                End If

                If g有無f1(62) = 1 Then
                    有無Y0703Z.Text = "有"
                    有無Y0703Z.ForeColor = Drawing.Color.Blue
                Else
                    有無Y0703Z.Text = "無"
                    有無Y0703Z.ForeColor = Drawing.Color.Red
                End If

                ' 1000, 1001, 1002, 11 and 12 take slots 24 to 28 in painting order.
                If g有無f1(24) = 1 Then
                    有無Y1000.Text = "有"
                    有無Y1000.ForeColor = Drawing.Color.Blue
                Else
                    有無Y1000.Text = "無"
                    有無Y1000.ForeColor = Drawing.Color.Red
                End If

                If g有無f1(25) = 1 Then
                    有無Y1001.Text = "有"
                    有無Y1001.ForeColor = Drawing.Color.Blue
                Else
                    有無Y1001.Text = "無"
                    有無Y1001.ForeColor = Drawing.Color.Red
                End If

                If g有無f1(26) = 1 Then
                    有無Y1002.Text = "有"
                    有無Y1002.ForeColor = Drawing.Color.Blue
                Else
                    有無Y1002.Text = "無"
                    有無Y1002.ForeColor = Drawing.Color.Red
                End If

                ' Labels 11 and 12 read slots 27 and 28, not 11 and 12. The number in a label name
                ' is not its slot number.
                If g有無f1(27) = 1 Then
                    有無Y11.Text = "有"
                    有無Y11.ForeColor = Drawing.Color.Blue
                Else
                    有無Y11.Text = "無"
                    有無Y11.ForeColor = Drawing.Color.Red
                End If

                If g有無f1(28) = 1 Then
                    有無Y12.Text = "有"
                    有無Y12.ForeColor = Drawing.Color.Blue
                Else
                    有無Y12.Text = "無"
                    有無Y12.ForeColor = Drawing.Color.Red
                End If

                ' 0100 reads 30 and 0102 reads 32. Slot 31 between them belongs to the K0304 label
                ' painted further down.
                If g有無f1(30) = 1 Then
                    有無Y0100.Text = "有"
                    有無Y0100.ForeColor = Drawing.Color.Blue
                Else
                    有無Y0100.Text = "無"
                    有無Y0100.ForeColor = Drawing.Color.Red
                End If

                If g有無f1(32) = 1 Then
                    有無Y0102.Text = "有"
                    有無Y0102.ForeColor = Drawing.Color.Blue
                Else
                    有無Y0102.Text = "無"
                    有無Y0102.ForeColor = Drawing.Color.Red
                End If

                ' The K labels read 31, 34, 33 and 35. K0304 and its B version are three slots
                ' apart, while K0305 and its B version are two apart.
                If g有無f1(31) = 1 Then
                    有無K0304.Text = "有"
                    有無K0304.ForeColor = Drawing.Color.Blue
                Else
                    有無K0304.Text = "無"
                    有無K0304.ForeColor = Drawing.Color.Red
                End If

                If g有無f1(34) = 1 Then
                    有無K0304B.Text = "有"
                    有無K0304B.ForeColor = Drawing.Color.Blue
                Else
                    有無K0304B.Text = "無"
                    有無K0304B.ForeColor = Drawing.Color.Red
                End If

                If g有無f1(33) = 1 Then
                    有無K0305.Text = "有"
                    有無K0305.ForeColor = Drawing.Color.Blue
                Else
                    有無K0305.Text = "無"
                    有無K0305.ForeColor = Drawing.Color.Red
                End If

                ' This is the last flag shown; 44 labels are painted in the has-rows branch, and
                ' the same 44 are blanked in the Else.
                If g有無f1(35) = 1 Then
                    有無K0305B.Text = "有"
                    有無K0305B.ForeColor = Drawing.Color.Blue
                Else
                    有無K0305B.Text = "無"
                    有無K0305B.ForeColor = Drawing.Color.Red
                End If
            Else
                有無Y02.Text = ""
                有無Y02.ForeColor = Drawing.Color.Red

                有無Y04.Text = ""
                有無Y04.ForeColor = Drawing.Color.Red

                有無Y05.Text = ""
                有無Y05.ForeColor = Drawing.Color.Red

                有無Y0600.Text = ""
                有無Y0600.ForeColor = Drawing.Color.Red

                有無Y0601.Text = ""
                有無Y0601.ForeColor = Drawing.Color.Red

                有無Y0602.Text = ""
                有無Y0602.ForeColor = Drawing.Color.Red

                有無Y0801F.Text = ""
                有無Y0801F.ForeColor = Drawing.Color.Red

                有無Y0801FZ.Text = ""
                有無Y0801FZ.ForeColor = Drawing.Color.Red

                有無Y0801.Text = ""
                有無Y0801.ForeColor = Drawing.Color.Red

                有無Y0802F.Text = ""
                有無Y0802F.ForeColor = Drawing.Color.Red

                有無Y0802FZ.Text = ""
                有無Y0802FZ.ForeColor = Drawing.Color.Red

                有無Y0802.Text = ""
                有無Y0802.ForeColor = Drawing.Color.Red

                有無Y0803F.Text = ""
                有無Y0803F.ForeColor = Drawing.Color.Red

                有無Y0803.Text = ""
                有無Y0803.ForeColor = Drawing.Color.Red

                有無Y0804F.Text = ""
                有無Y0804F.ForeColor = Drawing.Color.Red

                有無Y0804.Text = ""
                有無Y0804.ForeColor = Drawing.Color.Red

                有無Y0901F.Text = ""
                有無Y0901F.ForeColor = Drawing.Color.Red

                有無Y0901.Text = ""
                有無Y0901.ForeColor = Drawing.Color.Red

                有無Y0902F.Text = ""
                有無Y0902F.ForeColor = Drawing.Color.Red

                有無Y0902FZ.Text = ""
                有無Y0902FZ.ForeColor = Drawing.Color.Red

                有無Y0902.Text = ""
                有無Y0902.ForeColor = Drawing.Color.Red

                有無Y0903F.Text = ""
                有無Y0903F.ForeColor = Drawing.Color.Red

                有無Y0903.Text = ""
                有無Y0903.ForeColor = Drawing.Color.Red

                有無Y0904F.Text = ""
                有無Y0904F.ForeColor = Drawing.Color.Red

                有無Y0904.Text = ""
                有無Y0904.ForeColor = Drawing.Color.Red

                有無Y070A.Text = ""
                有無Y070A.ForeColor = Drawing.Color.Red

                有無Y070AZ.Text = ""
                有無Y070AZ.ForeColor = Drawing.Color.Red

                有無Y0701.Text = ""
                有無Y0701.ForeColor = Drawing.Color.Red

                有無Y0701Z.Text = ""
                有無Y0701Z.ForeColor = Drawing.Color.Red

                有無Y0702.Text = ""
                有無Y0702.ForeColor = Drawing.Color.Red

                有無Y0702Z.Text = ""
                有無Y0702Z.ForeColor = Drawing.Color.Red

                有無Y0703.Text = ""
                有無Y0703.ForeColor = Drawing.Color.Red

                有無Y0703Z.Text = ""
                有無Y0703Z.ForeColor = Drawing.Color.Red

                有無Y1000.Text = ""
                有無Y1000.ForeColor = Drawing.Color.Red

                有無Y1001.Text = ""
                有無Y1001.ForeColor = Drawing.Color.Red

                有無Y1002.Text = ""
                有無Y1002.ForeColor = Drawing.Color.Red

                有無Y11.Text = ""
                有無Y11.ForeColor = Drawing.Color.Red

                有無Y12.Text = ""
                有無Y12.ForeColor = Drawing.Color.Red

                有無Y0100.Text = ""
                有無Y0100.ForeColor = Drawing.Color.Red

                有無Y0102.Text = ""
                有無Y0102.ForeColor = Drawing.Color.Red

                有無K0304.Text = ""
                有無K0304.ForeColor = Drawing.Color.Red

                有無K0304B.Text = ""
                有無K0304B.ForeColor = Drawing.Color.Red

                有無K0305.Text = ""
                有無K0305.ForeColor = Drawing.Color.Red

                有無K0305B.Text = ""
                有無K0305B.ForeColor = Drawing.Color.Red

            End If

            ' Only reached when the query and the label painting both completed.
            OdbcDb.Disconnect()
            ' Reaching this line means rd.HasRows already succeeded, so rd is not Nothing here.
            rd.Dispose()

        Catch ex As Exception
            ' The exception is not rethrown, so callers such as HCD_TextChanged and 様02_Click
            ' carry on with Prs_状況Set. Worked example: if FLG40 is NULL, slots 1 to 39 hold the
            ' new values, slots 40 to 99 stay 0 from the reset, and no label is repainted, because
            ' painting starts only after all 99 reads.
            JMsgBox("有無Set", ex.Message)
        Finally
            ' Runs on success and on failure, so the OdbcDbIf instance is released on every path.
            OdbcDb.Dispose()

        End Try
    End Sub

End Class
