' Reads one row of change flags from the 変更有無表 table and shows each flag as 有 or 無 on a fixed set
' of labels on the HMENU2 page. Prs_有無Set first requires han.HAN作成 and then han.HAN更新 to succeed
' for the current gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ. It then zeroes the class-level array
' g有無f1 and queries the table for that same key. It copies columns FLG01 to FLG99 into g有無f1(1) to
' g有無f1(99), and maps selected entries to labels. The array is left filled for the rest of the
' page class, and if no row matches, the labels are blanked.
Imports System.Data.Odbc
Imports System.Web.UI
Imports System.Web
Imports System.Web.UI.WebControls
Imports System.Math
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Partial Public Class HMENU2
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Takes no parameters and returns nothing; its inputs are the page fields gﾈﾝﾄﾞ,
    ''' gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, and its outputs are g有無f1 and the label controls. Failures
    ''' are reported through JMsgBox rather than thrown, so callers cannot tell from the call itself
    ''' whether the labels were refreshed.
    ''' </summary>
    Private Sub Prs_有無Set()
        ' Stays Nothing until ExecuteSql2 returns, so an exception before that point never reaches
        ' the Wrec.Dispose call further down.
        Dim Wrec As OdbcDataReader = Nothing
        ' Built piece by piece below and handed to ExecuteSql2 as one statement.
        Dim SELECT_SQL As String = ""
        ' Created before the Try so the Finally block can always dispose it, even when Connect
        ' itself throws.
        Dim db_Obj As SELNETIX.OdbcDbIf = New SELNETIX.OdbcDbIf

        '複保有無ファイル
        If Not han.HAN作成(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, Mn.複保F, 1, 887) Then
            ' Both han steps must succeed before the table is read; on failure the method returns
            ' here, without touching g有無f1 or any label.
            JMsgBox("変更有無ファイル", "作成に失敗しました。")
            Exit Sub
        End If
        ' Runs only after HAN作成 has returned True, with the same key values and the same last
        ' three arguments, so the table row is created first and then updated before it is read
        ' below.
        If Not han.HAN更新(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, Mn.複保F, 1, 887) Then
            ' An update failure also leaves the labels and g有無f1 exactly as they were before the
            ' call.
            JMsgBox("変更有無ファイル", "更新に失敗しました。")
            Exit Sub
        End If
        ' The resulting statement selects every column of the table, and the FLGnn columns are
        ' read by name further down, so each of FLG01 to FLG99 must exist in the result.
        SELECT_SQL = "Select"
        SELECT_SQL += " *"
        SELECT_SQL += " From 変更有無表"
        ' NENDO is compared as quoted text, while TCD and HCD below are written as bare values;
        ' for example gﾈﾝﾄﾞ "A1", 13 and 1234 give "Where NENDO ='A1'   And TCD =13   And HCD
        ' =1234".
        SELECT_SQL += " Where NENDO ='" & gﾈﾝﾄﾞ & "'"
        ' The leading spaces keep each condition separated from the previous text when the parts
        ' are joined.
        SELECT_SQL += "   And TCD =" & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
        SELECT_SQL += "   And HCD =" & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ

        ' Closes the statement; nothing else is appended after the Where conditions.
        SELECT_SQL += ";"

        ' Resets every slot from 0 to 99, so g有無f1 needs an upper bound of at least 99. Slot 0 is
        ' never filled from the table, and any slot not reached later stays 0.
        For i As Integer = 0 To 99
            ' Because this reset happens before the query, a missing row or a failed query leaves
            ' every flag at 0 instead of a value from an earlier call.
            g有無f1(i) = 0
        Next

        ' Everything from connecting to updating the labels sits in one Try, so any error in these
        ' steps ends up in the single Catch below.
        Try
            ' Connects by the name "kokuho"; an exception here skips straight to the Catch, with
            ' all flags still 0.
            db_Obj.Connect("kokuho")

            ' The returned reader is used directly; HasRows decides between showing the flags and
            ' blanking the labels.
            Wrec = db_Obj.ExecuteSql2(SELECT_SQL, -1)
            ' If no row matches the three key values, the Else branch sets all 44 labels to empty
            ' text in red, so the screen shows neither 有 nor 無.
            If Wrec.HasRows = True Then
                ' Only the first row is read; if the key values matched more than one row, the
                ' later rows are ignored.
                Wrec.Read()

                ' Column FLGnn is stored in slot nn, so the slot number matches the column number.
                ' CInt throws on a DBNull column and rounds fractional values, so 0.6 becomes 1.
                g有無f1(1) = CInt(Wrec("FLG01"))
                g有無f1(2) = CInt(Wrec("FLG02"))
                g有無f1(3) = CInt(Wrec("FLG03"))
                g有無f1(4) = CInt(Wrec("FLG04"))
                g有無f1(5) = CInt(Wrec("FLG05"))
                g有無f1(6) = CInt(Wrec("FLG06"))
                g有無f1(7) = CInt(Wrec("FLG07"))
                g有無f1(8) = CInt(Wrec("FLG08"))
                g有無f1(9) = CInt(Wrec("FLG09"))
                g有無f1(10) = CInt(Wrec("FLG10"))
                g有無f1(11) = CInt(Wrec("FLG11"))
                g有無f1(12) = CInt(Wrec("FLG12"))
                g有無f1(13) = CInt(Wrec("FLG13"))
                g有無f1(14) = CInt(Wrec("FLG14"))
                g有無f1(15) = CInt(Wrec("FLG15"))
                g有無f1(16) = CInt(Wrec("FLG16"))
                g有無f1(17) = CInt(Wrec("FLG17"))
                g有無f1(18) = CInt(Wrec("FLG18"))
                g有無f1(19) = CInt(Wrec("FLG19"))
                g有無f1(20) = CInt(Wrec("FLG20"))
                g有無f1(21) = CInt(Wrec("FLG21"))
                g有無f1(22) = CInt(Wrec("FLG22"))
                g有無f1(23) = CInt(Wrec("FLG23"))
                g有無f1(24) = CInt(Wrec("FLG24"))
                g有無f1(25) = CInt(Wrec("FLG25"))
                g有無f1(26) = CInt(Wrec("FLG26"))
                g有無f1(27) = CInt(Wrec("FLG27"))
                g有無f1(28) = CInt(Wrec("FLG28"))
                g有無f1(29) = CInt(Wrec("FLG29"))
                g有無f1(30) = CInt(Wrec("FLG30"))
                g有無f1(31) = CInt(Wrec("FLG31"))
                g有無f1(32) = CInt(Wrec("FLG32"))
                g有無f1(33) = CInt(Wrec("FLG33"))
                g有無f1(34) = CInt(Wrec("FLG34"))
                g有無f1(35) = CInt(Wrec("FLG35"))
                g有無f1(36) = CInt(Wrec("FLG36"))
                g有無f1(37) = CInt(Wrec("FLG37"))
                g有無f1(38) = CInt(Wrec("FLG38"))
                g有無f1(39) = CInt(Wrec("FLG39"))
                g有無f1(40) = CInt(Wrec("FLG40"))
                g有無f1(41) = CInt(Wrec("FLG41"))
                g有無f1(42) = CInt(Wrec("FLG42"))
                g有無f1(43) = CInt(Wrec("FLG43"))
                g有無f1(44) = CInt(Wrec("FLG44"))
                g有無f1(45) = CInt(Wrec("FLG45"))
                g有無f1(46) = CInt(Wrec("FLG46"))
                g有無f1(47) = CInt(Wrec("FLG47"))
                g有無f1(48) = CInt(Wrec("FLG48"))
                g有無f1(49) = CInt(Wrec("FLG49"))
                ' If any of these conversions throws, the slots before it already hold table
                ' values, the later ones stay 0, and no label is updated at all.
                g有無f1(50) = CInt(Wrec("FLG50"))
                g有無f1(51) = CInt(Wrec("FLG51"))
                g有無f1(52) = CInt(Wrec("FLG52"))
                g有無f1(53) = CInt(Wrec("FLG53"))
                g有無f1(54) = CInt(Wrec("FLG54"))
                g有無f1(55) = CInt(Wrec("FLG55"))
                g有無f1(56) = CInt(Wrec("FLG56"))
                g有無f1(57) = CInt(Wrec("FLG57"))
                g有無f1(58) = CInt(Wrec("FLG58"))
                g有無f1(59) = CInt(Wrec("FLG59"))
                g有無f1(60) = CInt(Wrec("FLG60"))
                g有無f1(61) = CInt(Wrec("FLG61"))
                g有無f1(62) = CInt(Wrec("FLG62"))
                g有無f1(63) = CInt(Wrec("FLG63"))
                g有無f1(64) = CInt(Wrec("FLG64"))
                g有無f1(65) = CInt(Wrec("FLG65"))
                g有無f1(66) = CInt(Wrec("FLG66"))
                g有無f1(67) = CInt(Wrec("FLG67"))
                g有無f1(68) = CInt(Wrec("FLG68"))
                g有無f1(69) = CInt(Wrec("FLG69"))
                g有無f1(70) = CInt(Wrec("FLG70"))
                g有無f1(71) = CInt(Wrec("FLG71"))
                g有無f1(72) = CInt(Wrec("FLG72"))
                g有無f1(73) = CInt(Wrec("FLG73"))
                g有無f1(74) = CInt(Wrec("FLG74"))
                g有無f1(75) = CInt(Wrec("FLG75"))
                g有無f1(76) = CInt(Wrec("FLG76"))
                g有無f1(77) = CInt(Wrec("FLG77"))
                g有無f1(78) = CInt(Wrec("FLG78"))
                g有無f1(79) = CInt(Wrec("FLG79"))
                g有無f1(80) = CInt(Wrec("FLG80"))
                g有無f1(81) = CInt(Wrec("FLG81"))
                g有無f1(82) = CInt(Wrec("FLG82"))
                g有無f1(83) = CInt(Wrec("FLG83"))
                g有無f1(84) = CInt(Wrec("FLG84"))
                g有無f1(85) = CInt(Wrec("FLG85"))
                g有無f1(86) = CInt(Wrec("FLG86"))
                g有無f1(87) = CInt(Wrec("FLG87"))
                g有無f1(88) = CInt(Wrec("FLG88"))
                g有無f1(89) = CInt(Wrec("FLG89"))
                g有無f1(90) = CInt(Wrec("FLG90"))
                g有無f1(91) = CInt(Wrec("FLG91"))
                g有無f1(92) = CInt(Wrec("FLG92"))
                g有無f1(93) = CInt(Wrec("FLG93"))
                g有無f1(94) = CInt(Wrec("FLG94"))
                g有無f1(95) = CInt(Wrec("FLG95"))
                g有無f1(96) = CInt(Wrec("FLG96"))
                g有無f1(97) = CInt(Wrec("FLG97"))
                g有無f1(98) = CInt(Wrec("FLG98"))
                ' All 99 flags are copied into g有無f1, but only some slots are mapped to labels
                ' below. The others, such as 5, 11, 12 and 29, are only held in the array.
                g有無f1(99) = CInt(Wrec("FLG99"))

                '有無Set
                If g有無f1(1) = 1 Then
                    '有･Set
                    有無Y02.Text = "有"
                    有無Y02.ForeColor = Drawing.Color.Blue
                Else    '無
                    '無の時の処理
                    有無Y02.Text = "無"
                    有無Y02.ForeColor = Drawing.Color.Red
                End If
                ' Each block treats exactly 1 as 有 (blue); any other value, including 0, 2 or -1,
                ' shows 無 (red). For example, FLG02 = 1 gives 有無Y04 "有", and FLG02 = 0 gives "無".
                If g有無f1(2) = 1 Then
                    '有･Set
                    有無Y04.Text = "有"
                    有無Y04.ForeColor = Drawing.Color.Blue
                Else    '無
                    '無の時の処理
                    有無Y04.Text = "無"
                    有無Y04.ForeColor = Drawing.Color.Red
                End If
                If g有無f1(3) = 1 Then
                    '有･Set
                    有無Y05.Text = "有"
                    有無Y05.ForeColor = Drawing.Color.Blue
                Else    '無
                    '無の時の処理
                    有無Y05.Text = "無"
                    有無Y05.ForeColor = Drawing.Color.Red
                End If
                If g有無f1(4) = 1 Then
                    '有･Set
                    有無Y0600.Text = "有"
                    有無Y0600.ForeColor = Drawing.Color.Blue
                Else    '無
                    '無の時の処理
                    有無Y0600.Text = "無"
                    有無Y0600.ForeColor = Drawing.Color.Red
                End If
                ' The slot numbers do not follow the label order; for example, slots 55 and 56
                ' feed 有無Y0601 and 有無Y0602, while slot 5 is not shown at all. Check the index, not
                ' the position, when adding or moving a label.
                If g有無f1(55) = 1 Then
                    '有･Set
                    有無Y0601.Text = "有"
                    有無Y0601.ForeColor = Drawing.Color.Blue
                Else    '無
                    '無の時の処理
                    有無Y0601.Text = "無"
                    有無Y0601.ForeColor = Drawing.Color.Red
                End If
                If g有無f1(56) = 1 Then
                    '有･Set
                    有無Y0602.Text = "有"
                    有無Y0602.ForeColor = Drawing.Color.Blue
                Else    '無
                    '無の時の処理
                    有無Y0602.Text = "無"
                    有無Y0602.ForeColor = Drawing.Color.Red
                End If
                ' The 0801 group takes three slots: 6 for 有無Y0801F, 63 for 有無Y0801FZ and 10 for
                ' 有無Y0801.
                If g有無f1(6) = 1 Then
                    '有･Set
                    有無Y0801F.Text = "有"
                    有無Y0801F.ForeColor = Drawing.Color.Blue
                Else    '無
                    '無の時の処理
                    有無Y0801F.Text = "無"
                    有無Y0801F.ForeColor = Drawing.Color.Red
                End If
                If g有無f1(63) = 1 Then
                    '有･Set
                    有無Y0801FZ.Text = "有"
                    有無Y0801FZ.ForeColor = Drawing.Color.Blue
                Else    '無
                    '無の時の処理
                    有無Y0801FZ.Text = "無"
                    有無Y0801FZ.ForeColor = Drawing.Color.Red
                End If
                ' Slot 10 goes to the label without a suffix, whereas the F labels of the other 08
                ' groups use slots 7, 8 and 9.
                If g有無f1(10) = 1 Then
                    '有･Set
                    有無Y0801.Text = "有"
                    有無Y0801.ForeColor = Drawing.Color.Blue
                Else    '無
                    '無の時の処理
                    有無Y0801.Text = "無"
                    有無Y0801.ForeColor = Drawing.Color.Red
                End If
                If g有無f1(7) = 1 Then
                    '有･Set
                    有無Y0802F.Text = "有"
                    有無Y0802F.ForeColor = Drawing.Color.Blue
                Else    '無
                    '無の時の処理
                    有無Y0802F.Text = "無"
                    有無Y0802F.ForeColor = Drawing.Color.Red
                End If
                If g有無f1(57) = 1 Then
                    '有･Set
                    有無Y0802FZ.Text = "有"
                    有無Y0802FZ.ForeColor = Drawing.Color.Blue
                Else    '無
                    '無の時の処理
                    有無Y0802FZ.Text = "無"
                    有無Y0802FZ.ForeColor = Drawing.Color.Red
                End If
                ' For 0802 the suffixless label reads slot 37, and 0803 and 0804 follow with slots
                ' 40 and 43, three apart.
                If g有無f1(37) = 1 Then
                    '有･Set
                    有無Y0802.Text = "有"
                    有無Y0802.ForeColor = Drawing.Color.Blue
                Else    '無
                    '無の時の処理
                    有無Y0802.Text = "無"
                    有無Y0802.ForeColor = Drawing.Color.Red
                End If
                If g有無f1(8) = 1 Then
                    '有･Set
                    有無Y0803F.Text = "有"
                    有無Y0803F.ForeColor = Drawing.Color.Blue
                Else    '無
                    '無の時の処理
                    有無Y0803F.Text = "無"
                    有無Y0803F.ForeColor = Drawing.Color.Red
                End If
                If g有無f1(40) = 1 Then
                    '有･Set
                    有無Y0803.Text = "有"
                    有無Y0803.ForeColor = Drawing.Color.Blue
                Else    '無
                    '無の時の処理
                    有無Y0803.Text = "無"
                    有無Y0803.ForeColor = Drawing.Color.Red
                End If
                If g有無f1(9) = 1 Then
                    '有･Set
                    有無Y0804F.Text = "有"
                    有無Y0804F.ForeColor = Drawing.Color.Blue
                Else    '無
                    '無の時の処理
                    有無Y0804F.Text = "無"
                    有無Y0804F.ForeColor = Drawing.Color.Red
                End If
                If g有無f1(43) = 1 Then
                    '有･Set
                    有無Y0804.Text = "有"
                    有無Y0804.ForeColor = Drawing.Color.Blue
                Else    '無
                    '無の時の処理
                    有無Y0804.Text = "無"
                    有無Y0804.ForeColor = Drawing.Color.Red
                End If
                ' The 09 groups pair an F label (slots 13 to 16) with a suffixless label (slots
                ' 17, 46, 49 and 52). Only 0902 also has a Z label, on slot 58.
                If g有無f1(13) = 1 Then
                    '有･Set
                    有無Y0901F.Text = "有"
                    有無Y0901F.ForeColor = Drawing.Color.Blue
                Else    '無
                    '無の時の処理
                    有無Y0901F.Text = "無"
                    有無Y0901F.ForeColor = Drawing.Color.Red
                End If
                If g有無f1(17) = 1 Then
                    '有･Set
                    有無Y0901.Text = "有"
                    有無Y0901.ForeColor = Drawing.Color.Blue
                Else    '無
                    '無の時の処理
                    有無Y0901.Text = "無"
                    有無Y0901.ForeColor = Drawing.Color.Red
                End If
                If g有無f1(14) = 1 Then
                    '有･Set
                    有無Y0902F.Text = "有"
                    有無Y0902F.ForeColor = Drawing.Color.Blue
                Else    '無
                    '無の時の処理
                    有無Y0902F.Text = "無"
                    有無Y0902F.ForeColor = Drawing.Color.Red
                End If
                If g有無f1(58) = 1 Then
                    '有･Set
                    有無Y0902FZ.Text = "有"
                    有無Y0902FZ.ForeColor = Drawing.Color.Blue
                Else    '無
                    '無の時の処理
                    有無Y0902FZ.Text = "無"
                    有無Y0902FZ.ForeColor = Drawing.Color.Red
                End If
                If g有無f1(46) = 1 Then
                    '有･Set
                    有無Y0902.Text = "有"
                    有無Y0902.ForeColor = Drawing.Color.Blue
                Else    '無
                    '無の時の処理
                    有無Y0902.Text = "無"
                    有無Y0902.ForeColor = Drawing.Color.Red
                End If
                If g有無f1(15) = 1 Then
                    '有･Set
                    有無Y0903F.Text = "有"
                    有無Y0903F.ForeColor = Drawing.Color.Blue
                Else    '無
                    '無の時の処理
                    有無Y0903F.Text = "無"
                    有無Y0903F.ForeColor = Drawing.Color.Red
                End If
                If g有無f1(49) = 1 Then
                    '有･Set
                    有無Y0903.Text = "有"
                    有無Y0903.ForeColor = Drawing.Color.Blue
                Else    '無
                    '無の時の処理
                    有無Y0903.Text = "無"
                    有無Y0903.ForeColor = Drawing.Color.Red
                End If
                If g有無f1(16) = 1 Then
                    '有･Set
                    有無Y0904F.Text = "有"
                    有無Y0904F.ForeColor = Drawing.Color.Blue
                Else    '無
                    '無の時の処理
                    有無Y0904F.Text = "無"
                    有無Y0904F.ForeColor = Drawing.Color.Red
                End If
                If g有無f1(52) = 1 Then
                    '有･Set
                    有無Y0904.Text = "有"
                    有無Y0904.ForeColor = Drawing.Color.Blue
                Else    '無
                    '無の時の処理
                    有無Y0904.Text = "無"
                    有無Y0904.ForeColor = Drawing.Color.Red
                End If
                ' The 070 labels alternate between a base slot (20 to 23) and a Z slot (59 to 62).
                If g有無f1(20) = 1 Then
                    '有･Set
                    有無Y070A.Text = "有"
                    有無Y070A.ForeColor = Drawing.Color.Blue
                Else    '無
                    '無の時の処理
                    有無Y070A.Text = "無"
                    有無Y070A.ForeColor = Drawing.Color.Red
                End If
                If g有無f1(59) = 1 Then
                    '有･Set
                    有無Y070AZ.Text = "有"
                    有無Y070AZ.ForeColor = Drawing.Color.Blue
                Else    '無
                    '無の時の処理
                    有無Y070AZ.Text = "無"
                    有無Y070AZ.ForeColor = Drawing.Color.Red
                End If
                If g有無f1(21) = 1 Then
                    '有･Set
                    有無Y0701.Text = "有"
                    有無Y0701.ForeColor = Drawing.Color.Blue
                Else    '無
                    '無の時の処理
                    有無Y0701.Text = "無"
                    有無Y0701.ForeColor = Drawing.Color.Red
                End If
                If g有無f1(60) = 1 Then
                    '有･Set
                    有無Y0701Z.Text = "有"
                    有無Y0701Z.ForeColor = Drawing.Color.Blue
                Else    '無
                    '無の時の処理
                    有無Y0701Z.Text = "無"
                    有無Y0701Z.ForeColor = Drawing.Color.Red
                End If
                If g有無f1(22) = 1 Then
                    '有･Set
                    有無Y0702.Text = "有"
                    有無Y0702.ForeColor = Drawing.Color.Blue
                Else    '無
                    '無の時の処理
                    有無Y0702.Text = "無"
                    有無Y0702.ForeColor = Drawing.Color.Red
                End If
                If g有無f1(61) = 1 Then
                    '有･Set
                    有無Y0702Z.Text = "有"
                    有無Y0702Z.ForeColor = Drawing.Color.Blue
                Else    '無
                    '無の時の処理
                    有無Y0702Z.Text = "無"
                    有無Y0702Z.ForeColor = Drawing.Color.Red
                End If
                If g有無f1(23) = 1 Then
                    '有･Set
                    有無Y0703.Text = "有"
                    有無Y0703.ForeColor = Drawing.Color.Blue
                Else    '無
                    '無の時の処理
                    有無Y0703.Text = "無"
                    有無Y0703.ForeColor = Drawing.Color.Red
                End If
                If g有無f1(62) = 1 Then
                    '有･Set
                    有無Y0703Z.Text = "有"
                    有無Y0703Z.ForeColor = Drawing.Color.Blue
                Else    '無
                    '無の時の処理
                    有無Y0703Z.Text = "無"
                    有無Y0703Z.ForeColor = Drawing.Color.Red
                End If
                ' Slots 24 to 28 map in order to 有無Y1000, 有無Y1001, 有無Y1002, 有無Y11 and 有無Y12.
                If g有無f1(24) = 1 Then
                    '有･Set
                    有無Y1000.Text = "有"
                    有無Y1000.ForeColor = Drawing.Color.Blue
                Else    '無
                    '無の時の処理
                    有無Y1000.Text = "無"
                    有無Y1000.ForeColor = Drawing.Color.Red
                End If
                If g有無f1(25) = 1 Then
                    '有･Set
                    有無Y1001.Text = "有"
                    有無Y1001.ForeColor = Drawing.Color.Blue
                Else    '無
                    '無の時の処理
                    有無Y1001.Text = "無"
                    有無Y1001.ForeColor = Drawing.Color.Red
                End If
                If g有無f1(26) = 1 Then
                    '有･Set
                    有無Y1002.Text = "有"
                    有無Y1002.ForeColor = Drawing.Color.Blue
                Else    '無
                    '無の時の処理
                    有無Y1002.Text = "無"
                    有無Y1002.ForeColor = Drawing.Color.Red
                End If
                If g有無f1(27) = 1 Then
                    '有･Set
                    有無Y11.Text = "有"
                    有無Y11.ForeColor = Drawing.Color.Blue
                Else    '無
                    '無の時の処理
                    有無Y11.Text = "無"
                    有無Y11.ForeColor = Drawing.Color.Red
                End If
                If g有無f1(28) = 1 Then
                    '有･Set
                    有無Y12.Text = "有"
                    有無Y12.ForeColor = Drawing.Color.Blue
                Else    '無
                    '無の時の処理
                    有無Y12.Text = "無"
                    有無Y12.ForeColor = Drawing.Color.Red
                End If

                ' Slot 29 is skipped; the 01 labels use slots 30 and 32, and slot 31 goes to
                ' 有無K0304 below.
                If g有無f1(30) = 1 Then
                    '有･Set
                    有無Y0100.Text = "有"
                    有無Y0100.ForeColor = Drawing.Color.Blue
                Else    '無
                    '無の時の処理
                    有無Y0100.Text = "無"
                    有無Y0100.ForeColor = Drawing.Color.Red
                End If
                If g有無f1(32) = 1 Then
                    '有･Set
                    有無Y0102.Text = "有"
                    有無Y0102.ForeColor = Drawing.Color.Blue
                Else    '無
                    '無の時の処理
                    有無Y0102.Text = "無"
                    有無Y0102.ForeColor = Drawing.Color.Red
                End If
                ' The K labels use slots 31, 34, 33 and 35 for 有無K0304, 有無K0304B, 有無K0305 and
                ' 有無K0305B, so the B slots are not adjacent to their base ones.
                If g有無f1(31) = 1 Then
                    '有･Set
                    有無K0304.Text = "有"
                    有無K0304.ForeColor = Drawing.Color.Blue
                Else    '無
                    '無の時の処理
                    有無K0304.Text = "無"
                    有無K0304.ForeColor = Drawing.Color.Red
                End If
                If g有無f1(34) = 1 Then
                    '有･Set
                    有無K0304B.Text = "有"
                    有無K0304B.ForeColor = Drawing.Color.Blue
                Else    '無
                    '無の時の処理
                    有無K0304B.Text = "無"
                    有無K0304B.ForeColor = Drawing.Color.Red
                End If
                If g有無f1(33) = 1 Then
                    '有･Set
                    有無K0305.Text = "有"
                    有無K0305.ForeColor = Drawing.Color.Blue
                Else    '無
                    '無の時の処理
                    有無K0305.Text = "無"
                    有無K0305.ForeColor = Drawing.Color.Red
                End If
                If g有無f1(35) = 1 Then
                    '有･Set
                    有無K0305B.Text = "有"
                    有無K0305B.ForeColor = Drawing.Color.Blue
                Else    '無
                    '無の時の処理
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

            ' Reached on both the row and the no-row paths. An exception earlier in the Try
            ' bypasses this line and the Dispose below, leaving only the Finally cleanup.
            db_Obj.Disconnect()
            ' Disposed after Disconnect; by this point Wrec is always set, since ExecuteSql2 has
            ' returned.
            Wrec.Dispose()
        Catch ex As Exception
            ' The exception text goes to JMsgBox under the title 有無Set, and nothing is rethrown.
            ' g有無f1 then holds whatever was copied before the error, with the remaining slots at
            ' 0.
            JMsgBox("有無Set", ex.Message)
        Finally
            ' Runs on success, on failure and after the Catch, so the db_Obj created at the top is
            ' disposed on every path through the Try.
            db_Obj.Dispose()
        End Try
    End Sub

End Class
