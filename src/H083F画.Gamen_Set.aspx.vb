Imports System.Data.Odbc

Partial Public Class H083F画
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' 画面セット処理
    ''' Fills one row of the screen from the reader's current row (called once per row inside
    ''' While Rd.Read). tb1_DIV picks the row; the control suffix per DIV is the one
    ''' Sql_Update_Set_01 writes back from, so a value shown here is saved to the same DIV.
    ''' The tb2 totals and the UPDCHK stamps are taken from the DIV 1 row.
    ''' </summary>
    Private Function Gamen_Set(ByVal Rd As OdbcDataReader) As Boolean

        ' Each DIV block is its own If, not an ElseIf, so every call reads tb1_DIV again for each
        ' of the 36 tests, and only the block whose number equals the row's DIV runs. A DIV
        ' outside 1 to 36 matches no block, so that row changes no control, yet the session array
        ' is still stored and True is still returned. If two rows carry the same DIV, the later
        ' call overwrites the same controls, so the last row read wins.
        If Rd("tb1_DIV") = 1 Then
            ' "{0:00}" pads to at least two digits, so DIV 1 shows as "01" and DIV 12 as "12". The
            ' padded text matches the two-digit suffix on this block's controls. IIf evaluates
            ' both of its arguments before it chooses, so String.Format runs even on a null value;
            ' the null test only decides which result is kept.
            DIV01.Text = IIf(Not IsDBNull(Rd("tb1_DIV")), String.Format("{0:00}", Rd("tb1_DIV")), "0")
            ' "###,###,###,##0" prints a whole number with the culture's group separator and at
            ' least one digit. Under comma grouping, 1234567 becomes "1,234,567", 0 becomes "0",
            ' and -1500 becomes "-1,500". No decimal places are shown, so 999.6 is displayed as
            ' "1,000". A null column shows "0", which on screen looks the same as a stored zero.
            H001101.Text = IIf(Not IsDBNull(Rd("tb1_H0011")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0011")), "0")
            H001201.Text = IIf(Not IsDBNull(Rd("tb1_H0012")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0012")), "0")
            H001401.Text = IIf(Not IsDBNull(Rd("tb1_H0014")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0014")), "0")
            H001501.Text = IIf(Not IsDBNull(Rd("tb1_H0015")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0015")), "0")
            H001601.Text = IIf(Not IsDBNull(Rd("tb1_H0016")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0016")), "0")
            ' H0001 is copied without a number format, and a null becomes "" rather than "0". IIf
            ' returns Object, so this assignment relies on implicit conversion to String of
            ' whatever type the column holds.
            H000101.Text = IIf(Not IsDBNull(Rd("tb1_H0001")), Rd("tb1_H0001"), "")
            ' Like H0001, a null H0010 leaves its box empty instead of showing "0", so these two
            ' are the only tb1 fields on a row that can appear blank.
            H001001.Text = IIf(Not IsDBNull(Rd("tb1_H0010")), Rd("tb1_H0010"), "")
            ' H0013 uses the same whole-number format as H0011 to H0016, even though it comes
            ' after the two text fields. Each assignment writes a different control and reads
            ' nothing another one writes, so the order of these lines does not affect the result.
            H001301.Text = IIf(Not IsDBNull(Rd("tb1_H0013")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0013")), "0")
            ' H0017 is the only tb1 field shown with decimals. "##0.0000" always prints four
            ' places and no group separator, so 12.5 becomes "12.5000", 0.08 becomes "0.0800",
            ' 3.14159 becomes "3.1416" and 1234.5 becomes "1234.5000". A null shows "0", not
            ' "0.0000", so a null and a zero look different in this column. The other tb1 amounts
            ' print "0" for both.
            H001701.Text = IIf(Not IsDBNull(Rd("tb1_H0017")), String.Format("{0:##0.0000}", Rd("tb1_H0017")), "0")
            ' H0018 and H0019 are displayed like the other amounts. In the blocks that have an
            ' input checkbox, these are the two boxes the flag can unlock for typing.
            H001801.Text = IIf(Not IsDBNull(Rd("tb1_H0018")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0018")), "0")
            H001901.Text = IIf(Not IsDBNull(Rd("tb1_H0019")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0019")), "0")
            ' The tb2 columns are read only in this block, so a row with any other DIV is never
            ' consulted for them. If the reader returns no DIV 1 row, these controls keep what
            ' they held before the call. H0151 uses "0.0000", which keeps a leading zero and four
            ' places: 0.5 becomes "0.5000" and 2 becomes "2.0000".
            H0151.Text = IIf(Not IsDBNull(Rd("tb2_H0151")), String.Format("{0:0.0000}", Rd("tb2_H0151")), "0")
            ' The tb2 amounts fall into four groups by leading digit. H1 and H2 each fill suffixes
            ' 41 to 46, 48 and 49, while H3 and H4 fill 41 to 45, 48 and 49. Every one uses the
            ' same whole-number format and shows "0" when null.
            H1141.Text = IIf(Not IsDBNull(Rd("tb2_H1141")), String.Format("{0:###,###,###,##0}", Rd("tb2_H1141")), "0")
            H1142.Text = IIf(Not IsDBNull(Rd("tb2_H1142")), String.Format("{0:###,###,###,##0}", Rd("tb2_H1142")), "0")
            H1143.Text = IIf(Not IsDBNull(Rd("tb2_H1143")), String.Format("{0:###,###,###,##0}", Rd("tb2_H1143")), "0")
            H1144.Text = IIf(Not IsDBNull(Rd("tb2_H1144")), String.Format("{0:###,###,###,##0}", Rd("tb2_H1144")), "0")
            H1145.Text = IIf(Not IsDBNull(Rd("tb2_H1145")), String.Format("{0:###,###,###,##0}", Rd("tb2_H1145")), "0")
            H1146.Text = IIf(Not IsDBNull(Rd("tb2_H1146")), String.Format("{0:###,###,###,##0}", Rd("tb2_H1146")), "0")
            H1148.Text = IIf(Not IsDBNull(Rd("tb2_H1148")), String.Format("{0:###,###,###,##0}", Rd("tb2_H1148")), "0")
            H1149.Text = IIf(Not IsDBNull(Rd("tb2_H1149")), String.Format("{0:###,###,###,##0}", Rd("tb2_H1149")), "0")
            ' The H2 group starts here with the same rules: a tb2_H2141 of 98765 shows "98,765",
            ' and a fraction such as 98765.7 shows "98,766".
            H2141.Text = IIf(Not IsDBNull(Rd("tb2_H2141")), String.Format("{0:###,###,###,##0}", Rd("tb2_H2141")), "0")
            H2142.Text = IIf(Not IsDBNull(Rd("tb2_H2142")), String.Format("{0:###,###,###,##0}", Rd("tb2_H2142")), "0")
            H2143.Text = IIf(Not IsDBNull(Rd("tb2_H2143")), String.Format("{0:###,###,###,##0}", Rd("tb2_H2143")), "0")
            H2144.Text = IIf(Not IsDBNull(Rd("tb2_H2144")), String.Format("{0:###,###,###,##0}", Rd("tb2_H2144")), "0")
            H2145.Text = IIf(Not IsDBNull(Rd("tb2_H2145")), String.Format("{0:###,###,###,##0}", Rd("tb2_H2145")), "0")
            H2146.Text = IIf(Not IsDBNull(Rd("tb2_H2146")), String.Format("{0:###,###,###,##0}", Rd("tb2_H2146")), "0")
            H2148.Text = IIf(Not IsDBNull(Rd("tb2_H2148")), String.Format("{0:###,###,###,##0}", Rd("tb2_H2148")), "0")
            H2149.Text = IIf(Not IsDBNull(Rd("tb2_H2149")), String.Format("{0:###,###,###,##0}", Rd("tb2_H2149")), "0")
            ' The H3 group fills seven controls, 41 to 45 followed by 48 and 49. A value of 0 and
            ' a null both display "0".
            H3141.Text = IIf(Not IsDBNull(Rd("tb2_H3141")), String.Format("{0:###,###,###,##0}", Rd("tb2_H3141")), "0")
            H3142.Text = IIf(Not IsDBNull(Rd("tb2_H3142")), String.Format("{0:###,###,###,##0}", Rd("tb2_H3142")), "0")
            H3143.Text = IIf(Not IsDBNull(Rd("tb2_H3143")), String.Format("{0:###,###,###,##0}", Rd("tb2_H3143")), "0")
            H3144.Text = IIf(Not IsDBNull(Rd("tb2_H3144")), String.Format("{0:###,###,###,##0}", Rd("tb2_H3144")), "0")
            H3145.Text = IIf(Not IsDBNull(Rd("tb2_H3145")), String.Format("{0:###,###,###,##0}", Rd("tb2_H3145")), "0")
            H3148.Text = IIf(Not IsDBNull(Rd("tb2_H3148")), String.Format("{0:###,###,###,##0}", Rd("tb2_H3148")), "0")
            H3149.Text = IIf(Not IsDBNull(Rd("tb2_H3149")), String.Format("{0:###,###,###,##0}", Rd("tb2_H3149")), "0")
            ' The H4 group repeats the H3 layout. Because each assignment reads its column by
            ' name, the column order in the query does not matter; only the names tb2_H4141 and so
            ' on must be present.
            H4141.Text = IIf(Not IsDBNull(Rd("tb2_H4141")), String.Format("{0:###,###,###,##0}", Rd("tb2_H4141")), "0")
            H4142.Text = IIf(Not IsDBNull(Rd("tb2_H4142")), String.Format("{0:###,###,###,##0}", Rd("tb2_H4142")), "0")
            H4143.Text = IIf(Not IsDBNull(Rd("tb2_H4143")), String.Format("{0:###,###,###,##0}", Rd("tb2_H4143")), "0")
            H4144.Text = IIf(Not IsDBNull(Rd("tb2_H4144")), String.Format("{0:###,###,###,##0}", Rd("tb2_H4144")), "0")
            H4145.Text = IIf(Not IsDBNull(Rd("tb2_H4145")), String.Format("{0:###,###,###,##0}", Rd("tb2_H4145")), "0")
            H4148.Text = IIf(Not IsDBNull(Rd("tb2_H4148")), String.Format("{0:###,###,###,##0}", Rd("tb2_H4148")), "0")
            ' This is the last tb2 display field. The update stamps below come from the same
            ' reader row, so the displayed totals and the stamps describe one and the same read.
            H4149.Text = IIf(Not IsDBNull(Rd("tb2_H4149")), String.Format("{0:###,###,###,##0}", Rd("tb2_H4149")), "0")

            'データ更新チェック用
            gupdchk(0) = ""
            ' The tb1 stamp is taken without the IsDBNull guard that every display field above
            ' uses. Element 0 is cleared to "" on the line above. Because this happens only for
            ' DIV 1, rows for other DIVs leave gupdchk exactly as the DIV 1 row set it.
            gupdchk(1) = Rd("tb1_UPDCHK")
            ' The tb2 stamp comes from the same DIV 1 row as the tb2 totals. If the reader returns
            ' two DIV 1 rows, the stamps of the later one remain, together with its displayed
            ' values.
            gupdchk(2) = Rd("tb2_UPDCHK")
        End If

        ' DIV 2 uses the same twelve tb1 fields as DIV 1 but writes to controls with suffix 02. It
        ' has no tb2 fields, no stamps and no input checkbox. DIVs 1 to 4 all lack the checkbox,
        ' and this plain shape repeats for 10 to 13, 19 to 22 and 28 to 31.
        If Rd("tb1_DIV") = 2 Then
            ' The block is entered only when tb1_DIV equals 2, so this label shows "02".
            DIV02.Text = IIf(Not IsDBNull(Rd("tb1_DIV")), String.Format("{0:00}", Rd("tb1_DIV")), "0")
            H001102.Text = IIf(Not IsDBNull(Rd("tb1_H0011")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0011")), "0")
            H001202.Text = IIf(Not IsDBNull(Rd("tb1_H0012")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0012")), "0")
            H001402.Text = IIf(Not IsDBNull(Rd("tb1_H0014")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0014")), "0")
            H001502.Text = IIf(Not IsDBNull(Rd("tb1_H0015")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0015")), "0")
            H001602.Text = IIf(Not IsDBNull(Rd("tb1_H0016")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0016")), "0")
            ' A null H0001 on the DIV 2 row gives an empty box, while a null amount on the same
            ' row gives "0".
            H000102.Text = IIf(Not IsDBNull(Rd("tb1_H0001")), Rd("tb1_H0001"), "")
            H001002.Text = IIf(Not IsDBNull(Rd("tb1_H0010")), Rd("tb1_H0010"), "")
            H001302.Text = IIf(Not IsDBNull(Rd("tb1_H0013")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0013")), "0")
            ' For DIV 2, an H0017 of 7.25 displays as "7.2500" and one of 100 as "100.0000".
            H001702.Text = IIf(Not IsDBNull(Rd("tb1_H0017")), String.Format("{0:##0.0000}", Rd("tb1_H0017")), "0")
            H001802.Text = IIf(Not IsDBNull(Rd("tb1_H0018")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0018")), "0")
            H001902.Text = IIf(Not IsDBNull(Rd("tb1_H0019")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0019")), "0")
        End If

        ' DIV 3 fills the suffix-03 controls. The late-bound comparison on the Object column means
        ' a numeric DIV of any integral or decimal type equal to 3 enters here.
        If Rd("tb1_DIV") = 3 Then
            DIV03.Text = IIf(Not IsDBNull(Rd("tb1_DIV")), String.Format("{0:00}", Rd("tb1_DIV")), "0")
            H001103.Text = IIf(Not IsDBNull(Rd("tb1_H0011")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0011")), "0")
            H001203.Text = IIf(Not IsDBNull(Rd("tb1_H0012")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0012")), "0")
            H001403.Text = IIf(Not IsDBNull(Rd("tb1_H0014")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0014")), "0")
            H001503.Text = IIf(Not IsDBNull(Rd("tb1_H0015")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0015")), "0")
            H001603.Text = IIf(Not IsDBNull(Rd("tb1_H0016")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0016")), "0")
            ' Text fields keep their raw form. An H0001 value with leading zeros or spaces is
            ' shown exactly as read, because no format is applied.
            H000103.Text = IIf(Not IsDBNull(Rd("tb1_H0001")), Rd("tb1_H0001"), "")
            H001003.Text = IIf(Not IsDBNull(Rd("tb1_H0010")), Rd("tb1_H0010"), "")
            H001303.Text = IIf(Not IsDBNull(Rd("tb1_H0013")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0013")), "0")
            H001703.Text = IIf(Not IsDBNull(Rd("tb1_H0017")), String.Format("{0:##0.0000}", Rd("tb1_H0017")), "0")
            H001803.Text = IIf(Not IsDBNull(Rd("tb1_H0018")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0018")), "0")
            H001903.Text = IIf(Not IsDBNull(Rd("tb1_H0019")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0019")), "0")
        End If

        ' DIV 4 is the last of the first plain group. With no checkbox, its H001804 and H001904
        ' keep whatever ReadOnly state and style the page gives them.
        If Rd("tb1_DIV") = 4 Then
            DIV04.Text = IIf(Not IsDBNull(Rd("tb1_DIV")), String.Format("{0:00}", Rd("tb1_DIV")), "0")
            H001104.Text = IIf(Not IsDBNull(Rd("tb1_H0011")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0011")), "0")
            H001204.Text = IIf(Not IsDBNull(Rd("tb1_H0012")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0012")), "0")
            H001404.Text = IIf(Not IsDBNull(Rd("tb1_H0014")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0014")), "0")
            H001504.Text = IIf(Not IsDBNull(Rd("tb1_H0015")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0015")), "0")
            H001604.Text = IIf(Not IsDBNull(Rd("tb1_H0016")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0016")), "0")
            H000104.Text = IIf(Not IsDBNull(Rd("tb1_H0001")), Rd("tb1_H0001"), "")
            H001004.Text = IIf(Not IsDBNull(Rd("tb1_H0010")), Rd("tb1_H0010"), "")
            H001304.Text = IIf(Not IsDBNull(Rd("tb1_H0013")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0013")), "0")
            ' For DIV 4, a tiny H0017 such as 0.00004 displays as "0.0000". That is distinct from
            ' the "0" shown for a null.
            H001704.Text = IIf(Not IsDBNull(Rd("tb1_H0017")), String.Format("{0:##0.0000}", Rd("tb1_H0017")), "0")
            H001804.Text = IIf(Not IsDBNull(Rd("tb1_H0018")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0018")), "0")
            H001904.Text = IIf(Not IsDBNull(Rd("tb1_H0019")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0019")), "0")
        End If

        ' DIV 5 is the first block with an input checkbox, 入力05. Checkbox blocks come in runs of
        ' five after each run of four plain ones: 5 to 9, 14 to 18, 23 to 27 and 32 to 36. The
        ' twelve display fields are filled exactly as in the plain blocks.
        If Rd("tb1_DIV") = 5 Then
            DIV05.Text = IIf(Not IsDBNull(Rd("tb1_DIV")), String.Format("{0:00}", Rd("tb1_DIV")), "0")
            H001105.Text = IIf(Not IsDBNull(Rd("tb1_H0011")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0011")), "0")
            H001205.Text = IIf(Not IsDBNull(Rd("tb1_H0012")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0012")), "0")
            H001405.Text = IIf(Not IsDBNull(Rd("tb1_H0014")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0014")), "0")
            H001505.Text = IIf(Not IsDBNull(Rd("tb1_H0015")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0015")), "0")
            H001605.Text = IIf(Not IsDBNull(Rd("tb1_H0016")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0016")), "0")
            H000105.Text = IIf(Not IsDBNull(Rd("tb1_H0001")), Rd("tb1_H0001"), "")
            H001005.Text = IIf(Not IsDBNull(Rd("tb1_H0010")), Rd("tb1_H0010"), "")
            H001305.Text = IIf(Not IsDBNull(Rd("tb1_H0013")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0013")), "0")
            H001705.Text = IIf(Not IsDBNull(Rd("tb1_H0017")), String.Format("{0:##0.0000}", Rd("tb1_H0017")), "0")
            H001805.Text = IIf(Not IsDBNull(Rd("tb1_H0018")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0018")), "0")
            H001905.Text = IIf(Not IsDBNull(Rd("tb1_H0019")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0019")), "0")

            入力05.Checked = If(Not IsDBNull(Rd("tb1_入力フラグ")), If(Rd("tb1_入力フラグ") = 0, 0, 1), 0)
            ' The line above always sets Checked, to True or to False, from tb1_入力フラグ. If()
            ' short-circuits, so the flag is compared with 0 only after the null test passes. Any
            ' nonzero flag yields 1, which converts to True; 0 or null yields 0, which converts to
            ' False. For example, a flag of 2 gives 1 and the box is checked, while a null flag
            ' gives 0 and it is unchecked.
            If 入力05.Checked = True Then
                ' Unlocking only goes one way in this method: nothing here sets ReadOnly back to
                ' True or removes the white background. With an unchecked flag, the two boxes keep
                ' the state they had from the page markup or an earlier call. ASP.NET does not
                ' load a posted value into Text for a read-only TextBox, so clearing ReadOnly is
                ' what lets a typed H0018 or H0019 for DIV 5 reach the server.
                H001805.ReadOnly = False
                ' An inline white background is the visible sign that the box is now editable. The
                ' colour is added as a style attribute on the control, not through a CSS class.
                H001805.Style.Add("background-color", "#FFFFFF")
                ' H001905 gets the same two changes as H001805, so the pair is always unlocked
                ' together and never one alone.
                H001905.ReadOnly = False
                H001905.Style.Add("background-color", "#FFFFFF")
            End If
        End If

        ' DIV 6 repeats the checkbox layout with suffix 06. Because each If tests its own number,
        ' a DIV 6 row runs only this block, even though the DIV 5 test above was evaluated first.
        If Rd("tb1_DIV") = 6 Then
            ' For DIV 6 the label reads "06". This block cannot show "0", because it runs only for
            ' a DIV that equals 6.
            DIV06.Text = IIf(Not IsDBNull(Rd("tb1_DIV")), String.Format("{0:00}", Rd("tb1_DIV")), "0")
            H001106.Text = IIf(Not IsDBNull(Rd("tb1_H0011")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0011")), "0")
            H001206.Text = IIf(Not IsDBNull(Rd("tb1_H0012")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0012")), "0")
            H001406.Text = IIf(Not IsDBNull(Rd("tb1_H0014")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0014")), "0")
            H001506.Text = IIf(Not IsDBNull(Rd("tb1_H0015")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0015")), "0")
            H001606.Text = IIf(Not IsDBNull(Rd("tb1_H0016")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0016")), "0")
            H000106.Text = IIf(Not IsDBNull(Rd("tb1_H0001")), Rd("tb1_H0001"), "")
            H001006.Text = IIf(Not IsDBNull(Rd("tb1_H0010")), Rd("tb1_H0010"), "")
            H001306.Text = IIf(Not IsDBNull(Rd("tb1_H0013")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0013")), "0")
            H001706.Text = IIf(Not IsDBNull(Rd("tb1_H0017")), String.Format("{0:##0.0000}", Rd("tb1_H0017")), "0")
            H001806.Text = IIf(Not IsDBNull(Rd("tb1_H0018")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0018")), "0")
            ' H001906 is filled before the flag is read, so an unlocked box always opens with the
            ' stored value already in it, or with "0" if the value was null.
            H001906.Text = IIf(Not IsDBNull(Rd("tb1_H0019")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0019")), "0")

            入力06.Checked = If(Not IsDBNull(Rd("tb1_入力フラグ")), If(Rd("tb1_入力フラグ") = 0, 0, 1), 0)
            ' The checkbox for DIV 6 is rewritten on every call that reads a DIV 6 row. If that
            ' row's flag is 0, the box goes from checked to unchecked, but an earlier unlock of
            ' H001806 and H001906 stays in place.
            If 入力06.Checked = True Then
                ' The controls unlocked here carry the same suffix, 06, as the checkbox and the
                ' DIV label, so the flag on this row affects only this row's two boxes.
                H001806.ReadOnly = False
                H001806.Style.Add("background-color", "#FFFFFF")
                H001906.ReadOnly = False
                H001906.Style.Add("background-color", "#FFFFFF")
            End If
        End If

        ' DIV 7 fills the suffix-07 controls. An H001107 from a value of 45000 reads "45,000".
        If Rd("tb1_DIV") = 7 Then
            DIV07.Text = IIf(Not IsDBNull(Rd("tb1_DIV")), String.Format("{0:00}", Rd("tb1_DIV")), "0")
            H001107.Text = IIf(Not IsDBNull(Rd("tb1_H0011")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0011")), "0")
            H001207.Text = IIf(Not IsDBNull(Rd("tb1_H0012")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0012")), "0")
            H001407.Text = IIf(Not IsDBNull(Rd("tb1_H0014")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0014")), "0")
            H001507.Text = IIf(Not IsDBNull(Rd("tb1_H0015")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0015")), "0")
            H001607.Text = IIf(Not IsDBNull(Rd("tb1_H0016")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0016")), "0")
            H000107.Text = IIf(Not IsDBNull(Rd("tb1_H0001")), Rd("tb1_H0001"), "")
            H001007.Text = IIf(Not IsDBNull(Rd("tb1_H0010")), Rd("tb1_H0010"), "")
            H001307.Text = IIf(Not IsDBNull(Rd("tb1_H0013")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0013")), "0")
            ' For DIV 7, an H0017 of 0.125 shows "0.1250". Four decimal places are always printed,
            ' with trailing zeros.
            H001707.Text = IIf(Not IsDBNull(Rd("tb1_H0017")), String.Format("{0:##0.0000}", Rd("tb1_H0017")), "0")
            H001807.Text = IIf(Not IsDBNull(Rd("tb1_H0018")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0018")), "0")
            H001907.Text = IIf(Not IsDBNull(Rd("tb1_H0019")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0019")), "0")

            入力07.Checked = If(Not IsDBNull(Rd("tb1_入力フラグ")), If(Rd("tb1_入力フラグ") = 0, 0, 1), 0)
            ' For DIV 7, a flag of 1 unlocks H001807 and H001907, and a flag of 0 or null leaves
            ' them as they were.
            If 入力07.Checked = True Then
                H001807.ReadOnly = False
                H001807.Style.Add("background-color", "#FFFFFF")
                H001907.ReadOnly = False
                H001907.Style.Add("background-color", "#FFFFFF")
            End If
        End If

        ' DIV 8 fills the suffix-08 controls. Amounts above a billion still print fully, with
        ' grouping: 12345678901 becomes "12,345,678,901".
        If Rd("tb1_DIV") = 8 Then
            DIV08.Text = IIf(Not IsDBNull(Rd("tb1_DIV")), String.Format("{0:00}", Rd("tb1_DIV")), "0")
            H001108.Text = IIf(Not IsDBNull(Rd("tb1_H0011")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0011")), "0")
            H001208.Text = IIf(Not IsDBNull(Rd("tb1_H0012")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0012")), "0")
            H001408.Text = IIf(Not IsDBNull(Rd("tb1_H0014")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0014")), "0")
            H001508.Text = IIf(Not IsDBNull(Rd("tb1_H0015")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0015")), "0")
            H001608.Text = IIf(Not IsDBNull(Rd("tb1_H0016")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0016")), "0")
            H000108.Text = IIf(Not IsDBNull(Rd("tb1_H0001")), Rd("tb1_H0001"), "")
            H001008.Text = IIf(Not IsDBNull(Rd("tb1_H0010")), Rd("tb1_H0010"), "")
            H001308.Text = IIf(Not IsDBNull(Rd("tb1_H0013")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0013")), "0")
            H001708.Text = IIf(Not IsDBNull(Rd("tb1_H0017")), String.Format("{0:##0.0000}", Rd("tb1_H0017")), "0")
            H001808.Text = IIf(Not IsDBNull(Rd("tb1_H0018")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0018")), "0")
            H001908.Text = IIf(Not IsDBNull(Rd("tb1_H0019")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0019")), "0")

            入力08.Checked = If(Not IsDBNull(Rd("tb1_入力フラグ")), If(Rd("tb1_入力フラグ") = 0, 0, 1), 0)
            ' The DIV 8 pair is unlocked only through this path. An unchecked 入力08 means that no
            ' change is made here to H001808 or H001908.
            If 入力08.Checked = True Then
                H001808.ReadOnly = False
                H001808.Style.Add("background-color", "#FFFFFF")
                H001908.ReadOnly = False
                H001908.Style.Add("background-color", "#FFFFFF")
            End If
        End If

        ' DIV 9 closes the first checkbox run and fills the suffix-09 controls.
        If Rd("tb1_DIV") = 9 Then
            DIV09.Text = IIf(Not IsDBNull(Rd("tb1_DIV")), String.Format("{0:00}", Rd("tb1_DIV")), "0")
            H001109.Text = IIf(Not IsDBNull(Rd("tb1_H0011")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0011")), "0")
            H001209.Text = IIf(Not IsDBNull(Rd("tb1_H0012")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0012")), "0")
            H001409.Text = IIf(Not IsDBNull(Rd("tb1_H0014")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0014")), "0")
            H001509.Text = IIf(Not IsDBNull(Rd("tb1_H0015")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0015")), "0")
            H001609.Text = IIf(Not IsDBNull(Rd("tb1_H0016")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0016")), "0")
            H000109.Text = IIf(Not IsDBNull(Rd("tb1_H0001")), Rd("tb1_H0001"), "")
            H001009.Text = IIf(Not IsDBNull(Rd("tb1_H0010")), Rd("tb1_H0010"), "")
            H001309.Text = IIf(Not IsDBNull(Rd("tb1_H0013")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0013")), "0")
            H001709.Text = IIf(Not IsDBNull(Rd("tb1_H0017")), String.Format("{0:##0.0000}", Rd("tb1_H0017")), "0")
            H001809.Text = IIf(Not IsDBNull(Rd("tb1_H0018")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0018")), "0")
            H001909.Text = IIf(Not IsDBNull(Rd("tb1_H0019")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0019")), "0")

            入力09.Checked = If(Not IsDBNull(Rd("tb1_入力フラグ")), If(Rd("tb1_入力フラグ") = 0, 0, 1), 0)
            ' For DIV 9, the unlock depends only on the checkbox state just set from this row.
            ' Whatever was posted for 入力09 earlier is overwritten by the stored flag before this
            ' test.
            If 入力09.Checked = True Then
                H001809.ReadOnly = False
                H001809.Style.Add("background-color", "#FFFFFF")
                H001909.ReadOnly = False
                H001909.Style.Add("background-color", "#FFFFFF")
            End If
        End If

        ' DIV 10 starts the second plain group, 10 to 13. Its label already has two digits, so
        ' "{0:00}" leaves "10" unchanged.
        If Rd("tb1_DIV") = 10 Then
            ' No padding is added for DIV 10 or above: 10 stays "10" and 36 stays "36".
            DIV10.Text = IIf(Not IsDBNull(Rd("tb1_DIV")), String.Format("{0:00}", Rd("tb1_DIV")), "0")
            H001110.Text = IIf(Not IsDBNull(Rd("tb1_H0011")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0011")), "0")
            H001210.Text = IIf(Not IsDBNull(Rd("tb1_H0012")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0012")), "0")
            H001410.Text = IIf(Not IsDBNull(Rd("tb1_H0014")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0014")), "0")
            H001510.Text = IIf(Not IsDBNull(Rd("tb1_H0015")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0015")), "0")
            H001610.Text = IIf(Not IsDBNull(Rd("tb1_H0016")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0016")), "0")
            H000110.Text = IIf(Not IsDBNull(Rd("tb1_H0001")), Rd("tb1_H0001"), "")
            H001010.Text = IIf(Not IsDBNull(Rd("tb1_H0010")), Rd("tb1_H0010"), "")
            H001310.Text = IIf(Not IsDBNull(Rd("tb1_H0013")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0013")), "0")
            H001710.Text = IIf(Not IsDBNull(Rd("tb1_H0017")), String.Format("{0:##0.0000}", Rd("tb1_H0017")), "0")
            H001810.Text = IIf(Not IsDBNull(Rd("tb1_H0018")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0018")), "0")
            H001910.Text = IIf(Not IsDBNull(Rd("tb1_H0019")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0019")), "0")
        End If

        ' DIV 11 fills the suffix-11 controls. A negative H0018 such as -2500 shows "-2,500", with
        ' the sign kept.
        If Rd("tb1_DIV") = 11 Then
            DIV11.Text = IIf(Not IsDBNull(Rd("tb1_DIV")), String.Format("{0:00}", Rd("tb1_DIV")), "0")
            H001111.Text = IIf(Not IsDBNull(Rd("tb1_H0011")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0011")), "0")
            H001211.Text = IIf(Not IsDBNull(Rd("tb1_H0012")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0012")), "0")
            H001411.Text = IIf(Not IsDBNull(Rd("tb1_H0014")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0014")), "0")
            H001511.Text = IIf(Not IsDBNull(Rd("tb1_H0015")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0015")), "0")
            H001611.Text = IIf(Not IsDBNull(Rd("tb1_H0016")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0016")), "0")
            H000111.Text = IIf(Not IsDBNull(Rd("tb1_H0001")), Rd("tb1_H0001"), "")
            H001011.Text = IIf(Not IsDBNull(Rd("tb1_H0010")), Rd("tb1_H0010"), "")
            H001311.Text = IIf(Not IsDBNull(Rd("tb1_H0013")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0013")), "0")
            H001711.Text = IIf(Not IsDBNull(Rd("tb1_H0017")), String.Format("{0:##0.0000}", Rd("tb1_H0017")), "0")
            H001811.Text = IIf(Not IsDBNull(Rd("tb1_H0018")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0018")), "0")
            H001911.Text = IIf(Not IsDBNull(Rd("tb1_H0019")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0019")), "0")
        End If

        ' DIV 12 fills the suffix-12 controls. It has no checkbox, so its H001812 and H001912 are
        ' never unlocked by this method.
        If Rd("tb1_DIV") = 12 Then
            DIV12.Text = IIf(Not IsDBNull(Rd("tb1_DIV")), String.Format("{0:00}", Rd("tb1_DIV")), "0")
            H001112.Text = IIf(Not IsDBNull(Rd("tb1_H0011")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0011")), "0")
            H001212.Text = IIf(Not IsDBNull(Rd("tb1_H0012")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0012")), "0")
            H001412.Text = IIf(Not IsDBNull(Rd("tb1_H0014")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0014")), "0")
            H001512.Text = IIf(Not IsDBNull(Rd("tb1_H0015")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0015")), "0")
            H001612.Text = IIf(Not IsDBNull(Rd("tb1_H0016")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0016")), "0")
            H000112.Text = IIf(Not IsDBNull(Rd("tb1_H0001")), Rd("tb1_H0001"), "")
            H001012.Text = IIf(Not IsDBNull(Rd("tb1_H0010")), Rd("tb1_H0010"), "")
            H001312.Text = IIf(Not IsDBNull(Rd("tb1_H0013")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0013")), "0")
            H001712.Text = IIf(Not IsDBNull(Rd("tb1_H0017")), String.Format("{0:##0.0000}", Rd("tb1_H0017")), "0")
            H001812.Text = IIf(Not IsDBNull(Rd("tb1_H0018")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0018")), "0")
            H001912.Text = IIf(Not IsDBNull(Rd("tb1_H0019")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0019")), "0")
        End If

        ' DIV 13 ends the second plain group. A row here with all numeric columns null shows "0"
        ' in every amount box and "" in H000113 and H001013.
        If Rd("tb1_DIV") = 13 Then
            DIV13.Text = IIf(Not IsDBNull(Rd("tb1_DIV")), String.Format("{0:00}", Rd("tb1_DIV")), "0")
            H001113.Text = IIf(Not IsDBNull(Rd("tb1_H0011")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0011")), "0")
            H001213.Text = IIf(Not IsDBNull(Rd("tb1_H0012")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0012")), "0")
            H001413.Text = IIf(Not IsDBNull(Rd("tb1_H0014")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0014")), "0")
            H001513.Text = IIf(Not IsDBNull(Rd("tb1_H0015")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0015")), "0")
            H001613.Text = IIf(Not IsDBNull(Rd("tb1_H0016")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0016")), "0")
            H000113.Text = IIf(Not IsDBNull(Rd("tb1_H0001")), Rd("tb1_H0001"), "")
            H001013.Text = IIf(Not IsDBNull(Rd("tb1_H0010")), Rd("tb1_H0010"), "")
            H001313.Text = IIf(Not IsDBNull(Rd("tb1_H0013")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0013")), "0")
            H001713.Text = IIf(Not IsDBNull(Rd("tb1_H0017")), String.Format("{0:##0.0000}", Rd("tb1_H0017")), "0")
            H001813.Text = IIf(Not IsDBNull(Rd("tb1_H0018")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0018")), "0")
            H001913.Text = IIf(Not IsDBNull(Rd("tb1_H0019")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0019")), "0")
        End If

        ' DIV 14 begins the second checkbox run, 14 to 18. The flag column tb1_入力フラグ is read only
        ' in checkbox blocks, so rows for plain DIVs never touch it.
        If Rd("tb1_DIV") = 14 Then
            DIV14.Text = IIf(Not IsDBNull(Rd("tb1_DIV")), String.Format("{0:00}", Rd("tb1_DIV")), "0")
            H001114.Text = IIf(Not IsDBNull(Rd("tb1_H0011")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0011")), "0")
            H001214.Text = IIf(Not IsDBNull(Rd("tb1_H0012")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0012")), "0")
            H001414.Text = IIf(Not IsDBNull(Rd("tb1_H0014")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0014")), "0")
            H001514.Text = IIf(Not IsDBNull(Rd("tb1_H0015")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0015")), "0")
            H001614.Text = IIf(Not IsDBNull(Rd("tb1_H0016")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0016")), "0")
            H000114.Text = IIf(Not IsDBNull(Rd("tb1_H0001")), Rd("tb1_H0001"), "")
            H001014.Text = IIf(Not IsDBNull(Rd("tb1_H0010")), Rd("tb1_H0010"), "")
            H001314.Text = IIf(Not IsDBNull(Rd("tb1_H0013")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0013")), "0")
            H001714.Text = IIf(Not IsDBNull(Rd("tb1_H0017")), String.Format("{0:##0.0000}", Rd("tb1_H0017")), "0")
            H001814.Text = IIf(Not IsDBNull(Rd("tb1_H0018")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0018")), "0")
            H001914.Text = IIf(Not IsDBNull(Rd("tb1_H0019")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0019")), "0")

            入力14.Checked = If(Not IsDBNull(Rd("tb1_入力フラグ")), If(Rd("tb1_入力フラグ") = 0, 0, 1), 0)
            ' For DIV 14, a flag of -1 is nonzero, so it also yields 1 and checks the box; only
            ' exactly 0 or null leave it unchecked.
            If 入力14.Checked = True Then
                H001814.ReadOnly = False
                H001814.Style.Add("background-color", "#FFFFFF")
                H001914.ReadOnly = False
                H001914.Style.Add("background-color", "#FFFFFF")
            End If
        End If

        ' DIV 15 fills the suffix-15 controls with the same twelve fields and formats as every
        ' other DIV.
        If Rd("tb1_DIV") = 15 Then
            DIV15.Text = IIf(Not IsDBNull(Rd("tb1_DIV")), String.Format("{0:00}", Rd("tb1_DIV")), "0")
            H001115.Text = IIf(Not IsDBNull(Rd("tb1_H0011")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0011")), "0")
            H001215.Text = IIf(Not IsDBNull(Rd("tb1_H0012")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0012")), "0")
            H001415.Text = IIf(Not IsDBNull(Rd("tb1_H0014")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0014")), "0")
            H001515.Text = IIf(Not IsDBNull(Rd("tb1_H0015")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0015")), "0")
            H001615.Text = IIf(Not IsDBNull(Rd("tb1_H0016")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0016")), "0")
            H000115.Text = IIf(Not IsDBNull(Rd("tb1_H0001")), Rd("tb1_H0001"), "")
            H001015.Text = IIf(Not IsDBNull(Rd("tb1_H0010")), Rd("tb1_H0010"), "")
            H001315.Text = IIf(Not IsDBNull(Rd("tb1_H0013")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0013")), "0")
            H001715.Text = IIf(Not IsDBNull(Rd("tb1_H0017")), String.Format("{0:##0.0000}", Rd("tb1_H0017")), "0")
            H001815.Text = IIf(Not IsDBNull(Rd("tb1_H0018")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0018")), "0")
            H001915.Text = IIf(Not IsDBNull(Rd("tb1_H0019")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0019")), "0")

            入力15.Checked = If(Not IsDBNull(Rd("tb1_入力フラグ")), If(Rd("tb1_入力フラグ") = 0, 0, 1), 0)
            ' For DIV 15, the pair H001815 and H001915 is unlocked together when 入力15 ends up
            ' checked.
            If 入力15.Checked = True Then
                H001815.ReadOnly = False
                H001815.Style.Add("background-color", "#FFFFFF")
                H001915.ReadOnly = False
                H001915.Style.Add("background-color", "#FFFFFF")
            End If
        End If

        ' DIV 16 fills the suffix-16 controls. A fractional H001116 amount of 0.4 prints as "0",
        ' because the format has no decimal places.
        If Rd("tb1_DIV") = 16 Then
            DIV16.Text = IIf(Not IsDBNull(Rd("tb1_DIV")), String.Format("{0:00}", Rd("tb1_DIV")), "0")
            H001116.Text = IIf(Not IsDBNull(Rd("tb1_H0011")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0011")), "0")
            H001216.Text = IIf(Not IsDBNull(Rd("tb1_H0012")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0012")), "0")
            H001416.Text = IIf(Not IsDBNull(Rd("tb1_H0014")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0014")), "0")
            H001516.Text = IIf(Not IsDBNull(Rd("tb1_H0015")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0015")), "0")
            H001616.Text = IIf(Not IsDBNull(Rd("tb1_H0016")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0016")), "0")
            H000116.Text = IIf(Not IsDBNull(Rd("tb1_H0001")), Rd("tb1_H0001"), "")
            H001016.Text = IIf(Not IsDBNull(Rd("tb1_H0010")), Rd("tb1_H0010"), "")
            H001316.Text = IIf(Not IsDBNull(Rd("tb1_H0013")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0013")), "0")
            H001716.Text = IIf(Not IsDBNull(Rd("tb1_H0017")), String.Format("{0:##0.0000}", Rd("tb1_H0017")), "0")
            H001816.Text = IIf(Not IsDBNull(Rd("tb1_H0018")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0018")), "0")
            H001916.Text = IIf(Not IsDBNull(Rd("tb1_H0019")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0019")), "0")

            入力16.Checked = If(Not IsDBNull(Rd("tb1_入力フラグ")), If(Rd("tb1_入力フラグ") = 0, 0, 1), 0)
            ' For DIV 16, the background is set to white only on the unlocked boxes. The other ten
            ' amount boxes on this row are left with their existing style.
            If 入力16.Checked = True Then
                H001816.ReadOnly = False
                H001816.Style.Add("background-color", "#FFFFFF")
                H001916.ReadOnly = False
                H001916.Style.Add("background-color", "#FFFFFF")
            End If
        End If

        ' DIV 17 fills the suffix-17 controls. The group separator comes from the current culture,
        ' so the same value can print with a different separator under another culture.
        If Rd("tb1_DIV") = 17 Then
            DIV17.Text = IIf(Not IsDBNull(Rd("tb1_DIV")), String.Format("{0:00}", Rd("tb1_DIV")), "0")
            H001117.Text = IIf(Not IsDBNull(Rd("tb1_H0011")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0011")), "0")
            H001217.Text = IIf(Not IsDBNull(Rd("tb1_H0012")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0012")), "0")
            H001417.Text = IIf(Not IsDBNull(Rd("tb1_H0014")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0014")), "0")
            H001517.Text = IIf(Not IsDBNull(Rd("tb1_H0015")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0015")), "0")
            H001617.Text = IIf(Not IsDBNull(Rd("tb1_H0016")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0016")), "0")
            H000117.Text = IIf(Not IsDBNull(Rd("tb1_H0001")), Rd("tb1_H0001"), "")
            H001017.Text = IIf(Not IsDBNull(Rd("tb1_H0010")), Rd("tb1_H0010"), "")
            H001317.Text = IIf(Not IsDBNull(Rd("tb1_H0013")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0013")), "0")
            H001717.Text = IIf(Not IsDBNull(Rd("tb1_H0017")), String.Format("{0:##0.0000}", Rd("tb1_H0017")), "0")
            H001817.Text = IIf(Not IsDBNull(Rd("tb1_H0018")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0018")), "0")
            H001917.Text = IIf(Not IsDBNull(Rd("tb1_H0019")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0019")), "0")

            入力17.Checked = If(Not IsDBNull(Rd("tb1_入力フラグ")), If(Rd("tb1_入力フラグ") = 0, 0, 1), 0)
            ' For DIV 17, checking the flag only unlocks H001817 and H001917. H001317 and the
            ' other amounts keep their read-only state.
            If 入力17.Checked = True Then
                H001817.ReadOnly = False
                H001817.Style.Add("background-color", "#FFFFFF")
                H001917.ReadOnly = False
                H001917.Style.Add("background-color", "#FFFFFF")
            End If
        End If

        ' DIV 18 closes the second checkbox run and fills the suffix-18 controls.
        If Rd("tb1_DIV") = 18 Then
            DIV18.Text = IIf(Not IsDBNull(Rd("tb1_DIV")), String.Format("{0:00}", Rd("tb1_DIV")), "0")
            H001118.Text = IIf(Not IsDBNull(Rd("tb1_H0011")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0011")), "0")
            H001218.Text = IIf(Not IsDBNull(Rd("tb1_H0012")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0012")), "0")
            H001418.Text = IIf(Not IsDBNull(Rd("tb1_H0014")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0014")), "0")
            H001518.Text = IIf(Not IsDBNull(Rd("tb1_H0015")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0015")), "0")
            H001618.Text = IIf(Not IsDBNull(Rd("tb1_H0016")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0016")), "0")
            H000118.Text = IIf(Not IsDBNull(Rd("tb1_H0001")), Rd("tb1_H0001"), "")
            H001018.Text = IIf(Not IsDBNull(Rd("tb1_H0010")), Rd("tb1_H0010"), "")
            H001318.Text = IIf(Not IsDBNull(Rd("tb1_H0013")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0013")), "0")
            H001718.Text = IIf(Not IsDBNull(Rd("tb1_H0017")), String.Format("{0:##0.0000}", Rd("tb1_H0017")), "0")
            H001818.Text = IIf(Not IsDBNull(Rd("tb1_H0018")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0018")), "0")
            H001918.Text = IIf(Not IsDBNull(Rd("tb1_H0019")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0019")), "0")

            入力18.Checked = If(Not IsDBNull(Rd("tb1_入力フラグ")), If(Rd("tb1_入力フラグ") = 0, 0, 1), 0)
            ' For DIV 18, repeated calls with checked flags simply re-apply ReadOnly = False and
            ' the same white style. The result is unchanged.
            If 入力18.Checked = True Then
                H001818.ReadOnly = False
                H001818.Style.Add("background-color", "#FFFFFF")
                H001918.ReadOnly = False
                H001918.Style.Add("background-color", "#FFFFFF")
            End If
        End If

        ' DIV 19 starts the third plain group, 19 to 22. A null H001419 shows "0", while a null
        ' H000119 shows "".
        If Rd("tb1_DIV") = 19 Then
            DIV19.Text = IIf(Not IsDBNull(Rd("tb1_DIV")), String.Format("{0:00}", Rd("tb1_DIV")), "0")
            H001119.Text = IIf(Not IsDBNull(Rd("tb1_H0011")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0011")), "0")
            H001219.Text = IIf(Not IsDBNull(Rd("tb1_H0012")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0012")), "0")
            H001419.Text = IIf(Not IsDBNull(Rd("tb1_H0014")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0014")), "0")
            H001519.Text = IIf(Not IsDBNull(Rd("tb1_H0015")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0015")), "0")
            H001619.Text = IIf(Not IsDBNull(Rd("tb1_H0016")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0016")), "0")
            H000119.Text = IIf(Not IsDBNull(Rd("tb1_H0001")), Rd("tb1_H0001"), "")
            H001019.Text = IIf(Not IsDBNull(Rd("tb1_H0010")), Rd("tb1_H0010"), "")
            H001319.Text = IIf(Not IsDBNull(Rd("tb1_H0013")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0013")), "0")
            H001719.Text = IIf(Not IsDBNull(Rd("tb1_H0017")), String.Format("{0:##0.0000}", Rd("tb1_H0017")), "0")
            H001819.Text = IIf(Not IsDBNull(Rd("tb1_H0018")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0018")), "0")
            H001919.Text = IIf(Not IsDBNull(Rd("tb1_H0019")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0019")), "0")
        End If

        ' DIV 20 fills the suffix-20 controls. An H001720 of 1.23456 rounds to "1.2346" in the
        ' display.
        If Rd("tb1_DIV") = 20 Then
            DIV20.Text = IIf(Not IsDBNull(Rd("tb1_DIV")), String.Format("{0:00}", Rd("tb1_DIV")), "0")
            H001120.Text = IIf(Not IsDBNull(Rd("tb1_H0011")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0011")), "0")
            H001220.Text = IIf(Not IsDBNull(Rd("tb1_H0012")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0012")), "0")
            H001420.Text = IIf(Not IsDBNull(Rd("tb1_H0014")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0014")), "0")
            H001520.Text = IIf(Not IsDBNull(Rd("tb1_H0015")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0015")), "0")
            H001620.Text = IIf(Not IsDBNull(Rd("tb1_H0016")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0016")), "0")
            H000120.Text = IIf(Not IsDBNull(Rd("tb1_H0001")), Rd("tb1_H0001"), "")
            H001020.Text = IIf(Not IsDBNull(Rd("tb1_H0010")), Rd("tb1_H0010"), "")
            H001320.Text = IIf(Not IsDBNull(Rd("tb1_H0013")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0013")), "0")
            H001720.Text = IIf(Not IsDBNull(Rd("tb1_H0017")), String.Format("{0:##0.0000}", Rd("tb1_H0017")), "0")
            H001820.Text = IIf(Not IsDBNull(Rd("tb1_H0018")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0018")), "0")
            H001920.Text = IIf(Not IsDBNull(Rd("tb1_H0019")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0019")), "0")
        End If

        ' DIV 21 fills the suffix-21 controls. Its flag column, if present in the row, is not
        ' read, because this block has no checkbox.
        If Rd("tb1_DIV") = 21 Then
            DIV21.Text = IIf(Not IsDBNull(Rd("tb1_DIV")), String.Format("{0:00}", Rd("tb1_DIV")), "0")
            H001121.Text = IIf(Not IsDBNull(Rd("tb1_H0011")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0011")), "0")
            H001221.Text = IIf(Not IsDBNull(Rd("tb1_H0012")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0012")), "0")
            H001421.Text = IIf(Not IsDBNull(Rd("tb1_H0014")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0014")), "0")
            H001521.Text = IIf(Not IsDBNull(Rd("tb1_H0015")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0015")), "0")
            H001621.Text = IIf(Not IsDBNull(Rd("tb1_H0016")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0016")), "0")
            H000121.Text = IIf(Not IsDBNull(Rd("tb1_H0001")), Rd("tb1_H0001"), "")
            H001021.Text = IIf(Not IsDBNull(Rd("tb1_H0010")), Rd("tb1_H0010"), "")
            H001321.Text = IIf(Not IsDBNull(Rd("tb1_H0013")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0013")), "0")
            H001721.Text = IIf(Not IsDBNull(Rd("tb1_H0017")), String.Format("{0:##0.0000}", Rd("tb1_H0017")), "0")
            H001821.Text = IIf(Not IsDBNull(Rd("tb1_H0018")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0018")), "0")
            H001921.Text = IIf(Not IsDBNull(Rd("tb1_H0019")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0019")), "0")
        End If

        ' DIV 22 ends the third plain group. Its two editable-looking amounts, H001822 and
        ' H001922, follow the page's own ReadOnly setting.
        If Rd("tb1_DIV") = 22 Then
            DIV22.Text = IIf(Not IsDBNull(Rd("tb1_DIV")), String.Format("{0:00}", Rd("tb1_DIV")), "0")
            H001122.Text = IIf(Not IsDBNull(Rd("tb1_H0011")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0011")), "0")
            H001222.Text = IIf(Not IsDBNull(Rd("tb1_H0012")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0012")), "0")
            H001422.Text = IIf(Not IsDBNull(Rd("tb1_H0014")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0014")), "0")
            H001522.Text = IIf(Not IsDBNull(Rd("tb1_H0015")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0015")), "0")
            H001622.Text = IIf(Not IsDBNull(Rd("tb1_H0016")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0016")), "0")
            H000122.Text = IIf(Not IsDBNull(Rd("tb1_H0001")), Rd("tb1_H0001"), "")
            H001022.Text = IIf(Not IsDBNull(Rd("tb1_H0010")), Rd("tb1_H0010"), "")
            H001322.Text = IIf(Not IsDBNull(Rd("tb1_H0013")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0013")), "0")
            H001722.Text = IIf(Not IsDBNull(Rd("tb1_H0017")), String.Format("{0:##0.0000}", Rd("tb1_H0017")), "0")
            H001822.Text = IIf(Not IsDBNull(Rd("tb1_H0018")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0018")), "0")
            H001922.Text = IIf(Not IsDBNull(Rd("tb1_H0019")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0019")), "0")
        End If

        ' DIV 23 begins the third checkbox run, 23 to 27, and fills the suffix-23 controls.
        If Rd("tb1_DIV") = 23 Then
            DIV23.Text = IIf(Not IsDBNull(Rd("tb1_DIV")), String.Format("{0:00}", Rd("tb1_DIV")), "0")
            H001123.Text = IIf(Not IsDBNull(Rd("tb1_H0011")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0011")), "0")
            H001223.Text = IIf(Not IsDBNull(Rd("tb1_H0012")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0012")), "0")
            H001423.Text = IIf(Not IsDBNull(Rd("tb1_H0014")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0014")), "0")
            H001523.Text = IIf(Not IsDBNull(Rd("tb1_H0015")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0015")), "0")
            H001623.Text = IIf(Not IsDBNull(Rd("tb1_H0016")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0016")), "0")
            H000123.Text = IIf(Not IsDBNull(Rd("tb1_H0001")), Rd("tb1_H0001"), "")
            H001023.Text = IIf(Not IsDBNull(Rd("tb1_H0010")), Rd("tb1_H0010"), "")
            H001323.Text = IIf(Not IsDBNull(Rd("tb1_H0013")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0013")), "0")
            H001723.Text = IIf(Not IsDBNull(Rd("tb1_H0017")), String.Format("{0:##0.0000}", Rd("tb1_H0017")), "0")
            H001823.Text = IIf(Not IsDBNull(Rd("tb1_H0018")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0018")), "0")
            H001923.Text = IIf(Not IsDBNull(Rd("tb1_H0019")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0019")), "0")

            入力23.Checked = If(Not IsDBNull(Rd("tb1_入力フラグ")), If(Rd("tb1_入力フラグ") = 0, 0, 1), 0)
            ' For DIV 23, a checked 入力23 unlocks H001823 and H001923. The values already placed in
            ' them by the assignments above remain as their starting text.
            If 入力23.Checked = True Then
                H001823.ReadOnly = False
                H001823.Style.Add("background-color", "#FFFFFF")
                H001923.ReadOnly = False
                H001923.Style.Add("background-color", "#FFFFFF")
            End If
        End If

        ' DIV 24 fills the suffix-24 controls. A value of 7 in tb1_H0012 becomes "7", with no
        ' padding or separator.
        If Rd("tb1_DIV") = 24 Then
            DIV24.Text = IIf(Not IsDBNull(Rd("tb1_DIV")), String.Format("{0:00}", Rd("tb1_DIV")), "0")
            H001124.Text = IIf(Not IsDBNull(Rd("tb1_H0011")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0011")), "0")
            H001224.Text = IIf(Not IsDBNull(Rd("tb1_H0012")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0012")), "0")
            H001424.Text = IIf(Not IsDBNull(Rd("tb1_H0014")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0014")), "0")
            H001524.Text = IIf(Not IsDBNull(Rd("tb1_H0015")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0015")), "0")
            H001624.Text = IIf(Not IsDBNull(Rd("tb1_H0016")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0016")), "0")
            H000124.Text = IIf(Not IsDBNull(Rd("tb1_H0001")), Rd("tb1_H0001"), "")
            H001024.Text = IIf(Not IsDBNull(Rd("tb1_H0010")), Rd("tb1_H0010"), "")
            H001324.Text = IIf(Not IsDBNull(Rd("tb1_H0013")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0013")), "0")
            H001724.Text = IIf(Not IsDBNull(Rd("tb1_H0017")), String.Format("{0:##0.0000}", Rd("tb1_H0017")), "0")
            H001824.Text = IIf(Not IsDBNull(Rd("tb1_H0018")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0018")), "0")
            H001924.Text = IIf(Not IsDBNull(Rd("tb1_H0019")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0019")), "0")

            入力24.Checked = If(Not IsDBNull(Rd("tb1_入力フラグ")), If(Rd("tb1_入力フラグ") = 0, 0, 1), 0)
            ' For DIV 24, the same rule applies as in every checkbox block: any nonzero stored
            ' flag unlocks the pair.
            If 入力24.Checked = True Then
                H001824.ReadOnly = False
                H001824.Style.Add("background-color", "#FFFFFF")
                H001924.ReadOnly = False
                H001924.Style.Add("background-color", "#FFFFFF")
            End If
        End If

        ' DIV 25 fills the suffix-25 controls. Each field's column is read twice, once for the
        ' null test and once for the value.
        If Rd("tb1_DIV") = 25 Then
            DIV25.Text = IIf(Not IsDBNull(Rd("tb1_DIV")), String.Format("{0:00}", Rd("tb1_DIV")), "0")
            H001125.Text = IIf(Not IsDBNull(Rd("tb1_H0011")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0011")), "0")
            H001225.Text = IIf(Not IsDBNull(Rd("tb1_H0012")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0012")), "0")
            H001425.Text = IIf(Not IsDBNull(Rd("tb1_H0014")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0014")), "0")
            H001525.Text = IIf(Not IsDBNull(Rd("tb1_H0015")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0015")), "0")
            H001625.Text = IIf(Not IsDBNull(Rd("tb1_H0016")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0016")), "0")
            H000125.Text = IIf(Not IsDBNull(Rd("tb1_H0001")), Rd("tb1_H0001"), "")
            H001025.Text = IIf(Not IsDBNull(Rd("tb1_H0010")), Rd("tb1_H0010"), "")
            H001325.Text = IIf(Not IsDBNull(Rd("tb1_H0013")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0013")), "0")
            H001725.Text = IIf(Not IsDBNull(Rd("tb1_H0017")), String.Format("{0:##0.0000}", Rd("tb1_H0017")), "0")
            H001825.Text = IIf(Not IsDBNull(Rd("tb1_H0018")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0018")), "0")
            H001925.Text = IIf(Not IsDBNull(Rd("tb1_H0019")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0019")), "0")

            入力25.Checked = If(Not IsDBNull(Rd("tb1_入力フラグ")), If(Rd("tb1_入力フラグ") = 0, 0, 1), 0)
            ' For DIV 25, a null flag leaves 入力25 unchecked, and H001825 and H001925 are not
            ' unlocked here.
            If 入力25.Checked = True Then
                H001825.ReadOnly = False
                H001825.Style.Add("background-color", "#FFFFFF")
                H001925.ReadOnly = False
                H001925.Style.Add("background-color", "#FFFFFF")
            End If
        End If

        ' DIV 26 fills the suffix-26 controls. H001726 prints four decimals, while the other
        ' amounts on this row print none.
        If Rd("tb1_DIV") = 26 Then
            DIV26.Text = IIf(Not IsDBNull(Rd("tb1_DIV")), String.Format("{0:00}", Rd("tb1_DIV")), "0")
            H001126.Text = IIf(Not IsDBNull(Rd("tb1_H0011")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0011")), "0")
            H001226.Text = IIf(Not IsDBNull(Rd("tb1_H0012")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0012")), "0")
            H001426.Text = IIf(Not IsDBNull(Rd("tb1_H0014")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0014")), "0")
            H001526.Text = IIf(Not IsDBNull(Rd("tb1_H0015")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0015")), "0")
            H001626.Text = IIf(Not IsDBNull(Rd("tb1_H0016")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0016")), "0")
            H000126.Text = IIf(Not IsDBNull(Rd("tb1_H0001")), Rd("tb1_H0001"), "")
            H001026.Text = IIf(Not IsDBNull(Rd("tb1_H0010")), Rd("tb1_H0010"), "")
            H001326.Text = IIf(Not IsDBNull(Rd("tb1_H0013")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0013")), "0")
            H001726.Text = IIf(Not IsDBNull(Rd("tb1_H0017")), String.Format("{0:##0.0000}", Rd("tb1_H0017")), "0")
            H001826.Text = IIf(Not IsDBNull(Rd("tb1_H0018")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0018")), "0")
            H001926.Text = IIf(Not IsDBNull(Rd("tb1_H0019")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0019")), "0")

            入力26.Checked = If(Not IsDBNull(Rd("tb1_入力フラグ")), If(Rd("tb1_入力フラグ") = 0, 0, 1), 0)
            ' For DIV 26, the pair is unlocked only after all twelve display fields have been set,
            ' so the formatting above is finished when the boxes become editable.
            If 入力26.Checked = True Then
                H001826.ReadOnly = False
                H001826.Style.Add("background-color", "#FFFFFF")
                H001926.ReadOnly = False
                H001926.Style.Add("background-color", "#FFFFFF")
            End If
        End If

        ' DIV 27 closes the third checkbox run and fills the suffix-27 controls.
        If Rd("tb1_DIV") = 27 Then
            DIV27.Text = IIf(Not IsDBNull(Rd("tb1_DIV")), String.Format("{0:00}", Rd("tb1_DIV")), "0")
            H001127.Text = IIf(Not IsDBNull(Rd("tb1_H0011")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0011")), "0")
            H001227.Text = IIf(Not IsDBNull(Rd("tb1_H0012")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0012")), "0")
            H001427.Text = IIf(Not IsDBNull(Rd("tb1_H0014")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0014")), "0")
            H001527.Text = IIf(Not IsDBNull(Rd("tb1_H0015")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0015")), "0")
            H001627.Text = IIf(Not IsDBNull(Rd("tb1_H0016")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0016")), "0")
            H000127.Text = IIf(Not IsDBNull(Rd("tb1_H0001")), Rd("tb1_H0001"), "")
            H001027.Text = IIf(Not IsDBNull(Rd("tb1_H0010")), Rd("tb1_H0010"), "")
            H001327.Text = IIf(Not IsDBNull(Rd("tb1_H0013")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0013")), "0")
            H001727.Text = IIf(Not IsDBNull(Rd("tb1_H0017")), String.Format("{0:##0.0000}", Rd("tb1_H0017")), "0")
            H001827.Text = IIf(Not IsDBNull(Rd("tb1_H0018")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0018")), "0")
            H001927.Text = IIf(Not IsDBNull(Rd("tb1_H0019")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0019")), "0")

            入力27.Checked = If(Not IsDBNull(Rd("tb1_入力フラグ")), If(Rd("tb1_入力フラグ") = 0, 0, 1), 0)
            ' For DIV 27, a flag of 3 yields 1 and checks 入力27, which unlocks H001827 and H001927.
            If 入力27.Checked = True Then
                H001827.ReadOnly = False
                H001827.Style.Add("background-color", "#FFFFFF")
                H001927.ReadOnly = False
                H001927.Style.Add("background-color", "#FFFFFF")
            End If
        End If

        ' DIV 28 starts the last plain group, 28 to 31. The DIV label shows "28", and the amount
        ' formats are unchanged.
        If Rd("tb1_DIV") = 28 Then
            DIV28.Text = IIf(Not IsDBNull(Rd("tb1_DIV")), String.Format("{0:00}", Rd("tb1_DIV")), "0")
            H001128.Text = IIf(Not IsDBNull(Rd("tb1_H0011")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0011")), "0")
            H001228.Text = IIf(Not IsDBNull(Rd("tb1_H0012")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0012")), "0")
            H001428.Text = IIf(Not IsDBNull(Rd("tb1_H0014")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0014")), "0")
            H001528.Text = IIf(Not IsDBNull(Rd("tb1_H0015")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0015")), "0")
            H001628.Text = IIf(Not IsDBNull(Rd("tb1_H0016")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0016")), "0")
            H000128.Text = IIf(Not IsDBNull(Rd("tb1_H0001")), Rd("tb1_H0001"), "")
            H001028.Text = IIf(Not IsDBNull(Rd("tb1_H0010")), Rd("tb1_H0010"), "")
            H001328.Text = IIf(Not IsDBNull(Rd("tb1_H0013")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0013")), "0")
            H001728.Text = IIf(Not IsDBNull(Rd("tb1_H0017")), String.Format("{0:##0.0000}", Rd("tb1_H0017")), "0")
            H001828.Text = IIf(Not IsDBNull(Rd("tb1_H0018")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0018")), "0")
            H001928.Text = IIf(Not IsDBNull(Rd("tb1_H0019")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0019")), "0")
        End If

        ' DIV 29 fills the suffix-29 controls. An H001329 of 1000 shows "1,000".
        If Rd("tb1_DIV") = 29 Then
            DIV29.Text = IIf(Not IsDBNull(Rd("tb1_DIV")), String.Format("{0:00}", Rd("tb1_DIV")), "0")
            H001129.Text = IIf(Not IsDBNull(Rd("tb1_H0011")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0011")), "0")
            H001229.Text = IIf(Not IsDBNull(Rd("tb1_H0012")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0012")), "0")
            H001429.Text = IIf(Not IsDBNull(Rd("tb1_H0014")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0014")), "0")
            H001529.Text = IIf(Not IsDBNull(Rd("tb1_H0015")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0015")), "0")
            H001629.Text = IIf(Not IsDBNull(Rd("tb1_H0016")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0016")), "0")
            H000129.Text = IIf(Not IsDBNull(Rd("tb1_H0001")), Rd("tb1_H0001"), "")
            H001029.Text = IIf(Not IsDBNull(Rd("tb1_H0010")), Rd("tb1_H0010"), "")
            H001329.Text = IIf(Not IsDBNull(Rd("tb1_H0013")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0013")), "0")
            H001729.Text = IIf(Not IsDBNull(Rd("tb1_H0017")), String.Format("{0:##0.0000}", Rd("tb1_H0017")), "0")
            H001829.Text = IIf(Not IsDBNull(Rd("tb1_H0018")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0018")), "0")
            H001929.Text = IIf(Not IsDBNull(Rd("tb1_H0019")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0019")), "0")
        End If

        ' DIV 30 fills the suffix-30 controls. Nothing in this block reads tb2 columns or stamps;
        ' those come only from DIV 1.
        If Rd("tb1_DIV") = 30 Then
            DIV30.Text = IIf(Not IsDBNull(Rd("tb1_DIV")), String.Format("{0:00}", Rd("tb1_DIV")), "0")
            H001130.Text = IIf(Not IsDBNull(Rd("tb1_H0011")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0011")), "0")
            H001230.Text = IIf(Not IsDBNull(Rd("tb1_H0012")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0012")), "0")
            H001430.Text = IIf(Not IsDBNull(Rd("tb1_H0014")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0014")), "0")
            H001530.Text = IIf(Not IsDBNull(Rd("tb1_H0015")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0015")), "0")
            H001630.Text = IIf(Not IsDBNull(Rd("tb1_H0016")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0016")), "0")
            H000130.Text = IIf(Not IsDBNull(Rd("tb1_H0001")), Rd("tb1_H0001"), "")
            H001030.Text = IIf(Not IsDBNull(Rd("tb1_H0010")), Rd("tb1_H0010"), "")
            H001330.Text = IIf(Not IsDBNull(Rd("tb1_H0013")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0013")), "0")
            H001730.Text = IIf(Not IsDBNull(Rd("tb1_H0017")), String.Format("{0:##0.0000}", Rd("tb1_H0017")), "0")
            H001830.Text = IIf(Not IsDBNull(Rd("tb1_H0018")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0018")), "0")
            H001930.Text = IIf(Not IsDBNull(Rd("tb1_H0019")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0019")), "0")
        End If

        ' DIV 31 ends the last plain group. Its H001831 and H001931 follow the page's own ReadOnly
        ' setting.
        If Rd("tb1_DIV") = 31 Then
            DIV31.Text = IIf(Not IsDBNull(Rd("tb1_DIV")), String.Format("{0:00}", Rd("tb1_DIV")), "0")
            H001131.Text = IIf(Not IsDBNull(Rd("tb1_H0011")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0011")), "0")
            H001231.Text = IIf(Not IsDBNull(Rd("tb1_H0012")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0012")), "0")
            H001431.Text = IIf(Not IsDBNull(Rd("tb1_H0014")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0014")), "0")
            H001531.Text = IIf(Not IsDBNull(Rd("tb1_H0015")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0015")), "0")
            H001631.Text = IIf(Not IsDBNull(Rd("tb1_H0016")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0016")), "0")
            H000131.Text = IIf(Not IsDBNull(Rd("tb1_H0001")), Rd("tb1_H0001"), "")
            H001031.Text = IIf(Not IsDBNull(Rd("tb1_H0010")), Rd("tb1_H0010"), "")
            H001331.Text = IIf(Not IsDBNull(Rd("tb1_H0013")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0013")), "0")
            H001731.Text = IIf(Not IsDBNull(Rd("tb1_H0017")), String.Format("{0:##0.0000}", Rd("tb1_H0017")), "0")
            H001831.Text = IIf(Not IsDBNull(Rd("tb1_H0018")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0018")), "0")
            H001931.Text = IIf(Not IsDBNull(Rd("tb1_H0019")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0019")), "0")
        End If

        ' DIV 32 begins the last checkbox run, 32 to 36, and fills the suffix-32 controls.
        If Rd("tb1_DIV") = 32 Then
            DIV32.Text = IIf(Not IsDBNull(Rd("tb1_DIV")), String.Format("{0:00}", Rd("tb1_DIV")), "0")
            H001132.Text = IIf(Not IsDBNull(Rd("tb1_H0011")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0011")), "0")
            H001232.Text = IIf(Not IsDBNull(Rd("tb1_H0012")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0012")), "0")
            H001432.Text = IIf(Not IsDBNull(Rd("tb1_H0014")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0014")), "0")
            H001532.Text = IIf(Not IsDBNull(Rd("tb1_H0015")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0015")), "0")
            H001632.Text = IIf(Not IsDBNull(Rd("tb1_H0016")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0016")), "0")
            H000132.Text = IIf(Not IsDBNull(Rd("tb1_H0001")), Rd("tb1_H0001"), "")
            H001032.Text = IIf(Not IsDBNull(Rd("tb1_H0010")), Rd("tb1_H0010"), "")
            H001332.Text = IIf(Not IsDBNull(Rd("tb1_H0013")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0013")), "0")
            H001732.Text = IIf(Not IsDBNull(Rd("tb1_H0017")), String.Format("{0:##0.0000}", Rd("tb1_H0017")), "0")
            H001832.Text = IIf(Not IsDBNull(Rd("tb1_H0018")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0018")), "0")
            H001932.Text = IIf(Not IsDBNull(Rd("tb1_H0019")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0019")), "0")

            入力32.Checked = If(Not IsDBNull(Rd("tb1_入力フラグ")), If(Rd("tb1_入力フラグ") = 0, 0, 1), 0)
            ' For DIV 32, a checked 入力32 unlocks H001832 and H001932 and paints them white.
            If 入力32.Checked = True Then
                H001832.ReadOnly = False
                H001832.Style.Add("background-color", "#FFFFFF")
                H001932.ReadOnly = False
                H001932.Style.Add("background-color", "#FFFFFF")
            End If
        End If

        ' DIV 33 fills the suffix-33 controls. A null H001033 gives "", while a null H001833 gives
        ' "0".
        If Rd("tb1_DIV") = 33 Then
            DIV33.Text = IIf(Not IsDBNull(Rd("tb1_DIV")), String.Format("{0:00}", Rd("tb1_DIV")), "0")
            H001133.Text = IIf(Not IsDBNull(Rd("tb1_H0011")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0011")), "0")
            H001233.Text = IIf(Not IsDBNull(Rd("tb1_H0012")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0012")), "0")
            H001433.Text = IIf(Not IsDBNull(Rd("tb1_H0014")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0014")), "0")
            H001533.Text = IIf(Not IsDBNull(Rd("tb1_H0015")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0015")), "0")
            H001633.Text = IIf(Not IsDBNull(Rd("tb1_H0016")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0016")), "0")
            H000133.Text = IIf(Not IsDBNull(Rd("tb1_H0001")), Rd("tb1_H0001"), "")
            H001033.Text = IIf(Not IsDBNull(Rd("tb1_H0010")), Rd("tb1_H0010"), "")
            H001333.Text = IIf(Not IsDBNull(Rd("tb1_H0013")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0013")), "0")
            H001733.Text = IIf(Not IsDBNull(Rd("tb1_H0017")), String.Format("{0:##0.0000}", Rd("tb1_H0017")), "0")
            H001833.Text = IIf(Not IsDBNull(Rd("tb1_H0018")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0018")), "0")
            H001933.Text = IIf(Not IsDBNull(Rd("tb1_H0019")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0019")), "0")

            入力33.Checked = If(Not IsDBNull(Rd("tb1_入力フラグ")), If(Rd("tb1_入力フラグ") = 0, 0, 1), 0)
            ' For DIV 33, the unlock reads the Checked value just assigned, so the stored flag,
            ' not any earlier checkbox state, decides it.
            If 入力33.Checked = True Then
                H001833.ReadOnly = False
                H001833.Style.Add("background-color", "#FFFFFF")
                H001933.ReadOnly = False
                H001933.Style.Add("background-color", "#FFFFFF")
            End If
        End If

        ' DIV 34 fills the suffix-34 controls. An H001734 of 0.3333333 rounds to "0.3333".
        If Rd("tb1_DIV") = 34 Then
            DIV34.Text = IIf(Not IsDBNull(Rd("tb1_DIV")), String.Format("{0:00}", Rd("tb1_DIV")), "0")
            H001134.Text = IIf(Not IsDBNull(Rd("tb1_H0011")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0011")), "0")
            H001234.Text = IIf(Not IsDBNull(Rd("tb1_H0012")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0012")), "0")
            H001434.Text = IIf(Not IsDBNull(Rd("tb1_H0014")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0014")), "0")
            H001534.Text = IIf(Not IsDBNull(Rd("tb1_H0015")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0015")), "0")
            H001634.Text = IIf(Not IsDBNull(Rd("tb1_H0016")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0016")), "0")
            H000134.Text = IIf(Not IsDBNull(Rd("tb1_H0001")), Rd("tb1_H0001"), "")
            H001034.Text = IIf(Not IsDBNull(Rd("tb1_H0010")), Rd("tb1_H0010"), "")
            H001334.Text = IIf(Not IsDBNull(Rd("tb1_H0013")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0013")), "0")
            H001734.Text = IIf(Not IsDBNull(Rd("tb1_H0017")), String.Format("{0:##0.0000}", Rd("tb1_H0017")), "0")
            H001834.Text = IIf(Not IsDBNull(Rd("tb1_H0018")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0018")), "0")
            H001934.Text = IIf(Not IsDBNull(Rd("tb1_H0019")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0019")), "0")

            入力34.Checked = If(Not IsDBNull(Rd("tb1_入力フラグ")), If(Rd("tb1_入力フラグ") = 0, 0, 1), 0)
            ' For DIV 34, an unchecked flag makes no change to H001834 or H001934.
            If 入力34.Checked = True Then
                H001834.ReadOnly = False
                H001834.Style.Add("background-color", "#FFFFFF")
                H001934.ReadOnly = False
                H001934.Style.Add("background-color", "#FFFFFF")
            End If
        End If

        ' DIV 35 fills the suffix-35 controls with the same formats as the other DIVs.
        If Rd("tb1_DIV") = 35 Then
            DIV35.Text = IIf(Not IsDBNull(Rd("tb1_DIV")), String.Format("{0:00}", Rd("tb1_DIV")), "0")
            H001135.Text = IIf(Not IsDBNull(Rd("tb1_H0011")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0011")), "0")
            H001235.Text = IIf(Not IsDBNull(Rd("tb1_H0012")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0012")), "0")
            H001435.Text = IIf(Not IsDBNull(Rd("tb1_H0014")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0014")), "0")
            H001535.Text = IIf(Not IsDBNull(Rd("tb1_H0015")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0015")), "0")
            H001635.Text = IIf(Not IsDBNull(Rd("tb1_H0016")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0016")), "0")
            H000135.Text = IIf(Not IsDBNull(Rd("tb1_H0001")), Rd("tb1_H0001"), "")
            H001035.Text = IIf(Not IsDBNull(Rd("tb1_H0010")), Rd("tb1_H0010"), "")
            H001335.Text = IIf(Not IsDBNull(Rd("tb1_H0013")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0013")), "0")
            H001735.Text = IIf(Not IsDBNull(Rd("tb1_H0017")), String.Format("{0:##0.0000}", Rd("tb1_H0017")), "0")
            H001835.Text = IIf(Not IsDBNull(Rd("tb1_H0018")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0018")), "0")
            H001935.Text = IIf(Not IsDBNull(Rd("tb1_H0019")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0019")), "0")

            入力35.Checked = If(Not IsDBNull(Rd("tb1_入力フラグ")), If(Rd("tb1_入力フラグ") = 0, 0, 1), 0)
            ' For DIV 35, the pair H001835 and H001935 is unlocked together when the flag is
            ' nonzero.
            If 入力35.Checked = True Then
                H001835.ReadOnly = False
                H001835.Style.Add("background-color", "#FFFFFF")
                H001935.ReadOnly = False
                H001935.Style.Add("background-color", "#FFFFFF")
            End If
        End If

        ' DIV 36 is the highest DIV handled. A row with DIV 37 or above, or with 0, fills nothing
        ' and only passes on to the session store below.
        If Rd("tb1_DIV") = 36 Then
            DIV36.Text = IIf(Not IsDBNull(Rd("tb1_DIV")), String.Format("{0:00}", Rd("tb1_DIV")), "0")
            H001136.Text = IIf(Not IsDBNull(Rd("tb1_H0011")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0011")), "0")
            H001236.Text = IIf(Not IsDBNull(Rd("tb1_H0012")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0012")), "0")
            H001436.Text = IIf(Not IsDBNull(Rd("tb1_H0014")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0014")), "0")
            H001536.Text = IIf(Not IsDBNull(Rd("tb1_H0015")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0015")), "0")
            H001636.Text = IIf(Not IsDBNull(Rd("tb1_H0016")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0016")), "0")
            H000136.Text = IIf(Not IsDBNull(Rd("tb1_H0001")), Rd("tb1_H0001"), "")
            H001036.Text = IIf(Not IsDBNull(Rd("tb1_H0010")), Rd("tb1_H0010"), "")
            H001336.Text = IIf(Not IsDBNull(Rd("tb1_H0013")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0013")), "0")
            H001736.Text = IIf(Not IsDBNull(Rd("tb1_H0017")), String.Format("{0:##0.0000}", Rd("tb1_H0017")), "0")
            H001836.Text = IIf(Not IsDBNull(Rd("tb1_H0018")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0018")), "0")
            H001936.Text = IIf(Not IsDBNull(Rd("tb1_H0019")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0019")), "0")

            入力36.Checked = If(Not IsDBNull(Rd("tb1_入力フラグ")), If(Rd("tb1_入力フラグ") = 0, 0, 1), 0)
            ' For DIV 36, the unlock is the last control change in the method. After it, the only
            ' remaining step is storing the stamps array.
            If 入力36.Checked = True Then
                H001836.ReadOnly = False
                H001836.Style.Add("background-color", "#FFFFFF")
                H001936.ReadOnly = False
                H001936.Style.Add("background-color", "#FFFFFF")
            End If
        End If

        '帳票ワーク内のレコード更新チェック用の日付を格納
        Session("UpdChk") = gupdchk

        ' The Session assignment above runs on every call, whatever the DIV, so the session always
        ' ends up holding gupdchk as it stands after the last row read. Rows other than DIV 1
        ' store it without changing it. True is the only value returned, so any failure in reading
        ' or converting a column surfaces as an exception rather than as False.
        Return True

    End Function

End Class
