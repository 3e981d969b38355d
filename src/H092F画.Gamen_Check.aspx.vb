Imports System.Data.SqlClient
Imports System.Web.UI.WebControls

Partial Public Class H092F画
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Checks and normalises every amount box in one pass. Each box is narrowed, then either set to
    ''' "0" if it is not numeric or rewritten with group separators. Returns True only when every
    ''' box was numeric. Otherwise it warns once, moves focus to the first bad box and returns
    ''' False. The boxes' Text is changed in both cases, so callers see normalised text whatever the
    ''' result. Within each set of boxes the order is H0011nn, H0012nn, H0014nn, H0015nn and then
    ''' H0016nn. No H0013nn box is checked.
    ''' </summary>
    Private Function Gamen_Check() As Boolean

        'フォームチェック
        Dim kekka As Boolean = False
        ' kekka and obj are set together on the first failure, and obj is read only when kekka is
        ' True. So obj is never Nothing when Focus is called.
        Dim obj As TextBox = Nothing
        ' Numeric test used by every box below. It accepts the same text that Decimal.Parse reads
        ' (Number style, current culture), so the formatting step only ever sees text it can parse.
        Dim parsedValue As Decimal
        ' The local name IsNumeric hides the Visual Basic runtime function of the same name for
        ' the whole method, so each test below calls Decimal.TryParse instead. The Number style
        ' accepts leading and trailing white space, one leading or trailing sign, a decimal point
        ' and group separators. It rejects exponents, currency symbols and parentheses. A value
        ' beyond Decimal's range makes TryParse return False, so such a box is reset to "0"
        ' instead of reaching Decimal.Parse.
        Dim IsNumeric As Func(Of String, Boolean) = Function(s As String) Decimal.TryParse(s, parsedValue)

        ' MOD START 2020/08/03 要望番号1564
        H001101.Text = StrConv(H001101.Text, VbStrConv.Narrow)
        ' IsNumeric accepts text with group separators. A value this method has already formatted,
        ' such as "1,234", passes again on the next check and is reformatted to the same text. An
        ' empty box fails here and becomes "0", so a blank box also counts as an input error.
        ' IsNumeric, Decimal.Parse and String.Format all follow the current culture, so the comma
        ' used as group separator depends on it.
        If Not IsNumeric(H001101.Text) Then
            ' A bad entry is overwritten with "0" at once, so the user's original text is lost.
            ' The method does not stop here; it goes on to normalise every remaining box.
            Me.H001101.Text = "0"
            ' Only the first failing box is recorded. Later failures still reset their own box to
            ' "0" but leave obj on the earliest one. Which box counts as first follows the order
            ' of the blocks in this method, so moving a block changes where the cursor lands.
            If kekka = False Then
                kekka = True
                ' obj keeps the control itself, not its text, so the Focus call after the last
                ' block acts on the box that now shows "0". In ASP.NET that call marks the
                ' control, and the cursor is placed on it when the page is rendered.
                obj = Me.H001101
            End If
        Else
            ' Rewrites the parsed value with group separators and no decimal places. For example
            ' "1234567" becomes "1,234,567", and "0" stays "0" because the last placeholder is a
            ' 0. Fractions are rounded by the pattern: "12.6" is shown as "13", and that rounded
            ' text is what the next check reads. Integer digits beyond the placeholders are still
            ' printed, so "1234567890123" becomes "1,234,567,890,123". A sign is kept, so "-1500"
            ' becomes "-1,500".
            H001101.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001101.Text))
        End If

        ' Each block writes the narrowed text back into Text before testing it, because IsNumeric
        ' and Decimal.Parse both read Text rather than a local copy. Without that write, "３００"
        ' would reach the parser in full width. Half-width input such as "300" is left unchanged
        ' by the narrowing.
        H001201.Text = StrConv(H001201.Text, VbStrConv.Narrow)
        ' The Number style allows a leading plus, so "+250" passes, parses as 250 and is written
        ' back as "250". The sign the user typed is dropped.
        If Not IsNumeric(H001201.Text) Then
            Me.H001201.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001201
            End If
        Else
            ' Padding is trimmed as a side effect. " 4500 " passes because outer white space is
            ' allowed, and the formatted result "4,500" carries no spaces. White space between
            ' digits, as in "45 00", fails the test instead and the box becomes "0".
            H001201.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001201.Text))
        End If

        H001401.Text = StrConv(H001401.Text, VbStrConv.Narrow)
        ' A trailing sign also passes. "750-" parses as -750 and is written back as "-750", with
        ' the sign moved to the front by the format pattern.
        If Not IsNumeric(H001401.Text) Then
            Me.H001401.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001401
            End If
        Else
            ' The pattern's last placeholder is a 0 and the others are #. So a value that rounds
            ' to zero, such as "0.2", is still shown with one digit as "0" rather than as empty
            ' text.
            H001401.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001401.Text))
        End If

        ' When .NET formats a Decimal with this pattern, a midpoint is rounded away from zero. So
        ' ".5" passes, parses as 0.5 and is written as "1", while "0.49" is written as "0".
        H001501.Text = StrConv(H001501.Text, VbStrConv.Narrow)
        ' Narrowing leaves "1e3" as it is, and it fails because the Number style has no exponent
        ' part. The box is set to "0" even though the text names a number.
        If Not IsNumeric(H001501.Text) Then
            Me.H001501.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001501
            End If
        Else
            ' Decimal.Parse reads the same Text, with the same style and culture, that TryParse
            ' has just accepted, so it yields the value the test saw. The displayed value comes
            ' from this second parse, not from parsedValue.
            H001501.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001501.Text))
        End If

        ' H001601 closes the first set. A failure here takes focus only when H001101, H001201,
        ' H001401 and H001501 all passed.
        H001601.Text = StrConv(H001601.Text, VbStrConv.Narrow)
        ' Currency marks fail the test. "¥1000" and "$1000" are not numbers under the Number
        ' style, so the whole entry is replaced by "0" and the amount is lost.
        If Not IsNumeric(H001601.Text) Then
            Me.H001601.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001601
            End If
        Else
            ' The output has no decimal places, so a fraction typed into this box is gone after
            ' the first call. Any later read of H001601.Text sees only the rounded whole number.
            H001601.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001601.Text))
        End If

        ' Boxes ending in 02 follow the same steps as those ending in 01. "５０００" narrows to "5000"
        ' and is shown as "5,000". A failure here gets focus only if every box ending in 01
        ' passed.
        H001102.Text = StrConv(H001102.Text, VbStrConv.Narrow)
        ' Parentheses are not read as a minus. "(500)" fails and the box becomes "0", while "-500"
        ' and "500-" both pass and are written as "-500".
        If Not IsNumeric(H001102.Text) Then
            Me.H001102.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001102
            End If
        Else
            ' With both separators present, "1,234.56" passes and is written as "1,235". Digits
            ' after the decimal point only decide how the last whole digit is rounded.
            H001102.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001102.Text))
        End If

        ' A full-width comma narrows to ",", so "１，０００，０００" reaches the test as "1,000,000" and is
        ' written back the same.
        H001202.Text = StrConv(H001202.Text, VbStrConv.Narrow)
        ' Text made only of white space fails like an empty box. "   " holds no digit, so it is
        ' replaced by "0" and counts as a failure.
        If Not IsNumeric(H001202.Text) Then
            Me.H001202.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001202
            End If
        Else
            H001202.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001202.Text))
        End If

        ' A lone sign or point, such as "-" or ".", carries no digit and fails, so the box becomes
        ' "0".
        H001402.Text = StrConv(H001402.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001402.Text) Then
            Me.H001402.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001402
            End If
        Else
            H001402.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001402.Text))
        End If

        ' Kanji numerals have no narrow form, so "五百" reaches the test unchanged, fails and is
        ' replaced by "0".
        H001502.Text = StrConv(H001502.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001502.Text) Then
            Me.H001502.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001502
            End If
        Else
            H001502.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001502.Text))
        End If

        ' A box reset to "0" passes on the next call. If "abc" here is replaced by "0" and the
        ' page is submitted again without edits, this block accepts "0" and no longer counts as a
        ' failure, so that second call can return True.
        H001602.Text = StrConv(H001602.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001602.Text) Then
            Me.H001602.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001602
            End If
        Else
            H001602.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001602.Text))
        End If

        ' Boxes ending in 03. "－３００" narrows to "-300", passes, and stays "-300", because three
        ' digits need no separator.
        H001103.Text = StrConv(H001103.Text, VbStrConv.Narrow)
        ' A number beyond Decimal's range, such as twenty-nine nines, makes TryParse return False.
        ' The box becomes "0", and Decimal.Parse below is never reached with text that would
        ' overflow.
        If Not IsNumeric(H001103.Text) Then
            Me.H001103.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001103
            End If
        Else
            ' The largest value that passes, "79228162514264337593543950335", is written as
            ' "79,228,162,514,264,337,593,543,950,335". The grouping repeats for digits beyond the
            ' pattern's placeholders.
            H001103.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001103.Text))
        End If

        ' Blocks differ only in the control name. Every reference inside one block, in the
        ' narrowing, the test, the reset, obj and the format, must name the same TextBox, or one
        ' box is checked while another is written.
        H001203.Text = StrConv(H001203.Text, VbStrConv.Narrow)
        ' A failure in H001203 takes focus only if every box ending in 01 or 02 passed and H001103
        ' passed as well.
        If Not IsNumeric(H001203.Text) Then
            Me.H001203.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001203
            End If
        Else
            H001203.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001203.Text))
        End If

        ' Small fractions within Decimal's precision, such as "0.0001", pass and are written as
        ' "0". So a positive entry can be stored as zero without counting as a failure.
        H001403.Text = StrConv(H001403.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001403.Text) Then
            Me.H001403.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001403
            End If
        Else
            H001403.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001403.Text))
        End If

        ' Which box gets focus is decided by the order of these blocks, not by the order of the
        ' controls on the page. H001503 ranks after every 01 and 02 box and after H001103, H001203
        ' and H001403.
        H001503.Text = StrConv(H001503.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001503.Text) Then
            Me.H001503.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001503
            End If
        Else
            H001503.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001503.Text))
        End If

        ' After a failed call, every bad box shows "0" and every good box is already formatted. So
        ' the page goes back with every checked box rewritten, not only the faulty entries.
        H001603.Text = StrConv(H001603.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001603.Text) Then
            Me.H001603.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001603
            End If
        Else
            H001603.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001603.Text))
        End If

        ' Boxes ending in 04. A box left empty fails, is set to "0" and makes the call return
        ' False, even though nothing was typed.
        H001104.Text = StrConv(H001104.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001104.Text) Then
            Me.H001104.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001104
            End If
        Else
            H001104.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001104.Text))
        End If

        ' A fraction of exactly one half rounds outward on both sides of zero. "2.5" is written as
        ' "3" and "-2.5" is written as "-3".
        H001204.Text = StrConv(H001204.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001204.Text) Then
            Me.H001204.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001204
            End If
        Else
            H001204.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001204.Text))
        End If

        ' A failing box is not passed through the format pattern. Its text is the literal "0",
        ' which matches what the pattern gives for zero, so a reset box and a box where the user
        ' typed 0 look the same.
        H001404.Text = StrConv(H001404.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001404.Text) Then
            Me.H001404.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001404
            End If
        Else
            H001404.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001404.Text))
        End If

        ' Twelve digits fill every placeholder in the pattern exactly: "123456789012" is written
        ' as "123,456,789,012".
        H001504.Text = StrConv(H001504.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001504.Text) Then
            Me.H001504.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001504
            End If
        Else
            H001504.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001504.Text))
        End If

        ' H001604 is the last box of the fourth set. Its failure takes focus only if all nineteen
        ' earlier blocks passed.
        H001604.Text = StrConv(H001604.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001604.Text) Then
            Me.H001604.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001604
            End If
        Else
            H001604.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001604.Text))
        End If

        ' Boxes ending in 05. Text such as "12a" fails as a whole and becomes "0"; the digits are
        ' not kept.
        H001105.Text = StrConv(H001105.Text, VbStrConv.Narrow)
        ' Narrowing is applied even to text that then fails, and the narrowed text is overwritten
        ' by "0" at once. So nothing of the user's entry remains in a failing box.
        If Not IsNumeric(H001105.Text) Then
            Me.H001105.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001105
            End If
        Else
            H001105.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001105.Text))
        End If

        ' A grouped negative keeps its grouping. "-1,234" passes and is written back as "-1,234",
        ' and "1,234-" is written as "-1,234".
        H001205.Text = StrConv(H001205.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001205.Text) Then
            Me.H001205.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001205
            End If
        Else
            H001205.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001205.Text))
        End If

        ' Kanji digits mixed with ASCII digits, as in "3千", still fail as a whole, because
        ' narrowing leaves the kanji unchanged.
        H001405.Text = StrConv(H001405.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001405.Text) Then
            Me.H001405.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001405
            End If
        Else
            H001405.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001405.Text))
        End If

        ' Failures do not stop the later blocks. Every box is still narrowed and rewritten, so the
        ' cost of a call does not depend on how many boxes are bad.
        H001505.Text = StrConv(H001505.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001505.Text) Then
            Me.H001505.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001505
            End If
        Else
            H001505.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001505.Text))
        End If

        ' H001605 closes the fifth set. With "abc" here and every earlier box valid, obj becomes
        ' H001605 and the call returns False.
        H001605.Text = StrConv(H001605.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001605.Text) Then
            Me.H001605.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001605
            End If
        Else
            H001605.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001605.Text))
        End If

        ' Boxes ending in 06. Leading zeros are dropped by the parse, so "0012" is shown as "12".
        H001106.Text = StrConv(H001106.Text, VbStrConv.Narrow)
        ' A plus sign and padding together, as in " +1200 ", pass and are written as "1,200".
        If Not IsNumeric(H001106.Text) Then
            Me.H001106.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001106
            End If
        Else
            H001106.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001106.Text))
        End If

        ' The narrowed text is written back even when it equals the original, because the
        ' assignment does not depend on whether any character changed.
        H001206.Text = StrConv(H001206.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001206.Text) Then
            Me.H001206.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001206
            End If
        Else
            H001206.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001206.Text))
        End If

        ' A value with many fraction digits, such as "3.999999", rounds to "4". The rounding moves
        ' the whole number, not only the shown digits.
        H001406.Text = StrConv(H001406.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001406.Text) Then
            Me.H001406.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001406
            End If
        Else
            H001406.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001406.Text))
        End If

        ' Only the first failure sets obj. If H001106 and H001506 both hold bad text, focus goes
        ' to H001106 and H001506 simply shows "0".
        H001506.Text = StrConv(H001506.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001506.Text) Then
            Me.H001506.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001506
            End If
        Else
            H001506.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001506.Text))
        End If

        ' A value typed with its group separator in the wrong place is still judged by the
        ' culture's parser, and what is written back is the regrouped result of that parse, not
        ' the original text.
        H001606.Text = StrConv(H001606.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001606.Text) Then
            Me.H001606.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001606
            End If
        Else
            H001606.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001606.Text))
        End If

        ' Boxes ending in 07. "100.7" passes and is shown as "101". The fraction does not survive
        ' in the box.
        H001107.Text = StrConv(H001107.Text, VbStrConv.Narrow)
        ' Full-width digits and a full-width minus can be combined: "－７，５００" narrows to "-7,500",
        ' passes and is written back the same.
        If Not IsNumeric(H001107.Text) Then
            Me.H001107.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001107
            End If
        Else
            H001107.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001107.Text))
        End If

        ' A trailing decimal point follows the same path as any fraction, and the written text
        ' never contains a decimal separator, because the pattern has no fractional placeholder.
        H001207.Text = StrConv(H001207.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001207.Text) Then
            Me.H001207.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001207
            End If
        Else
            H001207.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001207.Text))
        End If

        ' H001407 is tested with the same lambda as every other box. Changing the IsNumeric
        ' definition near the top changes which text is accepted in all of these blocks at once.
        H001407.Text = StrConv(H001407.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001407.Text) Then
            Me.H001407.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001407
            End If
        Else
            H001407.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001407.Text))
        End If

        ' A currency code or unit after the number, as in "500yen", fails, and the box becomes
        ' "0".
        H001507.Text = StrConv(H001507.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001507.Text) Then
            Me.H001507.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001507
            End If
        Else
            H001507.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001507.Text))
        End If

        ' H001607 is the last box of the seventh set. Its failure takes focus only when all
        ' thirty-four earlier blocks passed.
        H001607.Text = StrConv(H001607.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001607.Text) Then
            Me.H001607.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001607
            End If
        Else
            H001607.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001607.Text))
        End If

        ' Boxes ending in 08. Text already grouped, such as "1,000,000", passes and is written
        ' back unchanged, so repeated postbacks leave it as it is.
        H001108.Text = StrConv(H001108.Text, VbStrConv.Narrow)
        ' If the format pattern at the end of each block were changed to add decimal places,
        ' already-formatted text would still pass the test on the next call, because the parser
        ' accepts a decimal point.
        If Not IsNumeric(H001108.Text) Then
            Me.H001108.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001108
            End If
        Else
            H001108.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001108.Text))
        End If

        ' A box holding "0,000" passes with the group separator and is written as "0".
        H001208.Text = StrConv(H001208.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001208.Text) Then
            Me.H001208.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001208
            End If
        Else
            H001208.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001208.Text))
        End If

        ' An entry with only a sign and white space, such as " - ", fails and becomes "0".
        H001408.Text = StrConv(H001408.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001408.Text) Then
            Me.H001408.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001408
            End If
        Else
            H001408.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001408.Text))
        End If

        ' The block sees only this box's own text. No total or cross-check between boxes is made
        ' anywhere in this method, so each box is judged on its own.
        H001508.Text = StrConv(H001508.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001508.Text) Then
            Me.H001508.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001508
            End If
        Else
            H001508.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001508.Text))
        End If

        ' H001608 closes the eighth set. With bad text here and everywhere before it valid, the
        ' warning is raised and the cursor lands on this box.
        H001608.Text = StrConv(H001608.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001608.Text) Then
            Me.H001608.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001608
            End If
        Else
            H001608.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001608.Text))
        End If

        ' Boxes ending in 09. "０" narrows to "0" and stays "0". Zero is a valid amount and never
        ' sets kekka.
        H001109.Text = StrConv(H001109.Text, VbStrConv.Narrow)
        ' A negative zero such as "-0" is parsed without error. Whatever the parser makes of it,
        ' the test passes, so kekka is not set.
        If Not IsNumeric(H001109.Text) Then
            Me.H001109.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001109
            End If
        Else
            H001109.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001109.Text))
        End If

        ' Large negative amounts group the same way as positive ones: "-9876543" is written as
        ' "-9,876,543".
        H001209.Text = StrConv(H001209.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001209.Text) Then
            Me.H001209.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001209
            End If
        Else
            H001209.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001209.Text))
        End If

        ' "12.5.3" has two decimal points and fails, so the box is set to "0".
        H001409.Text = StrConv(H001409.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001409.Text) Then
            Me.H001409.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001409
            End If
        Else
            H001409.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001409.Text))
        End If

        ' After a True result, each box holds text that passes IsNumeric again. A repeated call
        ' changes nothing and returns True again.
        H001509.Text = StrConv(H001509.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001509.Text) Then
            Me.H001509.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001509
            End If
        Else
            H001509.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001509.Text))
        End If

        ' H001609 closes the ninth set. Its failure takes focus only if the forty-four blocks
        ' before it all passed.
        H001609.Text = StrConv(H001609.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001609.Text) Then
            Me.H001609.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001609
            End If
        Else
            H001609.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001609.Text))
        End If

        ' Boxes ending in 10. "９９９９９" is shown as "99,999".
        H001110.Text = StrConv(H001110.Text, VbStrConv.Narrow)
        ' A full-width plus narrows to "+", so "＋６００" passes and is written as "600".
        If Not IsNumeric(H001110.Text) Then
            Me.H001110.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001110
            End If
        Else
            H001110.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001110.Text))
        End If

        ' Tabs and spaces around the number count as white space under the Number style. A pasted
        ' value with spaces at both ends still passes and comes back without them.
        H001210.Text = StrConv(H001210.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001210.Text) Then
            Me.H001210.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001210
            End If
        Else
            H001210.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001210.Text))
        End If

        ' An entry of "0.5" is written as "1", so a half typed into this box becomes a whole one
        ' once the method has run.
        H001410.Text = StrConv(H001410.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001410.Text) Then
            Me.H001410.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001410
            End If
        Else
            H001410.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001410.Text))
        End If

        ' Exponent forms fail even when narrowed from full width: "１Ｅ２" becomes "1E2", which the
        ' Number style does not accept, so the box becomes "0".
        H001510.Text = StrConv(H001510.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001510.Text) Then
            Me.H001510.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001510
            End If
        Else
            H001510.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001510.Text))
        End If

        ' H001610 is the last box of the tenth set. If it is the only bad box on the page, the
        ' warning names no box, but the cursor is placed here.
        H001610.Text = StrConv(H001610.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001610.Text) Then
            Me.H001610.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001610
            End If
        Else
            H001610.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001610.Text))
        End If

        ' Boxes ending in 11. Negative amounts are accepted: "-1234567" is shown as "-1,234,567".
        H001111.Text = StrConv(H001111.Text, VbStrConv.Narrow)
        ' An entry such as "1000-" with the minus at the end is written as "-1,000". The sign
        ' position in the box is normalised even when the value stays the same.
        If Not IsNumeric(H001111.Text) Then
            Me.H001111.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001111
            End If
        Else
            H001111.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001111.Text))
        End If

        ' Each block reads Text twice after narrowing, once in the test and once in the parse.
        ' Nothing between those reads changes the box, so both see the same string.
        H001211.Text = StrConv(H001211.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001211.Text) Then
            Me.H001211.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001211
            End If
        Else
            H001211.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001211.Text))
        End If

        ' "%50" or "50%" fails because the Number style has no percent symbol, and the box becomes
        ' "0".
        H001411.Text = StrConv(H001411.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001411.Text) Then
            Me.H001411.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001411
            End If
        Else
            H001411.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001411.Text))
        End If

        ' A value just under a half, such as "-0.4", rounds to zero and passes without setting
        ' kekka.
        H001511.Text = StrConv(H001511.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001511.Text) Then
            Me.H001511.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001511
            End If
        Else
            H001511.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001511.Text))
        End If

        ' H001611 closes the eleventh set. A failure here takes focus only when the fifty-four
        ' blocks before it all passed.
        H001611.Text = StrConv(H001611.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001611.Text) Then
            Me.H001611.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001611
            End If
        Else
            H001611.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001611.Text))
        End If

        ' Boxes ending in 12. Mixed-width input such as "1２3" is narrowed to "123" before the
        ' check.
        H001112.Text = StrConv(H001112.Text, VbStrConv.Narrow)
        ' "１２３．４５" narrows to "123.45", passes and is written as "123".
        If Not IsNumeric(H001112.Text) Then
            Me.H001112.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001112
            End If
        Else
            H001112.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001112.Text))
        End If

        ' Letters inside the number, as in "1O0" with a capital O, fail the test, and the whole
        ' entry becomes "0".
        H001212.Text = StrConv(H001212.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001212.Text) Then
            Me.H001212.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001212
            End If
        Else
            H001212.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001212.Text))
        End If

        ' The test allows a single sign only. Text with two leading signs, such as "--5", is not a
        ' number and becomes "0".
        H001412.Text = StrConv(H001412.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001412.Text) Then
            Me.H001412.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001412
            End If
        Else
            H001412.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001412.Text))
        End If

        ' A box that already shows "0" from an earlier reset passes and is written back as "0".
        H001512.Text = StrConv(H001512.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001512.Text) Then
            Me.H001512.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001512
            End If
        Else
            H001512.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001512.Text))
        End If

        ' H001612 is the last box of the twelfth set. Its failure takes focus only when every
        ' earlier box passed.
        H001612.Text = StrConv(H001612.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001612.Text) Then
            Me.H001612.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001612
            End If
        Else
            H001612.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001612.Text))
        End If

        ' Boxes ending in 13. "000" passes and is shown as "0".
        H001113.Text = StrConv(H001113.Text, VbStrConv.Narrow)
        ' The repeated blocks give each box the same narrow, test, reset and format steps. A box
        ' added to this form is checked only if a block of its own is written for it in the place
        ' that gives the wanted focus order.
        If Not IsNumeric(H001113.Text) Then
            Me.H001113.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001113
            End If
        Else
            H001113.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001113.Text))
        End If

        ' A long fraction such as "1234.9999" rounds up to "1,235", so the written value can
        ' exceed the integer part the user typed.
        H001213.Text = StrConv(H001213.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001213.Text) Then
            Me.H001213.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001213
            End If
        Else
            H001213.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001213.Text))
        End If

        ' Text pasted with a line break around the number is treated as white space by the Number
        ' style. It passes, and the break is not written back.
        H001413.Text = StrConv(H001413.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001413.Text) Then
            Me.H001413.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001413
            End If
        Else
            H001413.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001413.Text))
        End If

        ' A slash or hyphen between digits, as in "12/34" or "12-34", fails and the box becomes
        ' "0".
        H001513.Text = StrConv(H001513.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001513.Text) Then
            Me.H001513.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001513
            End If
        Else
            H001513.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001513.Text))
        End If

        ' H001613 closes the thirteenth set. It takes focus only when the sixty-four blocks before
        ' it all passed.
        H001613.Text = StrConv(H001613.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001613.Text) Then
            Me.H001613.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001613
            End If
        Else
            H001613.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001613.Text))
        End If

        ' Boxes ending in 14. If H001114 and H001214 both fail, focus goes to H001114, because its
        ' block runs first. Both boxes still show "0".
        H001114.Text = StrConv(H001114.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001114.Text) Then
            Me.H001114.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001114
            End If
        Else
            H001114.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001114.Text))
        End If

        ' A value of exactly a thousand is the first to get a separator: "1000" is written as
        ' "1,000", while "999" stays "999".
        H001214.Text = StrConv(H001214.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001214.Text) Then
            Me.H001214.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001214
            End If
        Else
            H001214.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001214.Text))
        End If

        ' Full-width digits after a half-width sign, as in "-１２", narrow to "-12", pass and are
        ' written as "-12".
        H001414.Text = StrConv(H001414.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001414.Text) Then
            Me.H001414.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001414
            End If
        Else
            H001414.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001414.Text))
        End If

        ' Any text with a currency code, such as "100USD", fails, and the typed amount is replaced
        ' by "0".
        H001514.Text = StrConv(H001514.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001514.Text) Then
            Me.H001514.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001514
            End If
        Else
            H001514.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001514.Text))
        End If

        ' H001614 closes the fourteenth set. Its failure takes focus only when the sixty-nine
        ' blocks before it all passed.
        H001614.Text = StrConv(H001614.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001614.Text) Then
            Me.H001614.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001614
            End If
        Else
            H001614.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001614.Text))
        End If

        ' Boxes ending in 15. "２５０．４" narrows to "250.4", passes, and is shown as "250".
        H001115.Text = StrConv(H001115.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001115.Text) Then
            Me.H001115.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001115
            End If
        Else
            H001115.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001115.Text))
        End If

        ' A midpoint in the tens place is not rounded: "1234.5" rounds only its last whole digit
        ' and is written as "1,235".
        H001215.Text = StrConv(H001215.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001215.Text) Then
            Me.H001215.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001215
            End If
        Else
            H001215.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001215.Text))
        End If

        ' "0000" narrows unchanged, passes and is written as "0", so leading zeros alone never
        ' count as a failure.
        H001415.Text = StrConv(H001415.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001415.Text) Then
            Me.H001415.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001415
            End If
        Else
            H001415.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001415.Text))
        End If

        H001515.Text = StrConv(H001515.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001515.Text) Then
            Me.H001515.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001515
            End If
        Else
            H001515.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001515.Text))
        End If

        ' H001615 closes the fifteenth set. A failure here takes focus only when all seventy-four
        ' earlier blocks passed.
        H001615.Text = StrConv(H001615.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001615.Text) Then
            Me.H001615.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001615
            End If
        Else
            H001615.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001615.Text))
        End If

        ' Boxes ending in 16. A single digit such as "7" passes unchanged, since the pattern adds
        ' no separator below four digits.
        H001116.Text = StrConv(H001116.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001116.Text) Then
            Me.H001116.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001116
            End If
        Else
            H001116.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001116.Text))
        End If

        ' Two adjacent group separators, as in "1,,000", are handled by the parser under the
        ' current culture. Whatever it accepts is regrouped by the format pattern, and whatever it
        ' rejects becomes "0".
        H001216.Text = StrConv(H001216.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001216.Text) Then
            Me.H001216.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001216
            End If
        Else
            H001216.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001216.Text))
        End If

        ' "999999999999" passes and is written as "999,999,999,999", filling every placeholder.
        H001416.Text = StrConv(H001416.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001416.Text) Then
            Me.H001416.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001416
            End If
        Else
            H001416.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001416.Text))
        End If

        ' A sign after white space at the end, as in "200 -", is handled by the trailing-sign rule
        ' of the Number style. The box is either regrouped with the sign in front or reset to "0";
        ' it is never left as typed.
        H001516.Text = StrConv(H001516.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001516.Text) Then
            Me.H001516.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001516
            End If
        Else
            H001516.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001516.Text))
        End If

        ' H001616 closes the sixteenth set. A failure here takes focus only when the seventy-nine
        ' blocks before it all passed.
        H001616.Text = StrConv(H001616.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001616.Text) Then
            Me.H001616.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001616
            End If
        Else
            H001616.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001616.Text))
        End If

        ' Boxes ending in 17. "１２３４" is shown as "1,234" after narrowing and parsing.
        H001117.Text = StrConv(H001117.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001117.Text) Then
            Me.H001117.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001117
            End If
        Else
            H001117.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001117.Text))
        End If

        ' The value is rewritten on every call, so a box that keeps the same value over many
        ' postbacks keeps the same text once it has been formatted.
        H001217.Text = StrConv(H001217.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001217.Text) Then
            Me.H001217.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001217
            End If
        Else
            H001217.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001217.Text))
        End If

        ' "5." with a trailing point and no fraction is judged by the parser. If accepted, it is
        ' written as "5"; if not, the box becomes "0".
        H001417.Text = StrConv(H001417.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001417.Text) Then
            Me.H001417.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001417
            End If
        Else
            H001417.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001417.Text))
        End If

        ' An entry made of several numbers, such as "100 200", fails and the box becomes "0";
        ' neither number is kept.
        H001517.Text = StrConv(H001517.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001517.Text) Then
            Me.H001517.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001517
            End If
        Else
            H001517.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001517.Text))
        End If

        ' H001617 closes the seventeenth set. Its failure takes focus only when all eighty-four
        ' earlier blocks passed.
        H001617.Text = StrConv(H001617.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001617.Text) Then
            Me.H001617.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001617
            End If
        Else
            H001617.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001617.Text))
        End If

        ' Boxes ending in 18. H001618 is the last H0016nn box this method checks.
        H001118.Text = StrConv(H001118.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001118.Text) Then
            Me.H001118.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001118
            End If
        Else
            H001118.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001118.Text))
        End If

        ' Half-width katakana or other letters that narrowing produces are not digits, so such
        ' text fails the test just like full-width letters would.
        H001218.Text = StrConv(H001218.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001218.Text) Then
            Me.H001218.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001218
            End If
        Else
            H001218.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001218.Text))
        End If

        ' "-0.5" is a midpoint and rounds away from zero, so it is written as "-1".
        H001418.Text = StrConv(H001418.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001418.Text) Then
            Me.H001418.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001418
            End If
        Else
            H001418.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001418.Text))
        End If

        ' A long fraction that still rounds down, such as "7.4999", is written as "7".
        H001518.Text = StrConv(H001518.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001518.Text) Then
            Me.H001518.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001518
            End If
        Else
            H001518.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001518.Text))
        End If

        ' H001618 is the final box with a 16 prefix. A failure here takes focus only if the
        ' eighty-nine earlier blocks all passed.
        H001618.Text = StrConv(H001618.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001618.Text) Then
            Me.H001618.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001618
            End If
        Else
            H001618.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001618.Text))
        End If

        ' From H001119 on, each set checks only the H0011nn, H0012nn, H0014nn and H0015nn boxes. A
        ' failure in H001519 is followed directly by the H001120 block.
        H001119.Text = StrConv(H001119.Text, VbStrConv.Narrow)
        ' From this set on, a failure in the first box of a set is outranked by every box of the
        ' eighteen five-box sets above it and by every earlier four-box set.
        If Not IsNumeric(H001119.Text) Then
            Me.H001119.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001119
            End If
        Else
            H001119.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001119.Text))
        End If

        ' The change from five boxes to four per set affects only which boxes are checked. The
        ' steps for each checked box stay the same.
        H001219.Text = StrConv(H001219.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001219.Text) Then
            Me.H001219.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001219
            End If
        Else
            H001219.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001219.Text))
        End If

        ' "1,000.50" passes and is written as "1,001", so a half at the end of a grouped amount
        ' also rounds outward.
        H001419.Text = StrConv(H001419.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001419.Text) Then
            Me.H001419.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001419
            End If
        Else
            H001419.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001419.Text))
        End If

        ' H001519 is the last box of its set. If it fails while all earlier boxes passed, the
        ' warning is raised and focus lands here after the remaining blocks have also run.
        H001519.Text = StrConv(H001519.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001519.Text) Then
            Me.H001519.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001519
            End If
        Else
            H001519.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001519.Text))
        End If

        ' Boxes ending in 20, four per set. "９，８７６" narrows to "9,876" and stays "9,876".
        H001120.Text = StrConv(H001120.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001120.Text) Then
            Me.H001120.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001120
            End If
        Else
            H001120.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001120.Text))
        End If

        ' A box that fails is reset before the next block runs, so nothing a later block does
        ' depends on the bad text.
        H001220.Text = StrConv(H001220.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001220.Text) Then
            Me.H001220.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001220
            End If
        Else
            H001220.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001220.Text))
        End If

        ' "  -12,000  " with padding and a sign passes and is written as "-12,000" without the
        ' spaces.
        H001420.Text = StrConv(H001420.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001420.Text) Then
            Me.H001420.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001420
            End If
        Else
            H001420.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001420.Text))
        End If

        ' H001520 closes the twentieth set. Only boxes in earlier blocks can outrank it for focus.
        H001520.Text = StrConv(H001520.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001520.Text) Then
            Me.H001520.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001520
            End If
        Else
            H001520.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001520.Text))
        End If

        ' Boxes ending in 21. "-50.8" passes and is shown as "-51".
        H001121.Text = StrConv(H001121.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001121.Text) Then
            Me.H001121.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001121
            End If
        Else
            H001121.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001121.Text))
        End If

        ' Full-width digits with a full-width point and no whole part, such as "．７", narrow to
        ' ".7", pass and are written as "1".
        H001221.Text = StrConv(H001221.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001221.Text) Then
            Me.H001221.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001221
            End If
        Else
            H001221.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001221.Text))
        End If

        ' A lone comma, such as ",", holds no digit and fails, so the box becomes "0".
        H001421.Text = StrConv(H001421.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001421.Text) Then
            Me.H001421.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001421
            End If
        Else
            H001421.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001421.Text))
        End If

        ' H001521 closes the twenty-first set. A bad entry here with every earlier box valid makes
        ' the call return False with focus on this box.
        H001521.Text = StrConv(H001521.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001521.Text) Then
            Me.H001521.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001521
            End If
        Else
            H001521.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001521.Text))
        End If

        ' Boxes ending in 22. A failure here gets focus only if none of the 85 earlier blocks
        ' failed.
        H001122.Text = StrConv(H001122.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001122.Text) Then
            Me.H001122.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001122
            End If
        Else
            H001122.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001122.Text))
        End If

        ' If only H001122 and H001536 hold bad text, both become "0", the warning appears once and
        ' the cursor lands on H001122.
        H001222.Text = StrConv(H001222.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001222.Text) Then
            Me.H001222.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001222
            End If
        Else
            H001222.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001222.Text))
        End If

        ' Amounts of exactly a million group into three parts: "1000000" is written as
        ' "1,000,000".
        H001422.Text = StrConv(H001422.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001422.Text) Then
            Me.H001422.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001422
            End If
        Else
            H001422.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001422.Text))
        End If

        ' H001522 closes the twenty-second set. The four boxes of each later set are tested in the
        ' order 11, 12, 14, 15.
        H001522.Text = StrConv(H001522.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001522.Text) Then
            Me.H001522.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001522
            End If
        Else
            H001522.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001522.Text))
        End If

        ' Boxes ending in 23. "abc" fails and becomes "0"; the warning still waits until every
        ' later block has run.
        H001123.Text = StrConv(H001123.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001123.Text) Then
            Me.H001123.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001123
            End If
        Else
            H001123.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001123.Text))
        End If

        ' A number followed by a full-width unit, such as "５００円", narrows its digits, but the unit
        ' stays and the test fails, so the box becomes "0".
        H001223.Text = StrConv(H001223.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001223.Text) Then
            Me.H001223.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001223
            End If
        Else
            H001223.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001223.Text))
        End If

        ' "-.5" passes as minus one half and is written as "-1".
        H001423.Text = StrConv(H001423.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001423.Text) Then
            Me.H001423.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001423
            End If
        Else
            H001423.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001423.Text))
        End If

        ' H001523 closes the twenty-third set. Its failure takes focus only when every box in an
        ' earlier block passed.
        H001523.Text = StrConv(H001523.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001523.Text) Then
            Me.H001523.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001523
            End If
        Else
            H001523.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001523.Text))
        End If

        ' Boxes ending in 24. "3000000" is shown as "3,000,000".
        H001124.Text = StrConv(H001124.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001124.Text) Then
            Me.H001124.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001124
            End If
        Else
            H001124.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001124.Text))
        End If

        ' A value entered with full-width separators and a fraction, "３，０００．９", narrows to
        ' "3,000.9", passes and is written as "3,001".
        H001224.Text = StrConv(H001224.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001224.Text) Then
            Me.H001224.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001224
            End If
        Else
            H001224.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001224.Text))
        End If

        ' "0.0" passes and is written as "0", the same text a reset box shows.
        H001424.Text = StrConv(H001424.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001424.Text) Then
            Me.H001424.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001424
            End If
        Else
            H001424.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001424.Text))
        End If

        ' H001524 closes the twenty-fourth set; a failure here is outranked by any failure in an
        ' earlier block.
        H001524.Text = StrConv(H001524.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001524.Text) Then
            Me.H001524.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001524
            End If
        Else
            H001524.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001524.Text))
        End If

        ' Boxes ending in 25. "０００５" narrows to "0005" and is shown as "5".
        H001125.Text = StrConv(H001125.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001125.Text) Then
            Me.H001125.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001125
            End If
        Else
            H001125.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001125.Text))
        End If

        ' A value with a plus and a fraction, "+99.5", passes and is written as "100", so rounding
        ' can add a digit.
        H001225.Text = StrConv(H001225.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001225.Text) Then
            Me.H001225.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001225
            End If
        Else
            H001225.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001225.Text))
        End If

        ' Rounding can also add a separator: "999.6" is written as "1,000".
        H001425.Text = StrConv(H001425.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001425.Text) Then
            Me.H001425.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001425
            End If
        Else
            H001425.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001425.Text))
        End If

        ' H001525 closes the twenty-fifth set. Its reset to "0" happens whether or not an earlier
        ' box has already failed.
        H001525.Text = StrConv(H001525.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001525.Text) Then
            Me.H001525.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001525
            End If
        Else
            H001525.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001525.Text))
        End If

        ' Boxes ending in 26. Already-formatted "12,345" passes again and is written back as
        ' "12,345".
        H001126.Text = StrConv(H001126.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001126.Text) Then
            Me.H001126.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001126
            End If
        Else
            H001126.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001126.Text))
        End If

        ' Text already in the written form of a negative, such as "-12,345", passes again and is
        ' written back unchanged.
        H001226.Text = StrConv(H001226.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001226.Text) Then
            Me.H001226.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001226
            End If
        Else
            H001226.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001226.Text))
        End If

        ' "1 234" with an inner space fails even though narrowing has nothing to change, so the
        ' box becomes "0".
        H001426.Text = StrConv(H001426.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001426.Text) Then
            Me.H001426.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001426
            End If
        Else
            H001426.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001426.Text))
        End If

        ' H001526 closes the twenty-sixth set. Only the first failure anywhere in the method
        ' decides focus, so a failure here is often outranked.
        H001526.Text = StrConv(H001526.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001526.Text) Then
            Me.H001526.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001526
            End If
        Else
            H001526.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001526.Text))
        End If

        ' Boxes ending in 27. "８８．９" narrows to "88.9" and is shown as "89".
        H001127.Text = StrConv(H001127.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001127.Text) Then
            Me.H001127.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001127
            End If
        Else
            H001127.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001127.Text))
        End If

        ' Rounding works on the parsed Decimal, so "1.45" is written as "1"; the 5 in the
        ' hundredths place does not carry over through the tenths.
        H001227.Text = StrConv(H001227.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001227.Text) Then
            Me.H001227.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001227
            End If
        Else
            H001227.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001227.Text))
        End If

        ' An amount like "0,5" is read using the current culture's separators. Under a
        ' comma-grouping culture the comma is a group separator, so the result is "5", not a half.
        H001427.Text = StrConv(H001427.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001427.Text) Then
            Me.H001427.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001427
            End If
        Else
            H001427.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001427.Text))
        End If

        ' H001527 closes the twenty-seventh set. A box reset here shows "0" even if focus goes
        ' elsewhere.
        H001527.Text = StrConv(H001527.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001527.Text) Then
            Me.H001527.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001527
            End If
        Else
            H001527.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001527.Text))
        End If

        ' Boxes ending in 28. An empty H001128 becomes "0". If it is the first failure, the cursor
        ' is placed on it.
        H001128.Text = StrConv(H001128.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001128.Text) Then
            Me.H001128.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001128
            End If
        Else
            H001128.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001128.Text))
        End If

        ' "-99.5" is a midpoint and is written as "-100", so rounding can add a digit to a
        ' negative as well.
        H001228.Text = StrConv(H001228.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001228.Text) Then
            Me.H001228.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001228
            End If
        Else
            H001228.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001228.Text))
        End If

        H001428.Text = StrConv(H001428.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001428.Text) Then
            Me.H001428.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001428
            End If
        Else
            H001428.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001428.Text))
        End If

        ' H001528 closes the twenty-eighth set. Its failure takes focus only if every box tested
        ' before it passed.
        H001528.Text = StrConv(H001528.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001528.Text) Then
            Me.H001528.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001528
            End If
        Else
            H001528.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001528.Text))
        End If

        ' Boxes ending in 29. "－１０００" narrows to "-1000" and is shown as "-1,000".
        H001129.Text = StrConv(H001129.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001129.Text) Then
            Me.H001129.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001129
            End If
        Else
            H001129.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001129.Text))
        End If

        ' "-9,999.5" passes and is written as "-10,000", so rounding can add both a digit and a
        ' separator.
        H001229.Text = StrConv(H001229.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001229.Text) Then
            Me.H001229.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001229
            End If
        Else
            H001229.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001229.Text))
        End If

        ' A value with more than one minus, as in "-1-", is not a number under the Number style
        ' and becomes "0".
        H001429.Text = StrConv(H001429.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001429.Text) Then
            Me.H001429.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001429
            End If
        Else
            H001429.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001429.Text))
        End If

        ' H001529 closes the twenty-ninth set. Each later set can take focus only if every box
        ' before it passed.
        H001529.Text = StrConv(H001529.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001529.Text) Then
            Me.H001529.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001529
            End If
        Else
            H001529.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001529.Text))
        End If

        ' Boxes ending in 30. "456" passes and stays "456".
        H001130.Text = StrConv(H001130.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001130.Text) Then
            Me.H001130.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001130
            End If
        Else
            H001130.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001130.Text))
        End If

        ' "1.0" passes and is written as "1"; the trailing zero fraction does not survive the
        ' pattern.
        H001230.Text = StrConv(H001230.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001230.Text) Then
            Me.H001230.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001230
            End If
        Else
            H001230.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001230.Text))
        End If

        ' A full-width letter mixed with digits, such as "１２Ａ", narrows to "12A", fails and
        ' becomes "0".
        H001430.Text = StrConv(H001430.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001430.Text) Then
            Me.H001430.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001430
            End If
        Else
            H001430.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001430.Text))
        End If

        ' H001530 closes the thirtieth set. The six sets that follow can take focus only when this
        ' box and every earlier one passed.
        H001530.Text = StrConv(H001530.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001530.Text) Then
            Me.H001530.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001530
            End If
        Else
            H001530.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001530.Text))
        End If

        ' Boxes ending in 31. "10000" is shown as "10,000".
        H001131.Text = StrConv(H001131.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001131.Text) Then
            Me.H001131.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001131
            End If
        Else
            H001131.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001131.Text))
        End If

        ' "9999" is written as "9,999", the largest four-digit value the pattern groups once.
        H001231.Text = StrConv(H001231.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001231.Text) Then
            Me.H001231.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001231
            End If
        Else
            H001231.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001231.Text))
        End If

        ' A trailing minus with padding, " 300- ", passes and is written as "-300".
        H001431.Text = StrConv(H001431.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001431.Text) Then
            Me.H001431.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001431
            End If
        Else
            H001431.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001431.Text))
        End If

        ' H001531 closes the thirty-first set. A failure here is outranked by any earlier failing
        ' box.
        H001531.Text = StrConv(H001531.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001531.Text) Then
            Me.H001531.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001531
            End If
        Else
            H001531.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001531.Text))
        End If

        ' Boxes ending in 32. Text like "1２a" narrows to "12a", fails and becomes "0".
        H001132.Text = StrConv(H001132.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001132.Text) Then
            Me.H001132.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001132
            End If
        Else
            H001132.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001132.Text))
        End If

        ' A plus after the digits, as in "50+", uses the trailing-sign rule and is written as
        ' "50".
        H001232.Text = StrConv(H001232.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001232.Text) Then
            Me.H001232.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001232
            End If
        Else
            H001232.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001232.Text))
        End If

        ' "100,000.49" passes and is written as "100,000", so fractions below one half are dropped
        ' without changing the whole number.
        H001432.Text = StrConv(H001432.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001432.Text) Then
            Me.H001432.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001432
            End If
        Else
            H001432.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001432.Text))
        End If

        ' H001532 closes the thirty-second set. A bad entry here is reset even when focus already
        ' belongs to an earlier box.
        H001532.Text = StrConv(H001532.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001532.Text) Then
            Me.H001532.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001532
            End If
        Else
            H001532.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001532.Text))
        End If

        ' Boxes ending in 33. "７７７７７７７" narrows and is shown as "7,777,777".
        H001133.Text = StrConv(H001133.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001133.Text) Then
            Me.H001133.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001133
            End If
        Else
            H001133.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001133.Text))
        End If

        ' Full-width digits with an ASCII comma, "７,７７７", narrow to "7,777" and are written back
        ' the same.
        H001233.Text = StrConv(H001233.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001233.Text) Then
            Me.H001233.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001233
            End If
        Else
            H001233.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001233.Text))
        End If

        ' "0.50" is a midpoint and is written as "1".
        H001433.Text = StrConv(H001433.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001433.Text) Then
            Me.H001433.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001433
            End If
        Else
            H001433.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001433.Text))
        End If

        ' H001533 closes the thirty-third set. Only the sets ending in 34, 35 and 36 follow it.
        H001533.Text = StrConv(H001533.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001533.Text) Then
            Me.H001533.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001533
            End If
        Else
            H001533.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001533.Text))
        End If

        ' Boxes ending in 34. "0.3" passes and is shown as "0".
        H001134.Text = StrConv(H001134.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001134.Text) Then
            Me.H001134.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001134
            End If
        Else
            H001134.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001134.Text))
        End If

        ' "-0.3" rounds to zero and passes without setting kekka; whatever the pattern writes for
        ' it, the box holds no fraction afterwards.
        H001234.Text = StrConv(H001234.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001234.Text) Then
            Me.H001234.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001234
            End If
        Else
            H001234.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001234.Text))
        End If

        ' "12,345,678" passes and is written back unchanged.
        H001434.Text = StrConv(H001434.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001434.Text) Then
            Me.H001434.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001434
            End If
        Else
            H001434.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001434.Text))
        End If

        ' H001534 closes the thirty-fourth set. It can take focus only when every box in an
        ' earlier block passed.
        H001534.Text = StrConv(H001534.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001534.Text) Then
            Me.H001534.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001534
            End If
        Else
            H001534.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001534.Text))
        End If

        ' Boxes ending in 35. Mixed-width "２,500" narrows to "2,500" and is written back the same.
        H001135.Text = StrConv(H001135.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001135.Text) Then
            Me.H001135.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001135
            End If
        Else
            H001135.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001135.Text))
        End If

        ' "２５００．５" narrows to "2500.5", passes and is written as "2,501".
        H001235.Text = StrConv(H001235.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001235.Text) Then
            Me.H001235.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001235
            End If
        Else
            H001235.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001235.Text))
        End If

        ' "#100" fails because "#" is not part of a number under the Number style, and the box
        ' becomes "0".
        H001435.Text = StrConv(H001435.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001435.Text) Then
            Me.H001435.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001435
            End If
        Else
            H001435.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001435.Text))
        End If

        ' H001535 closes the thirty-fifth set. Only the four boxes ending in 36 are tested after
        ' it.
        H001535.Text = StrConv(H001535.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001535.Text) Then
            Me.H001535.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001535
            End If
        Else
            H001535.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001535.Text))
        End If

        ' Boxes ending in 36 are the last set checked. H001536 can get focus only when every
        ' earlier box passed.
        H001136.Text = StrConv(H001136.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001136.Text) Then
            Me.H001136.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001136
            End If
        Else
            H001136.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001136.Text))
        End If

        ' "-1" passes and stays "-1", because a single digit needs no separator and the sign is
        ' kept.
        H001236.Text = StrConv(H001236.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001236.Text) Then
            Me.H001236.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001236
            End If
        Else
            H001236.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001236.Text))
        End If

        ' After this block only H001536 remains. At that point kekka and obj already reflect every
        ' earlier box.
        H001436.Text = StrConv(H001436.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001436.Text) Then
            Me.H001436.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001436
            End If
        Else
            H001436.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001436.Text))
        End If

        H001536.Text = StrConv(H001536.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001536.Text) Then
            Me.H001536.Text = "0"
            If kekka = False Then
                kekka = True
                obj = Me.H001536
            End If
        Else
            ' This is the last formatting step in the method. After it, the boxes are not read
            ' again, and only kekka decides between the warning path and the True result.
            H001536.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001536.Text))
        End If
        ' MOD E N D 2020/08/03 要望番号1564

        If kekka = True Then
            ' The warning is raised once per call, however many boxes failed. It comes only after
            ' every box has been normalised, so all bad entries already show "0" when the user
            ' reads it.
            JMsgBox("データチェック", "入力内容を確認して下さい。")
            ' obj holds the first failing box in check order. Later failing boxes are left showing
            ' "0" without focus.
            obj.Focus()
            ' False means at least one box was replaced by "0". The corrected values are already
            ' in the boxes.
            Return False
        End If

        ' Reached only when every box passed IsNumeric. Every box now holds its grouped, rounded
        ' form.
        Return True
    End Function

End Class
