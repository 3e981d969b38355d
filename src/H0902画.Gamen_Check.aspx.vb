Option Strict On
Imports System.Data.SqlClient

Partial Public Class H0902画
    Inherits System.Web.UI.Page

#Region "画面チェック"
    ''' <summary>
    ''' Validates and normalises every amount box in place. It returns True only when every box
    ''' holds a number. Otherwise each bad box is reset to 0, one message is shown, focus moves to
    ''' the first bad box, and False is returned so the caller can skip saving. Every box is
    ''' processed even after a failure, so good boxes are still reformatted on the same postback.
    ''' </summary>
    Private Function Gamen_Check() As Boolean
        ' Set by the first failing box and never cleared afterwards. It alone decides the return
        ' value.
        Dim session_error As Boolean = False
        ' Stays Nothing while every box passes. After a failure it points at the earliest failing
        ' box, and only the final block reads it, to call Focus.
        Dim errControl As Global.System.Web.UI.WebControls.TextBox = Nothing    'エラー起因＆フォーカス設定用コントロール
        ' Numeric test used by every box below. It accepts the same text that Decimal.Parse reads
        ' (Number style, current culture), so the formatting step only ever sees text it can parse.
        Dim parsedValue As Decimal
        ' As a local, this lambda hides Visual Basic's own IsNumeric for the rest of the method,
        ' so every check below follows Decimal.TryParse rules instead. parsedValue is shared by
        ' all calls and is overwritten by each one.
        Dim IsNumeric As Func(Of String, Boolean) = Function(s As String) Decimal.TryParse(s, parsedValue)

        ' Narrowing must run before IsNumeric. Full-width digits and signs typed through a
        ' Japanese IME become half-width, so "１２３" turns into "123" and passes. Without this step
        ' such input would fail and be replaced with 0.
        H0011.Text = StrConv(H0011.Text, VbStrConv.Narrow)

        ' An empty box is not numeric, so leaving a box blank counts as an error and the box
        ' becomes 0.
        If Not IsNumeric(H0011.Text) Then
            ' The typed text is overwritten, so after a failed check the box shows 0 rather than
            ' what the user entered.
            H0011.Text = "0"
            ' Only the first failing box is recorded. Later failures leave errControl on the
            ' earliest one in this method's order, so reordering the blocks changes which box gets
            ' focus.
            If session_error = False Then
                ' The flag and errControl are set together here and in each matching block below,
                ' and nowhere else, so a True flag always comes with a box to focus.
                session_error = True
                ' H0011 is checked first, so whenever it fails it is the box that receives focus,
                ' whatever other boxes also fail.
                errControl = H0011
            End If
        Else
            ' The pattern has no decimal places, so the value is rounded to a whole number. Group
            ' separators come from the current culture. For example, 1234567.6 becomes "1,234,568"
            ' and -1234 becomes "-1,234". The final 0 placeholder makes zero show as "0" instead
            ' of an empty string. Decimal.Parse also uses the current culture and accepts group
            ' separators, so an already formatted value such as "1,234" passes again on the next
            ' postback and keeps the same text.
            H0011.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0011.Text))
        End If
        ' The same narrow, check, then format sequence repeats for each box below. A box takes
        ' part in validation only if it has its own block.
        H0012.Text = StrConv(H0012.Text, VbStrConv.Narrow)

        ' A narrowed value parses exactly like typed half-width text: "１，５００" reaches this check
        ' as "1,500", passes, and is written back as "1,500".
        If Not IsNumeric(H0012.Text) Then
            ' The 0 written on failure is itself numeric, so submitting again without editing
            ' passes the check and the box then counts as zero.
            H0012.Text = "0"
            If session_error = False Then
                session_error = True
                errControl = H0012
            End If
        Else
            ' Parse runs a second time instead of reading parsedValue. It cannot throw here,
            ' because it uses the same Number style and culture as the TryParse call that just
            ' accepted this text.
            H0012.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0012.Text))
        End If
        ' Number style allows white space at both ends, so " 500 " passes and becomes "500". A
        ' full-width space from the IME is narrowed to an ordinary space first and is accepted the
        ' same way.
        H0014.Text = StrConv(H0014.Text, VbStrConv.Narrow)

        ' A box holding only spaces still fails, because the text must contain at least one digit.
        ' A lone "-" or "." fails for the same reason.
        If Not IsNumeric(H0014.Text) Then
            H0014.Text = "0"
            If session_error = False Then
                session_error = True
                errControl = H0014
            End If
        Else
            ' The pattern has twelve placeholders, but longer values keep every digit:
            ' 12345678901234 formats as "12,345,678,901,234", with the extra digits placed before
            ' the leftmost placeholder and still grouped.
            H0014.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0014.Text))
        End If
        ' Number style accepts a sign at either end: "500-" is read as -500 and shown as "-500",
        ' and "+42" becomes "42". A full-width "５００－" is narrowed to "500-" first.
        H0015.Text = StrConv(H0015.Text, VbStrConv.Narrow)

        If Not IsNumeric(H0015.Text) Then
            H0015.Text = "0"
            If session_error = False Then
                session_error = True
                errControl = H0015
            End If
        Else
            ' Fractions are rounded away rather than kept, so "0.4" shows as "0" and "1,000.7" as
            ' "1,001". The decimals the user typed are lost from the box.
            H0015.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0015.Text))
        End If
        ' Text outside Number style fails and becomes 0, for example a value in parentheses such
        ' as "(100)", an exponent such as "1e3", or a trailing percent sign such as "50%".
        H0016.Text = StrConv(H0016.Text, VbStrConv.Narrow)

        If Not IsNumeric(H0016.Text) Then
            H0016.Text = "0"
            If session_error = False Then
                session_error = True
                errControl = H0016
            End If
        Else
            ' Where the group separators sit is not checked when parsing, so "1,2,3" is read as
            ' 123 and rewritten as "123".
            H0016.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0016.Text))
        End If
        ' The largest accepted value is Decimal's maximum, 79228162514264337593543950335, which
        ' formats as "79,228,162,514,264,337,593,543,950,335". Anything larger overflows, TryParse
        ' returns False and the box becomes 0.
        H0031.Text = StrConv(H0031.Text, VbStrConv.Narrow)

        If Not IsNumeric(H0031.Text) Then
            H0031.Text = "0"
            If session_error = False Then
                session_error = True
                errControl = H0031
            End If
        Else
            ' Both branches overwrite the narrowed text, so once the page is returned a box never
            ' shows its unformatted input. It holds either "0" or the grouped number.
            H0031.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0031.Text))
        End If
        H0032.Text = StrConv(H0032.Text, VbStrConv.Narrow)

        ' Letters anywhere in the text make the check fail, so "12a" and "a12" both reset the box
        ' to 0.
        If Not IsNumeric(H0032.Text) Then
            H0032.Text = "0"
            If session_error = False Then
                session_error = True
                errControl = H0032
            End If
        Else
            ' The written text holds only a sign, digits and group separators, which Number style
            ' reads back. A percent sign added to this pattern would also multiply the value by
            ' 100 and make the next check fail.
            H0032.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0032.Text))
        End If
        H0034.Text = StrConv(H0034.Text, VbStrConv.Narrow)

        If Not IsNumeric(H0034.Text) Then
            H0034.Text = "0"
            ' For example, if H0034 and H0052 both fail, this block sets the flag and records
            ' H0034. The H0052 block then finds the flag True and only writes 0.
            If session_error = False Then
                session_error = True
                errControl = H0034
            End If
        Else
            H0034.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0034.Text))
        End If
        ' StrConv leaves half-width digits, signs, commas and points as they are, so a box
        ' formatted on an earlier postback reaches the check unchanged.
        H0035.Text = StrConv(H0035.Text, VbStrConv.Narrow)

        If Not IsNumeric(H0035.Text) Then
            H0035.Text = "0"
            If session_error = False Then
                session_error = True
                errControl = H0035
            End If
        Else
            H0035.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0035.Text))
        End If
        ' A full-width decimal point is narrowed to ".", so "１２．６" reaches the check as "12.6" and
        ' is shown as "13".
        H0036.Text = StrConv(H0036.Text, VbStrConv.Narrow)

        If Not IsNumeric(H0036.Text) Then
            H0036.Text = "0"
            If session_error = False Then
                session_error = True
                errControl = H0036
            End If
        Else
            H0036.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0036.Text))
        End If
        ' Leading zeros vanish in the numeric round trip: "007" shows as "7" and "000" as "0".
        H0051.Text = StrConv(H0051.Text, VbStrConv.Narrow)

        If Not IsNumeric(H0051.Text) Then
            H0051.Text = "0"
            If session_error = False Then
                session_error = True
                errControl = H0051
            End If
        Else
            H0051.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0051.Text))
        End If
        H0052.Text = StrConv(H0052.Text, VbStrConv.Narrow)

        If Not IsNumeric(H0052.Text) Then
            H0052.Text = "0"
            If session_error = False Then
                session_error = True
                errControl = H0052
            End If
        Else
            H0052.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0052.Text))
        End If
        ' Group separators and a trailing sign may appear together: "1,000-" is read as -1000 and
        ' shown as "-1,000".
        H0054.Text = StrConv(H0054.Text, VbStrConv.Narrow)

        If Not IsNumeric(H0054.Text) Then
            H0054.Text = "0"
            If session_error = False Then
                session_error = True
                errControl = H0054
            End If
        Else
            H0054.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0054.Text))
        End If
        ' Very small fractions round to zero, so "0.0000001" passes and the box shows "0".
        H0055.Text = StrConv(H0055.Text, VbStrConv.Narrow)

        If Not IsNumeric(H0055.Text) Then
            H0055.Text = "0"
            If session_error = False Then
                session_error = True
                errControl = H0055
            End If
        Else
            H0055.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0055.Text))
        End If
        H0056.Text = StrConv(H0056.Text, VbStrConv.Narrow)

        If Not IsNumeric(H0056.Text) Then
            H0056.Text = "0"
            If session_error = False Then
                session_error = True
                errControl = H0056
            End If
        Else
            H0056.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0056.Text))
        End If
        H0071.Text = StrConv(H0071.Text, VbStrConv.Narrow)

        If Not IsNumeric(H0071.Text) Then
            H0071.Text = "0"
            If session_error = False Then
                session_error = True
                errControl = H0071
            End If
        Else
            H0071.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0071.Text))
        End If
        H0072.Text = StrConv(H0072.Text, VbStrConv.Narrow)

        If Not IsNumeric(H0072.Text) Then
            H0072.Text = "0"
            If session_error = False Then
                session_error = True
                errControl = H0072
            End If
        Else
            H0072.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0072.Text))
        End If
        ' A whole number is only regrouped: "1000000" becomes "1,000,000".
        H0074.Text = StrConv(H0074.Text, VbStrConv.Narrow)

        If Not IsNumeric(H0074.Text) Then
            H0074.Text = "0"
            If session_error = False Then
                session_error = True
                errControl = H0074
            End If
        Else
            H0074.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0074.Text))
        End If
        H0075.Text = StrConv(H0075.Text, VbStrConv.Narrow)

        If Not IsNumeric(H0075.Text) Then
            H0075.Text = "0"
            If session_error = False Then
                session_error = True
                errControl = H0075
            End If
        Else
            H0075.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0075.Text))
        End If
        ' A sign between digits is not accepted, so "12-3" fails and the box becomes 0.
        H0091.Text = StrConv(H0091.Text, VbStrConv.Narrow)

        If Not IsNumeric(H0091.Text) Then
            H0091.Text = "0"
            If session_error = False Then
                session_error = True
                errControl = H0091
            End If
        Else
            H0091.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0091.Text))
        End If
        H0092.Text = StrConv(H0092.Text, VbStrConv.Narrow)

        If Not IsNumeric(H0092.Text) Then
            H0092.Text = "0"
            If session_error = False Then
                session_error = True
                errControl = H0092
            End If
        Else
            H0092.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0092.Text))
        End If
        ' Only one sign is read, so "--5" or "+-5" fails.
        H0094.Text = StrConv(H0094.Text, VbStrConv.Narrow)

        If Not IsNumeric(H0094.Text) Then
            H0094.Text = "0"
            If session_error = False Then
                session_error = True
                errControl = H0094
            End If
        Else
            H0094.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0094.Text))
        End If
        H0095.Text = StrConv(H0095.Text, VbStrConv.Narrow)

        If Not IsNumeric(H0095.Text) Then
            H0095.Text = "0"
            If session_error = False Then
                session_error = True
                errControl = H0095
            End If
        Else
            H0095.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0095.Text))
        End If
        ' Tabs count as white space for Number style as well, so a value pasted with a leading tab
        ' still passes.
        H0111.Text = StrConv(H0111.Text, VbStrConv.Narrow)

        If Not IsNumeric(H0111.Text) Then
            H0111.Text = "0"
            If session_error = False Then
                session_error = True
                errControl = H0111
            End If
        Else
            H0111.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0111.Text))
        End If
        ' Grouping starts from the units digit, so "12345" becomes "12,345", not "123,45".
        H0112.Text = StrConv(H0112.Text, VbStrConv.Narrow)

        If Not IsNumeric(H0112.Text) Then
            H0112.Text = "0"
            If session_error = False Then
                session_error = True
                errControl = H0112
            End If
        Else
            H0112.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0112.Text))
        End If
        H0114.Text = StrConv(H0114.Text, VbStrConv.Narrow)

        If Not IsNumeric(H0114.Text) Then
            H0114.Text = "0"
            If session_error = False Then
                session_error = True
                errControl = H0114
            End If
        Else
            H0114.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0114.Text))
        End If
        H0115.Text = StrConv(H0115.Text, VbStrConv.Narrow)

        If Not IsNumeric(H0115.Text) Then
            H0115.Text = "0"
            If session_error = False Then
                session_error = True
                errControl = H0115
            End If
        Else
            H0115.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0115.Text))
        End If
        ' Traced in full, "３，４００．２" narrows to "3,400.2", passes as 3400.2, and is written back as
        ' "3,400".
        H0131.Text = StrConv(H0131.Text, VbStrConv.Narrow)

        If Not IsNumeric(H0131.Text) Then
            H0131.Text = "0"
            If session_error = False Then
                session_error = True
                errControl = H0131
            End If
        Else
            H0131.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0131.Text))
        End If
        H0132.Text = StrConv(H0132.Text, VbStrConv.Narrow)

        If Not IsNumeric(H0132.Text) Then
            H0132.Text = "0"
            If session_error = False Then
                session_error = True
                errControl = H0132
            End If
        Else
            H0132.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0132.Text))
        End If
        H0134.Text = StrConv(H0134.Text, VbStrConv.Narrow)

        If Not IsNumeric(H0134.Text) Then
            H0134.Text = "0"
            If session_error = False Then
                session_error = True
                errControl = H0134
            End If
        Else
            H0134.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0134.Text))
        End If
        H0135.Text = StrConv(H0135.Text, VbStrConv.Narrow)

        If Not IsNumeric(H0135.Text) Then
            H0135.Text = "0"
            If session_error = False Then
                session_error = True
                errControl = H0135
            End If
        Else
            H0135.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0135.Text))
        End If
        H0136.Text = StrConv(H0136.Text, VbStrConv.Narrow)

        If Not IsNumeric(H0136.Text) Then
            H0136.Text = "0"
            If session_error = False Then
                session_error = True
                errControl = H0136
            End If
        Else
            H0136.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0136.Text))
        End If
        H0141.Text = StrConv(H0141.Text, VbStrConv.Narrow)

        If Not IsNumeric(H0141.Text) Then
            H0141.Text = "0"
            If session_error = False Then
                session_error = True
                errControl = H0141
            End If
        Else
            H0141.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0141.Text))
        End If
        H0142.Text = StrConv(H0142.Text, VbStrConv.Narrow)

        If Not IsNumeric(H0142.Text) Then
            H0142.Text = "0"
            If session_error = False Then
                session_error = True
                errControl = H0142
            End If
        Else
            H0142.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0142.Text))
        End If
        ' Parsing and formatting both use the request's current culture, so the accepted
        ' separators and the written text follow that culture rather than being fixed here.
        H0144.Text = StrConv(H0144.Text, VbStrConv.Narrow)

        If Not IsNumeric(H0144.Text) Then
            H0144.Text = "0"
            If session_error = False Then
                session_error = True
                errControl = H0144
            End If
        Else
            H0144.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0144.Text))
        End If
        H0145.Text = StrConv(H0145.Text, VbStrConv.Narrow)

        If Not IsNumeric(H0145.Text) Then
            H0145.Text = "0"
            If session_error = False Then
                session_error = True
                errControl = H0145
            End If
        Else
            H0145.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0145.Text))
        End If
        H0146.Text = StrConv(H0146.Text, VbStrConv.Narrow)

        If Not IsNumeric(H0146.Text) Then
            H0146.Text = "0"
            If session_error = False Then
                session_error = True
                errControl = H0146
            End If
        Else
            H0146.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0146.Text))
        End If
        ' Apart from the message and the focus call in the final block, the method only reads and
        ' writes each box's Text, so calling it has no other effect on the page.
        H0161.Text = StrConv(H0161.Text, VbStrConv.Narrow)

        If Not IsNumeric(H0161.Text) Then
            H0161.Text = "0"
            If session_error = False Then
                session_error = True
                errControl = H0161
            End If
        Else
            H0161.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0161.Text))
        End If
        ' Boxes are not compared with one another, so each one passes or fails on its own text
        ' alone.
        H0162.Text = StrConv(H0162.Text, VbStrConv.Narrow)

        If Not IsNumeric(H0162.Text) Then
            H0162.Text = "0"
            If session_error = False Then
                session_error = True
                errControl = H0162
            End If
        Else
            H0162.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0162.Text))
        End If
        H0164.Text = StrConv(H0164.Text, VbStrConv.Narrow)

        If Not IsNumeric(H0164.Text) Then
            H0164.Text = "0"
            If session_error = False Then
                session_error = True
                errControl = H0164
            End If
        Else
            H0164.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0164.Text))
        End If
        H0165.Text = StrConv(H0165.Text, VbStrConv.Narrow)

        If Not IsNumeric(H0165.Text) Then
            H0165.Text = "0"
            If session_error = False Then
                session_error = True
                errControl = H0165
            End If
        Else
            H0165.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0165.Text))
        End If
        ' A number followed by a unit, such as "100kg", fails and becomes 0, since only a sign and
        ' white space may follow the digits.
        H0166.Text = StrConv(H0166.Text, VbStrConv.Narrow)

        If Not IsNumeric(H0166.Text) Then
            H0166.Text = "0"
            If session_error = False Then
                session_error = True
                errControl = H0166
            End If
        Else
            H0166.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0166.Text))
        End If
        ' A full-width negative such as "－１２３４５" narrows to "-12345" and is shown as "-12,345".
        H0171.Text = StrConv(H0171.Text, VbStrConv.Narrow)

        If Not IsNumeric(H0171.Text) Then
            H0171.Text = "0"
            If session_error = False Then
                session_error = True
                errControl = H0171
            End If
        Else
            H0171.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0171.Text))
        End If
        H0172.Text = StrConv(H0172.Text, VbStrConv.Narrow)

        If Not IsNumeric(H0172.Text) Then
            H0172.Text = "0"
            If session_error = False Then
                session_error = True
                errControl = H0172
            End If
        Else
            H0172.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0172.Text))
        End If
        H0174.Text = StrConv(H0174.Text, VbStrConv.Narrow)

        If Not IsNumeric(H0174.Text) Then
            H0174.Text = "0"
            If session_error = False Then
                session_error = True
                errControl = H0174
            End If
        Else
            H0174.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0174.Text))
        End If
        ' A negative value stays negative after rounding, so "-0.6" is shown as "-1".
        H0175.Text = StrConv(H0175.Text, VbStrConv.Narrow)

        If Not IsNumeric(H0175.Text) Then
            H0175.Text = "0"
            If session_error = False Then
                session_error = True
                errControl = H0175
            End If
        Else
            H0175.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0175.Text))
        End If
        H0176.Text = StrConv(H0176.Text, VbStrConv.Narrow)

        If Not IsNumeric(H0176.Text) Then
            H0176.Text = "0"
            If session_error = False Then
                session_error = True
                errControl = H0176
            End If
        Else
            ' H0176 is the last box checked, so it gets focus only when it is the sole failing
            ' box.
            H0176.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0176.Text))
        End If

        ' errControl is never Nothing here, because it is assigned in the same block that first
        ' sets session_error.
        If session_error = True Then
            ' One message is shown however many boxes failed.
            Call JMsgBox("データチェック", "入力内容を確認して下さい。")
            ' Focus goes to the earliest failing box in the order checked above.
            errControl.Focus()
            ' The boxes keep the 0s and reformatted values written above even though False is
            ' returned.
            Return False
        End If
        ' Reached only when every box was numeric. Every box now holds its rounded, grouped text.
        Return True
    End Function
#End Region
End Class
