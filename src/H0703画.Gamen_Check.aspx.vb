Imports System.Data.SqlClient

Partial Public Class H0703画
    Inherits System.Web.UI.Page

    '画面チェック処理
    Private Function Gamen_Check() As Boolean

        'フォーカスがないTextBox(Error用)
        Dim focus_errFlg As Boolean = False
        'フォーカスセット用変数(Error)
        Dim focus_errkey As TextBox = Nothing

        'チェックフラグ
        Dim flgOK As Boolean = False              '戻り値(True 処理続行, False 処理中断)
        ' Numeric test used by every box below. It accepts the same text that Decimal.Parse reads
        ' (Number style, current culture), so the formatting step only ever sees text it can parse.
        Dim parsedValue As Decimal
        ' Decimal.TryParse with only a string and an out value reads the text with
        ' NumberStyles.Number under the current culture. Surrounding spaces, a leading or trailing
        ' sign, a decimal point and group separators pass; exponents, currency symbols,
        ' parentheses and values outside the Decimal range fail. Inside this method the local name
        ' hides the Visual Basic IsNumeric function, so every IsNumeric call below runs this
        ' lambda. Each call overwrites parsedValue, which the lambda captures, so nothing carries
        ' over from one box to the next.
        Dim IsNumeric As Func(Of String, Boolean) = Function(s As String) Decimal.TryParse(s, parsedValue)

        ' Each box goes through the same steps in turn: narrow, check, then either reset to 0 and
        ' note it for focus, or reformat in place. Narrowing comes first so that full-width digits
        ' typed through a Japanese input method become ASCII digits that IsNumeric and
        ' Decimal.Parse accept, for example "１２３" becomes "123". The narrowed text is written back
        ' into the box, so the next steps read the converted form.
        H0012.Text = StrConv(H0012.Text, VbStrConv.Narrow, 0)
        ' An empty box fails here because IsNumeric of an empty string is False. Blank input is
        ' therefore treated as an error and reset, not quietly taken as zero. Text already
        ' formatted by an earlier pass, such as "1,234", passes again because IsNumeric accepts
        ' group separators.
        If Not IsNumeric(H0012.Text) Then
            ' The failing text is thrown away and replaced by "0" through an implicit
            ' Integer-to-String conversion, which Option Strict On would reject. After one failed
            ' check the box holds a valid value, so a second save without edits passes this box.
            H0012.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                ' The flag keeps only the first failing box in this method's check order. Later
                ' failures are still reset to 0 but do not move the focus, so reordering the
                ' blocks changes which box gets the cursor.
                focus_errFlg = True
                ' This holds the control itself, not its text, so the Focus call at the end can
                ' reach it after every box has been rewritten.
                focus_errkey = H0012
            End If
        Else
            ' Decimal.Parse uses the current culture and allows thousands separators. Fresh input
            ' and text this method has already formatted both parse back to the same value, so
            ' running the check again on a saved screen does not fail. The pattern puts a
            ' separator every three digits and always shows at least one digit: 1234567 gives
            ' "1,234,567", 0 gives "0", and -1234 gives "-1,234". It has no decimal part, so a
            ' fraction is rounded away in the display, for example 1234.6 gives "1,235".
            H0012.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0012.Text))
        End If

        ' H0016 takes the same narrow, check and format steps as H0012. Typed in full width as
        ' "１，０００", it narrows to "1,000", passes the check, and is written back as "1,000".
        H0016.Text = StrConv(H0016.Text, VbStrConv.Narrow, 0)
        ' Text such as "1e3" fails here even though it names a number, because Number style does
        ' not allow an exponent.
        If Not IsNumeric(H0016.Text) Then
            ' Every failing box is reset, not only the first, so no bad text from this pass is
            ' left on the screen.
            H0016.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                ' Nothing later in the method clears this flag, so a single failure anywhere fixes
                ' the result as False.
                focus_errFlg = True
                ' This runs only when H0012 passed. If H0012 also failed, the cursor stays on
                ' H0012.
                focus_errkey = H0016
            End If
        Else
            ' The parse trims spaces around the number, so " 250 " is written back as "250".
            H0016.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0016.Text))
        End If

        ' H0023 is the third and last H0 box, and the last to use the longer pattern before the H1
        ' set begins.
        H0023.Text = StrConv(H0023.Text, VbStrConv.Narrow, 0)
        ' A trailing minus sign is accepted, so "500-" passes this test.
        If Not IsNumeric(H0023.Text) Then
            H0023.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                ' Focus can reach H0023 only when both H0012 and H0016 passed.
                focus_errkey = H0023
            End If
        Else
            ' Carrying on with that case, "500-" parses to -500 and is shown as "-500". A midpoint
            ' fraction rounds away from zero, so "2.5" becomes "3".
            H0023.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0023.Text))
        End If

        ' The H1 set starts here: H104401 to H104909, taken as 44, 48, 49 for each suffix 01 to
        ' 09, then H1184, H1188 and H1189. This order decides which box gets focus when several
        ' fail.
        H104401.Text = StrConv(H104401.Text, VbStrConv.Narrow, 0)
        ' This reads the narrowed text stored on the line above, not what was posted, so the check
        ' sees the converted form.
        If Not IsNumeric(H104401.Text) Then
            ' A value too large for Decimal, such as a string of thirty 9s, fails TryParse and is
            ' replaced here like any other bad text.
            H104401.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                ' The first H1 box takes the flag here only when all three H0 boxes passed.
                focus_errFlg = True
                ' H104401 is the fourth box checked overall, so three earlier failures would each
                ' take priority over it.
                focus_errkey = H104401
            End If
        Else
            ' From here on, the shorter pattern "###,###,##0" is used. It gives the same text as
            ' the longer one for any value, because the group separator repeats across all integer
            ' digits and extra digits are never cut. For example, 1234567890 gives "1,234,567,890"
            ' with either pattern.
            H104401.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H104401.Text))
        End If

        ' H104801 directly follows H104401, so it gets the cursor only when every earlier box
        ' passed.
        H104801.Text = StrConv(H104801.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H104801.Text) Then
            ' A currency sign is not part of Number style, so "$100" ends up as "0" here.
            H104801.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H104801
            End If
        Else
            ' The parse does not check where group separators sit, so "12,34" reads as 1234 and is
            ' written back as "1,234".
            H104801.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H104801.Text))
        End If

        ' H104901 ends suffix 01, and the next box starts the same 44, 48, 49 run for suffix 02.
        H104901.Text = StrConv(H104901.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H104901.Text) Then
            ' Parentheses around a negative amount are also rejected, so "(100)" is reset to "0".
            H104901.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H104901
            End If
        Else
            ' A leading plus sign is accepted but not printed back, so "+75" becomes "75".
            H104901.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H104901.Text))
        End If

        ' Suffix 02 of the H1 set begins with H104402.
        H104402.Text = StrConv(H104402.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H104402.Text) Then
            ' Two decimal points, as in "12.3.4", fail the parse and lead to this reset.
            H104402.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H104402
            End If
        Else
            ' The pattern has no fraction part, so "99.4" is rounded and shown as "99".
            H104402.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H104402.Text))
        End If

        ' Full-width digits in this box, for example "１２３４５", narrow to "12345" before the check.
        H104802.Text = StrConv(H104802.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H104802.Text) Then
            H104802.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H104802
            End If
        Else
            ' Carrying on with that case, 12345 is formatted as "12,345".
            H104802.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H104802.Text))
        End If

        ' H104902 closes suffix 02.
        H104902.Text = StrConv(H104902.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H104902.Text) Then
            ' Two signs, as in "--5", fail TryParse, so the box is set to "0".
            H104902.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H104902
            End If
        Else
            ' A negative value keeps both its sign and its grouping, so "-45000" becomes
            ' "-45,000".
            H104902.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H104902.Text))
        End If

        ' Suffix 03 begins with H104403.
        H104403.Text = StrConv(H104403.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H104403.Text) Then
            H104403.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H104403
            End If
        Else
            ' Leading zeros are dropped, because only the last digit place is forced, so "007"
            ' becomes "7".
            H104403.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H104403.Text))
        End If

        ' H104803 is the middle box of suffix 03.
        H104803.Text = StrConv(H104803.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H104803.Text) Then
            H104803.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H104803
            End If
        Else
            ' Text that an earlier pass wrote, such as "1,000", parses back to 1000 and is written
            ' again as "1,000", so repeated checks leave it unchanged.
            H104803.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H104803.Text))
        End If

        ' H104903 closes suffix 03.
        H104903.Text = StrConv(H104903.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H104903.Text) Then
            H104903.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H104903
            End If
        Else
            ' A fraction below one half rounds down to the forced zero digit, so "0.4" is shown as
            ' "0".
            H104903.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H104903.Text))
        End If

        ' Suffix 04 begins with H104404.
        H104404.Text = StrConv(H104404.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H104404.Text) Then
            ' The reset text "0" matches what the pattern prints for zero, so on the next check
            ' this box passes and shows the same text.
            H104404.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H104404
            End If
        Else
            ' A nine-digit value fills the three groups the pattern writes out, so 123456789
            ' becomes "123,456,789".
            H104404.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H104404.Text))
        End If

        ' H104804 is the middle box of suffix 04.
        H104804.Text = StrConv(H104804.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H104804.Text) Then
            H104804.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H104804
            End If
        Else
            ' Digits beyond the written groups are still printed with separators, so 9999999999
            ' becomes "9,999,999,999".
            H104804.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H104804.Text))
        End If

        ' H104904 closes suffix 04.
        H104904.Text = StrConv(H104904.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H104904.Text) Then
            H104904.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H104904
            End If
        Else
            ' A value with only zeros after the point, such as "0.00", is shown as "0".
            H104904.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H104904.Text))
        End If

        ' Suffix 05 begins with H104405.
        H104405.Text = StrConv(H104405.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H104405.Text) Then
            H104405.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H104405
            End If
        Else
            ' A leading decimal point is accepted, and ".5" rounds away from zero to "1".
            H104405.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H104405.Text))
        End If

        ' H104805 is the middle box of suffix 05.
        H104805.Text = StrConv(H104805.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H104805.Text) Then
            ' Text with letters, such as "12a", fails as a whole, so none of its digits are kept.
            H104805.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H104805
            End If
        Else
            ' Full-width input with a point, "１２．５", narrows to "12.5" and is shown as "13".
            H104805.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H104805.Text))
        End If

        ' H104905 closes suffix 05.
        H104905.Text = StrConv(H104905.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H104905.Text) Then
            H104905.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H104905
            End If
        Else
            ' Grouped input with a fraction, such as "1,234.5", parses to 1234.5 and is shown as
            ' "1,235".
            H104905.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H104905.Text))
        End If

        ' Suffix 06 begins with H104406.
        H104406.Text = StrConv(H104406.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H104406.Text) Then
            ' The reset comes before the flag test, so this box holds "0" whether or not it wins
            ' the focus.
            H104406.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H104406
            End If
        Else
            ' A negative fraction rounds away from zero as well, so "-0.6" is shown as "-1".
            H104406.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H104406.Text))
        End If

        ' H104806 is the middle box of suffix 06.
        H104806.Text = StrConv(H104806.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H104806.Text) Then
            H104806.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H104806
            End If
        Else
            ' A seven-digit value gets two separators, so 1000000 becomes "1,000,000".
            H104806.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H104806.Text))
        End If

        ' H104906 closes suffix 06.
        H104906.Text = StrConv(H104906.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H104906.Text) Then
            H104906.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H104906
            End If
        Else
            ' Spaces and a sign together still parse, so " +42 " is written back as "42".
            H104906.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H104906.Text))
        End If

        ' Suffix 07 begins with H104407. The H3 and H4 sets stop at this suffix.
        H104407.Text = StrConv(H104407.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H104407.Text) Then
            H104407.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H104407
            End If
        Else
            ' Full-width "１００" narrows to "100" and is shown unchanged as "100".
            H104407.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H104407.Text))
        End If

        ' H104807 is the middle box of suffix 07.
        H104807.Text = StrConv(H104807.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H104807.Text) Then
            H104807.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H104807
            End If
        Else
            ' "3.49" rounds down and is shown as "3".
            H104807.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H104807.Text))
        End If

        ' H104907 closes suffix 07.
        H104907.Text = StrConv(H104907.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H104907.Text) Then
            H104907.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H104907
            End If
        Else
            ' A midpoint value can gain a digit group when it rounds away from zero, so "-999.5"
            ' becomes "-1,000".
            H104907.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H104907.Text))
        End If

        ' Suffix 08 begins with H104408. Only the H1 and H2 sets have suffixes 08 and 09.
        H104408.Text = StrConv(H104408.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H104408.Text) Then
            H104408.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H104408
            End If
        Else
            ' An already grouped "50,000" parses to 50000 and comes back as "50,000".
            H104408.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H104408.Text))
        End If

        ' H104808 is the middle box of suffix 08.
        H104808.Text = StrConv(H104808.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H104808.Text) Then
            H104808.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H104808
            End If
        Else
            ' "1.5" is a midpoint and rounds up to "2".
            H104808.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H104808.Text))
        End If

        ' H104908 closes suffix 08.
        H104908.Text = StrConv(H104908.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H104908.Text) Then
            H104908.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H104908
            End If
        Else
            ' Leading spaces before a sign are trimmed, so "  -7" becomes "-7".
            H104908.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H104908.Text))
        End If

        ' Suffix 09, the last suffix of the H1 set, begins with H104409.
        H104409.Text = StrConv(H104409.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H104409.Text) Then
            H104409.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H104409
            End If
        Else
            ' "2,500,000.49" keeps its grouping and loses its fraction, giving "2,500,000".
            H104409.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H104409.Text))
        End If

        ' H104809 is the middle box of suffix 09.
        H104809.Text = StrConv(H104809.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H104809.Text) Then
            H104809.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H104809
            End If
        Else
            ' A plain "0" passes and is shown again as "0", so a box reset in an earlier pass
            ' stays stable.
            H104809.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H104809.Text))
        End If

        ' H104909 is the last of the 27 suffixed H1 boxes.
        H104909.Text = StrConv(H104909.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H104909.Text) Then
            H104909.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H104909
            End If
        Else
            ' Full-width "１" narrows to "1" and is shown as "1".
            H104909.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H104909.Text))
        End If

        ' Three H1 boxes without a suffix follow, starting with H1184.
        H1184.Text = StrConv(H1184.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H1184.Text) Then
            H1184.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H1184
            End If
        Else
            ' An eight-digit value such as 12345678 is shown as "12,345,678".
            H1184.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H1184.Text))
        End If

        ' H1188 is the second of the three unsuffixed H1 boxes.
        H1188.Text = StrConv(H1188.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H1188.Text) Then
            H1188.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H1188
            End If
        Else
            ' "-1.5" is a negative midpoint and rounds away from zero to "-2".
            H1188.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H1188.Text))
        End If

        ' H1189 closes the H1 set. A failure here takes the focus only if all 32 boxes before it
        ' passed.
        H1189.Text = StrConv(H1189.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H1189.Text) Then
            H1189.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H1189
            End If
        Else
            ' "4,000.5" parses to 4000.5 and is shown as "4,001".
            H1189.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H1189.Text))
        End If

        ' The H2 set has the same layout as the H1 set: suffixes 01 to 09, then H2184, H2188 and
        ' H2189.
        H204401.Text = StrConv(H204401.Text, VbStrConv.Narrow, 0)
        ' H204401 is the first H2 box, so it can take the focus only when all 33 boxes of the H0
        ' and H1 sets passed.
        If Not IsNumeric(H204401.Text) Then
            ' A box holding only spaces trims to nothing during the parse and is reset here, just
            ' like an empty one.
            H204401.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H204401
            End If
        Else
            ' Full-width "２０００" reaches this step as "2000" and is shown as "2,000".
            H204401.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H204401.Text))
        End If

        ' H204801 is the middle box of suffix 01 in the H2 set.
        H204801.Text = StrConv(H204801.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H204801.Text) Then
            H204801.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H204801
            End If
        Else
            ' A six-digit value such as 314159 is shown as "314,159".
            H204801.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H204801.Text))
        End If

        ' H204901 closes suffix 01 of the H2 set.
        H204901.Text = StrConv(H204901.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H204901.Text) Then
            H204901.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H204901
            End If
        Else
            ' "7.77" rounds up and is shown as "8".
            H204901.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H204901.Text))
        End If

        ' Suffix 02 of the H2 set begins with H204402.
        H204402.Text = StrConv(H204402.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H204402.Text) Then
            ' A sign in the middle, as in "1-2", fails the parse and leads to this reset.
            H204402.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H204402
            End If
        Else
            ' A value written by an earlier pass, "65,536", parses to 65536 and is written back
            ' the same.
            H204402.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H204402.Text))
        End If

        ' H204802 is the middle box of suffix 02.
        H204802.Text = StrConv(H204802.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H204802.Text) Then
            H204802.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H204802
            End If
        Else
            ' "-0.5" rounds away from zero and is shown as "-1".
            H204802.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H204802.Text))
        End If

        ' H204902 closes suffix 02.
        H204902.Text = StrConv(H204902.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H204902.Text) Then
            H204902.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H204902
            End If
        Else
            ' Misplaced grouping is accepted here too, so "1,00" reads as 100 and is shown as
            ' "100".
            H204902.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H204902.Text))
        End If

        ' Suffix 03 of the H2 set begins with H204403.
        H204403.Text = StrConv(H204403.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H204403.Text) Then
            H204403.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H204403
            End If
        Else
            ' "25.5" is a midpoint and becomes "26".
            H204403.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H204403.Text))
        End If

        ' H204803 is the middle box of suffix 03.
        H204803.Text = StrConv(H204803.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H204803.Text) Then
            H204803.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H204803
            End If
        Else
            ' "-2,500" parses to -2500 and is written back unchanged.
            H204803.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H204803.Text))
        End If

        ' H204903 closes suffix 03.
        H204903.Text = StrConv(H204903.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H204903.Text) Then
            H204903.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H204903
            End If
        Else
            ' "800.01" loses its fraction and is shown as "800".
            H204903.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H204903.Text))
        End If

        ' Suffix 04 of the H2 set begins with H204404.
        H204404.Text = StrConv(H204404.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H204404.Text) Then
            H204404.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H204404
            End If
        Else
            ' A thirteen-digit value is grouped across all its digits, so 1234567890123 becomes
            ' "1,234,567,890,123".
            H204404.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H204404.Text))
        End If

        ' H204804 is the middle box of suffix 04.
        H204804.Text = StrConv(H204804.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H204804.Text) Then
            H204804.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H204804
            End If
        Else
            ' "+0" parses to zero and is shown as "0".
            H204804.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H204804.Text))
        End If

        ' H204904 closes suffix 04.
        H204904.Text = StrConv(H204904.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H204904.Text) Then
            H204904.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H204904
            End If
        Else
            ' Full-width "５，５５５" narrows to "5,555", which parses and is written back as "5,555".
            H204904.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H204904.Text))
        End If

        ' Suffix 05 of the H2 set begins with H204405.
        H204405.Text = StrConv(H204405.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H204405.Text) Then
            H204405.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H204405
            End If
        Else
            ' "33.333" rounds down and is shown as "33".
            H204405.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H204405.Text))
        End If

        ' H204805 is the middle box of suffix 05.
        H204805.Text = StrConv(H204805.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H204805.Text) Then
            H204805.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H204805
            End If
        Else
            ' "-123456" becomes "-123,456".
            H204805.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H204805.Text))
        End If

        ' H204905 closes suffix 05.
        H204905.Text = StrConv(H204905.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H204905.Text) Then
            H204905.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H204905
            End If
        Else
            ' A trailing sign on "40-" gives -40, shown as "-40".
            H204905.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H204905.Text))
        End If

        ' Suffix 06 of the H2 set begins with H204406.
        H204406.Text = StrConv(H204406.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H204406.Text) Then
            ' Number style has no hexadecimal form, so "0x10" fails and is reset to "0".
            H204406.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H204406
            End If
        Else
            ' "10,000,000" parses and comes back unchanged.
            H204406.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H204406.Text))
        End If

        ' H204806 is the middle box of suffix 06.
        H204806.Text = StrConv(H204806.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H204806.Text) Then
            H204806.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H204806
            End If
        Else
            ' "0.499" stays below the midpoint and is shown as "0".
            H204806.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H204806.Text))
        End If

        ' H204906 closes suffix 06.
        H204906.Text = StrConv(H204906.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H204906.Text) Then
            H204906.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H204906
            End If
        Else
            ' "  99" is trimmed and shown as "99".
            H204906.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H204906.Text))
        End If

        ' Suffix 07 of the H2 set begins with H204407.
        H204407.Text = StrConv(H204407.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H204407.Text) Then
            H204407.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H204407
            End If
        Else
            ' Full-width "３．１４" narrows to "3.14" and is shown as "3".
            H204407.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H204407.Text))
        End If

        ' H204807 is the middle box of suffix 07.
        H204807.Text = StrConv(H204807.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H204807.Text) Then
            H204807.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H204807
            End If
        Else
            ' "1000.5" rounds away from zero to 1001 and is shown as "1,001".
            H204807.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H204807.Text))
        End If

        ' H204907 closes suffix 07.
        H204907.Text = StrConv(H204907.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H204907.Text) Then
            H204907.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H204907
            End If
        Else
            ' "-7.5" is shown as "-8".
            H204907.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H204907.Text))
        End If

        ' Suffix 08 of the H2 set begins with H204408.
        H204408.Text = StrConv(H204408.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H204408.Text) Then
            H204408.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H204408
            End If
        Else
            ' "88888" becomes "88,888".
            H204408.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H204408.Text))
        End If

        ' H204808 is the middle box of suffix 08.
        H204808.Text = StrConv(H204808.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H204808.Text) Then
            H204808.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H204808
            End If
        Else
            ' "2.4999" is shown as "2".
            H204808.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H204808.Text))
        End If

        ' H204908 closes suffix 08.
        H204908.Text = StrConv(H204908.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H204908.Text) Then
            H204908.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H204908
            End If
        Else
            ' Full-width "１，２３４，５６７" narrows to "1,234,567", passes, and is written back the same.
            H204908.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H204908.Text))
        End If

        ' Suffix 09, the last suffix of the H2 set, begins with H204409.
        H204409.Text = StrConv(H204409.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H204409.Text) Then
            H204409.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H204409
            End If
        Else
            ' "0.0001" is shown as "0".
            H204409.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H204409.Text))
        End If

        ' H204809 is the middle box of suffix 09.
        H204809.Text = StrConv(H204809.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H204809.Text) Then
            H204809.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H204809
            End If
        Else
            ' "+1,000" drops its sign and is shown as "1,000".
            H204809.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H204809.Text))
        End If

        ' H204909 is the last of the 27 suffixed H2 boxes.
        H204909.Text = StrConv(H204909.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H204909.Text) Then
            H204909.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H204909
            End If
        Else
            ' "-100000" becomes "-100,000".
            H204909.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H204909.Text))
        End If

        ' H2184 is the first of the three unsuffixed H2 boxes.
        H2184.Text = StrConv(H2184.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H2184.Text) Then
            H2184.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H2184
            End If
        Else
            ' "4500.5" becomes "4,501".
            H2184.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H2184.Text))
        End If

        ' H2188 is the second unsuffixed H2 box.
        H2188.Text = StrConv(H2188.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H2188.Text) Then
            H2188.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H2188
            End If
        Else
            ' Full-width "６０" narrows to "60".
            H2188.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H2188.Text))
        End If

        ' H2189 closes the H2 set. It gets the cursor only if the 62 boxes before it all passed.
        H2189.Text = StrConv(H2189.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H2189.Text) Then
            H2189.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H2189
            End If
        Else
            ' "999999" becomes "999,999".
            H2189.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H2189.Text))
        End If

        ' The H3 set runs only to suffix 07 before H3184, H3188 and H3189, so there are no 08 or
        ' 09 boxes in it.
        H304401.Text = StrConv(H304401.Text, VbStrConv.Narrow, 0)
        ' H304401 is the 64th box checked, so any of the 63 boxes before it that failed would keep
        ' the focus.
        If Not IsNumeric(H304401.Text) Then
            ' The H3 boxes reset to the same "0" as every other box.
            H304401.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H304401
            End If
        Else
            ' Full-width "７５０" narrows to "750" and is shown as "750".
            H304401.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H304401.Text))
        End If

        ' H304801 is the middle box of suffix 01 in the H3 set.
        H304801.Text = StrConv(H304801.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H304801.Text) Then
            H304801.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H304801
            End If
        Else
            ' "123.456" is shown as "123".
            H304801.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H304801.Text))
        End If

        ' H304901 closes suffix 01 of the H3 set.
        H304901.Text = StrConv(H304901.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H304901.Text) Then
            H304901.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H304901
            End If
        Else
            ' "-1" passes and is shown as "-1".
            H304901.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H304901.Text))
        End If

        ' Suffix 02 of the H3 set begins with H304402.
        H304402.Text = StrConv(H304402.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H304402.Text) Then
            H304402.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H304402
            End If
        Else
            ' "2,000,000" comes back unchanged.
            H304402.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H304402.Text))
        End If

        ' H304802 is the middle box of suffix 02.
        H304802.Text = StrConv(H304802.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H304802.Text) Then
            H304802.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H304802
            End If
        Else
            ' "0.51" is above the midpoint and becomes "1".
            H304802.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H304802.Text))
        End If

        ' H304902 closes suffix 02.
        H304902.Text = StrConv(H304902.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H304902.Text) Then
            H304902.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H304902
            End If
        Else
            ' Full-width "５５" narrows to "55".
            H304902.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H304902.Text))
        End If

        ' Suffix 03 of the H3 set begins with H304403.
        H304403.Text = StrConv(H304403.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H304403.Text) Then
            H304403.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H304403
            End If
        Else
            ' "-3.5" rounds away from zero to "-4".
            H304403.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H304403.Text))
        End If

        ' H304803 is the middle box of suffix 03.
        H304803.Text = StrConv(H304803.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H304803.Text) Then
            H304803.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H304803
            End If
        Else
            ' "17,500.25" becomes "17,500".
            H304803.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H304803.Text))
        End If

        ' H304903 closes suffix 03.
        H304903.Text = StrConv(H304903.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H304903.Text) Then
            H304903.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H304903
            End If
        Else
            ' "1000" gains a separator and is shown as "1,000".
            H304903.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H304903.Text))
        End If

        ' Suffix 04 of the H3 set begins with H304404.
        H304404.Text = StrConv(H304404.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H304404.Text) Then
            H304404.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H304404
            End If
        Else
            ' " 8 " is trimmed and shown as "8".
            H304404.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H304404.Text))
        End If

        ' H304804 is the middle box of suffix 04.
        H304804.Text = StrConv(H304804.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H304804.Text) Then
            H304804.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H304804
            End If
        Else
            ' "9.5" rounds up to "10".
            H304804.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H304804.Text))
        End If

        ' H304904 closes suffix 04.
        H304904.Text = StrConv(H304904.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H304904.Text) Then
            H304904.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H304904
            End If
        Else
            ' Full-width "１０，０００" narrows to "10,000", which is written back the same.
            H304904.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H304904.Text))
        End If

        ' Suffix 05 of the H3 set begins with H304405.
        H304405.Text = StrConv(H304405.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H304405.Text) Then
            H304405.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H304405
            End If
        Else
            ' "44444" becomes "44,444".
            H304405.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H304405.Text))
        End If

        ' H304805 is the middle box of suffix 05.
        H304805.Text = StrConv(H304805.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H304805.Text) Then
            H304805.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H304805
            End If
        Else
            ' "60-" gives -60, shown as "-60".
            H304805.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H304805.Text))
        End If

        ' H304905 closes suffix 05.
        H304905.Text = StrConv(H304905.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H304905.Text) Then
            H304905.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H304905
            End If
        Else
            ' "0.75" becomes "1".
            H304905.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H304905.Text))
        End If

        ' Suffix 06 of the H3 set begins with H304406.
        H304406.Text = StrConv(H304406.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H304406.Text) Then
            H304406.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H304406
            End If
        Else
            ' "1234.49" becomes "1,234".
            H304406.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H304406.Text))
        End If

        ' H304806 is the middle box of suffix 06.
        H304806.Text = StrConv(H304806.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H304806.Text) Then
            H304806.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H304806
            End If
        Else
            ' "500000" becomes "500,000".
            H304806.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H304806.Text))
        End If

        ' H304906 closes suffix 06.
        H304906.Text = StrConv(H304906.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H304906.Text) Then
            H304906.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H304906
            End If
        Else
            ' "-12.5" becomes "-13".
            H304906.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H304906.Text))
        End If

        ' Suffix 07, the last suffixed run of the H3 set, begins with H304407.
        H304407.Text = StrConv(H304407.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H304407.Text) Then
            H304407.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H304407
            End If
        Else
            ' Full-width "２２２" narrows to "222".
            H304407.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H304407.Text))
        End If

        ' H304807 is the middle box of suffix 07.
        H304807.Text = StrConv(H304807.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H304807.Text) Then
            H304807.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H304807
            End If
        Else
            ' "3333333" becomes "3,333,333".
            H304807.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H304807.Text))
        End If

        ' H304907 is the last of the 21 suffixed H3 boxes.
        H304907.Text = StrConv(H304907.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H304907.Text) Then
            H304907.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H304907
            End If
        Else
            ' "+5.5" drops its sign and rounds to "6".
            H304907.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H304907.Text))
        End If

        ' H3184 is the first of the three unsuffixed H3 boxes.
        H3184.Text = StrConv(H3184.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H3184.Text) Then
            H3184.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H3184
            End If
        Else
            ' "80,000.9" becomes "80,001".
            H3184.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H3184.Text))
        End If

        ' H3188 is the second unsuffixed H3 box.
        H3188.Text = StrConv(H3188.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H3188.Text) Then
            H3188.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H3188
            End If
        Else
            ' "-250" is written back as "-250".
            H3188.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H3188.Text))
        End If

        ' H3189 closes the H3 set, as the 87th box checked.
        H3189.Text = StrConv(H3189.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H3189.Text) Then
            H3189.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H3189
            End If
        Else
            ' "12" is short of any separator and stays "12".
            H3189.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H3189.Text))
        End If

        ' The H4 set has the same layout as the H3 set: suffixes 01 to 07, then H4184, H4188 and
        ' H4189.
        H404401.Text = StrConv(H404401.Text, VbStrConv.Narrow, 0)
        ' H404401 is the 88th box checked and opens the H4 set.
        If Not IsNumeric(H404401.Text) Then
            ' The H4 boxes reset to "0" in the same way as the earlier sets.
            H404401.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H404401
            End If
        Else
            ' Full-width "９９９" narrows to "999".
            H404401.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H404401.Text))
        End If

        ' H404801 is the middle box of suffix 01 in the H4 set.
        H404801.Text = StrConv(H404801.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H404801.Text) Then
            H404801.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H404801
            End If
        Else
            ' "2500" becomes "2,500".
            H404801.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H404801.Text))
        End If

        ' H404901 closes suffix 01 of the H4 set.
        H404901.Text = StrConv(H404901.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H404901.Text) Then
            H404901.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H404901
            End If
        Else
            ' "6.5" rounds away from zero to "7".
            H404901.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H404901.Text))
        End If

        ' Suffix 02 of the H4 set begins with H404402.
        H404402.Text = StrConv(H404402.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H404402.Text) Then
            H404402.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H404402
            End If
        Else
            ' "-75000" becomes "-75,000".
            H404402.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H404402.Text))
        End If

        ' H404802 is the middle box of suffix 02.
        H404802.Text = StrConv(H404802.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H404802.Text) Then
            H404802.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H404802
            End If
        Else
            ' " 300 " is trimmed and shown as "300".
            H404802.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H404802.Text))
        End If

        ' H404902 closes suffix 02.
        H404902.Text = StrConv(H404902.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H404902.Text) Then
            H404902.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H404902
            End If
        Else
            ' "0.2" is shown as "0".
            H404902.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H404902.Text))
        End If

        ' Suffix 03 of the H4 set begins with H404403.
        H404403.Text = StrConv(H404403.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H404403.Text) Then
            H404403.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H404403
            End If
        Else
            ' Full-width "４５６７" narrows to "4567" and is shown as "4,567".
            H404403.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H404403.Text))
        End If

        ' H404803 is the middle box of suffix 03.
        H404803.Text = StrConv(H404803.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H404803.Text) Then
            H404803.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H404803
            End If
        Else
            ' "250000.5" becomes "250,001".
            H404803.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H404803.Text))
        End If

        ' H404903 closes suffix 03.
        H404903.Text = StrConv(H404903.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H404903.Text) Then
            H404903.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H404903
            End If
        Else
            ' "-8.4" is shown as "-8".
            H404903.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H404903.Text))
        End If

        ' Suffix 04 of the H4 set begins with H404404.
        H404404.Text = StrConv(H404404.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H404404.Text) Then
            H404404.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H404404
            End If
        Else
            ' "1,500" comes back unchanged.
            H404404.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H404404.Text))
        End If

        ' H404804 is the middle box of suffix 04.
        H404804.Text = StrConv(H404804.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H404804.Text) Then
            H404804.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H404804
            End If
        Else
            ' "15-" gives -15, shown as "-15".
            H404804.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H404804.Text))
        End If

        ' H404904 closes suffix 04.
        H404904.Text = StrConv(H404904.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H404904.Text) Then
            H404904.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H404904
            End If
        Else
            ' "7654321" becomes "7,654,321".
            H404904.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H404904.Text))
        End If

        ' Suffix 05 of the H4 set begins with H404405.
        H404405.Text = StrConv(H404405.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H404405.Text) Then
            H404405.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H404405
            End If
        Else
            ' "11.11" is shown as "11".
            H404405.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H404405.Text))
        End If

        ' H404805 is the middle box of suffix 05.
        H404805.Text = StrConv(H404805.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H404805.Text) Then
            H404805.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H404805
            End If
        Else
            ' "+30000" becomes "30,000".
            H404805.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H404805.Text))
        End If

        ' H404905 closes suffix 05.
        H404905.Text = StrConv(H404905.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H404905.Text) Then
            H404905.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H404905
            End If
        Else
            ' Full-width "８．５" narrows to "8.5" and is shown as "9".
            H404905.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H404905.Text))
        End If

        ' Suffix 06 of the H4 set begins with H404406.
        H404406.Text = StrConv(H404406.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H404406.Text) Then
            H404406.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H404406
            End If
        Else
            ' "42000000" becomes "42,000,000".
            H404406.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H404406.Text))
        End If

        ' H404806 is the middle box of suffix 06.
        H404806.Text = StrConv(H404806.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H404806.Text) Then
            H404806.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H404806
            End If
        Else
            ' "-19.5" becomes "-20".
            H404806.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H404806.Text))
        End If

        ' H404906 closes suffix 06.
        H404906.Text = StrConv(H404906.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H404906.Text) Then
            H404906.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H404906
            End If
        Else
            ' "0.9" becomes "1".
            H404906.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H404906.Text))
        End If

        ' Suffix 07, the last suffixed run of the H4 set, begins with H404407.
        H404407.Text = StrConv(H404407.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H404407.Text) Then
            H404407.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H404407
            End If
        Else
            ' "360" stays "360".
            H404407.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H404407.Text))
        End If

        ' H404807 is the middle box of suffix 07.
        H404807.Text = StrConv(H404807.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H404807.Text) Then
            H404807.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H404807
            End If
        Else
            ' "12,345.6" becomes "12,346".
            H404807.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H404807.Text))
        End If

        ' H404907 is the last of the 21 suffixed H4 boxes.
        H404907.Text = StrConv(H404907.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H404907.Text) Then
            H404907.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H404907
            End If
        Else
            ' "-600" stays "-600".
            H404907.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H404907.Text))
        End If

        ' H4184 is the first of the three unsuffixed H4 boxes.
        H4184.Text = StrConv(H4184.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H4184.Text) Then
            H4184.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H4184
            End If
        Else
            ' Full-width "３０００" narrows to "3000" and is shown as "3,000".
            H4184.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H4184.Text))
        End If

        ' H4188 is the second unsuffixed H4 box.
        H4188.Text = StrConv(H4188.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H4188.Text) Then
            H4188.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H4188
            End If
        Else
            ' "98765" becomes "98,765".
            H4188.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H4188.Text))
        End If

        ' H4189 closes the H4 set as the 111th box checked.
        H4189.Text = StrConv(H4189.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H4189.Text) Then
            H4189.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H4189
            End If
        Else
            ' "1.49" is shown as "1".
            H4189.Text = String.Format("{0:###,###,##0}", Decimal.Parse(H4189.Text))
        End If

        ' The longer pattern returns from here to the end. The H5 boxes are checked in the order
        ' written, not in numeric order; for example, H5431 and H5432 come before H5311. Focus on
        ' error follows this listing.
        H5281.Text = StrConv(H5281.Text, VbStrConv.Narrow, 0)
        ' H5281 is the 112th box checked, the first after the four numbered sets.
        If Not IsNumeric(H5281.Text) Then
            ' An H5 box resets to the same bare "0" as the other sets.
            H5281.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H5281
            End If
        Else
            ' The pattern with four written groups still extends past them, so 5000000000 becomes
            ' "5,000,000,000".
            H5281.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H5281.Text))
        End If

        ' H5282 comes right after H5281 in check order.
        H5282.Text = StrConv(H5282.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H5282.Text) Then
            H5282.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H5282
            End If
        Else
            ' "-2000000" becomes "-2,000,000".
            H5282.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H5282.Text))
        End If

        ' H5321 follows the two H528 boxes.
        H5321.Text = StrConv(H5321.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H5321.Text) Then
            H5321.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H5321
            End If
        Else
            ' Full-width "７７７７" narrows to "7777" and is shown as "7,777".
            H5321.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H5321.Text))
        End If

        ' H5322 pairs with H5321 in the listing.
        H5322.Text = StrConv(H5322.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H5322.Text) Then
            H5322.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H5322
            End If
        Else
            ' "0.5" rounds away from zero to "1".
            H5322.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H5322.Text))
        End If

        ' H5431 is checked here, ahead of the lower-numbered H5311.
        H5431.Text = StrConv(H5431.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H5431.Text) Then
            H5431.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H5431
            End If
        Else
            ' "123,456.7" becomes "123,457".
            H5431.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H5431.Text))
        End If

        ' H5432 follows H5431.
        H5432.Text = StrConv(H5432.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H5432.Text) Then
            H5432.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H5432
            End If
        Else
            ' "-3.2" is shown as "-3".
            H5432.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H5432.Text))
        End If

        ' H5311 is checked only after H5431 and H5432 have been handled.
        H5311.Text = StrConv(H5311.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H5311.Text) Then
            H5311.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H5311
            End If
        Else
            ' "100000000" becomes "100,000,000".
            H5311.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H5311.Text))
        End If

        ' H5312 follows H5311.
        H5312.Text = StrConv(H5312.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H5312.Text) Then
            H5312.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H5312
            End If
        Else
            ' " 64 " is trimmed and shown as "64".
            H5312.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H5312.Text))
        End If

        ' H5271 is checked after the H531 boxes, though its number is lower.
        H5271.Text = StrConv(H5271.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H5271.Text) Then
            H5271.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H5271
            End If
        Else
            ' "1,000,000,000,000" comes back unchanged.
            H5271.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H5271.Text))
        End If

        ' H5272 follows H5271.
        H5272.Text = StrConv(H5272.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H5272.Text) Then
            H5272.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H5272
            End If
        Else
            ' "20-" gives -20, shown as "-20".
            H5272.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H5272.Text))
        End If

        ' H5381 comes next in the listing.
        H5381.Text = StrConv(H5381.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H5381.Text) Then
            H5381.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H5381
            End If
        Else
            ' Full-width "１２，０００" narrows to "12,000" and is written back the same.
            H5381.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H5381.Text))
        End If

        ' H5382 follows H5381.
        H5382.Text = StrConv(H5382.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H5382.Text) Then
            H5382.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H5382
            End If
        Else
            ' "49.5" becomes "50".
            H5382.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H5382.Text))
        End If

        ' H5411 comes next in the listing.
        H5411.Text = StrConv(H5411.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H5411.Text) Then
            H5411.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H5411
            End If
        Else
            ' "-0.9" becomes "-1".
            H5411.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H5411.Text))
        End If

        ' H5412 follows H5411.
        H5412.Text = StrConv(H5412.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H5412.Text) Then
            H5412.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H5412
            End If
        Else
            ' "86400" becomes "86,400".
            H5412.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H5412.Text))
        End If

        ' H5491 is listed here, just before H5422.
        H5491.Text = StrConv(H5491.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H5491.Text) Then
            H5491.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H5491
            End If
        Else
            ' "+1234" drops its sign and is shown as "1,234".
            H5491.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H5491.Text))
        End If

        ' H5422 is checked after H5491.
        H5422.Text = StrConv(H5422.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H5422.Text) Then
            H5422.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H5422
            End If
        Else
            ' "7,000.5" becomes "7,001".
            H5422.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H5422.Text))
        End If

        ' H5501 starts the H550 run of three boxes.
        H5501.Text = StrConv(H5501.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H5501.Text) Then
            H5501.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H5501
            End If
        Else
            ' "250" stays "250".
            H5501.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H5501.Text))
        End If

        ' H5502 is the second box of that run.
        H5502.Text = StrConv(H5502.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H5502.Text) Then
            H5502.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H5502
            End If
        Else
            ' "-45.5" becomes "-46".
            H5502.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H5502.Text))
        End If

        ' H5503 narrows like the other boxes, so full-width "０．５" reaches the check as "0.5" and
        ' is later shown as "0.50000".
        H5503.Text = StrConv(H5503.Text, VbStrConv.Narrow, 0)
        ' This box uses the same Number-style test, so a long fraction such as "1.23456789" passes
        ' here and is rounded only by the format step.
        If Not IsNumeric(H5503.Text) Then
            H5503.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H5503
            End If
        Else
            ' This is the only box shown with a fraction, and it keeps five decimal places. For
            ' example, 1234.5 gives "1,234.50000", 0.123456 rounds to "0.12346", and 0 gives
            ' "0.00000". Its reset value on error is still the bare "0", without decimals.
            H5503.Text = String.Format("{0:#,###,##0.00000}", Decimal.Parse(H5503.Text))
        End If

        ' H5531 is checked after H5503, so the five-decimal box is not the final one.
        H5531.Text = StrConv(H5531.Text, VbStrConv.Narrow, 0)
        ' A failure here, as with every other box, leaves "0" in place and counts toward a False
        ' result.
        If Not IsNumeric(H5531.Text) Then
            H5531.Text = 0
            'Error用フォーカスセット済みでない場合
            If focus_errFlg = False Then
                focus_errFlg = True
                focus_errkey = H5531
            End If
        Else
            ' This is the last box checked. If it is the only failure it still gets the focus,
            ' because the flag is set by whichever box fails first.
            H5531.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H5531.Text))
        End If

        ' Every box has been processed by this point, with no early exit. One pass therefore
        ' resets all bad boxes and reformats all good ones before the result is decided.
        If focus_errFlg Then
            '対象項目が入力されていません。エラーメッセージ
            JMsgBox("データチェック", "入力内容を確認して下さい。")
            ' focus_errkey is set in the same step as the flag, so it is never Nothing here. Focus
            ' on a server control takes effect when the page is rendered back to the browser,
            ' which puts the cursor on the first bad box in check order.
            focus_errkey.Focus()
            ' flgOK was declared False and nothing above sets it True, so the caller receives
            ' False here after the message and the focus change.
            flgOK = False
        Else
            ' This is reached only when every box passed IsNumeric. All boxes have then been
            ' rewritten in display form, so a caller reading Text gets strings with group
            ' separators, not bare digits.
            flgOK = True
        End If

        ' Assigning to the function name sets the return value. The boxes keep their rewritten
        ' text whichever value is returned, so a False result still leaves zeros in the bad boxes.
        Gamen_Check = flgOK
    End Function

End Class
