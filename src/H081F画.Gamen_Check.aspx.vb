Imports System.Data.SqlClient
Imports CLASSLIB

Partial Public Class H081F画
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' 画面チェック
    ''' </summary>
    Private Function Gamen_Check() As Boolean

        ' Set by the first box that fails and never cleared in this function. It drives the single
        ' warning at the end and guards firstObj, so later failures cannot take focus away from
        ' the earliest one. The function walks 300 boxes: six for each suffix 01 to 30 and four
        ' for each suffix 31 to 60.
        Dim flg As Boolean = False
        ' Holds the earliest failing box in check order, which is the order of the blocks below,
        ' not the order on screen. It is assigned in the same step that sets flg, so it is never
        ' Nothing when flg is True; the Focus call at the end depends on that.
        Dim firstObj As TextBox = Nothing
        ' Numeric test used by every box below. It accepts the same text that Decimal.Parse reads
        ' (Number style, current culture), so the formatting step only ever sees text it can parse.
        Dim parsedValue As Decimal
        ' Inside this function the name IsNumeric means this local lambda, which hides the Visual
        ' Basic runtime function of the same name, so every test below follows Decimal.TryParse
        ' rules. White space at either end and a trailing sign are allowed, so " 42 " passes and
        ' "12-" is read as -12. A currency symbol, parentheses and an exponent such as "1E3" are
        ' not allowed, so entries holding them are reset to 0.
        Dim IsNumeric As Func(Of String, Boolean) = Function(s As String) Decimal.TryParse(s, parsedValue)

        ' Every box goes through the same narrow, test, then reset-or-format steps, and this first
        ' block stands for all 300 of them. The narrowed text is written back into the box before
        ' the test, so IsNumeric and Decimal.Parse only ever see half-width characters. For
        ' example, "１，２３４" becomes "1,234" here and then passes.
        H001101.Text = StrConv(H001101.Text, vbNarrow, 0)
        ' A blank or all-space box fails this test, because IsNumeric rejects an empty string.
        ' Leaving a box empty therefore raises the warning just like typing letters. Text already
        ' carrying group separators from an earlier pass, such as "1,234", passes, so running the
        ' check again over its own output gives the same text.
        If Not IsNumeric(H001101.Text) Then
            ' The entry is replaced, not kept, so what the user typed is gone once the check runs.
            ' The Integer 0 becomes the text "0" by implicit conversion. That is the same text the
            ' format below gives for zero, so a reset box looks exactly like one that held zero.
            H001101.Text = 0
            ' Only the first failure is recorded, but every later box is still narrowed and reset
            ' or reformatted. So one pass tidies the whole screen before the single warning,
            ' rather than stopping at the first bad box.
            If flg = False Then
                ' Setting flg makes the check fail as a whole. Every later block tests it before
                ' touching firstObj, so from this point no other box can take the focus target.
                flg = True
                ' The box stored here is the one that gets focus at the end. Moving this block
                ' earlier or later among the others changes which bad field the user is sent to.
                firstObj = H001101
            End If
        Else
            ' Decimal.Parse uses the Number style, which accepts a sign, a decimal point and the
            ' group separator of the current culture, so text like "1,234" left by an earlier
            ' check parses back to 1234. The pattern groups every three digits and has no decimal
            ' part. So 1234567 shows as "1,234,567", 0 as "0" and -1500 as "-1,500", and 1234.6 is
            ' rounded to "1,235". The rounded text is what stays in the box, so the next check
            ' reads 1235, not 1234.6. Digits beyond the pattern's placeholders are still printed
            ' and grouped, so the pattern does not cap the size of the value shown.
            H001101.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001101.Text))
        End If

        ' H001201 is box 2 of 300. Narrowing leaves half-width text as it is, so "1,234" typed on
        ' an ordinary keyboard reaches the test unchanged. "１２３４５６" typed in full width arrives as
        ' "123456" and ends up as "123,456".
        H001201.Text = StrConv(H001201.Text, vbNarrow, 0)
        ' A value too large for Decimal, such as thirty 9s in a row, makes TryParse return False.
        ' An overflowing entry is therefore reset to 0 and flagged exactly like text; there is no
        ' separate overflow message.
        If Not IsNumeric(H001201.Text) Then
            ' Only this box is reset. No block reads another box, so the other boxes of suffix 01
            ' keep their own text whatever this one held.
            H001201.Text = 0
            ' When this runs, flg can be True only because H001101 failed, since that is the
            ' single block tested before this one.
            If flg = False Then
                flg = True
                ' If H001101 passed and this box holds "abc", H001201 becomes the focus target. If
                ' H001101 had also failed, this line is skipped and H001101 keeps the focus.
                firstObj = H001201
            End If
        Else
            ' Leading zeros are dropped by the round trip: "0042" parses to 42 and is written back
            ' as "42". A plus sign goes too, so "+7" becomes "7".
            H001201.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001201.Text))
        End If

        ' Within each suffix up to 30, the H0161 box is checked between the H0012 and H0014 boxes.
        ' A bad entry in it therefore wins focus over bad H0014, H0015 and H0016 boxes of the same
        ' suffix.
        H016101.Text = StrConv(H016101.Text, vbNarrow, 0)
        ' A trailing sign passes here. "150-" narrows unchanged, is read as -150, and the format
        ' below writes "-150", so after one check the sign stands in front.
        If Not IsNumeric(H016101.Text) Then
            ' The "0" written here passes the numeric test itself. A second run of this function
            ' over the same screen no longer flags this box, and the warning does not return even
            ' though the user never corrected the entry.
            H016101.Text = 0
            If flg = False Then
                flg = True
                ' H016101 becomes the focus target only when H001101 and H001201 both passed,
                ' because they are tested first.
                firstObj = H016101
            End If
        Else
            ' Fractions pass the test but are rounded away by the format. "0.7" is shown as "1"
            ' and "0.2" as "0", so the box ends up holding a whole number.
            H016101.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H016101.Text))
        End If

        ' H001401 is box 4 of 300. Without the narrowing, "５０" typed in full width would fail
        ' TryParse, which reads only ASCII digits, and be reset to 0. With it, the box ends up as
        ' "50".
        H001401.Text = StrConv(H001401.Text, vbNarrow, 0)
        ' White space is allowed only at the ends, so "12 345" with a space inside fails. It is
        ' reset to 0 rather than read as 12345.
        If Not IsNumeric(H001401.Text) Then
            ' The reset does not depend on why the test failed. Letters, overflow, a stray symbol
            ' and an empty box all end as "0", so the box does not show which of these it was.
            H001401.Text = 0
            If flg = False Then
                flg = True
                ' H001401 gets the focus only when boxes 1 to 3 all passed. A bad H001501 or
                ' H001601, tested after it, cannot take the focus from it.
                firstObj = H001401
            End If
        Else
            ' Several group separators are read as one number. "1,000,000" parses to 1000000 and
            ' is written back as "1,000,000", unchanged.
            H001401.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001401.Text))
        End If

        ' H001501 is box 5 of 300. A currency sign fails the Number style, so "$500" becomes "0"
        ' and the 500 is gone from the box.
        H001501.Text = StrConv(H001501.Text, vbNarrow, 0)
        ' A percent sign also fails the test, so "10%" is replaced by "0" rather than read as 10
        ' or as 0.1.
        If Not IsNumeric(H001501.Text) Then
            H001501.Text = 0
            If flg = False Then
                flg = True
                ' Both assignments sit inside this guard. A new box added by copying a block needs
                ' both of them; otherwise flg could become True with firstObj still Nothing, and
                ' the Focus call at the end would fail.
                firstObj = H001501
            End If
        Else
            ' Negative entries keep their sign. "-2500" is written back as "-2,500", and "-2,500"
            ' passes again on the next run.
            H001501.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001501.Text))
        End If

        ' H001601 is box 6 of 300 and the last box of suffix 01. For a failing box the narrowed
        ' text written here is overwritten by the reset a moment later, so only "0" stays visible.
        H001601.Text = StrConv(H001601.Text, vbNarrow, 0)
        ' Exponent notation needs a number style that the Number style does not include. "2E3"
        ' therefore fails and the box is reset, instead of becoming "2,000".
        If Not IsNumeric(H001601.Text) Then
            H001601.Text = 0
            If flg = False Then
                flg = True
                ' When H001601 is the first bad box, the user is sent to suffix 01 even if several
                ' boxes of later suffixes are also bad.
                firstObj = H001601
            End If
        Else
            ' A separator is written only where digits stand on both sides of a group boundary.
            ' 999 prints as "999", 1000 as "1,000" and 100000 as "100,000".
            H001601.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001601.Text))
        End If

        ' Suffix 02 begins after the 6 boxes of suffix 01. A bad entry here gets focus only when
        ' all 6 of those passed.
        H001102.Text = StrConv(H001102.Text, vbNarrow, 0)
        ' H001102 is box 7 of 300. The Number style does not allow parentheses, so an
        ' accounting-style negative such as "(300)" fails and the box shows "0".
        If Not IsNumeric(H001102.Text) Then
            ' The reset writes "0", not an empty string. A box the user left blank is therefore
            ' filled in with 0 by the check.
            H001102.Text = 0
            If flg = False Then
                flg = True
                ' For example, with every box of suffix 01 valid and H001102 left empty, this line
                ' makes H001102 the box the user is sent to.
                firstObj = H001102
            End If
        Else
            ' The format drops any scale that was typed. "5.00" and "5" both parse to five and
            ' both end up as "5".
            H001102.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001102.Text))
        End If

        ' A lone decimal point "." or a lone sign "-" narrows unchanged and fails TryParse, so
        ' either one is reset to 0.
        H001202.Text = StrConv(H001202.Text, vbNarrow, 0)
        If Not IsNumeric(H001202.Text) Then
            H001202.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001202
            End If
        Else
            ' A trailing decimal point is accepted: "75." parses to 75 and is written back as
            ' "75".
            H001202.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001202.Text))
        End If

        H016102.Text = StrConv(H016102.Text, vbNarrow, 0)
        ' Only one sign is allowed, so "--5" fails and the box is replaced by "0".
        If Not IsNumeric(H016102.Text) Then
            H016102.Text = 0
            If flg = False Then
                flg = True
                firstObj = H016102
            End If
        Else
            ' Every spelling of zero collapses to the same text. "0", "0.0" and "000" all parse to
            ' zero and are written back as "0".
            H016102.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H016102.Text))
        End If

        ' H001402 is box 10 of 300. "3.14159" narrows unchanged, passes, and is written back as
        ' "3", so the fraction is gone after one check.
        H001402.Text = StrConv(H001402.Text, vbNarrow, 0)
        ' A digit prefix is not saved from a bad entry. "12a" fails as a whole, and the box
        ' becomes "0", not "12".
        If Not IsNumeric(H001402.Text) Then
            H001402.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001402
            End If
        Else
            ' Rounding can add a group. "99999.9" parses to 99999.9 and is written as "100,000",
            ' six digits where five were typed.
            H001402.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001402.Text))
        End If

        H001502.Text = StrConv(H001502.Text, vbNarrow, 0)
        ' A slash fails the Number style, so an entry such as "12/3" is reset to "0" and not read
        ' as a date or a fraction.
        If Not IsNumeric(H001502.Text) Then
            H001502.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001502
            End If
        Else
            ' A long value still fits when Decimal can hold it. "1234567890123456789012345678", 28
            ' digits, passes and is written back as "1,234,567,890,123,456,789,012,345,678".
            H001502.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001502.Text))
        End If

        ' H001602 is box 12 of 300. The full-width decimal point is narrowed too, so "１２３．４"
        ' becomes "123.4", passes, and is written back as "123".
        H001602.Text = StrConv(H001602.Text, vbNarrow, 0)
        If Not IsNumeric(H001602.Text) Then
            H001602.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001602
            End If
        Else
            ' The separator comes from the current culture, the same one TryParse and
            ' Decimal.Parse use. Under a culture whose group separator is a period, 1234 would
            ' appear as "1.234" and would parse back under that culture.
            H001602.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001602.Text))
        End If

        ' Suffix 03 begins after 12 boxes. A bad entry here gets focus only when all 12 passed.
        H001103.Text = StrConv(H001103.Text, vbNarrow, 0)
        ' H001103 is box 13 of 300. A negative value that is already grouped, such as "-1,234",
        ' passes and is written back unchanged, so formatted negatives survive repeated checks.
        If Not IsNumeric(H001103.Text) Then
            ' This function keeps no copy of the entry it replaces. Once the reset runs, the box
            ' shows "0" beside the warning, and the user must type the value again.
            H001103.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001103
            End If
        Else
            ' "1234567.89" parses to 1234567.89. The format rounds it to the whole number 1234568
            ' and groups it as "1,234,568".
            H001103.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001103.Text))
        End If

        H001203.Text = StrConv(H001203.Text, vbNarrow, 0)
        ' H001203 is box 14 of 300. A full-width entry that mixes in a letter, such as "１２Ａ",
        ' narrows to "12A" and still fails, so narrowing never turns bad text into a number.
        If Not IsNumeric(H001203.Text) Then
            H001203.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001203
            End If
        Else
            ' The grouped text goes back into the same Text property it came from. After this
            ' request the box shows the grouped number, not the typed one.
            H001203.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001203.Text))
        End If

        H016103.Text = StrConv(H016103.Text, vbNarrow, 0)
        ' H016103 is box 15 of 300. "1,234.9" passes because the Number style allows both a group
        ' separator and a decimal point in one entry.
        If Not IsNumeric(H016103.Text) Then
            H016103.Text = 0
            If flg = False Then
                flg = True
                firstObj = H016103
            End If
        Else
            ' Continuing that example, 1234.9 is written back as "1,235". A later check reads
            ' 1235, because the rounded text is all that remains.
            H016103.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H016103.Text))
        End If

        H001403.Text = StrConv(H001403.Text, vbNarrow, 0)
        ' H001403 is box 16 of 300. The test looks only at whether the text is a number. A
        ' negative such as "-50" passes, so no range is enforced here.
        If Not IsNumeric(H001403.Text) Then
            H001403.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001403
            End If
        Else
            ' Every box is rewritten on success as well as on failure. Calling this function
            ' changes what the screen shows even when it returns True.
            H001403.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001403.Text))
        End If

        H001503.Text = StrConv(H001503.Text, vbNarrow, 0)
        ' H001503 is box 17 of 300. If boxes 1 to 16 passed and this one holds "x", the user is
        ' sent here and not to any later bad box.
        If Not IsNumeric(H001503.Text) Then
            H001503.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001503
            End If
        Else
            H001503.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001503.Text))
        End If

        H001603.Text = StrConv(H001603.Text, vbNarrow, 0)
        ' H001603 is box 18 of 300 and the last of suffix 03. An entry of only full-width spaces
        ' narrows to half-width spaces and still fails, like an empty box.
        If Not IsNumeric(H001603.Text) Then
            H001603.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001603
            End If
        Else
            ' Values from 1 to 999 come back with no separator. "007" becomes "7", so even these
            ' short entries can change shape.
            H001603.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001603.Text))
        End If

        ' Suffix 04 begins after 18 boxes. A bad entry here gets focus only when all 18 passed.
        H001104.Text = StrConv(H001104.Text, vbNarrow, 0)
        ' H001104 is box 19 of 300. The outcome for one box never depends on another. A valid
        ' H001104 is formatted the same way whether or not earlier boxes failed.
        If Not IsNumeric(H001104.Text) Then
            H001104.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001104
            End If
        Else
            ' Format and Parse both run under the same culture in one request. Text produced by
            ' this line is text Decimal.Parse can read again on the next run.
            H001104.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001104.Text))
        End If

        H001204.Text = StrConv(H001204.Text, vbNarrow, 0)
        ' H001204 is box 20 of 300. "4-" is read as -4, and the box shows "-4" afterwards.
        If Not IsNumeric(H001204.Text) Then
            H001204.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001204
            End If
        Else
            H001204.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001204.Text))
        End If

        ' H016104 is box 21 of 300. An exponent form such as "1.5E2" fails, so it is not taken as
        ' 150.
        H016104.Text = StrConv(H016104.Text, vbNarrow, 0)
        If Not IsNumeric(H016104.Text) Then
            H016104.Text = 0
            If flg = False Then
                flg = True
                firstObj = H016104
            End If
        Else
            ' Rounding can turn a small fraction into zero: "0.49" is written back as "0", and the
            ' next check reads 0, not 0.49.
            H016104.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H016104.Text))
        End If

        H001404.Text = StrConv(H001404.Text, vbNarrow, 0)
        ' H001404 is box 22 of 300. Leading and trailing spaces are accepted: " 8 " passes and is
        ' written back as "8" without the spaces.
        If Not IsNumeric(H001404.Text) Then
            H001404.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001404
            End If
        Else
            H001404.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001404.Text))
        End If

        ' H001504 is box 23 of 300. The box becomes the focus target only if all 22 boxes before
        ' it passed.
        H001504.Text = StrConv(H001504.Text, vbNarrow, 0)
        If Not IsNumeric(H001504.Text) Then
            H001504.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001504
            End If
        Else
            ' "250000" is written back as "250,000". That text passes on the next run, so a valid
            ' box does not change again when the check repeats.
            H001504.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001504.Text))
        End If

        H001604.Text = StrConv(H001604.Text, vbNarrow, 0)
        ' H001604 is box 24 of 300. A parenthesised or bracketed value fails the Number style and
        ' is replaced by "0".
        If Not IsNumeric(H001604.Text) Then
            H001604.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001604
            End If
        Else
            H001604.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001604.Text))
        End If

        ' Suffix 05 begins after 24 boxes. A bad entry here gets focus only when all 24 passed.
        H001105.Text = StrConv(H001105.Text, vbNarrow, 0)
        ' H001105 is box 25 of 300, the first of suffix 05. A hexadecimal entry such as "0x1F"
        ' fails, because only decimal digits are read.
        If Not IsNumeric(H001105.Text) Then
            H001105.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001105
            End If
        Else
            ' "1000.4" is written as "1,000", one group separator and no fraction.
            H001105.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001105.Text))
        End If

        H001205.Text = StrConv(H001205.Text, vbNarrow, 0)
        ' H001205 is box 26 of 300. Text that already looks like a result of this function, such
        ' as "12,345", passes and keeps its form.
        If Not IsNumeric(H001205.Text) Then
            H001205.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001205
            End If
        Else
            H001205.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001205.Text))
        End If

        H016105.Text = StrConv(H016105.Text, vbNarrow, 0)
        ' H016105 is box 27 of 300. An entry of only a trailing minus and spaces, such as " - ",
        ' fails, because a sign needs digits next to it.
        If Not IsNumeric(H016105.Text) Then
            H016105.Text = 0
            If flg = False Then
                flg = True
                firstObj = H016105
            End If
        Else
            ' "-0.2" parses to a negative value smaller than one, and the format rounds it to a
            ' whole number with no fraction digits shown.
            H016105.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H016105.Text))
        End If

        H001405.Text = StrConv(H001405.Text, vbNarrow, 0)
        ' H001405 is box 28 of 300. Full-width "－５００" narrows to "-500", passes, and comes back as
        ' "-500".
        If Not IsNumeric(H001405.Text) Then
            H001405.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001405
            End If
        Else
            H001405.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001405.Text))
        End If

        H001505.Text = StrConv(H001505.Text, vbNarrow, 0)
        ' H001505 is box 29 of 300. An entry of thirty 9s overflows Decimal and is reset to 0,
        ' even though it is made only of digits.
        If Not IsNumeric(H001505.Text) Then
            H001505.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001505
            End If
        Else
            H001505.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001505.Text))
        End If

        H001605.Text = StrConv(H001605.Text, vbNarrow, 0)
        ' H001605 is box 30 of 300 and closes suffix 05. A bad entry here is the focus target only
        ' when all 29 earlier boxes passed.
        If Not IsNumeric(H001605.Text) Then
            H001605.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001605
            End If
        Else
            ' "45" stays "45", "4500" becomes "4,500", and "45000.6" becomes "45,001".
            H001605.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001605.Text))
        End If

        ' Suffix 06 begins after 30 boxes. A bad entry here gets focus only when all 30 passed.
        H001106.Text = StrConv(H001106.Text, vbNarrow, 0)
        ' H001106 is box 31 of 300. Narrowing runs on the box's current text each time, so a box
        ' already reset to "0" by an earlier run stays "0".
        If Not IsNumeric(H001106.Text) Then
            H001106.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001106
            End If
        Else
            ' Whole numbers from 1000 up gain separators at every third digit from the right:
            ' 1000000 is shown as "1,000,000".
            H001106.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001106.Text))
        End If

        H001206.Text = StrConv(H001206.Text, vbNarrow, 0)
        ' H001206 is box 32 of 300. An entry such as "1.2.3" holds two decimal points and fails,
        ' so the box is reset.
        If Not IsNumeric(H001206.Text) Then
            H001206.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001206
            End If
        Else
            H001206.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001206.Text))
        End If

        H016106.Text = StrConv(H016106.Text, vbNarrow, 0)
        ' H016106 is box 33 of 300. Of suffix 06, only H001106 and H001206 are tested before it
        ' and can take the focus first.
        If Not IsNumeric(H016106.Text) Then
            H016106.Text = 0
            If flg = False Then
                flg = True
                firstObj = H016106
            End If
        Else
            ' A value typed with a trailing sign and a fraction, "2.6-", is read as -2.6 and
            ' written as "-3".
            H016106.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H016106.Text))
        End If

        H001406.Text = StrConv(H001406.Text, vbNarrow, 0)
        ' H001406 is box 34 of 300. "1 234", with a half-width space as a digit separator, fails
        ' the test and is reset to 0.
        If Not IsNumeric(H001406.Text) Then
            H001406.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001406
            End If
        Else
            H001406.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001406.Text))
        End If

        H001506.Text = StrConv(H001506.Text, vbNarrow, 0)
        ' H001506 is box 35 of 300. Full-width digits are narrowed before the test, so "７７７"
        ' passes as 777 and is not flagged.
        If Not IsNumeric(H001506.Text) Then
            H001506.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001506
            End If
        Else
            H001506.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001506.Text))
        End If

        H001606.Text = StrConv(H001606.Text, vbNarrow, 0)
        ' H001606 is box 36 of 300, the end of suffix 06. A reset here still writes "0" even when
        ' an earlier box already holds the focus.
        If Not IsNumeric(H001606.Text) Then
            H001606.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001606
            End If
        Else
            ' "8.5E1" never reaches this line, since the exponent makes the test fail. Only plain
            ' decimal text is formatted here.
            H001606.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001606.Text))
        End If

        ' Suffix 07 begins after 36 boxes. A bad entry here gets focus only when all 36 passed.
        H001107.Text = StrConv(H001107.Text, vbNarrow, 0)
        ' H001107 is box 37 of 300. If this block is moved in front of suffix 06, a bad H001107
        ' wins the focus over bad boxes of suffix 06.
        If Not IsNumeric(H001107.Text) Then
            H001107.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001107
            End If
        Else
            ' "31.9" becomes "32", and "32" passes and stays "32" on the next run.
            H001107.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001107.Text))
        End If

        H001207.Text = StrConv(H001207.Text, vbNarrow, 0)
        ' H001207 is box 38 of 300. An empty box fails, so a screen left largely blank makes the
        ' function return False after filling those boxes with "0".
        If Not IsNumeric(H001207.Text) Then
            H001207.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001207
            End If
        Else
            H001207.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001207.Text))
        End If

        H016107.Text = StrConv(H016107.Text, vbNarrow, 0)
        ' H016107 is box 39 of 300. A comma alone, ",", is not a number and fails.
        If Not IsNumeric(H016107.Text) Then
            H016107.Text = 0
            If flg = False Then
                flg = True
                firstObj = H016107
            End If
        Else
            H016107.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H016107.Text))
        End If

        H001407.Text = StrConv(H001407.Text, vbNarrow, 0)
        ' H001407 is box 40 of 300. The focus target is decided by check order only, not by which
        ' box the user last edited.
        If Not IsNumeric(H001407.Text) Then
            H001407.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001407
            End If
        Else
            H001407.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001407.Text))
        End If

        H001507.Text = StrConv(H001507.Text, vbNarrow, 0)
        ' H001507 is box 41 of 300. "+0" passes and is written back as "0".
        If Not IsNumeric(H001507.Text) Then
            H001507.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001507
            End If
        Else
            H001507.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001507.Text))
        End If

        H001607.Text = StrConv(H001607.Text, vbNarrow, 0)
        ' H001607 is box 42 of 300 and the last of suffix 07. "7-7" fails, because a sign may
        ' stand only at the start or at the end.
        If Not IsNumeric(H001607.Text) Then
            H001607.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001607
            End If
        Else
            ' "120000.2" is written back as "120,000".
            H001607.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001607.Text))
        End If

        ' Suffix 08 begins after 42 boxes. A bad entry here gets focus only when all 42 passed.
        H001108.Text = StrConv(H001108.Text, vbNarrow, 0)
        ' H001108 is box 43 of 300. Narrowing is applied before the empty test, so a box holding
        ' only full-width spaces fails just as an empty one does.
        If Not IsNumeric(H001108.Text) Then
            H001108.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001108
            End If
        Else
            ' "64" stays "64"; "6400.9" becomes "6,401".
            H001108.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001108.Text))
        End If

        H001208.Text = StrConv(H001208.Text, vbNarrow, 0)
        ' H001208 is box 44 of 300. A currency code such as "JPY 100" fails and the box becomes
        ' "0".
        If Not IsNumeric(H001208.Text) Then
            H001208.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001208
            End If
        Else
            H001208.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001208.Text))
        End If

        H016108.Text = StrConv(H016108.Text, vbNarrow, 0)
        ' H016108 is box 45 of 300. Its result has no effect on H016107 or H016109; each H0161 box
        ' is tested on its own text.
        If Not IsNumeric(H016108.Text) Then
            H016108.Text = 0
            If flg = False Then
                flg = True
                firstObj = H016108
            End If
        Else
            H016108.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H016108.Text))
        End If

        H001408.Text = StrConv(H001408.Text, vbNarrow, 0)
        ' H001408 is box 46 of 300. "5,000.0" passes and comes back as "5,000".
        If Not IsNumeric(H001408.Text) Then
            H001408.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001408
            End If
        Else
            H001408.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001408.Text))
        End If

        H001508.Text = StrConv(H001508.Text, vbNarrow, 0)
        ' H001508 is box 47 of 300. "½" is not a decimal digit and fails.
        If Not IsNumeric(H001508.Text) Then
            H001508.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001508
            End If
        Else
            H001508.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001508.Text))
        End If

        H001608.Text = StrConv(H001608.Text, vbNarrow, 0)
        ' H001608 is box 48 of 300, the end of suffix 08. The focus target can be this box only if
        ' boxes 1 to 47 all passed.
        If Not IsNumeric(H001608.Text) Then
            H001608.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001608
            End If
        Else
            ' "-999.5" is a midpoint case for rounding. Prefer whole-number input when predictable
            ' display matters, since the pattern shows no fraction digits.
            H001608.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001608.Text))
        End If

        ' Suffix 09 begins after 48 boxes. A bad entry here gets focus only when all 48 passed.
        H001109.Text = StrConv(H001109.Text, vbNarrow, 0)
        ' H001109 is box 49 of 300. "12.0-" is read as -12 and written as "-12".
        If Not IsNumeric(H001109.Text) Then
            H001109.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001109
            End If
        Else
            ' "100" stays "100" and "100000" becomes "100,000".
            H001109.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001109.Text))
        End If

        H001209.Text = StrConv(H001209.Text, vbNarrow, 0)
        ' H001209 is box 50 of 300. An entry with a leading sign and white space, " -3 ", passes
        ' and is written back as "-3".
        If Not IsNumeric(H001209.Text) Then
            H001209.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001209
            End If
        Else
            H001209.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001209.Text))
        End If

        H016109.Text = StrConv(H016109.Text, vbNarrow, 0)
        ' H016109 is box 51 of 300. A bad entry here is reset even when the function has already
        ' decided to return False.
        If Not IsNumeric(H016109.Text) Then
            H016109.Text = 0
            If flg = False Then
                flg = True
                firstObj = H016109
            End If
        Else
            H016109.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H016109.Text))
        End If

        H001409.Text = StrConv(H001409.Text, vbNarrow, 0)
        ' H001409 is box 52 of 300. "1e2" fails for the same reason as "1E2": the Number style has
        ' no exponent.
        If Not IsNumeric(H001409.Text) Then
            H001409.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001409
            End If
        Else
            H001409.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001409.Text))
        End If

        H001509.Text = StrConv(H001509.Text, vbNarrow, 0)
        ' H001509 is box 53 of 300. "0.0001" passes and is written back as "0".
        If Not IsNumeric(H001509.Text) Then
            H001509.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001509
            End If
        Else
            H001509.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001509.Text))
        End If

        H001609.Text = StrConv(H001609.Text, vbNarrow, 0)
        ' H001609 is box 54 of 300. A full-width comma narrows to ",", so "１，０００" becomes "1,000"
        ' and passes.
        If Not IsNumeric(H001609.Text) Then
            H001609.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001609
            End If
        Else
            H001609.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001609.Text))
        End If

        ' Suffix 10 begins after 54 boxes. A bad entry here gets focus only when all 54 passed.
        H001110.Text = StrConv(H001110.Text, vbNarrow, 0)
        ' H001110 is box 55 of 300. Entries already grouped by an earlier run pass again, so
        ' running the check twice in a row changes nothing on a valid screen.
        If Not IsNumeric(H001110.Text) Then
            H001110.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001110
            End If
        Else
            ' "2222.2" is written back as "2,222".
            H001110.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001110.Text))
        End If

        H001210.Text = StrConv(H001210.Text, vbNarrow, 0)
        ' H001210 is box 56 of 300. A leading decimal point is accepted: ".8" parses to 0.8 and is
        ' written as "1".
        If Not IsNumeric(H001210.Text) Then
            H001210.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001210
            End If
        Else
            H001210.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001210.Text))
        End If

        H016110.Text = StrConv(H016110.Text, vbNarrow, 0)
        ' H016110 is box 57 of 300. An entry ending in a full-width letter, "５Ｘ", narrows to "5X"
        ' and fails.
        If Not IsNumeric(H016110.Text) Then
            H016110.Text = 0
            If flg = False Then
                flg = True
                firstObj = H016110
            End If
        Else
            H016110.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H016110.Text))
        End If

        H001410.Text = StrConv(H001410.Text, vbNarrow, 0)
        ' H001410 is box 58 of 300. The focus target can be this box only if boxes 1 to 57 all
        ' passed.
        If Not IsNumeric(H001410.Text) Then
            H001410.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001410
            End If
        Else
            H001410.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001410.Text))
        End If

        H001510.Text = StrConv(H001510.Text, vbNarrow, 0)
        ' H001510 is box 59 of 300. An apostrophe used as a digit separator, "1'000", fails and
        ' the box becomes "0".
        If Not IsNumeric(H001510.Text) Then
            H001510.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001510
            End If
        Else
            H001510.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001510.Text))
        End If

        H001610.Text = StrConv(H001610.Text, vbNarrow, 0)
        ' H001610 is box 60 of 300 and the last of suffix 10. After this block, a sixth of the 300
        ' boxes have been processed.
        If Not IsNumeric(H001610.Text) Then
            H001610.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001610
            End If
        Else
            H001610.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001610.Text))
        End If

        ' Suffix 11 begins after 60 boxes. A bad entry here gets focus only when all 60 passed.
        H001111.Text = StrConv(H001111.Text, vbNarrow, 0)
        ' H001111 is box 61 of 300. The test never raises an error. Any text, however long, either
        ' passes or sends the box to the reset.
        If Not IsNumeric(H001111.Text) Then
            H001111.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001111
            End If
        Else
            H001111.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001111.Text))
        End If

        H001211.Text = StrConv(H001211.Text, vbNarrow, 0)
        ' H001211 is box 62 of 300. "10.-" is read as -10: the decimal point and the trailing sign
        ' are both allowed, and the result is "-10".
        If Not IsNumeric(H001211.Text) Then
            H001211.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001211
            End If
        Else
            H001211.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001211.Text))
        End If

        H016111.Text = StrConv(H016111.Text, vbNarrow, 0)
        ' H016111 is box 63 of 300. This box is rewritten by every run, so a value fixed by the
        ' user is formatted on the next call.
        If Not IsNumeric(H016111.Text) Then
            H016111.Text = 0
            If flg = False Then
                flg = True
                firstObj = H016111
            End If
        Else
            H016111.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H016111.Text))
        End If

        H001411.Text = StrConv(H001411.Text, vbNarrow, 0)
        ' H001411 is box 64 of 300. "9,9" is given to TryParse as is; whatever it accepts is then
        ' shown in the grouped pattern, with no fraction digits.
        If Not IsNumeric(H001411.Text) Then
            H001411.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001411
            End If
        Else
            H001411.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001411.Text))
        End If

        H001511.Text = StrConv(H001511.Text, vbNarrow, 0)
        ' H001511 is box 65 of 300. "٣" and other non-ASCII digits that narrowing does not change
        ' fail the test.
        If Not IsNumeric(H001511.Text) Then
            H001511.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001511
            End If
        Else
            H001511.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001511.Text))
        End If

        H001611.Text = StrConv(H001611.Text, vbNarrow, 0)
        ' H001611 is box 66 of 300 and ends suffix 11. Only the first of all failures is
        ' remembered, so a bad box here gets focus only when none of the 65 before it failed.
        If Not IsNumeric(H001611.Text) Then
            H001611.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001611
            End If
        Else
            H001611.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001611.Text))
        End If

        ' Suffix 12 begins after 66 boxes. A bad entry here gets focus only when all 66 passed.
        H001112.Text = StrConv(H001112.Text, vbNarrow, 0)
        ' H001112 is box 67 of 300. "300" stays "300", while "3000" becomes "3,000".
        If Not IsNumeric(H001112.Text) Then
            H001112.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001112
            End If
        Else
            H001112.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001112.Text))
        End If

        H001212.Text = StrConv(H001212.Text, vbNarrow, 0)
        ' H001212 is box 68 of 300. An entry with a trailing currency sign, "500$", fails just
        ' like "$500".
        If Not IsNumeric(H001212.Text) Then
            H001212.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001212
            End If
        Else
            H001212.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001212.Text))
        End If

        H016112.Text = StrConv(H016112.Text, vbNarrow, 0)
        ' H016112 is box 69 of 300. An entry of a sign and a point, "-.", has no digits and fails.
        If Not IsNumeric(H016112.Text) Then
            H016112.Text = 0
            If flg = False Then
                flg = True
                firstObj = H016112
            End If
        Else
            H016112.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H016112.Text))
        End If

        H001412.Text = StrConv(H001412.Text, vbNarrow, 0)
        ' H001412 is box 70 of 300. "-.6" passes and is rounded to "-1" by the format.
        If Not IsNumeric(H001412.Text) Then
            H001412.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001412
            End If
        Else
            H001412.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001412.Text))
        End If

        H001512.Text = StrConv(H001512.Text, vbNarrow, 0)
        ' H001512 is box 71 of 300. Narrowing also affects any full-width letters in the box, but
        ' a letter still fails the test afterwards.
        If Not IsNumeric(H001512.Text) Then
            H001512.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001512
            End If
        Else
            H001512.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001512.Text))
        End If

        H001612.Text = StrConv(H001612.Text, vbNarrow, 0)
        ' H001612 is box 72 of 300, the last of suffix 12. A bad value here becomes the focus
        ' target only when boxes 1 to 71 passed.
        If Not IsNumeric(H001612.Text) Then
            H001612.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001612
            End If
        Else
            H001612.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001612.Text))
        End If

        ' Suffix 13 begins after 72 boxes. A bad entry here gets focus only when all 72 passed.
        H001113.Text = StrConv(H001113.Text, vbNarrow, 0)
        ' H001113 is box 73 of 300. "1,000.75" passes and is written back as "1,001".
        If Not IsNumeric(H001113.Text) Then
            H001113.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001113
            End If
        Else
            H001113.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001113.Text))
        End If

        H001213.Text = StrConv(H001213.Text, vbNarrow, 0)
        ' H001213 is box 74 of 300. Two trailing signs, "5--", fail, so the box is reset to "0".
        If Not IsNumeric(H001213.Text) Then
            H001213.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001213
            End If
        Else
            H001213.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001213.Text))
        End If

        H016113.Text = StrConv(H016113.Text, vbNarrow, 0)
        ' H016113 is box 75 of 300. A value written with an asterisk, "5*2", fails because the
        ' test does not evaluate arithmetic.
        If Not IsNumeric(H016113.Text) Then
            H016113.Text = 0
            If flg = False Then
                flg = True
                firstObj = H016113
            End If
        Else
            H016113.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H016113.Text))
        End If

        H001413.Text = StrConv(H001413.Text, vbNarrow, 0)
        ' H001413 is box 76 of 300. If this box is the first bad one, the warning shows once and
        ' the focus lands here.
        If Not IsNumeric(H001413.Text) Then
            H001413.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001413
            End If
        Else
            H001413.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001413.Text))
        End If

        H001513.Text = StrConv(H001513.Text, vbNarrow, 0)
        ' H001513 is box 77 of 300. "9999999999" passes and is written as "9,999,999,999", beyond
        ' the pattern's own placeholders.
        If Not IsNumeric(H001513.Text) Then
            H001513.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001513
            End If
        Else
            H001513.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001513.Text))
        End If

        H001613.Text = StrConv(H001613.Text, vbNarrow, 0)
        ' H001613 is box 78 of 300, the end of suffix 13. Each box in this suffix is narrowed,
        ' tested and rewritten once per call.
        If Not IsNumeric(H001613.Text) Then
            H001613.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001613
            End If
        Else
            H001613.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001613.Text))
        End If

        ' Suffix 14 begins after 78 boxes. A bad entry here gets focus only when all 78 passed.
        H001114.Text = StrConv(H001114.Text, vbNarrow, 0)
        ' H001114 is box 79 of 300. "00.5" passes, and the format turns it into a whole number
        ' with no leading zeros.
        If Not IsNumeric(H001114.Text) Then
            H001114.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001114
            End If
        Else
            H001114.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001114.Text))
        End If

        H001214.Text = StrConv(H001214.Text, vbNarrow, 0)
        ' H001214 is box 80 of 300. A minus followed by a space, "- 5", fails.
        If Not IsNumeric(H001214.Text) Then
            H001214.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001214
            End If
        Else
            H001214.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001214.Text))
        End If

        H016114.Text = StrConv(H016114.Text, vbNarrow, 0)
        ' H016114 is box 81 of 300. "5-" and "-5" both end as "-5".
        If Not IsNumeric(H016114.Text) Then
            H016114.Text = 0
            If flg = False Then
                flg = True
                firstObj = H016114
            End If
        Else
            H016114.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H016114.Text))
        End If

        H001414.Text = StrConv(H001414.Text, vbNarrow, 0)
        ' H001414 is box 82 of 300. A plus sign at the end, "5+", passes, because a trailing sign
        ' may be positive, and "5" is written back.
        If Not IsNumeric(H001414.Text) Then
            H001414.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001414
            End If
        Else
            H001414.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001414.Text))
        End If

        H001514.Text = StrConv(H001514.Text, vbNarrow, 0)
        ' H001514 is box 83 of 300. The reset and the format both write to this box, but only one
        ' of them runs for each call.
        If Not IsNumeric(H001514.Text) Then
            H001514.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001514
            End If
        Else
            H001514.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001514.Text))
        End If

        H001614.Text = StrConv(H001614.Text, vbNarrow, 0)
        ' H001614 is box 84 of 300 and ends suffix 14. A bad box here loses the focus to any bad
        ' box from suffix 01 to 14 tested earlier.
        If Not IsNumeric(H001614.Text) Then
            H001614.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001614
            End If
        Else
            H001614.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001614.Text))
        End If

        ' Suffix 15 begins after 84 boxes. A bad entry here gets focus only when all 84 passed.
        H001115.Text = StrConv(H001115.Text, vbNarrow, 0)
        ' H001115 is box 85 of 300. "12.345" is written back as "12", since three fraction digits
        ' are not kept.
        If Not IsNumeric(H001115.Text) Then
            H001115.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001115
            End If
        Else
            H001115.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001115.Text))
        End If

        H001215.Text = StrConv(H001215.Text, vbNarrow, 0)
        ' H001215 is box 86 of 300. "+-1" carries two signs and fails.
        If Not IsNumeric(H001215.Text) Then
            H001215.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001215
            End If
        Else
            H001215.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001215.Text))
        End If

        H016115.Text = StrConv(H016115.Text, vbNarrow, 0)
        ' H016115 is box 87 of 300. An entry such as "1,5" is given to TryParse under the current
        ' culture; whatever it accepts comes out grouped by the format.
        If Not IsNumeric(H016115.Text) Then
            H016115.Text = 0
            If flg = False Then
                flg = True
                firstObj = H016115
            End If
        Else
            H016115.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H016115.Text))
        End If

        H001415.Text = StrConv(H001415.Text, vbNarrow, 0)
        ' H001415 is box 88 of 300. "88" stays "88" after the format.
        If Not IsNumeric(H001415.Text) Then
            H001415.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001415
            End If
        Else
            H001415.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001415.Text))
        End If

        H001515.Text = StrConv(H001515.Text, vbNarrow, 0)
        ' H001515 is box 89 of 300. A reset here writes the same "0" a valid zero would get, so
        ' the warning is the only sign the box was bad.
        If Not IsNumeric(H001515.Text) Then
            H001515.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001515
            End If
        Else
            H001515.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001515.Text))
        End If

        H001615.Text = StrConv(H001615.Text, vbNarrow, 0)
        ' H001615 is box 90 of 300 and ends suffix 15. After this block, 30 per cent of the boxes
        ' have been processed.
        If Not IsNumeric(H001615.Text) Then
            H001615.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001615
            End If
        Else
            H001615.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001615.Text))
        End If

        ' Suffix 16 begins after 90 boxes. A bad entry here gets focus only when all 90 passed.
        H001116.Text = StrConv(H001116.Text, vbNarrow, 0)
        ' H001116 is box 91 of 300. "１０００００" narrows to "100000" and is written back as "100,000".
        If Not IsNumeric(H001116.Text) Then
            H001116.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001116
            End If
        Else
            H001116.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001116.Text))
        End If

        H001216.Text = StrConv(H001216.Text, vbNarrow, 0)
        ' H001216 is box 92 of 300. A number with a trailing percent, "50%", fails, so the box is
        ' reset to 0.
        If Not IsNumeric(H001216.Text) Then
            H001216.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001216
            End If
        Else
            H001216.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001216.Text))
        End If

        H016116.Text = StrConv(H016116.Text, vbNarrow, 0)
        ' H016116 is box 93 of 300. It is tested after H001216 and before H001416, so among bad
        ' boxes of suffix 16 it can be beaten only by the first two.
        If Not IsNumeric(H016116.Text) Then
            H016116.Text = 0
            If flg = False Then
                flg = True
                firstObj = H016116
            End If
        Else
            H016116.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H016116.Text))
        End If

        H001416.Text = StrConv(H001416.Text, vbNarrow, 0)
        ' H001416 is box 94 of 300. "   " fails like an empty box and is filled with "0".
        If Not IsNumeric(H001416.Text) Then
            H001416.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001416
            End If
        Else
            H001416.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001416.Text))
        End If

        H001516.Text = StrConv(H001516.Text, vbNarrow, 0)
        ' H001516 is box 95 of 300. "4.4" comes back as "4".
        If Not IsNumeric(H001516.Text) Then
            H001516.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001516
            End If
        Else
            H001516.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001516.Text))
        End If

        H001616.Text = StrConv(H001616.Text, vbNarrow, 0)
        ' H001616 is box 96 of 300, the end of suffix 16. "-" alone fails, even though a sign is
        ' allowed.
        If Not IsNumeric(H001616.Text) Then
            H001616.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001616
            End If
        Else
            H001616.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001616.Text))
        End If

        ' Suffix 17 begins after 96 boxes. A bad entry here gets focus only when all 96 passed.
        H001117.Text = StrConv(H001117.Text, vbNarrow, 0)
        ' H001117 is box 97 of 300. "0.9" becomes "1", and the next run keeps it as "1".
        If Not IsNumeric(H001117.Text) Then
            H001117.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001117
            End If
        Else
            H001117.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001117.Text))
        End If

        H001217.Text = StrConv(H001217.Text, vbNarrow, 0)
        ' H001217 is box 98 of 300. A text date such as "2/3" fails and is replaced by "0".
        If Not IsNumeric(H001217.Text) Then
            H001217.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001217
            End If
        Else
            H001217.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001217.Text))
        End If

        H016117.Text = StrConv(H016117.Text, vbNarrow, 0)
        ' H016117 is box 99 of 300. A long run of fraction digits, "1.00000000001", passes and is
        ' written as "1".
        If Not IsNumeric(H016117.Text) Then
            H016117.Text = 0
            If flg = False Then
                flg = True
                firstObj = H016117
            End If
        Else
            H016117.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H016117.Text))
        End If

        H001417.Text = StrConv(H001417.Text, vbNarrow, 0)
        ' H001417 is box 100 of 300. A third of the walk is done after this box.
        If Not IsNumeric(H001417.Text) Then
            H001417.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001417
            End If
        Else
            H001417.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001417.Text))
        End If

        H001517.Text = StrConv(H001517.Text, vbNarrow, 0)
        ' H001517 is box 101 of 300. "-1,000,000" passes and stays "-1,000,000".
        If Not IsNumeric(H001517.Text) Then
            H001517.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001517
            End If
        Else
            H001517.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001517.Text))
        End If

        H001617.Text = StrConv(H001617.Text, vbNarrow, 0)
        ' H001617 is box 102 of 300, the last of suffix 17. "N/A" fails and becomes "0".
        If Not IsNumeric(H001617.Text) Then
            H001617.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001617
            End If
        Else
            H001617.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001617.Text))
        End If

        ' Suffix 18 begins after 102 boxes. A bad entry here gets focus only when all 102 passed.
        H001118.Text = StrConv(H001118.Text, vbNarrow, 0)
        ' H001118 is box 103 of 300. "12 -" with a space before the sign is tested as is; if
        ' TryParse rejects it, the box is reset.
        If Not IsNumeric(H001118.Text) Then
            H001118.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001118
            End If
        Else
            H001118.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001118.Text))
        End If

        H001218.Text = StrConv(H001218.Text, vbNarrow, 0)
        ' H001218 is box 104 of 300. "5,5,5" is given to TryParse; if it is accepted, the format
        ' rewrites it with standard groups.
        If Not IsNumeric(H001218.Text) Then
            H001218.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001218
            End If
        Else
            H001218.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001218.Text))
        End If

        H016118.Text = StrConv(H016118.Text, vbNarrow, 0)
        ' H016118 is box 105 of 300. A value in full-width with a full-width minus at the end,
        ' "５０－", narrows to "50-" and is read as -50.
        If Not IsNumeric(H016118.Text) Then
            H016118.Text = 0
            If flg = False Then
                flg = True
                firstObj = H016118
            End If
        Else
            H016118.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H016118.Text))
        End If

        H001418.Text = StrConv(H001418.Text, vbNarrow, 0)
        ' H001418 is box 106 of 300. The focus target is this box only when boxes 1 to 105 all
        ' passed.
        If Not IsNumeric(H001418.Text) Then
            H001418.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001418
            End If
        Else
            H001418.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001418.Text))
        End If

        H001518.Text = StrConv(H001518.Text, vbNarrow, 0)
        ' H001518 is box 107 of 300. "00000" passes and becomes "0".
        If Not IsNumeric(H001518.Text) Then
            H001518.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001518
            End If
        Else
            H001518.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001518.Text))
        End If

        H001618.Text = StrConv(H001618.Text, vbNarrow, 0)
        ' H001618 is box 108 of 300 and ends suffix 18. A failing entry is still reset here even
        ' though the return value is already decided.
        If Not IsNumeric(H001618.Text) Then
            H001618.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001618
            End If
        Else
            H001618.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001618.Text))
        End If

        ' Suffix 19 begins after 108 boxes. A bad entry here gets focus only when all 108 passed.
        H001119.Text = StrConv(H001119.Text, vbNarrow, 0)
        ' H001119 is box 109 of 300. "18.18" becomes "18".
        If Not IsNumeric(H001119.Text) Then
            H001119.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001119
            End If
        Else
            H001119.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001119.Text))
        End If

        H001219.Text = StrConv(H001219.Text, vbNarrow, 0)
        ' H001219 is box 110 of 300. An entry with a trailing letter unit, "10kg", fails and the
        ' box becomes "0".
        If Not IsNumeric(H001219.Text) Then
            H001219.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001219
            End If
        Else
            H001219.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001219.Text))
        End If

        H016119.Text = StrConv(H016119.Text, vbNarrow, 0)
        ' H016119 is box 111 of 300. This is the H0161 box of suffix 19, tested third within that
        ' suffix.
        If Not IsNumeric(H016119.Text) Then
            H016119.Text = 0
            If flg = False Then
                flg = True
                firstObj = H016119
            End If
        Else
            H016119.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H016119.Text))
        End If

        H001419.Text = StrConv(H001419.Text, vbNarrow, 0)
        ' H001419 is box 112 of 300. An empty box here is filled with "0" and, if it is the first
        ' bad box, receives the focus.
        If Not IsNumeric(H001419.Text) Then
            H001419.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001419
            End If
        Else
            H001419.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001419.Text))
        End If

        H001519.Text = StrConv(H001519.Text, vbNarrow, 0)
        ' H001519 is box 113 of 300. "2000.1" becomes "2,000".
        If Not IsNumeric(H001519.Text) Then
            H001519.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001519
            End If
        Else
            H001519.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001519.Text))
        End If

        H001619.Text = StrConv(H001619.Text, vbNarrow, 0)
        ' H001619 is box 114 of 300 and ends suffix 19. "0.01-" is read as a tiny negative and
        ' written back as a whole number.
        If Not IsNumeric(H001619.Text) Then
            H001619.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001619
            End If
        Else
            H001619.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001619.Text))
        End If

        ' Suffix 20 begins after 114 boxes. A bad entry here gets focus only when all 114 passed.
        H001120.Text = StrConv(H001120.Text, vbNarrow, 0)
        ' H001120 is box 115 of 300. The first-failure rule means that a bad box here is named
        ' only when all earlier boxes are valid.
        If Not IsNumeric(H001120.Text) Then
            H001120.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001120
            End If
        Else
            H001120.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001120.Text))
        End If

        H001220.Text = StrConv(H001220.Text, vbNarrow, 0)
        ' H001220 is box 116 of 300. "1,2345" is given to TryParse; if it is accepted, the box is
        ' rewritten as "12,345".
        If Not IsNumeric(H001220.Text) Then
            H001220.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001220
            End If
        Else
            H001220.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001220.Text))
        End If

        H016120.Text = StrConv(H016120.Text, vbNarrow, 0)
        ' H016120 is box 117 of 300. "1 2" fails, because the inner space is not allowed.
        If Not IsNumeric(H016120.Text) Then
            H016120.Text = 0
            If flg = False Then
                flg = True
                firstObj = H016120
            End If
        Else
            H016120.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H016120.Text))
        End If

        H001420.Text = StrConv(H001420.Text, vbNarrow, 0)
        ' H001420 is box 118 of 300. "-7.7" comes back as "-8".
        If Not IsNumeric(H001420.Text) Then
            H001420.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001420
            End If
        Else
            H001420.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001420.Text))
        End If

        H001520.Text = StrConv(H001520.Text, vbNarrow, 0)
        ' H001520 is box 119 of 300. "1e0" fails.
        If Not IsNumeric(H001520.Text) Then
            H001520.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001520
            End If
        Else
            H001520.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001520.Text))
        End If

        H001620.Text = StrConv(H001620.Text, vbNarrow, 0)
        ' H001620 is box 120 of 300 and ends suffix 20. Forty per cent of the boxes are processed
        ' after this block.
        If Not IsNumeric(H001620.Text) Then
            H001620.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001620
            End If
        Else
            H001620.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001620.Text))
        End If

        ' Suffix 21 begins after 120 boxes. A bad entry here gets focus only when all 120 passed.
        H001121.Text = StrConv(H001121.Text, vbNarrow, 0)
        ' H001121 is box 121 of 300. "1000000000000" is written back as "1,000,000,000,000",
        ' longer than the pattern's own placeholders.
        If Not IsNumeric(H001121.Text) Then
            H001121.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001121
            End If
        Else
            H001121.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001121.Text))
        End If

        H001221.Text = StrConv(H001221.Text, vbNarrow, 0)
        ' H001221 is box 122 of 300. "ten" fails, because words are not read as numbers.
        If Not IsNumeric(H001221.Text) Then
            H001221.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001221
            End If
        Else
            H001221.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001221.Text))
        End If

        H016121.Text = StrConv(H016121.Text, vbNarrow, 0)
        ' H016121 is box 123 of 300. "+1,000" passes and comes back as "1,000".
        If Not IsNumeric(H016121.Text) Then
            H016121.Text = 0
            If flg = False Then
                flg = True
                firstObj = H016121
            End If
        Else
            H016121.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H016121.Text))
        End If

        H001421.Text = StrConv(H001421.Text, vbNarrow, 0)
        ' H001421 is box 124 of 300. "0.5" is a midpoint case for rounding; whole-number input
        ' avoids depending on how the format rounds it.
        If Not IsNumeric(H001421.Text) Then
            H001421.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001421
            End If
        Else
            H001421.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001421.Text))
        End If

        H001521.Text = StrConv(H001521.Text, vbNarrow, 0)
        ' H001521 is box 125 of 300. "5 5" fails and becomes "0".
        If Not IsNumeric(H001521.Text) Then
            H001521.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001521
            End If
        Else
            H001521.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001521.Text))
        End If

        H001621.Text = StrConv(H001621.Text, vbNarrow, 0)
        ' H001621 is box 126 of 300 and ends suffix 21. A reset here does not affect the boxes
        ' tested before it.
        If Not IsNumeric(H001621.Text) Then
            H001621.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001621
            End If
        Else
            H001621.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001621.Text))
        End If

        ' Suffix 22 begins after 126 boxes. A bad entry here gets focus only when all 126 passed.
        H001122.Text = StrConv(H001122.Text, vbNarrow, 0)
        ' H001122 is box 127 of 300. "22.2" comes back as "22".
        If Not IsNumeric(H001122.Text) Then
            H001122.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001122
            End If
        Else
            H001122.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001122.Text))
        End If

        H001222.Text = StrConv(H001222.Text, vbNarrow, 0)
        ' H001222 is box 128 of 300. "$" alone fails.
        If Not IsNumeric(H001222.Text) Then
            H001222.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001222
            End If
        Else
            H001222.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001222.Text))
        End If

        H016122.Text = StrConv(H016122.Text, vbNarrow, 0)
        ' H016122 is box 129 of 300. An entry with several trailing spaces, "7   ", passes and is
        ' written as "7".
        If Not IsNumeric(H016122.Text) Then
            H016122.Text = 0
            If flg = False Then
                flg = True
                firstObj = H016122
            End If
        Else
            H016122.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H016122.Text))
        End If

        H001422.Text = StrConv(H001422.Text, vbNarrow, 0)
        ' H001422 is box 130 of 300. "９．９" narrows to "9.9" and is written as "10".
        If Not IsNumeric(H001422.Text) Then
            H001422.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001422
            End If
        Else
            H001422.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001422.Text))
        End If

        H001522.Text = StrConv(H001522.Text, vbNarrow, 0)
        ' H001522 is box 131 of 300. "1/2" fails, so fractions typed with a slash are reset.
        If Not IsNumeric(H001522.Text) Then
            H001522.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001522
            End If
        Else
            H001522.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001522.Text))
        End If

        H001622.Text = StrConv(H001622.Text, vbNarrow, 0)
        ' H001622 is box 132 of 300 and ends suffix 22. "-22" stays "-22".
        If Not IsNumeric(H001622.Text) Then
            H001622.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001622
            End If
        Else
            H001622.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001622.Text))
        End If

        ' Suffix 23 begins after 132 boxes. A bad entry here gets focus only when all 132 passed.
        H001123.Text = StrConv(H001123.Text, vbNarrow, 0)
        ' H001123 is box 133 of 300. "2300.0" comes back as "2,300".
        If Not IsNumeric(H001123.Text) Then
            H001123.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001123
            End If
        Else
            H001123.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001123.Text))
        End If

        H001223.Text = StrConv(H001223.Text, vbNarrow, 0)
        ' H001223 is box 134 of 300. "#5" fails and becomes "0".
        If Not IsNumeric(H001223.Text) Then
            H001223.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001223
            End If
        Else
            H001223.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001223.Text))
        End If

        H016123.Text = StrConv(H016123.Text, vbNarrow, 0)
        ' H016123 is box 135 of 300. "999.9" becomes "1,000", gaining a separator through
        ' rounding.
        If Not IsNumeric(H016123.Text) Then
            H016123.Text = 0
            If flg = False Then
                flg = True
                firstObj = H016123
            End If
        Else
            H016123.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H016123.Text))
        End If

        H001423.Text = StrConv(H001423.Text, vbNarrow, 0)
        ' H001423 is box 136 of 300. "0,0" is given to TryParse; if it is accepted, it is written
        ' back as "0".
        If Not IsNumeric(H001423.Text) Then
            H001423.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001423
            End If
        Else
            H001423.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001423.Text))
        End If

        H001523.Text = StrConv(H001523.Text, vbNarrow, 0)
        ' H001523 is box 137 of 300. "5.-" is read as -5 and written back as "-5".
        If Not IsNumeric(H001523.Text) Then
            H001523.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001523
            End If
        Else
            H001523.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001523.Text))
        End If

        H001623.Text = StrConv(H001623.Text, vbNarrow, 0)
        ' H001623 is box 138 of 300 and ends suffix 23. A bad box here is named only if the 137
        ' earlier boxes passed.
        If Not IsNumeric(H001623.Text) Then
            H001623.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001623
            End If
        Else
            H001623.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001623.Text))
        End If

        ' Suffix 24 begins after 138 boxes. A bad entry here gets focus only when all 138 passed.
        H001124.Text = StrConv(H001124.Text, vbNarrow, 0)
        ' H001124 is box 139 of 300. "24" stays "24".
        If Not IsNumeric(H001124.Text) Then
            H001124.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001124
            End If
        Else
            H001124.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001124.Text))
        End If

        H001224.Text = StrConv(H001224.Text, vbNarrow, 0)
        ' H001224 is box 140 of 300. "1.2e3" fails.
        If Not IsNumeric(H001224.Text) Then
            H001224.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001224
            End If
        Else
            H001224.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001224.Text))
        End If

        H016124.Text = StrConv(H016124.Text, vbNarrow, 0)
        ' H016124 is box 141 of 300. "-0.0" parses as zero and shows no fraction digits after the
        ' format.
        If Not IsNumeric(H016124.Text) Then
            H016124.Text = 0
            If flg = False Then
                flg = True
                firstObj = H016124
            End If
        Else
            H016124.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H016124.Text))
        End If

        H001424.Text = StrConv(H001424.Text, vbNarrow, 0)
        ' H001424 is box 142 of 300. "240000" becomes "240,000".
        If Not IsNumeric(H001424.Text) Then
            H001424.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001424
            End If
        Else
            H001424.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001424.Text))
        End If

        H001524.Text = StrConv(H001524.Text, vbNarrow, 0)
        ' H001524 is box 143 of 300. "abc123" fails and becomes "0".
        If Not IsNumeric(H001524.Text) Then
            H001524.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001524
            End If
        Else
            H001524.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001524.Text))
        End If

        H001624.Text = StrConv(H001624.Text, vbNarrow, 0)
        ' H001624 is box 144 of 300 and ends suffix 24. The box is rewritten whether or not an
        ' earlier box failed.
        If Not IsNumeric(H001624.Text) Then
            H001624.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001624
            End If
        Else
            H001624.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001624.Text))
        End If

        ' Suffix 25 begins after 144 boxes. A bad entry here gets focus only when all 144 passed.
        H001125.Text = StrConv(H001125.Text, vbNarrow, 0)
        ' H001125 is box 145 of 300. "2.5e1" fails.
        If Not IsNumeric(H001125.Text) Then
            H001125.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001125
            End If
        Else
            H001125.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001125.Text))
        End If

        H001225.Text = StrConv(H001225.Text, vbNarrow, 0)
        ' H001225 is box 146 of 300. An entry of only full-width digits and a full-width point
        ' passes after narrowing.
        If Not IsNumeric(H001225.Text) Then
            H001225.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001225
            End If
        Else
            H001225.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001225.Text))
        End If

        H016125.Text = StrConv(H016125.Text, vbNarrow, 0)
        ' H016125 is box 147 of 300. "12,500.4" is written back as "12,500".
        If Not IsNumeric(H016125.Text) Then
            H016125.Text = 0
            If flg = False Then
                flg = True
                firstObj = H016125
            End If
        Else
            H016125.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H016125.Text))
        End If

        H001425.Text = StrConv(H001425.Text, vbNarrow, 0)
        ' H001425 is box 148 of 300. "@" fails and becomes "0".
        If Not IsNumeric(H001425.Text) Then
            H001425.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001425
            End If
        Else
            H001425.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001425.Text))
        End If

        H001525.Text = StrConv(H001525.Text, vbNarrow, 0)
        ' H001525 is box 149 of 300. "25-" is written back as "-25".
        If Not IsNumeric(H001525.Text) Then
            H001525.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001525
            End If
        Else
            H001525.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001525.Text))
        End If

        H001625.Text = StrConv(H001625.Text, vbNarrow, 0)
        ' H001625 is box 150 of 300 and ends suffix 25. Half of the walk is done after this box.
        If Not IsNumeric(H001625.Text) Then
            H001625.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001625
            End If
        Else
            H001625.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001625.Text))
        End If

        ' Suffix 26 begins after 150 boxes. A bad entry here gets focus only when all 150 passed.
        H001126.Text = StrConv(H001126.Text, vbNarrow, 0)
        ' H001126 is box 151 of 300. "26.6" comes back as "27".
        If Not IsNumeric(H001126.Text) Then
            H001126.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001126
            End If
        Else
            H001126.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001126.Text))
        End If

        H001226.Text = StrConv(H001226.Text, vbNarrow, 0)
        ' H001226 is box 152 of 300. "(26)" fails.
        If Not IsNumeric(H001226.Text) Then
            H001226.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001226
            End If
        Else
            H001226.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001226.Text))
        End If

        H016126.Text = StrConv(H016126.Text, vbNarrow, 0)
        ' H016126 is box 153 of 300. A bad value here is named only if boxes 1 to 152 passed.
        If Not IsNumeric(H016126.Text) Then
            H016126.Text = 0
            If flg = False Then
                flg = True
                firstObj = H016126
            End If
        Else
            H016126.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H016126.Text))
        End If

        H001426.Text = StrConv(H001426.Text, vbNarrow, 0)
        ' H001426 is box 154 of 300. "2600" comes back as "2,600".
        If Not IsNumeric(H001426.Text) Then
            H001426.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001426
            End If
        Else
            H001426.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001426.Text))
        End If

        H001526.Text = StrConv(H001526.Text, vbNarrow, 0)
        ' H001526 is box 155 of 300. "2 600" fails and becomes "0".
        If Not IsNumeric(H001526.Text) Then
            H001526.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001526
            End If
        Else
            H001526.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001526.Text))
        End If

        H001626.Text = StrConv(H001626.Text, vbNarrow, 0)
        ' H001626 is box 156 of 300 and ends suffix 26. "0.26" comes back as "0".
        If Not IsNumeric(H001626.Text) Then
            H001626.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001626
            End If
        Else
            H001626.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001626.Text))
        End If

        ' Suffix 27 begins after 156 boxes. A bad entry here gets focus only when all 156 passed.
        H001127.Text = StrConv(H001127.Text, vbNarrow, 0)
        ' H001127 is box 157 of 300. "27000000" is written back as "27,000,000".
        If Not IsNumeric(H001127.Text) Then
            H001127.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001127
            End If
        Else
            H001127.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001127.Text))
        End If

        H001227.Text = StrConv(H001227.Text, vbNarrow, 0)
        ' H001227 is box 158 of 300. "27a" fails.
        If Not IsNumeric(H001227.Text) Then
            H001227.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001227
            End If
        Else
            H001227.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001227.Text))
        End If

        H016127.Text = StrConv(H016127.Text, vbNarrow, 0)
        ' H016127 is box 159 of 300. "+27" comes back as "27".
        If Not IsNumeric(H016127.Text) Then
            H016127.Text = 0
            If flg = False Then
                flg = True
                firstObj = H016127
            End If
        Else
            H016127.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H016127.Text))
        End If

        H001427.Text = StrConv(H001427.Text, vbNarrow, 0)
        ' H001427 is box 160 of 300. "-27.2" comes back as "-27".
        If Not IsNumeric(H001427.Text) Then
            H001427.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001427
            End If
        Else
            H001427.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001427.Text))
        End If

        H001527.Text = StrConv(H001527.Text, vbNarrow, 0)
        ' H001527 is box 161 of 300. "2.7E1" fails.
        If Not IsNumeric(H001527.Text) Then
            H001527.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001527
            End If
        Else
            H001527.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001527.Text))
        End If

        H001627.Text = StrConv(H001627.Text, vbNarrow, 0)
        ' H001627 is box 162 of 300 and ends suffix 27. A failing entry here is replaced by "0"
        ' before the next suffix is tested.
        If Not IsNumeric(H001627.Text) Then
            H001627.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001627
            End If
        Else
            H001627.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001627.Text))
        End If

        ' Suffix 28 begins after 162 boxes. A bad entry here gets focus only when all 162 passed.
        H001128.Text = StrConv(H001128.Text, vbNarrow, 0)
        ' H001128 is box 163 of 300. "２８" narrows to "28" and passes.
        If Not IsNumeric(H001128.Text) Then
            H001128.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001128
            End If
        Else
            H001128.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001128.Text))
        End If

        H001228.Text = StrConv(H001228.Text, vbNarrow, 0)
        ' H001228 is box 164 of 300. "28%" fails.
        If Not IsNumeric(H001228.Text) Then
            H001228.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001228
            End If
        Else
            H001228.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001228.Text))
        End If

        H016128.Text = StrConv(H016128.Text, vbNarrow, 0)
        ' H016128 is box 165 of 300. "2,800.9" comes back as "2,801".
        If Not IsNumeric(H016128.Text) Then
            H016128.Text = 0
            If flg = False Then
                flg = True
                firstObj = H016128
            End If
        Else
            H016128.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H016128.Text))
        End If

        H001428.Text = StrConv(H001428.Text, vbNarrow, 0)
        ' H001428 is box 166 of 300. "-2,800" stays "-2,800".
        If Not IsNumeric(H001428.Text) Then
            H001428.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001428
            End If
        Else
            H001428.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001428.Text))
        End If

        H001528.Text = StrConv(H001528.Text, vbNarrow, 0)
        ' H001528 is box 167 of 300. "2-8" fails.
        If Not IsNumeric(H001528.Text) Then
            H001528.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001528
            End If
        Else
            H001528.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001528.Text))
        End If

        H001628.Text = StrConv(H001628.Text, vbNarrow, 0)
        ' H001628 is box 168 of 300 and ends suffix 28. A bad box here is named only when the 167
        ' before it passed.
        If Not IsNumeric(H001628.Text) Then
            H001628.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001628
            End If
        Else
            H001628.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001628.Text))
        End If

        ' Suffix 29 begins after 168 boxes. A bad entry here gets focus only when all 168 passed.
        H001129.Text = StrConv(H001129.Text, vbNarrow, 0)
        ' H001129 is box 169 of 300. "29.9" comes back as "30".
        If Not IsNumeric(H001129.Text) Then
            H001129.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001129
            End If
        Else
            H001129.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001129.Text))
        End If

        H001229.Text = StrConv(H001229.Text, vbNarrow, 0)
        ' H001229 is box 170 of 300. "29." comes back as "29".
        If Not IsNumeric(H001229.Text) Then
            H001229.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001229
            End If
        Else
            H001229.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001229.Text))
        End If

        H016129.Text = StrConv(H016129.Text, vbNarrow, 0)
        ' H016129 is box 171 of 300. "29 " with a trailing space passes and loses the space.
        If Not IsNumeric(H016129.Text) Then
            H016129.Text = 0
            If flg = False Then
                flg = True
                firstObj = H016129
            End If
        Else
            H016129.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H016129.Text))
        End If

        H001429.Text = StrConv(H001429.Text, vbNarrow, 0)
        ' H001429 is box 172 of 300. "2.9.9" fails.
        If Not IsNumeric(H001429.Text) Then
            H001429.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001429
            End If
        Else
            H001429.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001429.Text))
        End If

        H001529.Text = StrConv(H001529.Text, vbNarrow, 0)
        ' H001529 is box 173 of 300. "290000.1" comes back as "290,000".
        If Not IsNumeric(H001529.Text) Then
            H001529.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001529
            End If
        Else
            H001529.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001529.Text))
        End If

        H001629.Text = StrConv(H001629.Text, vbNarrow, 0)
        ' H001629 is box 174 of 300 and ends suffix 29. Only the last full suffix, suffix 30,
        ' still follows with six boxes.
        If Not IsNumeric(H001629.Text) Then
            H001629.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001629
            End If
        Else
            H001629.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001629.Text))
        End If

        ' Suffix 30 begins after 174 boxes. It is the last suffix checked with all six boxes,
        ' including H016130 and H001630.
        H001130.Text = StrConv(H001130.Text, vbNarrow, 0)
        ' H001130 is box 175 of 300. "3000" becomes "3,000".
        If Not IsNumeric(H001130.Text) Then
            H001130.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001130
            End If
        Else
            H001130.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001130.Text))
        End If

        H001230.Text = StrConv(H001230.Text, vbNarrow, 0)
        ' H001230 is box 176 of 300. "x30" fails and becomes "0".
        If Not IsNumeric(H001230.Text) Then
            H001230.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001230
            End If
        Else
            H001230.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001230.Text))
        End If

        H016130.Text = StrConv(H016130.Text, vbNarrow, 0)
        ' H016130 is box 177 of 300 and the last H0161 box this function touches.
        If Not IsNumeric(H016130.Text) Then
            H016130.Text = 0
            If flg = False Then
                flg = True
                firstObj = H016130
            End If
        Else
            H016130.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H016130.Text))
        End If

        H001430.Text = StrConv(H001430.Text, vbNarrow, 0)
        ' H001430 is box 178 of 300. "-30.3" comes back as "-30".
        If Not IsNumeric(H001430.Text) Then
            H001430.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001430
            End If
        Else
            H001430.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001430.Text))
        End If

        H001530.Text = StrConv(H001530.Text, vbNarrow, 0)
        ' H001530 is box 179 of 300. "3e1" fails.
        If Not IsNumeric(H001530.Text) Then
            H001530.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001530
            End If
        Else
            H001530.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001530.Text))
        End If

        H001630.Text = StrConv(H001630.Text, vbNarrow, 0)
        ' H001630 is box 180 of 300 and the last H0016 box this function touches. After it, each
        ' suffix has four boxes.
        If Not IsNumeric(H001630.Text) Then
            H001630.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001630
            End If
        Else
            H001630.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001630.Text))
        End If

        ' Suffix 31 begins after 180 boxes, and a failure here gets focus only when all of them
        ' passed. From here to suffix 60 each suffix has just four boxes: H0011, H0012, H0014 and
        ' H0015. No H0161 or H0016 box with a suffix of 31 or more is narrowed, reset or
        ' reformatted by this function, so such a box keeps whatever text it holds.
        H001131.Text = StrConv(H001131.Text, vbNarrow, 0)
        ' H001131 is box 181 of 300, the first of the four-box part. "31.1" comes back as "31".
        If Not IsNumeric(H001131.Text) Then
            H001131.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001131
            End If
        Else
            ' "310000" becomes "310,000".
            H001131.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001131.Text))
        End If

        H001231.Text = StrConv(H001231.Text, vbNarrow, 0)
        ' H001231 is box 182 of 300. An empty box here is filled with "0".
        If Not IsNumeric(H001231.Text) Then
            H001231.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001231
            End If
        Else
            H001231.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001231.Text))
        End If

        H001431.Text = StrConv(H001431.Text, vbNarrow, 0)
        ' H001431 is box 183 of 300. In this part it is tested right after H0012, since no H0161
        ' box lies between them.
        If Not IsNumeric(H001431.Text) Then
            H001431.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001431
            End If
        Else
            H001431.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001431.Text))
        End If

        H001531.Text = StrConv(H001531.Text, vbNarrow, 0)
        ' H001531 is box 184 of 300 and ends suffix 31. "31-" comes back as "-31".
        If Not IsNumeric(H001531.Text) Then
            H001531.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001531
            End If
        Else
            H001531.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001531.Text))
        End If

        ' Suffix 32 begins after 184 boxes, four per suffix from 31 on. A bad entry here gets
        ' focus only when all 184 passed.
        H001132.Text = StrConv(H001132.Text, vbNarrow, 0)
        ' H001132 is box 185 of 300. "3.2E1" fails.
        If Not IsNumeric(H001132.Text) Then
            H001132.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001132
            End If
        Else
            H001132.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001132.Text))
        End If

        H001232.Text = StrConv(H001232.Text, vbNarrow, 0)
        ' H001232 is box 186 of 300. "３２" narrows to "32" and passes.
        If Not IsNumeric(H001232.Text) Then
            H001232.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001232
            End If
        Else
            H001232.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001232.Text))
        End If

        H001432.Text = StrConv(H001432.Text, vbNarrow, 0)
        ' H001432 is box 187 of 300. "32,000.5" is a midpoint case; whole numbers avoid depending
        ' on how the format rounds.
        If Not IsNumeric(H001432.Text) Then
            H001432.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001432
            End If
        Else
            H001432.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001432.Text))
        End If

        H001532.Text = StrConv(H001532.Text, vbNarrow, 0)
        ' H001532 is box 188 of 300 and ends suffix 32. "32$" fails.
        If Not IsNumeric(H001532.Text) Then
            H001532.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001532
            End If
        Else
            H001532.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001532.Text))
        End If

        ' Suffix 33 begins after 188 boxes. A bad entry here gets focus only when all 188 passed.
        H001133.Text = StrConv(H001133.Text, vbNarrow, 0)
        ' H001133 is box 189 of 300. "33.33" comes back as "33".
        If Not IsNumeric(H001133.Text) Then
            H001133.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001133
            End If
        Else
            H001133.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001133.Text))
        End If

        H001233.Text = StrConv(H001233.Text, vbNarrow, 0)
        ' H001233 is box 190 of 300. "3 3" fails.
        If Not IsNumeric(H001233.Text) Then
            H001233.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001233
            End If
        Else
            H001233.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001233.Text))
        End If

        H001433.Text = StrConv(H001433.Text, vbNarrow, 0)
        ' H001433 is box 191 of 300. "-3300" comes back as "-3,300".
        If Not IsNumeric(H001433.Text) Then
            H001433.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001433
            End If
        Else
            H001433.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001433.Text))
        End If

        H001533.Text = StrConv(H001533.Text, vbNarrow, 0)
        ' H001533 is box 192 of 300 and ends suffix 33. A bad box here is named only if the 191
        ' before it passed.
        If Not IsNumeric(H001533.Text) Then
            H001533.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001533
            End If
        Else
            H001533.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001533.Text))
        End If

        ' Suffix 34 begins after 192 boxes. A bad entry here gets focus only when all 192 passed.
        H001134.Text = StrConv(H001134.Text, vbNarrow, 0)
        ' H001134 is box 193 of 300. "34e" fails.
        If Not IsNumeric(H001134.Text) Then
            H001134.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001134
            End If
        Else
            H001134.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001134.Text))
        End If

        H001234.Text = StrConv(H001234.Text, vbNarrow, 0)
        ' H001234 is box 194 of 300. "+34" comes back as "34".
        If Not IsNumeric(H001234.Text) Then
            H001234.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001234
            End If
        Else
            H001234.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001234.Text))
        End If

        H001434.Text = StrConv(H001434.Text, vbNarrow, 0)
        ' H001434 is box 195 of 300. "34000000" comes back as "34,000,000".
        If Not IsNumeric(H001434.Text) Then
            H001434.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001434
            End If
        Else
            H001434.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001434.Text))
        End If

        H001534.Text = StrConv(H001534.Text, vbNarrow, 0)
        ' H001534 is box 196 of 300 and ends suffix 34. "3.4-" comes back as "-3".
        If Not IsNumeric(H001534.Text) Then
            H001534.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001534
            End If
        Else
            H001534.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001534.Text))
        End If

        ' Suffix 35 begins after 196 boxes. A bad entry here gets focus only when all 196 passed.
        H001135.Text = StrConv(H001135.Text, vbNarrow, 0)
        ' H001135 is box 197 of 300. "35%" fails.
        If Not IsNumeric(H001135.Text) Then
            H001135.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001135
            End If
        Else
            H001135.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001135.Text))
        End If

        H001235.Text = StrConv(H001235.Text, vbNarrow, 0)
        ' H001235 is box 198 of 300. "３５．９" narrows to "35.9" and comes back as "36".
        If Not IsNumeric(H001235.Text) Then
            H001235.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001235
            End If
        Else
            H001235.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001235.Text))
        End If

        H001435.Text = StrConv(H001435.Text, vbNarrow, 0)
        ' H001435 is box 199 of 300. "0035" comes back as "35".
        If Not IsNumeric(H001435.Text) Then
            H001435.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001435
            End If
        Else
            H001435.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001435.Text))
        End If

        H001535.Text = StrConv(H001535.Text, vbNarrow, 0)
        ' H001535 is box 200 of 300 and ends suffix 35. Two thirds of the walk are done after this
        ' box.
        If Not IsNumeric(H001535.Text) Then
            H001535.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001535
            End If
        Else
            H001535.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001535.Text))
        End If

        ' Suffix 36 begins after 200 boxes. A bad entry here gets focus only when all 200 passed.
        H001136.Text = StrConv(H001136.Text, vbNarrow, 0)
        ' H001136 is box 201 of 300. "36,000" stays "36,000".
        If Not IsNumeric(H001136.Text) Then
            H001136.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001136
            End If
        Else
            H001136.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001136.Text))
        End If

        H001236.Text = StrConv(H001236.Text, vbNarrow, 0)
        ' H001236 is box 202 of 300. "36a" fails.
        If Not IsNumeric(H001236.Text) Then
            H001236.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001236
            End If
        Else
            H001236.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001236.Text))
        End If

        H001436.Text = StrConv(H001436.Text, vbNarrow, 0)
        ' H001436 is box 203 of 300. "3600.2" comes back as "3,600".
        If Not IsNumeric(H001436.Text) Then
            H001436.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001436
            End If
        Else
            H001436.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001436.Text))
        End If

        H001536.Text = StrConv(H001536.Text, vbNarrow, 0)
        ' H001536 is box 204 of 300 and ends suffix 36. "-36" stays "-36".
        If Not IsNumeric(H001536.Text) Then
            H001536.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001536
            End If
        Else
            H001536.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001536.Text))
        End If

        ' Suffix 37 begins after 204 boxes. A bad entry here gets focus only when all 204 passed.
        H001137.Text = StrConv(H001137.Text, vbNarrow, 0)
        ' H001137 is box 205 of 300. "37.7" comes back as "38".
        If Not IsNumeric(H001137.Text) Then
            H001137.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001137
            End If
        Else
            H001137.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001137.Text))
        End If

        H001237.Text = StrConv(H001237.Text, vbNarrow, 0)
        ' H001237 is box 206 of 300. "3/7" fails.
        If Not IsNumeric(H001237.Text) Then
            H001237.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001237
            End If
        Else
            H001237.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001237.Text))
        End If

        H001437.Text = StrConv(H001437.Text, vbNarrow, 0)
        ' H001437 is box 207 of 300. "370000000" comes back as "370,000,000".
        If Not IsNumeric(H001437.Text) Then
            H001437.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001437
            End If
        Else
            H001437.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001437.Text))
        End If

        H001537.Text = StrConv(H001537.Text, vbNarrow, 0)
        ' H001537 is box 208 of 300 and ends suffix 37. A bad box here loses the focus to any
        ' earlier bad box.
        If Not IsNumeric(H001537.Text) Then
            H001537.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001537
            End If
        Else
            H001537.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001537.Text))
        End If

        ' Suffix 38 begins after 208 boxes. A bad entry here gets focus only when all 208 passed.
        H001138.Text = StrConv(H001138.Text, vbNarrow, 0)
        ' H001138 is box 209 of 300. "38-" comes back as "-38".
        If Not IsNumeric(H001138.Text) Then
            H001138.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001138
            End If
        Else
            H001138.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001138.Text))
        End If

        H001238.Text = StrConv(H001238.Text, vbNarrow, 0)
        ' H001238 is box 210 of 300. "3.8e2" fails.
        If Not IsNumeric(H001238.Text) Then
            H001238.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001238
            End If
        Else
            H001238.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001238.Text))
        End If

        H001438.Text = StrConv(H001438.Text, vbNarrow, 0)
        ' H001438 is box 211 of 300. "３８００" narrows to "3800" and comes back as "3,800".
        If Not IsNumeric(H001438.Text) Then
            H001438.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001438
            End If
        Else
            H001438.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001438.Text))
        End If

        H001538.Text = StrConv(H001538.Text, vbNarrow, 0)
        ' H001538 is box 212 of 300 and ends suffix 38. " 38 " passes and loses its spaces.
        If Not IsNumeric(H001538.Text) Then
            H001538.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001538
            End If
        Else
            H001538.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001538.Text))
        End If

        ' Suffix 39 begins after 212 boxes. A bad entry here gets focus only when all 212 passed.
        H001139.Text = StrConv(H001139.Text, vbNarrow, 0)
        ' H001139 is box 213 of 300. "3.9" comes back as "4".
        If Not IsNumeric(H001139.Text) Then
            H001139.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001139
            End If
        Else
            H001139.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001139.Text))
        End If

        H001239.Text = StrConv(H001239.Text, vbNarrow, 0)
        ' H001239 is box 214 of 300. "39kg" fails.
        If Not IsNumeric(H001239.Text) Then
            H001239.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001239
            End If
        Else
            H001239.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001239.Text))
        End If

        H001439.Text = StrConv(H001439.Text, vbNarrow, 0)
        ' H001439 is box 215 of 300. "-39.9" comes back as "-40".
        If Not IsNumeric(H001439.Text) Then
            H001439.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001439
            End If
        Else
            H001439.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001439.Text))
        End If

        H001539.Text = StrConv(H001539.Text, vbNarrow, 0)
        ' H001539 is box 216 of 300 and ends suffix 39. A bad box here is named only if the 215
        ' before it passed.
        If Not IsNumeric(H001539.Text) Then
            H001539.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001539
            End If
        Else
            H001539.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001539.Text))
        End If

        ' Suffix 40 begins after 216 boxes. A bad entry here gets focus only when all 216 passed.
        H001140.Text = StrConv(H001140.Text, vbNarrow, 0)
        ' H001140 is box 217 of 300. "40000" comes back as "40,000".
        If Not IsNumeric(H001140.Text) Then
            H001140.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001140
            End If
        Else
            H001140.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001140.Text))
        End If

        H001240.Text = StrConv(H001240.Text, vbNarrow, 0)
        ' H001240 is box 218 of 300. "4 0" fails.
        If Not IsNumeric(H001240.Text) Then
            H001240.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001240
            End If
        Else
            H001240.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001240.Text))
        End If

        H001440.Text = StrConv(H001440.Text, vbNarrow, 0)
        ' H001440 is box 219 of 300. "+40.1" comes back as "40".
        If Not IsNumeric(H001440.Text) Then
            H001440.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001440
            End If
        Else
            H001440.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001440.Text))
        End If

        H001540.Text = StrConv(H001540.Text, vbNarrow, 0)
        ' H001540 is box 220 of 300 and ends suffix 40. "40." comes back as "40".
        If Not IsNumeric(H001540.Text) Then
            H001540.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001540
            End If
        Else
            H001540.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001540.Text))
        End If

        ' Suffix 41 begins after 220 boxes. A bad entry here gets focus only when all 220 passed.
        H001141.Text = StrConv(H001141.Text, vbNarrow, 0)
        ' H001141 is box 221 of 300. "4.1E1" fails.
        If Not IsNumeric(H001141.Text) Then
            H001141.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001141
            End If
        Else
            H001141.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001141.Text))
        End If

        H001241.Text = StrConv(H001241.Text, vbNarrow, 0)
        ' H001241 is box 222 of 300. "410000.4" comes back as "410,000".
        If Not IsNumeric(H001241.Text) Then
            H001241.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001241
            End If
        Else
            H001241.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001241.Text))
        End If

        H001441.Text = StrConv(H001441.Text, vbNarrow, 0)
        ' H001441 is box 223 of 300. "41a" fails.
        If Not IsNumeric(H001441.Text) Then
            H001441.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001441
            End If
        Else
            H001441.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001441.Text))
        End If

        H001541.Text = StrConv(H001541.Text, vbNarrow, 0)
        ' H001541 is box 224 of 300 and ends suffix 41. "-41" stays "-41".
        If Not IsNumeric(H001541.Text) Then
            H001541.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001541
            End If
        Else
            H001541.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001541.Text))
        End If

        ' Suffix 42 begins after 224 boxes. A bad entry here gets focus only when all 224 passed.
        H001142.Text = StrConv(H001142.Text, vbNarrow, 0)
        ' H001142 is box 225 of 300. "４２" narrows to "42" and passes.
        If Not IsNumeric(H001142.Text) Then
            H001142.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001142
            End If
        Else
            H001142.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001142.Text))
        End If

        H001242.Text = StrConv(H001242.Text, vbNarrow, 0)
        ' H001242 is box 226 of 300. "42%" fails.
        If Not IsNumeric(H001242.Text) Then
            H001242.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001242
            End If
        Else
            H001242.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001242.Text))
        End If

        H001442.Text = StrConv(H001442.Text, vbNarrow, 0)
        ' H001442 is box 227 of 300. "4200" comes back as "4,200".
        If Not IsNumeric(H001442.Text) Then
            H001442.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001442
            End If
        Else
            H001442.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001442.Text))
        End If

        H001542.Text = StrConv(H001542.Text, vbNarrow, 0)
        ' H001542 is box 228 of 300 and ends suffix 42. A bad box here is named only if the 227
        ' before it passed.
        If Not IsNumeric(H001542.Text) Then
            H001542.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001542
            End If
        Else
            H001542.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001542.Text))
        End If

        ' Suffix 43 begins after 228 boxes. A bad entry here gets focus only when all 228 passed.
        H001143.Text = StrConv(H001143.Text, vbNarrow, 0)
        ' H001143 is box 229 of 300. "43.8" comes back as "44".
        If Not IsNumeric(H001143.Text) Then
            H001143.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001143
            End If
        Else
            H001143.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001143.Text))
        End If

        H001243.Text = StrConv(H001243.Text, vbNarrow, 0)
        ' H001243 is box 230 of 300. "4-3" fails.
        If Not IsNumeric(H001243.Text) Then
            H001243.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001243
            End If
        Else
            H001243.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001243.Text))
        End If

        H001443.Text = StrConv(H001443.Text, vbNarrow, 0)
        ' H001443 is box 231 of 300. "430000" comes back as "430,000".
        If Not IsNumeric(H001443.Text) Then
            H001443.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001443
            End If
        Else
            H001443.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001443.Text))
        End If

        H001543.Text = StrConv(H001543.Text, vbNarrow, 0)
        ' H001543 is box 232 of 300 and ends suffix 43. "43-" comes back as "-43".
        If Not IsNumeric(H001543.Text) Then
            H001543.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001543
            End If
        Else
            H001543.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001543.Text))
        End If

        ' Suffix 44 begins after 232 boxes. A bad entry here gets focus only when all 232 passed.
        H001144.Text = StrConv(H001144.Text, vbNarrow, 0)
        ' H001144 is box 233 of 300. "4.4e1" fails.
        If Not IsNumeric(H001144.Text) Then
            H001144.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001144
            End If
        Else
            H001144.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001144.Text))
        End If

        H001244.Text = StrConv(H001244.Text, vbNarrow, 0)
        ' H001244 is box 234 of 300. "0044" comes back as "44".
        If Not IsNumeric(H001244.Text) Then
            H001244.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001244
            End If
        Else
            H001244.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001244.Text))
        End If

        H001444.Text = StrConv(H001444.Text, vbNarrow, 0)
        ' H001444 is box 235 of 300. "44000.3" comes back as "44,000".
        If Not IsNumeric(H001444.Text) Then
            H001444.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001444
            End If
        Else
            H001444.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001444.Text))
        End If

        H001544.Text = StrConv(H001544.Text, vbNarrow, 0)
        ' H001544 is box 236 of 300 and ends suffix 44. "(44)" fails.
        If Not IsNumeric(H001544.Text) Then
            H001544.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001544
            End If
        Else
            H001544.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001544.Text))
        End If

        ' Suffix 45 begins after 236 boxes. A bad entry here gets focus only when all 236 passed.
        H001145.Text = StrConv(H001145.Text, vbNarrow, 0)
        ' H001145 is box 237 of 300. "45,000" stays "45,000".
        If Not IsNumeric(H001145.Text) Then
            H001145.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001145
            End If
        Else
            H001145.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001145.Text))
        End If

        H001245.Text = StrConv(H001245.Text, vbNarrow, 0)
        ' H001245 is box 238 of 300. "45a" fails.
        If Not IsNumeric(H001245.Text) Then
            H001245.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001245
            End If
        Else
            H001245.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001245.Text))
        End If

        H001445.Text = StrConv(H001445.Text, vbNarrow, 0)
        ' H001445 is box 239 of 300. "-4.6" comes back as "-5".
        If Not IsNumeric(H001445.Text) Then
            H001445.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001445
            End If
        Else
            H001445.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001445.Text))
        End If

        H001545.Text = StrConv(H001545.Text, vbNarrow, 0)
        ' H001545 is box 240 of 300 and ends suffix 45. Four fifths of the walk are done after
        ' this box.
        If Not IsNumeric(H001545.Text) Then
            H001545.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001545
            End If
        Else
            H001545.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001545.Text))
        End If

        ' Suffix 46 begins after 240 boxes. A bad entry here gets focus only when all 240 passed.
        H001146.Text = StrConv(H001146.Text, vbNarrow, 0)
        ' H001146 is box 241 of 300. "4600000" comes back as "4,600,000".
        If Not IsNumeric(H001146.Text) Then
            H001146.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001146
            End If
        Else
            H001146.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001146.Text))
        End If

        H001246.Text = StrConv(H001246.Text, vbNarrow, 0)
        ' H001246 is box 242 of 300. "4 6" fails.
        If Not IsNumeric(H001246.Text) Then
            H001246.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001246
            End If
        Else
            H001246.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001246.Text))
        End If

        H001446.Text = StrConv(H001446.Text, vbNarrow, 0)
        ' H001446 is box 243 of 300. "+46" comes back as "46".
        If Not IsNumeric(H001446.Text) Then
            H001446.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001446
            End If
        Else
            H001446.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001446.Text))
        End If

        H001546.Text = StrConv(H001546.Text, vbNarrow, 0)
        ' H001546 is box 244 of 300 and ends suffix 46. "46." comes back as "46".
        If Not IsNumeric(H001546.Text) Then
            H001546.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001546
            End If
        Else
            H001546.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001546.Text))
        End If

        ' Suffix 47 begins after 244 boxes. A bad entry here gets focus only when all 244 passed.
        H001147.Text = StrConv(H001147.Text, vbNarrow, 0)
        ' H001147 is box 245 of 300. "47.7" comes back as "48".
        If Not IsNumeric(H001147.Text) Then
            H001147.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001147
            End If
        Else
            H001147.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001147.Text))
        End If

        H001247.Text = StrConv(H001247.Text, vbNarrow, 0)
        ' H001247 is box 246 of 300. "4.7E1" fails.
        If Not IsNumeric(H001247.Text) Then
            H001247.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001247
            End If
        Else
            H001247.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001247.Text))
        End If

        H001447.Text = StrConv(H001447.Text, vbNarrow, 0)
        ' H001447 is box 247 of 300. "４７０００" narrows to "47000" and comes back as "47,000".
        If Not IsNumeric(H001447.Text) Then
            H001447.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001447
            End If
        Else
            H001447.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001447.Text))
        End If

        H001547.Text = StrConv(H001547.Text, vbNarrow, 0)
        ' H001547 is box 248 of 300 and ends suffix 47. A bad box here is named only if the 247
        ' before it passed.
        If Not IsNumeric(H001547.Text) Then
            H001547.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001547
            End If
        Else
            H001547.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001547.Text))
        End If

        ' Suffix 48 begins after 248 boxes. A bad entry here gets focus only when all 248 passed.
        H001148.Text = StrConv(H001148.Text, vbNarrow, 0)
        ' H001148 is box 249 of 300. "48-" comes back as "-48".
        If Not IsNumeric(H001148.Text) Then
            H001148.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001148
            End If
        Else
            H001148.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001148.Text))
        End If

        H001248.Text = StrConv(H001248.Text, vbNarrow, 0)
        ' H001248 is box 250 of 300. "48%" fails.
        If Not IsNumeric(H001248.Text) Then
            H001248.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001248
            End If
        Else
            H001248.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001248.Text))
        End If

        H001448.Text = StrConv(H001448.Text, vbNarrow, 0)
        ' H001448 is box 251 of 300. "4800.1" comes back as "4,800".
        If Not IsNumeric(H001448.Text) Then
            H001448.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001448
            End If
        Else
            H001448.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001448.Text))
        End If

        H001548.Text = StrConv(H001548.Text, vbNarrow, 0)
        ' H001548 is box 252 of 300 and ends suffix 48. "48kg" fails.
        If Not IsNumeric(H001548.Text) Then
            H001548.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001548
            End If
        Else
            H001548.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001548.Text))
        End If

        ' Suffix 49 begins after 252 boxes. A bad entry here gets focus only when all 252 passed.
        H001149.Text = StrConv(H001149.Text, vbNarrow, 0)
        ' H001149 is box 253 of 300. "49,000" stays "49,000".
        If Not IsNumeric(H001149.Text) Then
            H001149.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001149
            End If
        Else
            H001149.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001149.Text))
        End If

        H001249.Text = StrConv(H001249.Text, vbNarrow, 0)
        ' H001249 is box 254 of 300. "4/9" fails.
        If Not IsNumeric(H001249.Text) Then
            H001249.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001249
            End If
        Else
            H001249.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001249.Text))
        End If

        H001449.Text = StrConv(H001449.Text, vbNarrow, 0)
        ' H001449 is box 255 of 300. "-49.1" comes back as "-49".
        If Not IsNumeric(H001449.Text) Then
            H001449.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001449
            End If
        Else
            H001449.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001449.Text))
        End If

        H001549.Text = StrConv(H001549.Text, vbNarrow, 0)
        ' H001549 is box 256 of 300 and ends suffix 49. "0049" comes back as "49".
        If Not IsNumeric(H001549.Text) Then
            H001549.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001549
            End If
        Else
            H001549.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001549.Text))
        End If

        ' Suffix 50 begins after 256 boxes. A bad entry here gets focus only when all 256 passed.
        H001150.Text = StrConv(H001150.Text, vbNarrow, 0)
        ' H001150 is box 257 of 300. "50000" comes back as "50,000".
        If Not IsNumeric(H001150.Text) Then
            H001150.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001150
            End If
        Else
            H001150.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001150.Text))
        End If

        H001250.Text = StrConv(H001250.Text, vbNarrow, 0)
        ' H001250 is box 258 of 300. "5e1" fails.
        If Not IsNumeric(H001250.Text) Then
            H001250.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001250
            End If
        Else
            H001250.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001250.Text))
        End If

        H001450.Text = StrConv(H001450.Text, vbNarrow, 0)
        ' H001450 is box 259 of 300. "５０．８" narrows to "50.8" and comes back as "51".
        If Not IsNumeric(H001450.Text) Then
            H001450.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001450
            End If
        Else
            H001450.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001450.Text))
        End If

        H001550.Text = StrConv(H001550.Text, vbNarrow, 0)
        ' H001550 is box 260 of 300 and ends suffix 50. A bad box here is named only if the 259
        ' before it passed.
        If Not IsNumeric(H001550.Text) Then
            H001550.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001550
            End If
        Else
            H001550.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001550.Text))
        End If

        ' Suffix 51 begins after 260 boxes. A bad entry here gets focus only when all 260 passed.
        H001151.Text = StrConv(H001151.Text, vbNarrow, 0)
        ' H001151 is box 261 of 300. "51." comes back as "51".
        If Not IsNumeric(H001151.Text) Then
            H001151.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001151
            End If
        Else
            H001151.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001151.Text))
        End If

        H001251.Text = StrConv(H001251.Text, vbNarrow, 0)
        ' H001251 is box 262 of 300. "5 1" fails.
        If Not IsNumeric(H001251.Text) Then
            H001251.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001251
            End If
        Else
            H001251.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001251.Text))
        End If

        H001451.Text = StrConv(H001451.Text, vbNarrow, 0)
        ' H001451 is box 263 of 300. "510000" comes back as "510,000".
        If Not IsNumeric(H001451.Text) Then
            H001451.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001451
            End If
        Else
            H001451.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001451.Text))
        End If

        H001551.Text = StrConv(H001551.Text, vbNarrow, 0)
        ' H001551 is box 264 of 300 and ends suffix 51. "51-" comes back as "-51".
        If Not IsNumeric(H001551.Text) Then
            H001551.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001551
            End If
        Else
            H001551.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001551.Text))
        End If

        ' Suffix 52 begins after 264 boxes. A bad entry here gets focus only when all 264 passed.
        H001152.Text = StrConv(H001152.Text, vbNarrow, 0)
        ' H001152 is box 265 of 300. "52.2" comes back as "52".
        If Not IsNumeric(H001152.Text) Then
            H001152.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001152
            End If
        Else
            H001152.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001152.Text))
        End If

        H001252.Text = StrConv(H001252.Text, vbNarrow, 0)
        ' H001252 is box 266 of 300. "52a" fails.
        If Not IsNumeric(H001252.Text) Then
            H001252.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001252
            End If
        Else
            H001252.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001252.Text))
        End If

        H001452.Text = StrConv(H001452.Text, vbNarrow, 0)
        ' H001452 is box 267 of 300. "+5200" comes back as "5,200".
        If Not IsNumeric(H001452.Text) Then
            H001452.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001452
            End If
        Else
            H001452.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001452.Text))
        End If

        H001552.Text = StrConv(H001552.Text, vbNarrow, 0)
        ' H001552 is box 268 of 300 and ends suffix 52. "(52)" fails.
        If Not IsNumeric(H001552.Text) Then
            H001552.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001552
            End If
        Else
            H001552.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001552.Text))
        End If

        ' Suffix 53 begins after 268 boxes. A bad entry here gets focus only when all 268 passed.
        H001153.Text = StrConv(H001153.Text, vbNarrow, 0)
        ' H001153 is box 269 of 300. "5300000" comes back as "5,300,000".
        If Not IsNumeric(H001153.Text) Then
            H001153.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001153
            End If
        Else
            H001153.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001153.Text))
        End If

        H001253.Text = StrConv(H001253.Text, vbNarrow, 0)
        ' H001253 is box 270 of 300. "5.3E1" fails.
        If Not IsNumeric(H001253.Text) Then
            H001253.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001253
            End If
        Else
            H001253.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001253.Text))
        End If

        H001453.Text = StrConv(H001453.Text, vbNarrow, 0)
        ' H001453 is box 271 of 300. "-53" stays "-53".
        If Not IsNumeric(H001453.Text) Then
            H001453.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001453
            End If
        Else
            H001453.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001453.Text))
        End If

        H001553.Text = StrConv(H001553.Text, vbNarrow, 0)
        ' H001553 is box 272 of 300 and ends suffix 53. A bad box here is named only if the 271
        ' before it passed.
        If Not IsNumeric(H001553.Text) Then
            H001553.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001553
            End If
        Else
            H001553.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001553.Text))
        End If

        ' Suffix 54 begins after 272 boxes. A bad entry here gets focus only when all 272 passed.
        H001154.Text = StrConv(H001154.Text, vbNarrow, 0)
        ' H001154 is box 273 of 300. "５４" narrows to "54" and passes.
        If Not IsNumeric(H001154.Text) Then
            H001154.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001154
            End If
        Else
            H001154.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001154.Text))
        End If

        H001254.Text = StrConv(H001254.Text, vbNarrow, 0)
        ' H001254 is box 274 of 300. "54%" fails.
        If Not IsNumeric(H001254.Text) Then
            H001254.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001254
            End If
        Else
            H001254.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001254.Text))
        End If

        H001454.Text = StrConv(H001454.Text, vbNarrow, 0)
        ' H001454 is box 275 of 300. "54000.2" comes back as "54,000".
        If Not IsNumeric(H001454.Text) Then
            H001454.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001454
            End If
        Else
            H001454.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001454.Text))
        End If

        H001554.Text = StrConv(H001554.Text, vbNarrow, 0)
        ' H001554 is box 276 of 300 and ends suffix 54. "54kg" fails.
        If Not IsNumeric(H001554.Text) Then
            H001554.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001554
            End If
        Else
            H001554.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001554.Text))
        End If

        ' Suffix 55 begins after 276 boxes. A bad entry here gets focus only when all 276 passed.
        H001155.Text = StrConv(H001155.Text, vbNarrow, 0)
        ' H001155 is box 277 of 300. "55.9" comes back as "56".
        If Not IsNumeric(H001155.Text) Then
            H001155.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001155
            End If
        Else
            H001155.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001155.Text))
        End If

        H001255.Text = StrConv(H001255.Text, vbNarrow, 0)
        ' H001255 is box 278 of 300. "5-5" fails.
        If Not IsNumeric(H001255.Text) Then
            H001255.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001255
            End If
        Else
            H001255.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001255.Text))
        End If

        H001455.Text = StrConv(H001455.Text, vbNarrow, 0)
        ' H001455 is box 279 of 300. "0055" comes back as "55".
        If Not IsNumeric(H001455.Text) Then
            H001455.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001455
            End If
        Else
            H001455.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001455.Text))
        End If

        H001555.Text = StrConv(H001555.Text, vbNarrow, 0)
        ' H001555 is box 280 of 300 and ends suffix 55. "550000" comes back as "550,000".
        If Not IsNumeric(H001555.Text) Then
            H001555.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001555
            End If
        Else
            H001555.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001555.Text))
        End If

        ' Suffix 56 begins after 280 boxes. A bad entry here gets focus only when all 280 passed.
        H001156.Text = StrConv(H001156.Text, vbNarrow, 0)
        ' H001156 is box 281 of 300. "56-" comes back as "-56".
        If Not IsNumeric(H001156.Text) Then
            H001156.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001156
            End If
        Else
            H001156.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001156.Text))
        End If

        H001256.Text = StrConv(H001256.Text, vbNarrow, 0)
        ' H001256 is box 282 of 300. "5 6" fails.
        If Not IsNumeric(H001256.Text) Then
            H001256.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001256
            End If
        Else
            H001256.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001256.Text))
        End If

        H001456.Text = StrConv(H001456.Text, vbNarrow, 0)
        ' H001456 is box 283 of 300. "5600.7" comes back as "5,601".
        If Not IsNumeric(H001456.Text) Then
            H001456.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001456
            End If
        Else
            H001456.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001456.Text))
        End If

        H001556.Text = StrConv(H001556.Text, vbNarrow, 0)
        ' H001556 is box 284 of 300 and ends suffix 56. A bad box here is named only if the 283
        ' before it passed.
        If Not IsNumeric(H001556.Text) Then
            H001556.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001556
            End If
        Else
            H001556.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001556.Text))
        End If

        ' Suffix 57 begins after 284 boxes. A bad entry here gets focus only when all 284 passed.
        H001157.Text = StrConv(H001157.Text, vbNarrow, 0)
        ' H001157 is box 285 of 300. "57,000" stays "57,000".
        If Not IsNumeric(H001157.Text) Then
            H001157.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001157
            End If
        Else
            H001157.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001157.Text))
        End If

        H001257.Text = StrConv(H001257.Text, vbNarrow, 0)
        ' H001257 is box 286 of 300. "5.7e1" fails.
        If Not IsNumeric(H001257.Text) Then
            H001257.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001257
            End If
        Else
            H001257.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001257.Text))
        End If

        H001457.Text = StrConv(H001457.Text, vbNarrow, 0)
        ' H001457 is box 287 of 300. "+57.3" comes back as "57".
        If Not IsNumeric(H001457.Text) Then
            H001457.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001457
            End If
        Else
            H001457.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001457.Text))
        End If

        H001557.Text = StrConv(H001557.Text, vbNarrow, 0)
        ' H001557 is box 288 of 300 and ends suffix 57. "57a" fails.
        If Not IsNumeric(H001557.Text) Then
            H001557.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001557
            End If
        Else
            H001557.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001557.Text))
        End If

        ' Suffix 58 begins after 288 boxes. A bad entry here gets focus only when all 288 passed.
        H001158.Text = StrConv(H001158.Text, vbNarrow, 0)
        ' H001158 is box 289 of 300. "５８０００" narrows to "58000" and comes back as "58,000".
        If Not IsNumeric(H001158.Text) Then
            H001158.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001158
            End If
        Else
            H001158.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001158.Text))
        End If

        H001258.Text = StrConv(H001258.Text, vbNarrow, 0)
        ' H001258 is box 290 of 300. "58%" fails.
        If Not IsNumeric(H001258.Text) Then
            H001258.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001258
            End If
        Else
            H001258.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001258.Text))
        End If

        H001458.Text = StrConv(H001458.Text, vbNarrow, 0)
        ' H001458 is box 291 of 300. "-5.8" comes back as "-6".
        If Not IsNumeric(H001458.Text) Then
            H001458.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001458
            End If
        Else
            H001458.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001458.Text))
        End If

        H001558.Text = StrConv(H001558.Text, vbNarrow, 0)
        ' H001558 is box 292 of 300 and ends suffix 58. "58." comes back as "58".
        If Not IsNumeric(H001558.Text) Then
            H001558.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001558
            End If
        Else
            H001558.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001558.Text))
        End If

        ' Suffix 59 begins after 292 boxes. A bad entry here gets focus only when all 292 passed.
        H001159.Text = StrConv(H001159.Text, vbNarrow, 0)
        ' H001159 is box 293 of 300. "590000" comes back as "590,000".
        If Not IsNumeric(H001159.Text) Then
            H001159.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001159
            End If
        Else
            H001159.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001159.Text))
        End If

        H001259.Text = StrConv(H001259.Text, vbNarrow, 0)
        ' H001259 is box 294 of 300. "5/9" fails.
        If Not IsNumeric(H001259.Text) Then
            H001259.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001259
            End If
        Else
            H001259.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001259.Text))
        End If

        H001459.Text = StrConv(H001459.Text, vbNarrow, 0)
        ' H001459 is box 295 of 300. "59.1" comes back as "59".
        If Not IsNumeric(H001459.Text) Then
            H001459.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001459
            End If
        Else
            H001459.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001459.Text))
        End If

        H001559.Text = StrConv(H001559.Text, vbNarrow, 0)
        ' H001559 is box 296 of 300 and ends suffix 59. A bad box here is named only if the 295
        ' before it passed.
        If Not IsNumeric(H001559.Text) Then
            H001559.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001559
            End If
        Else
            H001559.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001559.Text))
        End If

        ' Suffix 60 begins after 296 boxes and closes the walk. Its last box, H001560, is the
        ' 300th, so a failure there gets focus only when all 299 before it passed.
        H001160.Text = StrConv(H001160.Text, vbNarrow, 0)
        ' H001160 is box 297 of 300. "60-" comes back as "-60".
        If Not IsNumeric(H001160.Text) Then
            H001160.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001160
            End If
        Else
            ' "6000000" comes back as "6,000,000".
            H001160.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001160.Text))
        End If

        H001260.Text = StrConv(H001260.Text, vbNarrow, 0)
        ' H001260 is box 298 of 300. "6e1" fails.
        If Not IsNumeric(H001260.Text) Then
            H001260.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001260
            End If
        Else
            ' "0060" comes back as "60".
            H001260.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001260.Text))
        End If

        H001460.Text = StrConv(H001460.Text, vbNarrow, 0)
        ' H001460 is box 299 of 300. "60kg" fails and becomes "0".
        If Not IsNumeric(H001460.Text) Then
            H001460.Text = 0
            If flg = False Then
                flg = True
                firstObj = H001460
            End If
        Else
            ' "60000.6" comes back as "60,001".
            H001460.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001460.Text))
        End If

        H001560.Text = StrConv(H001560.Text, vbNarrow, 0)
        ' H001560 is the final box. An empty entry here still fails and is filled with "0", even
        ' when all other boxes passed.
        If Not IsNumeric(H001560.Text) Then
            H001560.Text = 0
            If flg = False Then
                flg = True
                ' This is the latest point where the focus target can be set. After it, the result
                ' depends only on flg.
                firstObj = H001560
            End If
        Else
            ' "6,000" stays "6,000". This is the last text written by the function before the
            ' warning decision.
            H001560.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001560.Text))
        End If

        ' Reached only after all 300 boxes are processed, so the warning appears once however many
        ' boxes failed. Each box already shows either its formatted value or 0. Because flg and
        ' firstObj are always set together, firstObj holds a box whenever this branch runs.
        If flg = True Then
            'メッセージ出力
            Call JMsgBox("データチェック", "入力内容を確認して下さい。")

            'フォーカスセット
            firstObj.Focus()

            '初期区分の設定
            Gamen_Check = False
            ' Leaves before the success result below. The caller gets False, but the boxes have
            ' already been rewritten, including the reset ones.
            Exit Function
        End If

        ' Reached only when no box failed, so every box checked above now holds grouped
        ' whole-number text that Decimal.Parse can read again.
        Gamen_Check = True

    End Function

End Class
