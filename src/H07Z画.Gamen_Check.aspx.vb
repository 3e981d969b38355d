Imports System.Web.UI
Imports System.Web.UI.WebControls

Partial Public Class H07Z画
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' 入力チェック
    ''' </summary>
    ''' <returns>エラーないときTrue</returns>
    Private Function Gamen_Check() As Boolean

        ' Every box in both blocks is changed in place: its text is narrowed, then either
        ' reformatted with group separators or replaced by 0. This happens even when the method
        ' returns True, so any code that reads the boxes afterwards gets the formatted strings.
        ' The result is True only when all ninety boxes held numbers.
        Dim bErr As Boolean = False
        ' ctlErr stays Nothing until the first failure. It is set in the same branch as bErr, so
        ' it is never Nothing while bErr is True.
        Dim ctlErr As TextBox = Nothing
        ' Numeric test used by every box below. It accepts the same text that Decimal.Parse reads
        ' (Number style, current culture), so the formatting step only ever sees text it can parse.
        Dim parsedValue As Decimal
        ' The local name IsNumeric hides the Visual Basic runtime function of the same name for
        ' the rest of the method, so every IsNumeric call below runs this lambda and not the
        ' runtime check. The lambda captures parsedValue, so each call overwrites that one
        ' variable, and the formatting branch reads the number again through Decimal.Parse.
        ' TryParse returns False instead of throwing when a number is out of range, so
        ' 99999999999999999999999999999 (29 nines, above Decimal.MaxValue) counts as an error and
        ' the box is set to 0.
        Dim IsNumeric As Func(Of String, Boolean) = Function(s As String) Decimal.TryParse(s, parsedValue)

        '********************
        '確認    
        '********************
        H104401.Text = StrConv(H104401.Text, VbStrConv.Narrow)
        ' The narrowed text is written back on the line above, so this test and Decimal.Parse both
        ' see half-width characters. Decimal.Parse reads only the ASCII digits 0 to 9, so a
        ' full-width entry would not parse without that step. An empty or blank box fails this
        ' test, so it counts as an error and is reset to 0 like any other non-numeric text.
        If Not IsNumeric(H104401.Text) Then
            ' The Integer 0 is turned into the string "0" by implicit conversion, which compiles
            ' only with Option Strict off. The box is reset even when an earlier box already
            ' failed, so one check zeroes every invalid entry on the page, not only the one that
            ' gets focus.
            H104401.Text = 0
            ' Only the first failure is recorded. Once bErr is True, later invalid boxes are still
            ' zeroed but no longer replace ctlErr. The checks run in the order written: all H1
            ' boxes before all H2 boxes, and the three boxes of each row in turn. That order
            ' decides which box gets focus.
            If Not bErr Then
                ' Setting bErr here turns off this inner branch for every later box. It therefore
                ' runs at most once per call, however many boxes hold bad text.
                bErr = True
                ' ctlErr holds the TextBox object itself, not its text. The Focus call at the end
                ' therefore acts on the same control that was zeroed here.
                ctlErr = H104401
            End If
        Else
            ' Decimal.Parse accepts group separators, so text written here on an earlier check,
            ' such as "1,234", parses back to 1234 and comes out the same again. Parse and Format
            ' both use the current culture, so the separator written here is one the next Parse
            ' accepts. The pattern has no decimal places, so 1234.4 is shown as "1,234" and the
            ' fraction is gone from the box. The trailing 0 placeholder makes a zero amount show
            ' as "0" rather than an empty string. Digits beyond the nine placeholders are still
            ' written and grouped, so 1234567890 becomes "1,234,567,890". A leading minus is kept,
            ' so -5000 becomes "-5,000".
            H104401.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H104401.Text))
        End If

        ' Every block below repeats these steps for one box. The box name appears five times in
        ' each block, and all five must change together. A missed one would test one box and then
        ' format, zero or focus a different one.
        H104801.Text = StrConv(H104801.Text, VbStrConv.Narrow)
        ' The Number style allows spaces before and after the digits, so " 500 " passes and is
        ' written back as "500". The narrowing step first turns a full-width space into an ASCII
        ' space, so that is accepted the same way.
        If Not IsNumeric(H104801.Text) Then
            ' Once written, "0" passes the numeric test itself. If this method runs again on the
            ' same text, the box is no longer an error, so a bad entry fails once and then counts
            ' as a valid zero amount.
            H104801.Text = 0
            If Not bErr Then
                bErr = True
                ctlErr = H104801
            End If
        Else
            ' The Number style allows a trailing minus, so "500-" parses as -500 and is written
            ' back as "-500", with the sign moved to the front.
            H104801.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H104801.Text))
        End If

        H104901.Text = StrConv(H104901.Text, VbStrConv.Narrow)
        ' Exponent notation is not part of the Number style, so "1E3" fails here and the box
        ' becomes 0 rather than "1,000".
        If Not IsNumeric(H104901.Text) Then
            H104901.Text = 0
            If Not bErr Then
                bErr = True
                ctlErr = H104901
            End If
        Else
            ' Leading zeros and a plus sign are lost on the way through Decimal, so "+007" is
            ' parsed as 7 and written back as "7".
            H104901.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H104901.Text))
        End If

        '********************
        '確認
        '********************
        H104402.Text = StrConv(H104402.Text, VbStrConv.Narrow)
        ' The Number style allows no currency symbol and no parentheses, so "$5" and "(5)" both
        ' fail and are zeroed, while "-5" passes.
        If Not IsNumeric(H104402.Text) Then
            H104402.Text = 0
            If Not bErr Then
                bErr = True
                ctlErr = H104402
            End If
        Else
            ' Formatting rounds the fraction to a whole number, with halves going away from zero.
            ' So "1234.5" becomes "1,235" and "-2.5" becomes "-3". Cents or other fractional parts
            ' do not survive a successful check.
            H104402.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H104402.Text))
        End If

        H104802.Text = StrConv(H104802.Text, VbStrConv.Narrow)
        ' Only one sign is allowed, so "--5" or "-+5" fails and the box is reset to 0.
        If Not IsNumeric(H104802.Text) Then
            H104802.Text = 0
            If Not bErr Then
                bErr = True
                ctlErr = H104802
            End If
        Else
            ' Group separators are accepted anywhere in the integer part, not only every three
            ' digits. So "1,2,3" parses as 123 and comes back as "123", with the separators placed
            ' by the format instead.
            H104802.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H104802.Text))
        End If

        H104902.Text = StrConv(H104902.Text, VbStrConv.Narrow)
        ' Narrowing also turns a full-width comma, period and minus into their ASCII forms. A
        ' full-width "－１，０００．５" reaches the test as "-1,000.5", passes, and is written back as
        ' "-1,001" after rounding away from zero.
        If Not IsNumeric(H104902.Text) Then
            H104902.Text = 0
            If Not bErr Then
                bErr = True
                ctlErr = H104902
            End If
        Else
            H104902.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H104902.Text))
        End If

        '********************
        '確認
        '********************
        H104403.Text = StrConv(H104403.Text, VbStrConv.Narrow)
        If Not IsNumeric(H104403.Text) Then
            H104403.Text = 0
            If Not bErr Then
                bErr = True
                ctlErr = H104403
            End If
        Else
            ' Both Parse and Format follow the current culture. Under a culture whose decimal
            ' separator is a comma and whose group separator is a period, a typed "1,234" means
            ' 1.234 and is written back as "1". A typed "1.234" means 1234 and is written back
            ' unchanged.
            H104403.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H104403.Text))
        End If

        H104803.Text = StrConv(H104803.Text, VbStrConv.Narrow)
        If Not IsNumeric(H104803.Text) Then
            H104803.Text = 0
            If Not bErr Then
                bErr = True
                ctlErr = H104803
            End If
        Else
            ' The commas in the pattern only switch grouping on. The group sizes come from the
            ' current culture. Under a culture that groups three digits and then two, 1234567
            ' becomes "12,34,567" rather than "1,234,567".
            H104803.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H104803.Text))
        End If

        H104903.Text = StrConv(H104903.Text, VbStrConv.Narrow)
        ' No range or sign rule is applied. Zero and negative amounts such as -5,000 pass as
        ' readily as 5,000.
        If Not IsNumeric(H104903.Text) Then
            H104903.Text = 0
            If Not bErr Then
                bErr = True
                ctlErr = H104903
            End If
        Else
            H104903.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H104903.Text))
        End If

        '********************
        '確認
        '********************
        H104404.Text = StrConv(H104404.Text, VbStrConv.Narrow)
        If Not IsNumeric(H104404.Text) Then
            H104404.Text = 0
            ' The first failure in order wins focus. For example, if H104802 and H204401 both hold
            ' "abc" and every other box is numeric, both are set to 0, focus goes to H104802, and
            ' the method returns False.
            If Not bErr Then
                bErr = True
                ctlErr = H104404
            End If
        Else
            H104404.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H104404.Text))
        End If

        ' Each block touches only its own box and the two shared locals bErr and ctlErr. Moving a
        ' block changes nothing about which boxes are zeroed or formatted, only which box can win
        ' focus.
        H104804.Text = StrConv(H104804.Text, VbStrConv.Narrow)
        If Not IsNumeric(H104804.Text) Then
            H104804.Text = 0
            If Not bErr Then
                bErr = True
                ctlErr = H104804
            End If
        Else
            ' A leading decimal point is accepted, so ".5" parses as 0.5 and is written back as
            ' "1", while "0.4" is written back as "0".
            H104804.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H104804.Text))
        End If

        H104904.Text = StrConv(H104904.Text, VbStrConv.Narrow)
        ' Where the culture's group separator is a comma, a space inside the digits is not
        ' allowed. "1 000" therefore fails and is zeroed, while "1,000" passes.
        If Not IsNumeric(H104904.Text) Then
            ' After the call, the 0 written here looks the same as a zero the user typed and that
            ' was formatted. The page no longer shows which boxes held bad text, apart from the
            ' one that receives focus.
            H104904.Text = 0
            If Not bErr Then
                bErr = True
                ctlErr = H104904
            End If
        Else
            H104904.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H104904.Text))
        End If

        '********************
        '確認
        '********************
        H104405.Text = StrConv(H104405.Text, VbStrConv.Narrow)
        ' Where the period is the decimal separator, a second period makes the text invalid.
        ' "1.234.567" fails and is zeroed instead of being read as a grouped number.
        If Not IsNumeric(H104405.Text) Then
            H104405.Text = 0
            If Not bErr Then
                bErr = True
                ctlErr = H104405
            End If
        Else
            ' A valid box is assigned twice in one call, first the narrowed text and then the
            ' formatted text. Only the second value stays in the box.
            H104405.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H104405.Text))
        End If

        H104805.Text = StrConv(H104805.Text, VbStrConv.Narrow)
        If Not IsNumeric(H104805.Text) Then
            H104805.Text = 0
            If Not bErr Then
                bErr = True
                ctlErr = H104805
            End If
        Else
            H104805.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H104805.Text))
        End If

        H104905.Text = StrConv(H104905.Text, VbStrConv.Narrow)
        If Not IsNumeric(H104905.Text) Then
            H104905.Text = 0
            If Not bErr Then
                bErr = True
                ctlErr = H104905
            End If
        Else
            ' Trailing decimal zeros do not survive. "100.00" parses as 100 and is written back as
            ' "100".
            H104905.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H104905.Text))
        End If

        '********************
        '確認
        '********************
        H104406.Text = StrConv(H104406.Text, VbStrConv.Narrow)
        If Not IsNumeric(H104406.Text) Then
            H104406.Text = 0
            If Not bErr Then
                bErr = True
                ctlErr = H104406
            End If
        Else
            H104406.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H104406.Text))
        End If

        ' Narrowing also turns full-width letters into ASCII letters, so "１２３ａ" reaches the test
        ' as "123a". It still fails and is zeroed.
        H104806.Text = StrConv(H104806.Text, VbStrConv.Narrow)
        If Not IsNumeric(H104806.Text) Then
            H104806.Text = 0
            If Not bErr Then
                bErr = True
                ctlErr = H104806
            End If
        Else
            H104806.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H104806.Text))
        End If

        H104906.Text = StrConv(H104906.Text, VbStrConv.Narrow)
        If Not IsNumeric(H104906.Text) Then
            H104906.Text = 0
            If Not bErr Then
                bErr = True
                ctlErr = H104906
            End If
        Else
            ' The largest amount that passes is Decimal.MaxValue. "79228162514264337593543950335"
            ' is accepted and written back with its group separators, while any larger whole
            ' number fails and becomes 0.
            H104906.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H104906.Text))
        End If

        '********************
        '確認
        '********************
        H104407.Text = StrConv(H104407.Text, VbStrConv.Narrow)
        ' A percent sign is not allowed by the Number style, so "50%" fails and the box is set to
        ' 0.
        If Not IsNumeric(H104407.Text) Then
            H104407.Text = 0
            If Not bErr Then
                bErr = True
                ctlErr = H104407
            End If
        Else
            H104407.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H104407.Text))
        End If

        H104807.Text = StrConv(H104807.Text, VbStrConv.Narrow)
        If Not IsNumeric(H104807.Text) Then
            H104807.Text = 0
            If Not bErr Then
                bErr = True
                ctlErr = H104807
            End If
        Else
            ' Narrowing leaves text that is already half-width unchanged. A box holding formatted
            ' text from an earlier check, such as "12,345", reaches the test exactly as it was
            ' written.
            H104807.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H104807.Text))
        End If

        H104907.Text = StrConv(H104907.Text, VbStrConv.Narrow)
        If Not IsNumeric(H104907.Text) Then
            H104907.Text = 0
            If Not bErr Then
                bErr = True
                ctlErr = H104907
            End If
        Else
            H104907.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H104907.Text))
        End If

        '********************
        '確認
        '********************
        H104408.Text = StrConv(H104408.Text, VbStrConv.Narrow)
        If Not IsNumeric(H104408.Text) Then
            H104408.Text = 0
            If Not bErr Then
                bErr = True
                ctlErr = H104408
            End If
        Else
            H104408.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H104408.Text))
        End If

        H104808.Text = StrConv(H104808.Text, VbStrConv.Narrow)
        If Not IsNumeric(H104808.Text) Then
            H104808.Text = 0
            If Not bErr Then
                bErr = True
                ctlErr = H104808
            End If
        Else
            H104808.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H104808.Text))
        End If

        H104908.Text = StrConv(H104908.Text, VbStrConv.Narrow)
        If Not IsNumeric(H104908.Text) Then
            H104908.Text = 0
            If Not bErr Then
                bErr = True
                ctlErr = H104908
            End If
        Else
            H104908.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H104908.Text))
        End If

        '********************
        '確認
        '********************
        H104409.Text = StrConv(H104409.Text, VbStrConv.Narrow)
        If Not IsNumeric(H104409.Text) Then
            H104409.Text = 0
            If Not bErr Then
                bErr = True
                ctlErr = H104409
            End If
        Else
            H104409.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H104409.Text))
        End If

        H104809.Text = StrConv(H104809.Text, VbStrConv.Narrow)
        If Not IsNumeric(H104809.Text) Then
            H104809.Text = 0
            If Not bErr Then
                bErr = True
                ctlErr = H104809
            End If
        Else
            H104809.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H104809.Text))
        End If

        H104909.Text = StrConv(H104909.Text, VbStrConv.Narrow)
        If Not IsNumeric(H104909.Text) Then
            H104909.Text = 0
            If Not bErr Then
                bErr = True
                ctlErr = H104909
            End If
        Else
            H104909.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H104909.Text))
        End If

        '********************
        '確認
        '********************
        H104410.Text = StrConv(H104410.Text, VbStrConv.Narrow)
        If Not IsNumeric(H104410.Text) Then
            H104410.Text = 0
            If Not bErr Then
                bErr = True
                ctlErr = H104410
            End If
        Else
            H104410.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H104410.Text))
        End If

        H104810.Text = StrConv(H104810.Text, VbStrConv.Narrow)
        If Not IsNumeric(H104810.Text) Then
            H104810.Text = 0
            If Not bErr Then
                bErr = True
                ctlErr = H104810
            End If
        Else
            H104810.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H104810.Text))
        End If

        H104910.Text = StrConv(H104910.Text, VbStrConv.Narrow)
        If Not IsNumeric(H104910.Text) Then
            H104910.Text = 0
            If Not bErr Then
                bErr = True
                ctlErr = H104910
            End If
        Else
            H104910.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H104910.Text))
        End If

        '********************
        '確認
        '********************
        H104411.Text = StrConv(H104411.Text, VbStrConv.Narrow)
        ' Nothing here adds boxes together or compares one box with another. A row passes as long
        ' as each of its boxes is numeric on its own, whatever the values are.
        If Not IsNumeric(H104411.Text) Then
            H104411.Text = 0
            If Not bErr Then
                bErr = True
                ctlErr = H104411
            End If
        Else
            H104411.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H104411.Text))
        End If

        H104811.Text = StrConv(H104811.Text, VbStrConv.Narrow)
        If Not IsNumeric(H104811.Text) Then
            H104811.Text = 0
            If Not bErr Then
                bErr = True
                ctlErr = H104811
            End If
        Else
            H104811.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H104811.Text))
        End If

        H104911.Text = StrConv(H104911.Text, VbStrConv.Narrow)
        If Not IsNumeric(H104911.Text) Then
            H104911.Text = 0
            If Not bErr Then
                bErr = True
                ctlErr = H104911
            End If
        Else
            H104911.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H104911.Text))
        End If

        '********************
        '確認
        '********************
        H104412.Text = StrConv(H104412.Text, VbStrConv.Narrow)
        If Not IsNumeric(H104412.Text) Then
            H104412.Text = 0
            If Not bErr Then
                bErr = True
                ctlErr = H104412
            End If
        Else
            H104412.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H104412.Text))
        End If

        H104812.Text = StrConv(H104812.Text, VbStrConv.Narrow)
        If Not IsNumeric(H104812.Text) Then
            H104812.Text = 0
            If Not bErr Then
                bErr = True
                ctlErr = H104812
            End If
        Else
            H104812.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H104812.Text))
        End If

        H104912.Text = StrConv(H104912.Text, VbStrConv.Narrow)
        If Not IsNumeric(H104912.Text) Then
            H104912.Text = 0
            If Not bErr Then
                bErr = True
                ctlErr = H104912
            End If
        Else
            H104912.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H104912.Text))
        End If

        '********************
        '確認
        '********************
        H104413.Text = StrConv(H104413.Text, VbStrConv.Narrow)
        ' Text that fails keeps no trace of what was typed. The narrowed text written a moment
        ' earlier is replaced, so the entry cannot be recovered from the box after the call.
        If Not IsNumeric(H104413.Text) Then
            H104413.Text = 0
            If Not bErr Then
                bErr = True
                ctlErr = H104413
            End If
        Else
            H104413.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H104413.Text))
        End If

        H104813.Text = StrConv(H104813.Text, VbStrConv.Narrow)
        If Not IsNumeric(H104813.Text) Then
            H104813.Text = 0
            If Not bErr Then
                bErr = True
                ctlErr = H104813
            End If
        Else
            H104813.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H104813.Text))
        End If

        H104913.Text = StrConv(H104913.Text, VbStrConv.Narrow)
        If Not IsNumeric(H104913.Text) Then
            H104913.Text = 0
            If Not bErr Then
                bErr = True
                ctlErr = H104913
            End If
        Else
            H104913.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H104913.Text))
        End If

        '********************
        '確認
        '********************
        H104414.Text = StrConv(H104414.Text, VbStrConv.Narrow)
        If Not IsNumeric(H104414.Text) Then
            H104414.Text = 0
            If Not bErr Then
                bErr = True
                ctlErr = H104414
            End If
        Else
            H104414.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H104414.Text))
        End If

        H104814.Text = StrConv(H104814.Text, VbStrConv.Narrow)
        If Not IsNumeric(H104814.Text) Then
            H104814.Text = 0
            If Not bErr Then
                bErr = True
                ctlErr = H104814
            End If
        Else
            H104814.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H104814.Text))
        End If

        H104914.Text = StrConv(H104914.Text, VbStrConv.Narrow)
        If Not IsNumeric(H104914.Text) Then
            H104914.Text = 0
            If Not bErr Then
                bErr = True
                ctlErr = H104914
            End If
        Else
            H104914.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H104914.Text))
        End If

        '********************
        '確認
        '********************
        H104415.Text = StrConv(H104415.Text, VbStrConv.Narrow)
        ' After this row, bErr shows whether any H1 box failed. The H2 checks below can still zero
        ' boxes, but they can record ctlErr only while bErr is False.
        If Not IsNumeric(H104415.Text) Then
            H104415.Text = 0
            If Not bErr Then
                bErr = True
                ctlErr = H104415
            End If
        Else
            H104415.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H104415.Text))
        End If

        H104815.Text = StrConv(H104815.Text, VbStrConv.Narrow)
        If Not IsNumeric(H104815.Text) Then
            H104815.Text = 0
            If Not bErr Then
                bErr = True
                ctlErr = H104815
            End If
        Else
            H104815.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H104815.Text))
        End If

        H104915.Text = StrConv(H104915.Text, VbStrConv.Narrow)
        If Not IsNumeric(H104915.Text) Then
            H104915.Text = 0
            If Not bErr Then
                bErr = True
                ctlErr = H104915
            End If
        Else
            H104915.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H104915.Text))
        End If

        '********************
        '確認    
        '********************
        H204401.Text = StrConv(H204401.Text, VbStrConv.Narrow)
        ' The H2 boxes get the same steps as the H1 boxes and run after all of them. A fault here
        ' gets focus only when every H1 box was numeric.
        If Not IsNumeric(H204401.Text) Then
            H204401.Text = 0
            If Not bErr Then
                bErr = True
                ctlErr = H204401
            End If
        Else
            H204401.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H204401.Text))
        End If

        H204801.Text = StrConv(H204801.Text, VbStrConv.Narrow)
        If Not IsNumeric(H204801.Text) Then
            H204801.Text = 0
            If Not bErr Then
                bErr = True
                ctlErr = H204801
            End If
        Else
            H204801.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H204801.Text))
        End If

        H204901.Text = StrConv(H204901.Text, VbStrConv.Narrow)
        If Not IsNumeric(H204901.Text) Then
            H204901.Text = 0
            If Not bErr Then
                bErr = True
                ctlErr = H204901
            End If
        Else
            H204901.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H204901.Text))
        End If

        '********************
        '確認
        '********************
        H204402.Text = StrConv(H204402.Text, VbStrConv.Narrow)
        If Not IsNumeric(H204402.Text) Then
            H204402.Text = 0
            If Not bErr Then
                bErr = True
                ctlErr = H204402
            End If
        Else
            H204402.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H204402.Text))
        End If

        H204802.Text = StrConv(H204802.Text, VbStrConv.Narrow)
        If Not IsNumeric(H204802.Text) Then
            H204802.Text = 0
            If Not bErr Then
                bErr = True
                ctlErr = H204802
            End If
        Else
            H204802.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H204802.Text))
        End If

        H204902.Text = StrConv(H204902.Text, VbStrConv.Narrow)
        If Not IsNumeric(H204902.Text) Then
            H204902.Text = 0
            If Not bErr Then
                bErr = True
                ctlErr = H204902
            End If
        Else
            H204902.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H204902.Text))
        End If

        '********************
        '確認
        '********************
        H204403.Text = StrConv(H204403.Text, VbStrConv.Narrow)
        If Not IsNumeric(H204403.Text) Then
            H204403.Text = 0
            If Not bErr Then
                bErr = True
                ' When only H2 boxes fail, the first one wins focus. With every H1 box numeric and
                ' both H204403 and H204910 holding "abc", both become "0", H204403 receives focus,
                ' and the result is False.
                ctlErr = H204403
            End If
        Else
            H204403.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H204403.Text))
        End If

        H204803.Text = StrConv(H204803.Text, VbStrConv.Narrow)
        If Not IsNumeric(H204803.Text) Then
            H204803.Text = 0
            If Not bErr Then
                bErr = True
                ctlErr = H204803
            End If
        Else
            ' A full-width entry such as "１２３４５" is narrowed to "12345", passes, and is shown as
            ' "12,345".
            H204803.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H204803.Text))
        End If

        H204903.Text = StrConv(H204903.Text, VbStrConv.Narrow)
        If Not IsNumeric(H204903.Text) Then
            H204903.Text = 0
            If Not bErr Then
                bErr = True
                ctlErr = H204903
            End If
        Else
            H204903.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H204903.Text))
        End If

        '********************
        '確認
        '********************
        H204404.Text = StrConv(H204404.Text, VbStrConv.Narrow)
        If Not IsNumeric(H204404.Text) Then
            H204404.Text = 0
            If Not bErr Then
                bErr = True
                ctlErr = H204404
            End If
        Else
            H204404.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H204404.Text))
        End If

        H204804.Text = StrConv(H204804.Text, VbStrConv.Narrow)
        If Not IsNumeric(H204804.Text) Then
            H204804.Text = 0
            If Not bErr Then
                bErr = True
                ctlErr = H204804
            End If
        Else
            H204804.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H204804.Text))
        End If

        H204904.Text = StrConv(H204904.Text, VbStrConv.Narrow)
        If Not IsNumeric(H204904.Text) Then
            H204904.Text = 0
            If Not bErr Then
                bErr = True
                ctlErr = H204904
            End If
        Else
            ' Misplaced separators are regrouped rather than rejected. Under a culture that uses
            ' the comma as its group separator, "12,34,567" parses as 1234567 and is written back
            ' as "1,234,567".
            H204904.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H204904.Text))
        End If

        '********************
        '確認
        '********************
        H204405.Text = StrConv(H204405.Text, VbStrConv.Narrow)
        If Not IsNumeric(H204405.Text) Then
            H204405.Text = 0
            If Not bErr Then
                bErr = True
                ctlErr = H204405
            End If
        Else
            H204405.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H204405.Text))
        End If

        H204805.Text = StrConv(H204805.Text, VbStrConv.Narrow)
        If Not IsNumeric(H204805.Text) Then
            H204805.Text = 0
            If Not bErr Then
                bErr = True
                ctlErr = H204805
            End If
        Else
            H204805.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H204805.Text))
        End If

        H204905.Text = StrConv(H204905.Text, VbStrConv.Narrow)
        If Not IsNumeric(H204905.Text) Then
            H204905.Text = 0
            If Not bErr Then
                bErr = True
                ctlErr = H204905
            End If
        Else
            H204905.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H204905.Text))
        End If

        '********************
        '確認
        '********************
        H204406.Text = StrConv(H204406.Text, VbStrConv.Narrow)
        If Not IsNumeric(H204406.Text) Then
            H204406.Text = 0
            If Not bErr Then
                bErr = True
                ctlErr = H204406
            End If
        Else
            H204406.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H204406.Text))
        End If

        H204806.Text = StrConv(H204806.Text, VbStrConv.Narrow)
        If Not IsNumeric(H204806.Text) Then
            H204806.Text = 0
            If Not bErr Then
                bErr = True
                ctlErr = H204806
            End If
        Else
            H204806.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H204806.Text))
        End If

        H204906.Text = StrConv(H204906.Text, VbStrConv.Narrow)
        If Not IsNumeric(H204906.Text) Then
            H204906.Text = 0
            If Not bErr Then
                bErr = True
                ctlErr = H204906
            End If
        Else
            ' Because the formatted text is what stays in the box, a value that parsed with a
            ' fraction is saved to the page already rounded, for example "0.5" becomes "1".
            H204906.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H204906.Text))
        End If

        '********************
        '確認
        '********************
        H204407.Text = StrConv(H204407.Text, VbStrConv.Narrow)
        If Not IsNumeric(H204407.Text) Then
            H204407.Text = 0
            If Not bErr Then
                bErr = True
                ctlErr = H204407
            End If
        Else
            H204407.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H204407.Text))
        End If

        H204807.Text = StrConv(H204807.Text, VbStrConv.Narrow)
        If Not IsNumeric(H204807.Text) Then
            H204807.Text = 0
            If Not bErr Then
                bErr = True
                ctlErr = H204807
            End If
        Else
            H204807.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H204807.Text))
        End If

        H204907.Text = StrConv(H204907.Text, VbStrConv.Narrow)
        If Not IsNumeric(H204907.Text) Then
            H204907.Text = 0
            If Not bErr Then
                bErr = True
                ctlErr = H204907
            End If
        Else
            H204907.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H204907.Text))
        End If

        '********************
        '確認
        '********************
        H204408.Text = StrConv(H204408.Text, VbStrConv.Narrow)
        If Not IsNumeric(H204408.Text) Then
            H204408.Text = 0
            If Not bErr Then
                bErr = True
                ctlErr = H204408
            End If
        Else
            H204408.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H204408.Text))
        End If

        H204808.Text = StrConv(H204808.Text, VbStrConv.Narrow)
        If Not IsNumeric(H204808.Text) Then
            H204808.Text = 0
            If Not bErr Then
                bErr = True
                ctlErr = H204808
            End If
        Else
            H204808.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H204808.Text))
        End If

        H204908.Text = StrConv(H204908.Text, VbStrConv.Narrow)
        If Not IsNumeric(H204908.Text) Then
            H204908.Text = 0
            If Not bErr Then
                bErr = True
                ctlErr = H204908
            End If
        Else
            H204908.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H204908.Text))
        End If

        '********************
        '確認
        '********************
        H204409.Text = StrConv(H204409.Text, VbStrConv.Narrow)
        If Not IsNumeric(H204409.Text) Then
            H204409.Text = 0
            If Not bErr Then
                bErr = True
                ctlErr = H204409
            End If
        Else
            H204409.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H204409.Text))
        End If

        H204809.Text = StrConv(H204809.Text, VbStrConv.Narrow)
        If Not IsNumeric(H204809.Text) Then
            H204809.Text = 0
            If Not bErr Then
                bErr = True
                ctlErr = H204809
            End If
        Else
            H204809.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H204809.Text))
        End If

        H204909.Text = StrConv(H204909.Text, VbStrConv.Narrow)
        If Not IsNumeric(H204909.Text) Then
            H204909.Text = 0
            If Not bErr Then
                bErr = True
                ctlErr = H204909
            End If
        Else
            H204909.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H204909.Text))
        End If

        '********************
        '確認
        '********************
        H204410.Text = StrConv(H204410.Text, VbStrConv.Narrow)
        If Not IsNumeric(H204410.Text) Then
            H204410.Text = 0
            If Not bErr Then
                bErr = True
                ctlErr = H204410
            End If
        Else
            H204410.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H204410.Text))
        End If

        H204810.Text = StrConv(H204810.Text, VbStrConv.Narrow)
        If Not IsNumeric(H204810.Text) Then
            H204810.Text = 0
            If Not bErr Then
                bErr = True
                ctlErr = H204810
            End If
        Else
            H204810.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H204810.Text))
        End If

        H204910.Text = StrConv(H204910.Text, VbStrConv.Narrow)
        If Not IsNumeric(H204910.Text) Then
            H204910.Text = 0
            If Not bErr Then
                bErr = True
                ctlErr = H204910
            End If
        Else
            ' Rounding can carry into a new digit group, so "999999.5" is written back as
            ' "1,000,000".
            H204910.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H204910.Text))
        End If

        '********************
        '確認
        '********************
        H204411.Text = StrConv(H204411.Text, VbStrConv.Narrow)
        If Not IsNumeric(H204411.Text) Then
            H204411.Text = 0
            If Not bErr Then
                bErr = True
                ctlErr = H204411
            End If
        Else
            H204411.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H204411.Text))
        End If

        H204811.Text = StrConv(H204811.Text, VbStrConv.Narrow)
        If Not IsNumeric(H204811.Text) Then
            H204811.Text = 0
            If Not bErr Then
                bErr = True
                ctlErr = H204811
            End If
        Else
            H204811.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H204811.Text))
        End If

        H204911.Text = StrConv(H204911.Text, VbStrConv.Narrow)
        If Not IsNumeric(H204911.Text) Then
            H204911.Text = 0
            If Not bErr Then
                bErr = True
                ctlErr = H204911
            End If
        Else
            H204911.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H204911.Text))
        End If

        '********************
        '確認
        '********************
        H204412.Text = StrConv(H204412.Text, VbStrConv.Narrow)
        If Not IsNumeric(H204412.Text) Then
            H204412.Text = 0
            If Not bErr Then
                bErr = True
                ctlErr = H204412
            End If
        Else
            H204412.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H204412.Text))
        End If

        H204812.Text = StrConv(H204812.Text, VbStrConv.Narrow)
        If Not IsNumeric(H204812.Text) Then
            H204812.Text = 0
            If Not bErr Then
                bErr = True
                ctlErr = H204812
            End If
        Else
            H204812.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H204812.Text))
        End If

        H204912.Text = StrConv(H204912.Text, VbStrConv.Narrow)
        If Not IsNumeric(H204912.Text) Then
            H204912.Text = 0
            If Not bErr Then
                bErr = True
                ctlErr = H204912
            End If
        Else
            ' Formatting does not wait for the whole page to pass. This box is rewritten even when
            ' an earlier box already failed and the method is going to return False.
            H204912.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H204912.Text))
        End If

        '********************
        '確認
        '********************
        H204413.Text = StrConv(H204413.Text, VbStrConv.Narrow)
        If Not IsNumeric(H204413.Text) Then
            H204413.Text = 0
            If Not bErr Then
                bErr = True
                ctlErr = H204413
            End If
        Else
            H204413.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H204413.Text))
        End If

        H204813.Text = StrConv(H204813.Text, VbStrConv.Narrow)
        If Not IsNumeric(H204813.Text) Then
            H204813.Text = 0
            If Not bErr Then
                bErr = True
                ctlErr = H204813
            End If
        Else
            H204813.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H204813.Text))
        End If

        H204913.Text = StrConv(H204913.Text, VbStrConv.Narrow)
        If Not IsNumeric(H204913.Text) Then
            H204913.Text = 0
            If Not bErr Then
                bErr = True
                ctlErr = H204913
            End If
        Else
            H204913.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H204913.Text))
        End If

        '********************
        '確認
        '********************
        H204414.Text = StrConv(H204414.Text, VbStrConv.Narrow)
        If Not IsNumeric(H204414.Text) Then
            H204414.Text = 0
            If Not bErr Then
                bErr = True
                ctlErr = H204414
            End If
        Else
            H204414.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H204414.Text))
        End If

        H204814.Text = StrConv(H204814.Text, VbStrConv.Narrow)
        If Not IsNumeric(H204814.Text) Then
            H204814.Text = 0
            If Not bErr Then
                bErr = True
                ctlErr = H204814
            End If
        Else
            H204814.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H204814.Text))
        End If

        H204914.Text = StrConv(H204914.Text, VbStrConv.Narrow)
        If Not IsNumeric(H204914.Text) Then
            H204914.Text = 0
            If Not bErr Then
                bErr = True
                ctlErr = H204914
            End If
        Else
            ' Narrowing turns a full-width space inside the digits into an ASCII space. "１ ０００"
            ' therefore fails under a culture whose group separator is a comma, and the box is set
            ' to 0.
            H204914.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H204914.Text))
        End If

        '********************
        '確認
        '********************
        H204415.Text = StrConv(H204415.Text, VbStrConv.Narrow)
        If Not IsNumeric(H204415.Text) Then
            H204415.Text = 0
            If Not bErr Then
                bErr = True
                ctlErr = H204415
            End If
        Else
            H204415.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H204415.Text))
        End If

        H204815.Text = StrConv(H204815.Text, VbStrConv.Narrow)
        If Not IsNumeric(H204815.Text) Then
            H204815.Text = 0
            If Not bErr Then
                bErr = True
                ctlErr = H204815
            End If
        Else
            H204815.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H204815.Text))
        End If

        H204915.Text = StrConv(H204915.Text, VbStrConv.Narrow)
        If Not IsNumeric(H204915.Text) Then
            H204915.Text = 0
            If Not bErr Then
                bErr = True
                ctlErr = H204915
            End If
        Else
            ' This is the last box reached. After it, each of the ninety boxes holds either a
            ' formatted amount or "0", and bErr and ctlErr are final.
            H204915.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H204915.Text))
        End If

        ' Reaching this point means every box has been visited. The message is shown once for the
        ' whole page, not once per bad box.
        If bErr Then
            'エラーメッセージ
            JMsgBox("データチェック", "入力内容を確認して下さい。")
            ' The focused box is the first one that failed, and it now shows 0 rather than what
            ' the user typed.
            ctlErr.Focus()
            ' The caller receives False only after every box has been rewritten and the message
            ' and focus have been set up. It cannot read the user's original entries from the
            ' boxes, and it is not told how many boxes were zeroed.
            Return False
        Else

            ' No box was zeroed, and every box now holds a whole amount with group separators.
            Return True

        End If

    End Function

End Class
