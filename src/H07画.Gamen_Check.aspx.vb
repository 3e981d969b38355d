Imports System.Data.SqlClient
Imports System.Math
Imports SELNETIX.CommonUtility

Partial Public Class H07画
    Inherits System.Web.UI.Page

    ''' <summary>画面チェック</summary>
    Private Function Gamen_Check() As Boolean
        ' Every amount box is checked and rewritten in a fixed order, and the function returns
        ' True only when every box held a number. There is no early exit: after a failure the
        ' remaining boxes are still converted and formatted or set to 0, so the whole page is
        ' rewritten in one pass.
        Dim ErrFirstFocus As Boolean = False        'エラーのあった最初の項目へフォーカスをあてる
        ' This is set in the same step that sets ErrFirstFocus to True, so it is never Nothing
        ' while that flag is True. The Focus call at the end relies on this.
        Dim FirstFocusControl As TextBox = Nothing  'エラーのあった最初の項目の名前
        ' Numeric test used by every box below. It accepts the same text that Decimal.Parse reads
        ' (Number style, current culture), so the formatting step only ever sees text it can parse.
        Dim parsedValue As Decimal
        ' Because this lambda is a local named IsNumeric, it hides the Visual Basic runtime
        ' function of the same name for the whole method, so every IsNumeric call below runs
        ' Decimal.TryParse. That overload allows white space before and after the number, one sign
        ' before or after the digits, one decimal point and group separators. It rejects currency
        ' symbols, parentheses and exponents: "5-" passes as -5, while "(5)" and "1E3" fail.
        ' parsedValue is overwritten on every call, and the formatting branch parses the text
        ' again instead of reading it.
        Dim IsNumeric As Func(Of String, Boolean) = Function(s As String) Decimal.TryParse(s, parsedValue)

        ' Full-width characters are converted to half-width before the test, so digits, commas,
        ' points, signs and spaces typed in full-width form are judged and parsed as ordinary
        ' ones. A full-width space becomes a normal space, which both IsNumeric and Decimal.Parse
        ' allow around the number. The converted text is written back to the box, so it stays on
        ' the page whichever branch runs.
        H0012.Text = StrConv(H0012.Text, VbStrConv.Narrow)
        ' An empty box fails IsNumeric, so a blank field counts as an error: it becomes 0 and the
        ' check message is shown. Text with group separators from an earlier pass, such as
        ' "1,234,567", passes here and also in Decimal.Parse below, because Decimal.Parse(String)
        ' accepts thousands separators, a leading sign, a decimal point and surrounding spaces.
        ' That lets a formatted value go through this check again on every postback without being
        ' flagged.
        If IsNumeric(H0012.Text) = False Then
            ' The Integer 0 is implicitly converted to the text "0". The typed entry is discarded,
            ' so after the message the box shows 0 and not what the user entered.
            H0012.Text = 0
            ' Only the first failing box in block order is kept for the cursor. Later failures are
            ' still reset to 0 but do not change the target, so moving a block up or down changes
            ' which box gets focus when several are wrong.
            If ErrFirstFocus = False Then
                ' The flag is a local, so it starts False on every call and is only ever raised,
                ' never lowered, within one call. An earlier failure does not carry over: on the
                ' next postback each box is judged only by the text it then holds.
                ErrFirstFocus = True
                ' The control instance is kept rather than its ID, so the Focus call at the end
                ' needs no lookup and acts on the box of this request.
                FirstFocusControl = H0012
            End If
        Else
            ' With no decimal placeholder the fraction is rounded off, and group separators are
            ' inserted every three digits, e.g. 1234567.6 becomes "1,234,568" and -1234 becomes
            ' "-1,234". The final 0 placeholder makes a zero value show as "0" rather than an
            ' empty string. Both the parse and the format use the current culture, so the
            ' separator written here is the one Decimal.Parse accepts on the next pass.
            H0012.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0012.Text))
        End If
        ' Each box is checked on its own with the same steps. Its place in this sequence is its
        ' only link to the others, since it decides cursor priority.
        H0016.Text = StrConv(H0016.Text, VbStrConv.Narrow)
        ' Worked example: full-width "１２３４５" became "12345" in the step above, passes here, and
        ' the Else branch writes "12,345" back to the box.
        If IsNumeric(H0016.Text) = False Then
            ' A box reset to "0" passes this test on the next call and is rewritten as "0". It is
            ' flagged again only if the user then types something that is not a number.
            H0016.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                ' If H0012 also failed, this block is skipped and H0016 is reset without taking
                ' the cursor. If H0012 was valid, H0016 becomes the target, and H0023 and every
                ' later box can no longer take it.
                FirstFocusControl = H0016
            End If
        Else
            ' The dropped fraction is rounded half away from zero: "2.5" becomes "3", "-2.5"
            ' becomes "-3", "0.49" becomes "0", and "999.5" becomes "1,000", gaining a group
            ' separator. The text left in the box is always a whole number, so a later parse of
            ' this box never sees a fraction.
            H0016.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0016.Text))
        End If
        ' A box holding only spaces, whether typed as normal or full-width spaces, is still all
        ' spaces after this step. It therefore fails the test below just like an empty box and is
        ' reset to 0.
        H0023.Text = StrConv(H0023.Text, VbStrConv.Narrow)
        ' Text that a person reads as a number can still fail here. "¥100" with a currency sign,
        ' "1 000" with a space between digits, "1.2.3" with two points and "-5-" with two signs
        ' are all rejected, and the box becomes 0.
        If IsNumeric(H0023.Text) = False Then
            H0023.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                ' H0023 takes the cursor only when both H0012 and H0016 passed. If all three fail,
                ' the target stays H0012.
                FirstFocusControl = H0023
            End If
        Else
            ' The parse accepts a trailing sign and the format moves it to the front: "500-" is
            ' read as -500 and written back as "-500". A leading "+" is accepted and dropped, so
            ' "+7" becomes "7". Leading zeros vanish, so "007" becomes "7".
            H0023.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0023.Text))
        End If
        ' From here the boxes come in groups of three with the same number at the end, e.g.
        ' H104401, H104801 and H104901. Within a group the order is 44, 48, 49, and that order
        ' decides cursor priority between them.
        H104401.Text = StrConv(H104401.Text, VbStrConv.Narrow)
        ' Worked example for the first group, with all earlier boxes valid: H104401 holds "abc",
        ' H104801 holds "12" and H104901 holds "xyz". H104401 and H104901 both become "0", H104801
        ' becomes "12", and the cursor goes to H104401.
        If IsNumeric(H104401.Text) = False Then
            ' The reset replaces the whole entry, including any part that was numeric, so "12a"
            ' becomes "0" and not "12".
            H104401.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H104401
            End If
        Else
            ' This pattern has fewer # signs than the one above, but # signs do not cap the number
            ' of digits, so the output is the same: 12345678901 becomes "12,345,678,901" under
            ' either pattern.
            H104401.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H104401.Text))
        End If
        ' The parse does not check where group separators sit, only that they follow a digit and
        ' come before the decimal point. So "1,2,3" is read as 123 and rewritten as "123", while
        ' ",5" with a leading separator fails and is reset.
        H104801.Text = StrConv(H104801.Text, VbStrConv.Narrow)
        If IsNumeric(H104801.Text) = False Then
            H104801.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H104801
            End If
        Else
            H104801.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H104801.Text))
        End If
        ' Full-width punctuation is converted along with the digits. "１，０００．５" becomes "1,000.5"
        ' here, passes the test, and is written back as "1,001" after rounding.
        H104901.Text = StrConv(H104901.Text, VbStrConv.Narrow)
        ' An entry with more digits than Decimal can hold, such as a 1 followed by thirty zeros,
        ' makes TryParse return False. The box is reset to 0 here, so the Decimal.Parse in the
        ' Else branch never receives it.
        If IsNumeric(H104901.Text) = False Then
            H104901.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H104901
            End If
        Else
            H104901.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H104901.Text))
        End If
        ' Group 02 is checked only after all of group 01 is done, so an error in H104901 takes the
        ' cursor ahead of any error in H104402, even though H104402 sits in the first column.
        H104402.Text = StrConv(H104402.Text, VbStrConv.Narrow)
        If IsNumeric(H104402.Text) = False Then
            H104402.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H104402
            End If
        Else
            H104402.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H104402.Text))
        End If
        H104802.Text = StrConv(H104802.Text, VbStrConv.Narrow)
        If IsNumeric(H104802.Text) = False Then
            H104802.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H104802
            End If
        Else
            H104802.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H104802.Text))
        End If
        H104902.Text = StrConv(H104902.Text, VbStrConv.Narrow)
        If IsNumeric(H104902.Text) = False Then
            H104902.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H104902
            End If
        Else
            ' Example with a large negative entry: "-98765432109" passes the test and is written
            ' back as "-98,765,432,109", with the sign kept ahead of the first digit.
            H104902.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H104902.Text))
        End If
        H104403.Text = StrConv(H104403.Text, VbStrConv.Narrow)
        If IsNumeric(H104403.Text) = False Then
            H104403.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H104403
            End If
        Else
            H104403.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H104403.Text))
        End If
        H104803.Text = StrConv(H104803.Text, VbStrConv.Narrow)
        If IsNumeric(H104803.Text) = False Then
            H104803.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H104803
            End If
        Else
            H104803.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H104803.Text))
        End If
        H104903.Text = StrConv(H104903.Text, VbStrConv.Narrow)
        If IsNumeric(H104903.Text) = False Then
            H104903.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H104903
            End If
        Else
            ' The whole value is parsed before rounding, so "12.4999" becomes "12" while "12.5"
            ' becomes "13".
            H104903.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H104903.Text))
        End If
        H104404.Text = StrConv(H104404.Text, VbStrConv.Narrow)
        If IsNumeric(H104404.Text) = False Then
            H104404.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H104404
            End If
        Else
            H104404.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H104404.Text))
        End If
        H104804.Text = StrConv(H104804.Text, VbStrConv.Narrow)
        If IsNumeric(H104804.Text) = False Then
            H104804.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H104804
            End If
        Else
            H104804.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H104804.Text))
        End If
        H104904.Text = StrConv(H104904.Text, VbStrConv.Narrow)
        If IsNumeric(H104904.Text) = False Then
            H104904.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H104904
            End If
        Else
            ' Because the fraction is rounded off here, a user who enters 0.4 in this box sees "0"
            ' after the check even though the check passed. Such input does not count as an error,
            ' so on its own it still leads to a True result.
            H104904.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H104904.Text))
        End If
        H104405.Text = StrConv(H104405.Text, VbStrConv.Narrow)
        If IsNumeric(H104405.Text) = False Then
            H104405.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H104405
            End If
        Else
            H104405.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H104405.Text))
        End If
        H104805.Text = StrConv(H104805.Text, VbStrConv.Narrow)
        If IsNumeric(H104805.Text) = False Then
            H104805.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H104805
            End If
        Else
            H104805.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H104805.Text))
        End If
        H104905.Text = StrConv(H104905.Text, VbStrConv.Narrow)
        If IsNumeric(H104905.Text) = False Then
            H104905.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H104905
            End If
        Else
            ' Group separators typed by the user are rebuilt, not kept: "12,34,567" is read as
            ' 1234567 and rewritten as "1,234,567".
            H104905.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H104905.Text))
        End If
        H104406.Text = StrConv(H104406.Text, VbStrConv.Narrow)
        If IsNumeric(H104406.Text) = False Then
            H104406.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H104406
            End If
        Else
            H104406.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H104406.Text))
        End If
        H104806.Text = StrConv(H104806.Text, VbStrConv.Narrow)
        If IsNumeric(H104806.Text) = False Then
            H104806.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H104806
            End If
        Else
            H104806.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H104806.Text))
        End If
        H104906.Text = StrConv(H104906.Text, VbStrConv.Narrow)
        If IsNumeric(H104906.Text) = False Then
            H104906.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H104906
            End If
        Else
            ' Spaces around a signed number are allowed: " -42 " passes and becomes "-42". "- 42",
            ' with a space between the sign and the digits, fails and the box is reset to 0.
            H104906.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H104906.Text))
        End If
        H104407.Text = StrConv(H104407.Text, VbStrConv.Narrow)
        If IsNumeric(H104407.Text) = False Then
            H104407.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H104407
            End If
        Else
            H104407.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H104407.Text))
        End If
        H104807.Text = StrConv(H104807.Text, VbStrConv.Narrow)
        If IsNumeric(H104807.Text) = False Then
            H104807.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H104807
            End If
        Else
            H104807.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H104807.Text))
        End If
        H104907.Text = StrConv(H104907.Text, VbStrConv.Narrow)
        If IsNumeric(H104907.Text) = False Then
            H104907.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H104907
            End If
        Else
            ' Tab characters count as white space for the parse, just like spaces. A value with a
            ' tab before or after it still passes and is rewritten without the tab.
            H104907.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H104907.Text))
        End If
        H104408.Text = StrConv(H104408.Text, VbStrConv.Narrow)
        If IsNumeric(H104408.Text) = False Then
            H104408.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H104408
            End If
        Else
            H104408.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H104408.Text))
        End If
        H104808.Text = StrConv(H104808.Text, VbStrConv.Narrow)
        If IsNumeric(H104808.Text) = False Then
            H104808.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H104808
            End If
        Else
            H104808.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H104808.Text))
        End If
        H104908.Text = StrConv(H104908.Text, VbStrConv.Narrow)
        If IsNumeric(H104908.Text) = False Then
            H104908.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H104908
            End If
        Else
            ' If H104908 is the only failing box, it becomes "0" and takes the cursor, even though
            ' 23 boxes of the H104 run came before it, because none of them set the flag.
            H104908.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H104908.Text))
        End If
        H104409.Text = StrConv(H104409.Text, VbStrConv.Narrow)
        If IsNumeric(H104409.Text) = False Then
            H104409.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H104409
            End If
        Else
            H104409.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H104409.Text))
        End If
        H104809.Text = StrConv(H104809.Text, VbStrConv.Narrow)
        If IsNumeric(H104809.Text) = False Then
            H104809.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H104809
            End If
        Else
            H104809.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H104809.Text))
        End If
        H104909.Text = StrConv(H104909.Text, VbStrConv.Narrow)
        If IsNumeric(H104909.Text) = False Then
            H104909.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H104909
            End If
        Else
            ' Each block names its box in the narrowing, the test, the reset, the focus target and
            ' the format. When a block is copied for a new box, every one of these references has
            ' to be changed, or the block tests one box and rewrites another.
            H104909.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H104909.Text))
        End If
        H104410.Text = StrConv(H104410.Text, VbStrConv.Narrow)
        If IsNumeric(H104410.Text) = False Then
            H104410.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H104410
            End If
        Else
            H104410.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H104410.Text))
        End If
        H104810.Text = StrConv(H104810.Text, VbStrConv.Narrow)
        If IsNumeric(H104810.Text) = False Then
            H104810.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H104810
            End If
        Else
            H104810.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H104810.Text))
        End If
        H104910.Text = StrConv(H104910.Text, VbStrConv.Narrow)
        If IsNumeric(H104910.Text) = False Then
            H104910.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H104910
            End If
        Else
            H104910.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H104910.Text))
        End If
        H104411.Text = StrConv(H104411.Text, VbStrConv.Narrow)
        If IsNumeric(H104411.Text) = False Then
            H104411.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H104411
            End If
        Else
            H104411.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H104411.Text))
        End If
        H104811.Text = StrConv(H104811.Text, VbStrConv.Narrow)
        If IsNumeric(H104811.Text) = False Then
            H104811.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H104811
            End If
        Else
            H104811.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H104811.Text))
        End If
        H104911.Text = StrConv(H104911.Text, VbStrConv.Narrow)
        If IsNumeric(H104911.Text) = False Then
            H104911.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H104911
            End If
        Else
            ' Entering "3.0" is accepted and written back as "3", because the pattern has no
            ' decimal placeholders. The box never shows a trailing ".0", even for values that were
            ' whole numbers to begin with.
            H104911.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H104911.Text))
        End If
        H104412.Text = StrConv(H104412.Text, VbStrConv.Narrow)
        If IsNumeric(H104412.Text) = False Then
            H104412.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H104412
            End If
        Else
            H104412.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H104412.Text))
        End If
        H104812.Text = StrConv(H104812.Text, VbStrConv.Narrow)
        If IsNumeric(H104812.Text) = False Then
            H104812.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H104812
            End If
        Else
            H104812.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H104812.Text))
        End If
        H104912.Text = StrConv(H104912.Text, VbStrConv.Narrow)
        If IsNumeric(H104912.Text) = False Then
            H104912.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H104912
            End If
        Else
            ' Decimal values up to the type's maximum, 79,228,162,514,264,337,593,543,950,335,
            ' pass the test and are written back with every group separated. One more digit in
            ' front makes the test fail instead.
            H104912.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H104912.Text))
        End If
        H104413.Text = StrConv(H104413.Text, VbStrConv.Narrow)
        If IsNumeric(H104413.Text) = False Then
            H104413.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H104413
            End If
        Else
            H104413.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H104413.Text))
        End If
        H104813.Text = StrConv(H104813.Text, VbStrConv.Narrow)
        If IsNumeric(H104813.Text) = False Then
            H104813.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H104813
            End If
        Else
            H104813.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H104813.Text))
        End If
        H104913.Text = StrConv(H104913.Text, VbStrConv.Narrow)
        If IsNumeric(H104913.Text) = False Then
            H104913.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H104913
            End If
        Else
            ' A decimal point at either end is accepted: "5." is read as 5 and written as "5", and
            ' ".5" is read as 0.5 and written as "1" after rounding. A point on its own, ".", has
            ' no digits and fails.
            H104913.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H104913.Text))
        End If
        H104414.Text = StrConv(H104414.Text, VbStrConv.Narrow)
        If IsNumeric(H104414.Text) = False Then
            H104414.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H104414
            End If
        Else
            H104414.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H104414.Text))
        End If
        H104814.Text = StrConv(H104814.Text, VbStrConv.Narrow)
        If IsNumeric(H104814.Text) = False Then
            H104814.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H104814
            End If
        Else
            H104814.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H104814.Text))
        End If
        H104914.Text = StrConv(H104914.Text, VbStrConv.Narrow)
        If IsNumeric(H104914.Text) = False Then
            H104914.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H104914
            End If
        Else
            ' Separators after the last digit are also accepted, so "1," is read as 1 and written
            ' back as "1".
            H104914.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H104914.Text))
        End If
        H104415.Text = StrConv(H104415.Text, VbStrConv.Narrow)
        If IsNumeric(H104415.Text) = False Then
            H104415.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H104415
            End If
        Else
            H104415.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H104415.Text))
        End If
        H104815.Text = StrConv(H104815.Text, VbStrConv.Narrow)
        If IsNumeric(H104815.Text) = False Then
            H104815.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H104815
            End If
        Else
            H104815.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H104815.Text))
        End If
        H104915.Text = StrConv(H104915.Text, VbStrConv.Narrow)
        If IsNumeric(H104915.Text) = False Then
            H104915.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H104915
            End If
        Else
            ' This is the last box of the H104 run, which has 45 boxes in 15 groups of three. A
            ' sixteenth group would need its three blocks here, before H1214, to keep the run's
            ' cursor order.
            H104915.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H104915.Text))
        End If
        ' H1214, H1218 and H1219 are checked after all H104 boxes, so an error here gets the
        ' cursor only when every earlier box was valid.
        H1214.Text = StrConv(H1214.Text, VbStrConv.Narrow)
        ' Example: if H104915 and H1214 both fail, both become "0" and the cursor goes to H104915.
        If IsNumeric(H1214.Text) = False Then
            H1214.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H1214
            End If
        Else
            H1214.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H1214.Text))
        End If
        H1218.Text = StrConv(H1218.Text, VbStrConv.Narrow)
        If IsNumeric(H1218.Text) = False Then
            H1218.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H1218
            End If
        Else
            ' H1214, H1218 and H1219 use the shorter pattern, like the H104 boxes. The longer
            ' pattern is used only for H0012, H0016, H0023 and the H52 and H53 boxes, and it gives
            ' the same output.
            H1218.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H1218.Text))
        End If
        H1219.Text = StrConv(H1219.Text, VbStrConv.Narrow)
        If IsNumeric(H1219.Text) = False Then
            H1219.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H1219
            End If
        Else
            H1219.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H1219.Text))
        End If
        ' Boxes from here to H2219 are checked only after all boxes above. When errors occur both
        ' above and here, the cursor goes to the earlier one.
        H204401.Text = StrConv(H204401.Text, VbStrConv.Narrow)
        ' The H204 run has the same layout as the H104 run: 15 groups of three in the order 44,
        ' 48, 49, followed by H2214, H2218 and H2219.
        If IsNumeric(H204401.Text) = False Then
            H204401.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H204401
            End If
        Else
            H204401.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H204401.Text))
        End If
        H204801.Text = StrConv(H204801.Text, VbStrConv.Narrow)
        If IsNumeric(H204801.Text) = False Then
            H204801.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H204801
            End If
        Else
            H204801.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H204801.Text))
        End If
        H204901.Text = StrConv(H204901.Text, VbStrConv.Narrow)
        If IsNumeric(H204901.Text) = False Then
            H204901.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H204901
            End If
        Else
            ' Separators and a trailing sign can appear together: "1,000-" is read as -1000 and
            ' written back as "-1,000".
            H204901.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H204901.Text))
        End If
        H204402.Text = StrConv(H204402.Text, VbStrConv.Narrow)
        If IsNumeric(H204402.Text) = False Then
            H204402.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H204402
            End If
        Else
            H204402.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H204402.Text))
        End If
        H204802.Text = StrConv(H204802.Text, VbStrConv.Narrow)
        If IsNumeric(H204802.Text) = False Then
            H204802.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H204802
            End If
        Else
            H204802.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H204802.Text))
        End If
        H204902.Text = StrConv(H204902.Text, VbStrConv.Narrow)
        If IsNumeric(H204902.Text) = False Then
            H204902.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H204902
            End If
        Else
            H204902.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H204902.Text))
        End If
        H204403.Text = StrConv(H204403.Text, VbStrConv.Narrow)
        If IsNumeric(H204403.Text) = False Then
            H204403.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H204403
            End If
        Else
            H204403.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H204403.Text))
        End If
        H204803.Text = StrConv(H204803.Text, VbStrConv.Narrow)
        If IsNumeric(H204803.Text) = False Then
            H204803.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H204803
            End If
        Else
            H204803.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H204803.Text))
        End If
        H204903.Text = StrConv(H204903.Text, VbStrConv.Narrow)
        If IsNumeric(H204903.Text) = False Then
            H204903.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H204903
            End If
        Else
            ' A reset box and a box typed as "00" end up with the same text. "00" passes, is read
            ' as 0 and is written as "0", but unlike a reset it does not set the flag.
            H204903.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H204903.Text))
        End If
        H204404.Text = StrConv(H204404.Text, VbStrConv.Narrow)
        If IsNumeric(H204404.Text) = False Then
            H204404.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H204404
            End If
        Else
            H204404.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H204404.Text))
        End If
        H204804.Text = StrConv(H204804.Text, VbStrConv.Narrow)
        If IsNumeric(H204804.Text) = False Then
            H204804.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H204804
            End If
        Else
            H204804.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H204804.Text))
        End If
        H204904.Text = StrConv(H204904.Text, VbStrConv.Narrow)
        If IsNumeric(H204904.Text) = False Then
            H204904.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H204904
            End If
        Else
            H204904.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H204904.Text))
        End If
        H204405.Text = StrConv(H204405.Text, VbStrConv.Narrow)
        If IsNumeric(H204405.Text) = False Then
            H204405.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H204405
            End If
        Else
            H204405.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H204405.Text))
        End If
        H204805.Text = StrConv(H204805.Text, VbStrConv.Narrow)
        If IsNumeric(H204805.Text) = False Then
            H204805.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H204805
            End If
        Else
            H204805.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H204805.Text))
        End If
        H204905.Text = StrConv(H204905.Text, VbStrConv.Narrow)
        If IsNumeric(H204905.Text) = False Then
            H204905.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H204905
            End If
        Else
            ' No range is enforced. Negative amounts, zero and very large values all pass, so a
            ' True result says only that each box held a number.
            H204905.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H204905.Text))
        End If
        H204406.Text = StrConv(H204406.Text, VbStrConv.Narrow)
        If IsNumeric(H204406.Text) = False Then
            H204406.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H204406
            End If
        Else
            H204406.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H204406.Text))
        End If
        H204806.Text = StrConv(H204806.Text, VbStrConv.Narrow)
        If IsNumeric(H204806.Text) = False Then
            H204806.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H204806
            End If
        Else
            H204806.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H204806.Text))
        End If
        H204906.Text = StrConv(H204906.Text, VbStrConv.Narrow)
        If IsNumeric(H204906.Text) = False Then
            H204906.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H204906
            End If
        Else
            H204906.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H204906.Text))
        End If
        H204407.Text = StrConv(H204407.Text, VbStrConv.Narrow)
        If IsNumeric(H204407.Text) = False Then
            H204407.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H204407
            End If
        Else
            H204407.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H204407.Text))
        End If
        H204807.Text = StrConv(H204807.Text, VbStrConv.Narrow)
        If IsNumeric(H204807.Text) = False Then
            H204807.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H204807
            End If
        Else
            H204807.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H204807.Text))
        End If
        H204907.Text = StrConv(H204907.Text, VbStrConv.Narrow)
        If IsNumeric(H204907.Text) = False Then
            H204907.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H204907
            End If
        Else
            ' The block runs regardless of the box's Enabled, ReadOnly or Visible settings. A
            ' read-only box holding text that is not a number is therefore also reset to 0 and can
            ' take the cursor.
            H204907.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H204907.Text))
        End If
        H204408.Text = StrConv(H204408.Text, VbStrConv.Narrow)
        If IsNumeric(H204408.Text) = False Then
            H204408.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H204408
            End If
        Else
            H204408.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H204408.Text))
        End If
        H204808.Text = StrConv(H204808.Text, VbStrConv.Narrow)
        If IsNumeric(H204808.Text) = False Then
            H204808.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H204808
            End If
        Else
            H204808.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H204808.Text))
        End If
        H204908.Text = StrConv(H204908.Text, VbStrConv.Narrow)
        If IsNumeric(H204908.Text) = False Then
            H204908.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H204908
            End If
        Else
            H204908.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H204908.Text))
        End If
        H204409.Text = StrConv(H204409.Text, VbStrConv.Narrow)
        If IsNumeric(H204409.Text) = False Then
            H204409.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H204409
            End If
        Else
            H204409.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H204409.Text))
        End If
        H204809.Text = StrConv(H204809.Text, VbStrConv.Narrow)
        If IsNumeric(H204809.Text) = False Then
            H204809.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H204809
            End If
        Else
            H204809.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H204809.Text))
        End If
        H204909.Text = StrConv(H204909.Text, VbStrConv.Narrow)
        If IsNumeric(H204909.Text) = False Then
            H204909.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H204909
            End If
        Else
            ' Narrow conversion changes only character width. Kanji numerals such as 百 or 五 are
            ' left as they are, fail the test and cause the box to be reset.
            H204909.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H204909.Text))
        End If
        H204410.Text = StrConv(H204410.Text, VbStrConv.Narrow)
        If IsNumeric(H204410.Text) = False Then
            H204410.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H204410
            End If
        Else
            H204410.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H204410.Text))
        End If
        H204810.Text = StrConv(H204810.Text, VbStrConv.Narrow)
        If IsNumeric(H204810.Text) = False Then
            H204810.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H204810
            End If
        Else
            H204810.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H204810.Text))
        End If
        H204910.Text = StrConv(H204910.Text, VbStrConv.Narrow)
        If IsNumeric(H204910.Text) = False Then
            H204910.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H204910
            End If
        Else
            H204910.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H204910.Text))
        End If
        H204411.Text = StrConv(H204411.Text, VbStrConv.Narrow)
        If IsNumeric(H204411.Text) = False Then
            H204411.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H204411
            End If
        Else
            H204411.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H204411.Text))
        End If
        H204811.Text = StrConv(H204811.Text, VbStrConv.Narrow)
        If IsNumeric(H204811.Text) = False Then
            H204811.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H204811
            End If
        Else
            H204811.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H204811.Text))
        End If
        H204911.Text = StrConv(H204911.Text, VbStrConv.Narrow)
        If IsNumeric(H204911.Text) = False Then
            H204911.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H204911
            End If
        Else
            ' Example across runs: if H204911 and H304401 both fail, both are reset, and the
            ' cursor goes to H204911 because the H204 run is checked first.
            H204911.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H204911.Text))
        End If
        H204412.Text = StrConv(H204412.Text, VbStrConv.Narrow)
        If IsNumeric(H204412.Text) = False Then
            H204412.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H204412
            End If
        Else
            H204412.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H204412.Text))
        End If
        H204812.Text = StrConv(H204812.Text, VbStrConv.Narrow)
        If IsNumeric(H204812.Text) = False Then
            H204812.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H204812
            End If
        Else
            H204812.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H204812.Text))
        End If
        H204912.Text = StrConv(H204912.Text, VbStrConv.Narrow)
        If IsNumeric(H204912.Text) = False Then
            H204912.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H204912
            End If
        Else
            H204912.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H204912.Text))
        End If
        H204413.Text = StrConv(H204413.Text, VbStrConv.Narrow)
        If IsNumeric(H204413.Text) = False Then
            H204413.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H204413
            End If
        Else
            H204413.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H204413.Text))
        End If
        H204813.Text = StrConv(H204813.Text, VbStrConv.Narrow)
        If IsNumeric(H204813.Text) = False Then
            H204813.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H204813
            End If
        Else
            H204813.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H204813.Text))
        End If
        H204913.Text = StrConv(H204913.Text, VbStrConv.Narrow)
        If IsNumeric(H204913.Text) = False Then
            H204913.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H204913
            End If
        Else
            ' Moving a block up or down does not change how that box is checked or formatted. It
            ' changes only which box gets the cursor when more than one fails.
            H204913.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H204913.Text))
        End If
        H204414.Text = StrConv(H204414.Text, VbStrConv.Narrow)
        If IsNumeric(H204414.Text) = False Then
            H204414.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H204414
            End If
        Else
            H204414.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H204414.Text))
        End If
        H204814.Text = StrConv(H204814.Text, VbStrConv.Narrow)
        If IsNumeric(H204814.Text) = False Then
            H204814.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H204814
            End If
        Else
            H204814.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H204814.Text))
        End If
        H204914.Text = StrConv(H204914.Text, VbStrConv.Narrow)
        If IsNumeric(H204914.Text) = False Then
            H204914.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H204914
            End If
        Else
            H204914.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H204914.Text))
        End If
        H204415.Text = StrConv(H204415.Text, VbStrConv.Narrow)
        If IsNumeric(H204415.Text) = False Then
            H204415.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H204415
            End If
        Else
            H204415.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H204415.Text))
        End If
        H204815.Text = StrConv(H204815.Text, VbStrConv.Narrow)
        If IsNumeric(H204815.Text) = False Then
            H204815.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H204815
            End If
        Else
            H204815.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H204815.Text))
        End If
        H204915.Text = StrConv(H204915.Text, VbStrConv.Narrow)
        ' This is the last box of the H204 run. If it is the only failing box on the page up to
        ' this point, it becomes the target, and every later run can no longer take the cursor.
        If IsNumeric(H204915.Text) = False Then
            H204915.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H204915
            End If
        Else
            H204915.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H204915.Text))
        End If
        ' Example: if only H2214 and H2219 fail, both become "0" and the cursor goes to H2214,
        ' because it is checked before H2218 and H2219.
        H2214.Text = StrConv(H2214.Text, VbStrConv.Narrow)
        If IsNumeric(H2214.Text) = False Then
            H2214.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H2214
            End If
        Else
            H2214.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H2214.Text))
        End If
        H2218.Text = StrConv(H2218.Text, VbStrConv.Narrow)
        If IsNumeric(H2218.Text) = False Then
            H2218.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H2218
            End If
        Else
            H2218.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H2218.Text))
        End If
        H2219.Text = StrConv(H2219.Text, VbStrConv.Narrow)
        If IsNumeric(H2219.Text) = False Then
            H2219.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H2219
            End If
        Else
            ' Text written by this line on an earlier call, such as "1,234", is read back as 1234
            ' and rewritten unchanged. Repeated checks on later postbacks therefore leave a valid
            ' box exactly as it was.
            H2219.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H2219.Text))
        End If
        ' This run has nine groups of three boxes, numbered 01 to 09, not fifteen like the runs
        ' above. Only the boxes listed here are checked.
        H304401.Text = StrConv(H304401.Text, VbStrConv.Narrow)
        ' The H304 run stops at group 09, so its 27 boxes are followed directly by H3214, H3218
        ' and H3219. An error in H3214 takes the cursor only if every earlier box on the page
        ' passed.
        If IsNumeric(H304401.Text) = False Then
            H304401.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H304401
            End If
        Else
            H304401.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H304401.Text))
        End If
        H304801.Text = StrConv(H304801.Text, VbStrConv.Narrow)
        If IsNumeric(H304801.Text) = False Then
            H304801.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H304801
            End If
        Else
            H304801.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H304801.Text))
        End If
        H304901.Text = StrConv(H304901.Text, VbStrConv.Narrow)
        If IsNumeric(H304901.Text) = False Then
            H304901.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H304901
            End If
        Else
            H304901.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H304901.Text))
        End If
        H304402.Text = StrConv(H304402.Text, VbStrConv.Narrow)
        If IsNumeric(H304402.Text) = False Then
            H304402.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H304402
            End If
        Else
            H304402.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H304402.Text))
        End If
        H304802.Text = StrConv(H304802.Text, VbStrConv.Narrow)
        If IsNumeric(H304802.Text) = False Then
            H304802.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H304802
            End If
        Else
            H304802.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H304802.Text))
        End If
        H304902.Text = StrConv(H304902.Text, VbStrConv.Narrow)
        If IsNumeric(H304902.Text) = False Then
            H304902.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H304902
            End If
        Else
            H304902.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H304902.Text))
        End If
        H304403.Text = StrConv(H304403.Text, VbStrConv.Narrow)
        If IsNumeric(H304403.Text) = False Then
            H304403.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H304403
            End If
        Else
            ' A value such as "1234.5" passes and is stored as "1,235". The rounded figure is what
            ' stays in the box for later use, not the typed one.
            H304403.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H304403.Text))
        End If
        H304803.Text = StrConv(H304803.Text, VbStrConv.Narrow)
        If IsNumeric(H304803.Text) = False Then
            H304803.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H304803
            End If
        Else
            H304803.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H304803.Text))
        End If
        H304903.Text = StrConv(H304903.Text, VbStrConv.Narrow)
        If IsNumeric(H304903.Text) = False Then
            H304903.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H304903
            End If
        Else
            H304903.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H304903.Text))
        End If
        H304404.Text = StrConv(H304404.Text, VbStrConv.Narrow)
        If IsNumeric(H304404.Text) = False Then
            H304404.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H304404
            End If
        Else
            H304404.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H304404.Text))
        End If
        H304804.Text = StrConv(H304804.Text, VbStrConv.Narrow)
        If IsNumeric(H304804.Text) = False Then
            H304804.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H304804
            End If
        Else
            H304804.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H304804.Text))
        End If
        H304904.Text = StrConv(H304904.Text, VbStrConv.Narrow)
        If IsNumeric(H304904.Text) = False Then
            H304904.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H304904
            End If
        Else
            H304904.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H304904.Text))
        End If
        H304405.Text = StrConv(H304405.Text, VbStrConv.Narrow)
        If IsNumeric(H304405.Text) = False Then
            H304405.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H304405
            End If
        Else
            H304405.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H304405.Text))
        End If
        H304805.Text = StrConv(H304805.Text, VbStrConv.Narrow)
        If IsNumeric(H304805.Text) = False Then
            H304805.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H304805
            End If
        Else
            H304805.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H304805.Text))
        End If
        H304905.Text = StrConv(H304905.Text, VbStrConv.Narrow)
        If IsNumeric(H304905.Text) = False Then
            H304905.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H304905
            End If
        Else
            ' Extreme case: if every box on the page fails, all 167 are reset to "0", the cursor
            ' goes to H0012, and the message is shown once.
            H304905.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H304905.Text))
        End If
        H304406.Text = StrConv(H304406.Text, VbStrConv.Narrow)
        If IsNumeric(H304406.Text) = False Then
            H304406.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H304406
            End If
        Else
            H304406.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H304406.Text))
        End If
        H304806.Text = StrConv(H304806.Text, VbStrConv.Narrow)
        If IsNumeric(H304806.Text) = False Then
            H304806.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H304806
            End If
        Else
            H304806.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H304806.Text))
        End If
        H304906.Text = StrConv(H304906.Text, VbStrConv.Narrow)
        If IsNumeric(H304906.Text) = False Then
            H304906.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H304906
            End If
        Else
            H304906.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H304906.Text))
        End If
        H304407.Text = StrConv(H304407.Text, VbStrConv.Narrow)
        If IsNumeric(H304407.Text) = False Then
            H304407.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H304407
            End If
        Else
            H304407.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H304407.Text))
        End If
        H304807.Text = StrConv(H304807.Text, VbStrConv.Narrow)
        If IsNumeric(H304807.Text) = False Then
            H304807.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H304807
            End If
        Else
            H304807.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H304807.Text))
        End If
        H304907.Text = StrConv(H304907.Text, VbStrConv.Narrow)
        If IsNumeric(H304907.Text) = False Then
            H304907.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H304907
            End If
        Else
            H304907.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H304907.Text))
        End If
        H304408.Text = StrConv(H304408.Text, VbStrConv.Narrow)
        If IsNumeric(H304408.Text) = False Then
            H304408.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H304408
            End If
        Else
            H304408.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H304408.Text))
        End If
        H304808.Text = StrConv(H304808.Text, VbStrConv.Narrow)
        If IsNumeric(H304808.Text) = False Then
            H304808.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H304808
            End If
        Else
            H304808.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H304808.Text))
        End If
        H304908.Text = StrConv(H304908.Text, VbStrConv.Narrow)
        If IsNumeric(H304908.Text) = False Then
            H304908.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H304908
            End If
        Else
            H304908.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H304908.Text))
        End If
        H304409.Text = StrConv(H304409.Text, VbStrConv.Narrow)
        If IsNumeric(H304409.Text) = False Then
            H304409.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H304409
            End If
        Else
            H304409.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H304409.Text))
        End If
        H304809.Text = StrConv(H304809.Text, VbStrConv.Narrow)
        If IsNumeric(H304809.Text) = False Then
            H304809.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H304809
            End If
        Else
            H304809.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H304809.Text))
        End If
        H304909.Text = StrConv(H304909.Text, VbStrConv.Narrow)
        If IsNumeric(H304909.Text) = False Then
            H304909.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H304909
            End If
        Else
            ' This is the last box of the H304 run. The three H32 boxes follow, and then the H404
            ' run begins.
            H304909.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H304909.Text))
        End If
        ' H3214, H3218 and H3219 follow the same steps and the shorter pattern as the H12 and H22
        ' boxes that close the earlier runs.
        H3214.Text = StrConv(H3214.Text, VbStrConv.Narrow)
        If IsNumeric(H3214.Text) = False Then
            H3214.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H3214
            End If
        Else
            H3214.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H3214.Text))
        End If
        H3218.Text = StrConv(H3218.Text, VbStrConv.Narrow)
        If IsNumeric(H3218.Text) = False Then
            H3218.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H3218
            End If
        Else
            H3218.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H3218.Text))
        End If
        H3219.Text = StrConv(H3219.Text, VbStrConv.Narrow)
        If IsNumeric(H3219.Text) = False Then
            H3219.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H3219
            End If
        Else
            H3219.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H3219.Text))
        End If
        ' The H404 run has the same shape as the H304 run: nine groups numbered 01 to 09, then
        ' H4214, H4218 and H4219.
        H404401.Text = StrConv(H404401.Text, VbStrConv.Narrow)
        If IsNumeric(H404401.Text) = False Then
            H404401.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H404401
            End If
        Else
            H404401.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H404401.Text))
        End If
        H404801.Text = StrConv(H404801.Text, VbStrConv.Narrow)
        If IsNumeric(H404801.Text) = False Then
            H404801.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H404801
            End If
        Else
            H404801.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H404801.Text))
        End If
        H404901.Text = StrConv(H404901.Text, VbStrConv.Narrow)
        If IsNumeric(H404901.Text) = False Then
            H404901.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H404901
            End If
        Else
            H404901.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H404901.Text))
        End If
        H404402.Text = StrConv(H404402.Text, VbStrConv.Narrow)
        If IsNumeric(H404402.Text) = False Then
            H404402.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H404402
            End If
        Else
            H404402.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H404402.Text))
        End If
        H404802.Text = StrConv(H404802.Text, VbStrConv.Narrow)
        If IsNumeric(H404802.Text) = False Then
            H404802.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H404802
            End If
        Else
            H404802.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H404802.Text))
        End If
        H404902.Text = StrConv(H404902.Text, VbStrConv.Narrow)
        If IsNumeric(H404902.Text) = False Then
            H404902.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H404902
            End If
        Else
            H404902.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H404902.Text))
        End If
        H404403.Text = StrConv(H404403.Text, VbStrConv.Narrow)
        If IsNumeric(H404403.Text) = False Then
            H404403.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H404403
            End If
        Else
            H404403.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H404403.Text))
        End If
        H404803.Text = StrConv(H404803.Text, VbStrConv.Narrow)
        If IsNumeric(H404803.Text) = False Then
            H404803.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H404803
            End If
        Else
            ' An entry of only separators, such as ",,,", has no digit before the first separator,
            ' fails the test, and the box is reset.
            H404803.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H404803.Text))
        End If
        H404903.Text = StrConv(H404903.Text, VbStrConv.Narrow)
        If IsNumeric(H404903.Text) = False Then
            H404903.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H404903
            End If
        Else
            H404903.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H404903.Text))
        End If
        H404404.Text = StrConv(H404404.Text, VbStrConv.Narrow)
        If IsNumeric(H404404.Text) = False Then
            H404404.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H404404
            End If
        Else
            H404404.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H404404.Text))
        End If
        H404804.Text = StrConv(H404804.Text, VbStrConv.Narrow)
        If IsNumeric(H404804.Text) = False Then
            H404804.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H404804
            End If
        Else
            H404804.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H404804.Text))
        End If
        H404904.Text = StrConv(H404904.Text, VbStrConv.Narrow)
        If IsNumeric(H404904.Text) = False Then
            H404904.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H404904
            End If
        Else
            H404904.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H404904.Text))
        End If
        H404405.Text = StrConv(H404405.Text, VbStrConv.Narrow)
        If IsNumeric(H404405.Text) = False Then
            H404405.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H404405
            End If
        Else
            H404405.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H404405.Text))
        End If
        H404805.Text = StrConv(H404805.Text, VbStrConv.Narrow)
        If IsNumeric(H404805.Text) = False Then
            H404805.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H404805
            End If
        Else
            H404805.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H404805.Text))
        End If
        H404905.Text = StrConv(H404905.Text, VbStrConv.Narrow)
        If IsNumeric(H404905.Text) = False Then
            H404905.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H404905
            End If
        Else
            H404905.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H404905.Text))
        End If
        H404406.Text = StrConv(H404406.Text, VbStrConv.Narrow)
        If IsNumeric(H404406.Text) = False Then
            H404406.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H404406
            End If
        Else
            H404406.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H404406.Text))
        End If
        H404806.Text = StrConv(H404806.Text, VbStrConv.Narrow)
        If IsNumeric(H404806.Text) = False Then
            H404806.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H404806
            End If
        Else
            H404806.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H404806.Text))
        End If
        H404906.Text = StrConv(H404906.Text, VbStrConv.Narrow)
        If IsNumeric(H404906.Text) = False Then
            H404906.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H404906
            End If
        Else
            H404906.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H404906.Text))
        End If
        H404407.Text = StrConv(H404407.Text, VbStrConv.Narrow)
        If IsNumeric(H404407.Text) = False Then
            H404407.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H404407
            End If
        Else
            H404407.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H404407.Text))
        End If
        H404807.Text = StrConv(H404807.Text, VbStrConv.Narrow)
        If IsNumeric(H404807.Text) = False Then
            H404807.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H404807
            End If
        Else
            H404807.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H404807.Text))
        End If
        H404907.Text = StrConv(H404907.Text, VbStrConv.Narrow)
        If IsNumeric(H404907.Text) = False Then
            H404907.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H404907
            End If
        Else
            H404907.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H404907.Text))
        End If
        H404408.Text = StrConv(H404408.Text, VbStrConv.Narrow)
        If IsNumeric(H404408.Text) = False Then
            H404408.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H404408
            End If
        Else
            H404408.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H404408.Text))
        End If
        H404808.Text = StrConv(H404808.Text, VbStrConv.Narrow)
        If IsNumeric(H404808.Text) = False Then
            H404808.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H404808
            End If
        Else
            H404808.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H404808.Text))
        End If
        H404908.Text = StrConv(H404908.Text, VbStrConv.Narrow)
        If IsNumeric(H404908.Text) = False Then
            H404908.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H404908
            End If
        Else
            H404908.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H404908.Text))
        End If
        H404409.Text = StrConv(H404409.Text, VbStrConv.Narrow)
        If IsNumeric(H404409.Text) = False Then
            H404409.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H404409
            End If
        Else
            H404409.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H404409.Text))
        End If
        H404809.Text = StrConv(H404809.Text, VbStrConv.Narrow)
        If IsNumeric(H404809.Text) = False Then
            H404809.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H404809
            End If
        Else
            H404809.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H404809.Text))
        End If
        H404909.Text = StrConv(H404909.Text, VbStrConv.Narrow)
        If IsNumeric(H404909.Text) = False Then
            H404909.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H404909
            End If
        Else
            ' This is the last box of the H404 run. After H4214, H4218 and H4219, only the H52 and
            ' H53 boxes remain.
            H404909.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H404909.Text))
        End If
        H4214.Text = StrConv(H4214.Text, VbStrConv.Narrow)
        If IsNumeric(H4214.Text) = False Then
            H4214.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H4214
            End If
        Else
            H4214.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H4214.Text))
        End If
        H4218.Text = StrConv(H4218.Text, VbStrConv.Narrow)
        If IsNumeric(H4218.Text) = False Then
            H4218.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H4218
            End If
        Else
            H4218.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H4218.Text))
        End If
        H4219.Text = StrConv(H4219.Text, VbStrConv.Narrow)
        If IsNumeric(H4219.Text) = False Then
            H4219.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H4219
            End If
        Else
            H4219.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H4219.Text))
        End If
        ' The H52 and H53 boxes are checked last, so they get the cursor only when every box above
        ' was valid. They use the longer pattern, which formats exactly like the shorter one.
        H5241.Text = StrConv(H5241.Text, VbStrConv.Narrow)
        ' The H52 and H53 boxes do not follow the 44, 48, 49 pattern. Their cursor priority is
        ' simply the order written here, so H5211 is checked after H5252 although its number is
        ' lower.
        If IsNumeric(H5241.Text) = False Then
            H5241.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H5241
            End If
        Else
            H5241.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H5241.Text))
        End If
        ' Example: if H5241 passes and H5252 and H5211 both fail, the cursor goes to H5252, the
        ' one written first.
        H5252.Text = StrConv(H5252.Text, VbStrConv.Narrow)
        If IsNumeric(H5252.Text) = False Then
            H5252.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H5252
            End If
        Else
            H5252.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H5252.Text))
        End If
        H5211.Text = StrConv(H5211.Text, VbStrConv.Narrow)
        If IsNumeric(H5211.Text) = False Then
            H5211.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H5211
            End If
        Else
            H5211.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H5211.Text))
        End If
        H5272.Text = StrConv(H5272.Text, VbStrConv.Narrow)
        If IsNumeric(H5272.Text) = False Then
            H5272.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H5272
            End If
        Else
            H5272.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H5272.Text))
        End If
        ' H5301, H5302, H5311 and H5312 are checked after all four H52 boxes. One of them gets the
        ' cursor only when every H52 box and every earlier box passed.
        H5301.Text = StrConv(H5301.Text, VbStrConv.Narrow)
        If IsNumeric(H5301.Text) = False Then
            H5301.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H5301
            End If
        Else
            H5301.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H5301.Text))
        End If
        H5302.Text = StrConv(H5302.Text, VbStrConv.Narrow)
        If IsNumeric(H5302.Text) = False Then
            H5302.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H5302
            End If
        Else
            H5302.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H5302.Text))
        End If
        H5311.Text = StrConv(H5311.Text, VbStrConv.Narrow)
        If IsNumeric(H5311.Text) = False Then
            H5311.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H5311
            End If
        Else
            H5311.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H5311.Text))
        End If
        H5312.Text = StrConv(H5312.Text, VbStrConv.Narrow)
        If IsNumeric(H5312.Text) = False Then
            H5312.Text = 0
            If ErrFirstFocus = False Then
                ErrFirstFocus = True
                FirstFocusControl = H5312
            End If
        Else
            ' This is the last box checked. If it is the only failing box, it takes the cursor,
            ' and the code below shows the message once and returns False.
            H5312.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H5312.Text))
        End If

        ' This runs after every box has been rewritten, so the zeros and formatted values are
        ' already on the page when the message appears.
        If ErrFirstFocus = True Then
            ' The message is shown once, no matter how many boxes failed.
            JMsgBox("データチェック", "入力内容を確認して下さい。")
            ' The cursor goes to the first failing box in the order of the blocks above.
            FirstFocusControl.Focus()
            ' False means at least one box was reset to 0. The other boxes have still been
            ' converted to half-width and formatted with separators.
            Return False
        Else
            ' True means every box held a number. Each box now holds half-width text with
            ' separators, which the same parse accepts again.
            Return True
        End If
    End Function

End Class
