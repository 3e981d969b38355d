Imports System.Data.SqlClient
Imports System.Web.UI
Imports System.Web.UI.WebControls

Partial Public Class H094F画
    Inherits System.Web.UI.Page
    ''' <summary>
    ''' Normalises and checks every amount field on the form in one pass. Each field is converted to
    ''' half-width, then either reformatted with group separators or reset to "0". A failure never
    ''' stops the pass, so all bad fields are reset together and the result is decided only at the
    ''' end. Returns True when every field held a number. Otherwise it shows the warning, moves
    ''' focus to the first bad field and returns False.
    ''' </summary>
    Private Function Gamen_Check() As Boolean
        ' Flg becomes True at the first bad field and never goes back to False. obj is set in the
        ' same step, so obj is Nothing exactly while Flg is False.
        Dim Flg As Boolean = False
        ' obj holds a reference to the failing control itself, not a copy of its text. The Focus
        ' call at the end therefore acts on that exact TextBox, even though its text has been
        ' replaced with "0" by then. Any of the 126 fields checked below can end up stored here.
        Dim obj As TextBox = Nothing
        ' Numeric test used by every box below. It accepts the same text that Decimal.Parse reads
        ' (Number style, current culture), so the formatting step only ever sees text it can parse.
        Dim parsedValue As Decimal
        ' Because this local is named IsNumeric, it hides the Visual Basic runtime function of the
        ' same name inside this method, so every IsNumeric call below runs this lambda instead.
        ' Each call overwrites parsedValue, which is set to zero when parsing fails. Number style
        ' allows white space at either end, a leading or trailing sign, one decimal point and
        ' group separators. It does not allow a currency symbol, an exponent or parentheses.
        Dim IsNumeric As Func(Of String, Boolean) = Function(s As String) Decimal.TryParse(s, parsedValue)
        ' The half-width conversion has to run before IsNumeric, so that text typed in full width,
        ' such as "１，２３４", is checked as "1,234". The result is stored back in the field first, so
        ' both branches below work on the converted text.
        H001101.Text = StrConv(H001101.Text, VbStrConv.Narrow) '金額を半角に変換
        ' IsNumeric returns False for an empty field, so a field left empty counts as bad. It is
        ' reset to "0" and raises the warning like any other non-number. Text such as "abc" or
        ' "12a" fails the same way, while "1,234" passes.
        If Not IsNumeric(H001101.Text) Then
            ' The integer 0 is converted to the text "0" implicitly, which compiles only with
            ' Option Strict Off. Because the bad text is replaced, every field holds a number
            ' again after this pass.
            H001101.Text = 0
            ' Only the first bad field in block order is kept in obj. Later failures are still
            ' reset to "0" but leave obj alone. Without this guard, focus would move to the last
            ' bad field instead. The block order is therefore the focus priority: the blocks run
            ' through the suffixes 01 to 28, and within each suffix through the H0011, H0012,
            ' H0014, H0015 and H0016 groups.
            If Flg = False Then
                ' Flg is only ever set to True, and only inside guards like this one. Once any
                ' field fails, the pass therefore ends with Flg True, no matter how many later
                ' fields pass. Its final value alone decides between the warning branch and the
                ' success return at the end of the method.
                Flg = True
                ' Example: H001101 and H001204 both fail. This line runs for H001101, and by the
                ' time H001204 is checked the guard is already closed. Focus ends on H001101,
                ' although both fields now show "0".
                obj = H001101
            End If
        Else
            ' Decimal.Parse reads the text with the current culture and accepts its group
            ' separators. A value already shown as "1,234,567" on an earlier postback therefore
            ' parses back to 1234567 and is written out unchanged, so the check can run any number
            ' of times on the same page. In the format, each "," stands for the culture's group
            ' separator. The final "0" makes a zero print as "0" instead of an empty string. Any
            ' fraction is rounded off in the text, e.g. 1234.6 becomes "1,235", and -1500 becomes
            ' "-1,500".
            H001101.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001101.Text))
        End If
        ' Second block of the first suffix. The numeric test accepts white space around the
        ' number, and the reformatting drops it, so " 500 " passes and is written back as "500".
        H001201.Text = StrConv(H001201.Text, VbStrConv.Narrow) '金額を半角に変換
        If Not IsNumeric(H001201.Text) Then
            ' The "0" written here is valid input in its own right. If the user resubmits without
            ' editing, this field passes the next check and is shown as "0". A bad entry therefore
            ' becomes zero on the second submission unless the user corrects it first.
            H001201.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001201
            End If
        Else
            ' Decimal.Parse reads the same text with the same Number style and current culture as
            ' the TryParse inside IsNumeric. It is reached only after that test succeeded on this
            ' exact text, so it parses here without raising an exception.
            H001201.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001201.Text))
        End If
        ' Third group in each suffix. A value with a fraction, such as "1,234.00", passes the test
        ' and is written back as "1,234". The format has no decimal placeholder, so the fraction
        ' only affects rounding.
        H001401.Text = StrConv(H001401.Text, VbStrConv.Narrow) '金額を半角に変換
        If Not IsNumeric(H001401.Text) Then
            H001401.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001401
            End If
        Else
            ' When a Decimal is formatted this way, halves round away from zero. So "2.5" becomes
            ' "3", "-2.5" becomes "-3" and "2.4" becomes "2". The rounded text replaces what was
            ' typed, so the fraction is lost from the field itself and is gone on the next
            ' postback.
            H001401.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001401.Text))
        End If
        ' A leading plus sign is accepted, so "+100" passes and is written back as "100". The
        ' format prints a sign only for negative values.
        H001501.Text = StrConv(H001501.Text, VbStrConv.Narrow) '金額を半角に変換
        If Not IsNumeric(H001501.Text) Then
            H001501.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001501
            End If
        Else
            ' Number style also accepts a trailing sign. "100-" passes the test, Decimal.Parse
            ' reads it as -100, and it is written back as "-100" with the sign moved to the front.
            H001501.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001501.Text))
        End If
        ' Last group of the first suffix. Only suffixes 01 to 14 have an H0016 field, so this
        ' group appears 14 times, while the H0011, H0012, H0014 and H0015 groups appear 28 times
        ' each. That gives 70 plus 56, or 126 fields in the pass.
        H001601.Text = StrConv(H001601.Text, VbStrConv.Narrow) '金額を半角に変換
        If Not IsNumeric(H001601.Text) Then
            H001601.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001601
            End If
        Else
            ' The group separator comes from the current culture's number format, so the text
            ' written here can differ between cultures. The next pass reads it back with that same
            ' culture, so the round trip described above still holds.
            H001601.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001601.Text))
        End If
        ' The same convert, check and reformat block repeats below for every field. Each block
        ' touches only its own field and the shared Flg and obj. Reordering blocks changes nothing
        ' except which failure gets focus.
        H001102.Text = StrConv(H001102.Text, VbStrConv.Narrow) '金額を半角に変換
        ' Block order is suffix first, group second. If H001601 and H001102 both fail, focus goes
        ' to H001601: every suffix-01 field is checked before any suffix-02 field, even though
        ' H001102 is in the first group.
        If Not IsNumeric(H001102.Text) Then
            H001102.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001102
            End If
        Else
            ' The pattern does not cap the number of digits. Extra digits on the left are still
            ' printed and grouped, so 12345678901234 is written as "12,345,678,901,234".
            H001102.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001102.Text))
        End If
        H001202.Text = StrConv(H001202.Text, VbStrConv.Narrow) '金額を半角に変換
        ' The position of group separators is not checked when the text is read. "1,2,3" passes
        ' and is written back as "123", so the user sees the regrouped value after the postback
        ' instead of a warning.
        If Not IsNumeric(H001202.Text) Then
            H001202.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001202
            End If
        Else
            ' Exponent notation is not part of Number style. "1e3" fails the test, and this field
            ' is reset to "0" instead of becoming "1,000".
            H001202.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001202.Text))
        End If
        H001402.Text = StrConv(H001402.Text, VbStrConv.Narrow) '金額を半角に変換
        ' Text with a currency symbol also fails, because Number style does not allow one. "$500"
        ' turns this field into "0" and, if it is the first failure in block order, gives it
        ' focus.
        If Not IsNumeric(H001402.Text) Then
            H001402.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001402
            End If
        Else
            H001402.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001402.Text))
        End If
        H001502.Text = StrConv(H001502.Text, VbStrConv.Narrow) '金額を半角に変換
        ' Parentheses are not read as a negative sign under Number style. "(500)" fails and the
        ' field is reset, while "-500" passes and becomes "-500".
        If Not IsNumeric(H001502.Text) Then
            H001502.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001502
            End If
        Else
            H001502.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001502.Text))
        End If
        H001602.Text = StrConv(H001602.Text, VbStrConv.Narrow) '金額を半角に変換
        ' A field holding only spaces has no digits, so it fails exactly like an empty one and is
        ' reset to "0".
        If Not IsNumeric(H001602.Text) Then
            H001602.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001602
            End If
        Else
            H001602.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001602.Text))
        End If
        H001103.Text = StrConv(H001103.Text, VbStrConv.Narrow) '金額を半角に変換
        If Not IsNumeric(H001103.Text) Then
            ' A number larger than Decimal can hold, such as thirty 9s in a row, makes TryParse
            ' return False on overflow. The field is then treated as non-numeric and reset to "0",
            ' and no exception is raised.
            H001103.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001103
            End If
        Else
            ' A small fraction rounds to zero in the output. "0.4" passes and is written back as
            ' "0", the same text a failed field receives, but it does not set Flg or take focus.
            H001103.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001103.Text))
        End If
        H001203.Text = StrConv(H001203.Text, VbStrConv.Narrow) '金額を半角に変換
        If Not IsNumeric(H001203.Text) Then
            H001203.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001203
            End If
        Else
            ' Conversion also runs on text that then fails. Full-width "１２ａ" becomes "12a" before
            ' the test, but the field is overwritten with "0" anyway, so the converted form never
            ' reaches the page.
            H001203.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001203.Text))
        End If
        H001403.Text = StrConv(H001403.Text, VbStrConv.Narrow) '金額を半角に変換
        If Not IsNumeric(H001403.Text) Then
            H001403.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001403
            End If
        Else
            H001403.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001403.Text))
        End If
        H001503.Text = StrConv(H001503.Text, VbStrConv.Narrow) '金額を半角に変換
        If Not IsNumeric(H001503.Text) Then
            H001503.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001503
            End If
        Else
            H001503.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001503.Text))
        End If
        H001603.Text = StrConv(H001603.Text, VbStrConv.Narrow) '金額を半角に変換
        If Not IsNumeric(H001603.Text) Then
            H001603.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001603
            End If
        Else
            ' A field is reparsed and rewritten even when it already passes. "1,234" stays
            ' "1,234", but "1234" becomes "1,234", so the check also changes fields the user
            ' entered correctly.
            H001603.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001603.Text))
        End If
        H001104.Text = StrConv(H001104.Text, VbStrConv.Narrow) '金額を半角に変換
        If Not IsNumeric(H001104.Text) Then
            H001104.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001104
            End If
        Else
            ' Leading zeros are not kept: "000123" passes and is written back as "123", because
            ' the format prints only one placeholder digit for zero and none to the left of the
            ' first significant digit.
            H001104.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001104.Text))
        End If
        H001204.Text = StrConv(H001204.Text, VbStrConv.Narrow) '金額を半角に変換
        If Not IsNumeric(H001204.Text) Then
            H001204.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001204
            End If
        Else
            H001204.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001204.Text))
        End If
        H001404.Text = StrConv(H001404.Text, VbStrConv.Narrow) '金額を半角に変換
        If Not IsNumeric(H001404.Text) Then
            H001404.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001404
            End If
        Else
            H001404.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001404.Text))
        End If
        H001504.Text = StrConv(H001504.Text, VbStrConv.Narrow) '金額を半角に変換
        If Not IsNumeric(H001504.Text) Then
            H001504.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001504
            End If
        Else
            H001504.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001504.Text))
        End If
        H001604.Text = StrConv(H001604.Text, VbStrConv.Narrow) '金額を半角に変換
        If Not IsNumeric(H001604.Text) Then
            H001604.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001604
            End If
        Else
            H001604.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001604.Text))
        End If
        H001105.Text = StrConv(H001105.Text, VbStrConv.Narrow) '金額を半角に変換
        ' If the only bad fields are H001605 and H001105, focus goes to H001105. Within one suffix
        ' the H0011 group is checked first, ahead of the H0016 group.
        If Not IsNumeric(H001105.Text) Then
            H001105.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001105
            End If
        Else
            ' The same text can be read differently under different cultures. Where the decimal
            ' separator is a comma and the group separator a period, "1,234" reads as 1.234 and is
            ' written back as "1".
            H001105.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001105.Text))
        End If
        H001205.Text = StrConv(H001205.Text, VbStrConv.Narrow) '金額を半角に変換
        If Not IsNumeric(H001205.Text) Then
            H001205.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001205
            End If
        Else
            H001205.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001205.Text))
        End If
        H001405.Text = StrConv(H001405.Text, VbStrConv.Narrow) '金額を半角に変換
        If Not IsNumeric(H001405.Text) Then
            H001405.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001405
            End If
        Else
            H001405.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001405.Text))
        End If
        H001505.Text = StrConv(H001505.Text, VbStrConv.Narrow) '金額を半角に変換
        If Not IsNumeric(H001505.Text) Then
            H001505.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001505
            End If
        Else
            H001505.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001505.Text))
        End If
        H001605.Text = StrConv(H001605.Text, VbStrConv.Narrow) '金額を半角に変換
        If Not IsNumeric(H001605.Text) Then
            H001605.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001605
            End If
        Else
            H001605.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001605.Text))
        End If
        H001106.Text = StrConv(H001106.Text, VbStrConv.Narrow) '金額を半角に変換
        If Not IsNumeric(H001106.Text) Then
            ' Resetting here replaces what the user typed. The page shows "0", not the rejected
            ' text, so the user has to retype the value and cannot simply correct a typo in it.
            H001106.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001106
            End If
        Else
            H001106.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001106.Text))
        End If
        H001206.Text = StrConv(H001206.Text, VbStrConv.Narrow) '金額を半角に変換
        If Not IsNumeric(H001206.Text) Then
            H001206.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001206
            End If
        Else
            H001206.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001206.Text))
        End If
        H001406.Text = StrConv(H001406.Text, VbStrConv.Narrow) '金額を半角に変換
        If Not IsNumeric(H001406.Text) Then
            H001406.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001406
            End If
        Else
            H001406.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001406.Text))
        End If
        H001506.Text = StrConv(H001506.Text, VbStrConv.Narrow) '金額を半角に変換
        If Not IsNumeric(H001506.Text) Then
            H001506.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001506
            End If
        Else
            H001506.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001506.Text))
        End If
        H001606.Text = StrConv(H001606.Text, VbStrConv.Narrow) '金額を半角に変換
        If Not IsNumeric(H001606.Text) Then
            H001606.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001606
            End If
        Else
            ' Each block names its field in five places: conversion, test, reset, obj and
            ' reformat. A copied block that misses one name would convert or check one field while
            ' writing or focusing another.
            H001606.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001606.Text))
        End If
        H001107.Text = StrConv(H001107.Text, VbStrConv.Narrow) '金額を半角に変換
        If Not IsNumeric(H001107.Text) Then
            H001107.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001107
            End If
        Else
            H001107.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001107.Text))
        End If
        H001207.Text = StrConv(H001207.Text, VbStrConv.Narrow) '金額を半角に変換
        If Not IsNumeric(H001207.Text) Then
            H001207.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001207
            End If
        Else
            H001207.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001207.Text))
        End If
        H001407.Text = StrConv(H001407.Text, VbStrConv.Narrow) '金額を半角に変換
        If Not IsNumeric(H001407.Text) Then
            H001407.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001407
            End If
        Else
            H001407.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001407.Text))
        End If
        H001507.Text = StrConv(H001507.Text, VbStrConv.Narrow) '金額を半角に変換
        If Not IsNumeric(H001507.Text) Then
            H001507.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001507
            End If
        Else
            H001507.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001507.Text))
        End If
        H001607.Text = StrConv(H001607.Text, VbStrConv.Narrow) '金額を半角に変換
        If Not IsNumeric(H001607.Text) Then
            H001607.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001607
            End If
        Else
            H001607.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001607.Text))
        End If
        ' Conversion runs on every field, including ones already in half width. For those it
        ' changes nothing, and the format step still rewrites the text.
        H001108.Text = StrConv(H001108.Text, VbStrConv.Narrow) '金額を半角に変換
        If Not IsNumeric(H001108.Text) Then
            H001108.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001108
            End If
        Else
            H001108.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001108.Text))
        End If
        H001208.Text = StrConv(H001208.Text, VbStrConv.Narrow) '金額を半角に変換
        If Not IsNumeric(H001208.Text) Then
            H001208.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001208
            End If
        Else
            H001208.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001208.Text))
        End If
        H001408.Text = StrConv(H001408.Text, VbStrConv.Narrow) '金額を半角に変換
        If Not IsNumeric(H001408.Text) Then
            H001408.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001408
            End If
        Else
            H001408.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001408.Text))
        End If
        H001508.Text = StrConv(H001508.Text, VbStrConv.Narrow) '金額を半角に変換
        If Not IsNumeric(H001508.Text) Then
            H001508.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001508
            End If
        Else
            H001508.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001508.Text))
        End If
        H001608.Text = StrConv(H001608.Text, VbStrConv.Narrow) '金額を半角に変換
        If Not IsNumeric(H001608.Text) Then
            H001608.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001608
            End If
        Else
            H001608.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001608.Text))
        End If
        ' Trace: H001209, H001409 and H001110 all fail. H001209 is met first because suffix 09
        ' comes before 10 and H0012 before H0014. It becomes obj, and the other two are only
        ' reset.
        H001109.Text = StrConv(H001109.Text, VbStrConv.Narrow) '金額を半角に変換
        If Not IsNumeric(H001109.Text) Then
            H001109.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001109
            End If
        Else
            H001109.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001109.Text))
        End If
        H001209.Text = StrConv(H001209.Text, VbStrConv.Narrow) '金額を半角に変換
        If Not IsNumeric(H001209.Text) Then
            H001209.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001209
            End If
        Else
            H001209.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001209.Text))
        End If
        H001409.Text = StrConv(H001409.Text, VbStrConv.Narrow) '金額を半角に変換
        If Not IsNumeric(H001409.Text) Then
            H001409.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001409
            End If
        Else
            H001409.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001409.Text))
        End If
        H001509.Text = StrConv(H001509.Text, VbStrConv.Narrow) '金額を半角に変換
        If Not IsNumeric(H001509.Text) Then
            H001509.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001509
            End If
        Else
            H001509.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001509.Text))
        End If
        H001609.Text = StrConv(H001609.Text, VbStrConv.Narrow) '金額を半角に変換
        If Not IsNumeric(H001609.Text) Then
            H001609.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001609
            End If
        Else
            H001609.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001609.Text))
        End If
        H001110.Text = StrConv(H001110.Text, VbStrConv.Narrow) '金額を半角に変換
        If Not IsNumeric(H001110.Text) Then
            ' A field that fails after an earlier failure is still reset; only obj is left alone.
            ' The page can therefore show several "0" fields with focus on just the first of them.
            H001110.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001110
            End If
        Else
            H001110.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001110.Text))
        End If
        H001210.Text = StrConv(H001210.Text, VbStrConv.Narrow) '金額を半角に変換
        If Not IsNumeric(H001210.Text) Then
            H001210.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001210
            End If
        Else
            H001210.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001210.Text))
        End If
        H001410.Text = StrConv(H001410.Text, VbStrConv.Narrow) '金額を半角に変換
        If Not IsNumeric(H001410.Text) Then
            H001410.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001410
            End If
        Else
            H001410.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001410.Text))
        End If
        H001510.Text = StrConv(H001510.Text, VbStrConv.Narrow) '金額を半角に変換
        If Not IsNumeric(H001510.Text) Then
            H001510.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001510
            End If
        Else
            H001510.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001510.Text))
        End If
        H001610.Text = StrConv(H001610.Text, VbStrConv.Narrow) '金額を半角に変換
        If Not IsNumeric(H001610.Text) Then
            H001610.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001610
            End If
        Else
            ' Rounding and grouping work together: "-1,234,567.8" passes and is written back as
            ' "-1,234,568".
            H001610.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001610.Text))
        End If
        H001111.Text = StrConv(H001111.Text, VbStrConv.Narrow) '金額を半角に変換
        If Not IsNumeric(H001111.Text) Then
            H001111.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001111
            End If
        Else
            H001111.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001111.Text))
        End If
        H001211.Text = StrConv(H001211.Text, VbStrConv.Narrow) '金額を半角に変換
        If Not IsNumeric(H001211.Text) Then
            H001211.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001211
            End If
        Else
            H001211.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001211.Text))
        End If
        H001411.Text = StrConv(H001411.Text, VbStrConv.Narrow) '金額を半角に変換
        If Not IsNumeric(H001411.Text) Then
            H001411.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001411
            End If
        Else
            H001411.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001411.Text))
        End If
        H001511.Text = StrConv(H001511.Text, VbStrConv.Narrow) '金額を半角に変換
        If Not IsNumeric(H001511.Text) Then
            H001511.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001511
            End If
        Else
            H001511.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001511.Text))
        End If
        H001611.Text = StrConv(H001611.Text, VbStrConv.Narrow) '金額を半角に変換
        If Not IsNumeric(H001611.Text) Then
            H001611.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001611
            End If
        Else
            H001611.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001611.Text))
        End If
        ' For suffixes 01 to 14, a field's position in the check order is (suffix - 1) × 5 + group
        ' index. H001112 is (12 - 1) × 5 + 1 = 56th, so it gets focus only if the first 55 fields
        ' passed.
        H001112.Text = StrConv(H001112.Text, VbStrConv.Narrow) '金額を半角に変換
        If Not IsNumeric(H001112.Text) Then
            H001112.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001112
            End If
        Else
            H001112.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001112.Text))
        End If
        H001212.Text = StrConv(H001212.Text, VbStrConv.Narrow) '金額を半角に変換
        If Not IsNumeric(H001212.Text) Then
            H001212.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001212
            End If
        Else
            H001212.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001212.Text))
        End If
        H001412.Text = StrConv(H001412.Text, VbStrConv.Narrow) '金額を半角に変換
        If Not IsNumeric(H001412.Text) Then
            H001412.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001412
            End If
        Else
            H001412.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001412.Text))
        End If
        H001512.Text = StrConv(H001512.Text, VbStrConv.Narrow) '金額を半角に変換
        If Not IsNumeric(H001512.Text) Then
            H001512.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001512
            End If
        Else
            H001512.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001512.Text))
        End If
        H001612.Text = StrConv(H001612.Text, VbStrConv.Narrow) '金額を半角に変換
        If Not IsNumeric(H001612.Text) Then
            H001612.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001612
            End If
        Else
            H001612.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001612.Text))
        End If
        ' A pasted value with a tab or line break around it still passes, because those count as
        ' white space under Number style. The reformat then removes them.
        H001113.Text = StrConv(H001113.Text, VbStrConv.Narrow) '金額を半角に変換
        If Not IsNumeric(H001113.Text) Then
            H001113.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001113
            End If
        Else
            H001113.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001113.Text))
        End If
        H001213.Text = StrConv(H001213.Text, VbStrConv.Narrow) '金額を半角に変換
        If Not IsNumeric(H001213.Text) Then
            H001213.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001213
            End If
        Else
            H001213.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001213.Text))
        End If
        H001413.Text = StrConv(H001413.Text, VbStrConv.Narrow) '金額を半角に変換
        If Not IsNumeric(H001413.Text) Then
            H001413.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001413
            End If
        Else
            H001413.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001413.Text))
        End If
        H001513.Text = StrConv(H001513.Text, VbStrConv.Narrow) '金額を半角に変換
        If Not IsNumeric(H001513.Text) Then
            H001513.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001513
            End If
        Else
            H001513.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001513.Text))
        End If
        H001613.Text = StrConv(H001613.Text, VbStrConv.Narrow) '金額を半角に変換
        If Not IsNumeric(H001613.Text) Then
            H001613.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001613
            End If
        Else
            H001613.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001613.Text))
        End If
        ' Suffix 14 is the last one with an H0016 field. By the formula above, H001614 is (14 - 1)
        ' × 5 + 5 = 70th, the end of the five-block section.
        H001114.Text = StrConv(H001114.Text, VbStrConv.Narrow) '金額を半角に変換
        If Not IsNumeric(H001114.Text) Then
            H001114.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001114
            End If
        Else
            H001114.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001114.Text))
        End If
        H001214.Text = StrConv(H001214.Text, VbStrConv.Narrow) '金額を半角に変換
        If Not IsNumeric(H001214.Text) Then
            H001214.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001214
            End If
        Else
            H001214.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001214.Text))
        End If
        H001414.Text = StrConv(H001414.Text, VbStrConv.Narrow) '金額を半角に変換
        If Not IsNumeric(H001414.Text) Then
            H001414.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001414
            End If
        Else
            H001414.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001414.Text))
        End If
        H001514.Text = StrConv(H001514.Text, VbStrConv.Narrow) '金額を半角に変換
        If Not IsNumeric(H001514.Text) Then
            H001514.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001514
            End If
        Else
            H001514.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001514.Text))
        End If
        H001614.Text = StrConv(H001614.Text, VbStrConv.Narrow) '金額を半角に変換
        If Not IsNumeric(H001614.Text) Then
            H001614.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001614
            End If
        Else
            ' This is the last H0016 field reformatted in the pass. Every block after it belongs
            ' to one of the four remaining groups.
            H001614.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001614.Text))
        End If
        ' From this suffix on there is no H0016 field, so each suffix has four blocks instead of
        ' five. A new field must go in the right place in block order, because that order decides
        ' which bad field gets focus.
        H001115.Text = StrConv(H001115.Text, VbStrConv.Narrow) '金額を半角に変換
        ' A failure here sets obj only if all 70 fields of suffixes 01 to 14 passed, because any
        ' earlier failure has already closed the guard.
        If Not IsNumeric(H001115.Text) Then
            H001115.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001115
            End If
        Else
            H001115.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001115.Text))
        End If
        H001215.Text = StrConv(H001215.Text, VbStrConv.Narrow) '金額を半角に変換
        If Not IsNumeric(H001215.Text) Then
            H001215.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001215
            End If
        Else
            H001215.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001215.Text))
        End If
        H001415.Text = StrConv(H001415.Text, VbStrConv.Narrow) '金額を半角に変換
        If Not IsNumeric(H001415.Text) Then
            H001415.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001415
            End If
        Else
            H001415.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001415.Text))
        End If
        H001515.Text = StrConv(H001515.Text, VbStrConv.Narrow) '金額を半角に変換
        If Not IsNumeric(H001515.Text) Then
            H001515.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001515
            End If
        Else
            H001515.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001515.Text))
        End If
        ' From suffix 15 on, a field's position is 70 + (suffix - 15) × 4 + group index, where
        ' H0015 is index 4. H001116 is therefore 70 + 4 + 1 = 75th.
        H001116.Text = StrConv(H001116.Text, VbStrConv.Narrow) '金額を半角に変換
        If Not IsNumeric(H001116.Text) Then
            H001116.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001116
            End If
        Else
            H001116.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001116.Text))
        End If
        H001216.Text = StrConv(H001216.Text, VbStrConv.Narrow) '金額を半角に変換
        If Not IsNumeric(H001216.Text) Then
            H001216.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001216
            End If
        Else
            H001216.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001216.Text))
        End If
        H001416.Text = StrConv(H001416.Text, VbStrConv.Narrow) '金額を半角に変換
        If Not IsNumeric(H001416.Text) Then
            H001416.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001416
            End If
        Else
            H001416.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001416.Text))
        End If
        H001516.Text = StrConv(H001516.Text, VbStrConv.Narrow) '金額を半角に変換
        If Not IsNumeric(H001516.Text) Then
            H001516.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001516
            End If
        Else
            H001516.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001516.Text))
        End If
        H001117.Text = StrConv(H001117.Text, VbStrConv.Narrow) '金額を半角に変換
        If Not IsNumeric(H001117.Text) Then
            H001117.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001117
            End If
        Else
            ' If only this field and H001528 fail, focus goes to H001117. Suffix 17 is checked
            ' before suffix 28, and the later failure is merely reset.
            H001117.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001117.Text))
        End If
        H001217.Text = StrConv(H001217.Text, VbStrConv.Narrow) '金額を半角に変換
        If Not IsNumeric(H001217.Text) Then
            H001217.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001217
            End If
        Else
            H001217.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001217.Text))
        End If
        H001417.Text = StrConv(H001417.Text, VbStrConv.Narrow) '金額を半角に変換
        If Not IsNumeric(H001417.Text) Then
            H001417.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001417
            End If
        Else
            H001417.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001417.Text))
        End If
        H001517.Text = StrConv(H001517.Text, VbStrConv.Narrow) '金額を半角に変換
        If Not IsNumeric(H001517.Text) Then
            H001517.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001517
            End If
        Else
            H001517.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001517.Text))
        End If
        ' Spaces inside a number are not white space at the ends. In a culture whose group
        ' separator is not a space, "1 234" fails and the field is reset to "0".
        H001118.Text = StrConv(H001118.Text, VbStrConv.Narrow) '金額を半角に変換
        If Not IsNumeric(H001118.Text) Then
            H001118.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001118
            End If
        Else
            H001118.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001118.Text))
        End If
        H001218.Text = StrConv(H001218.Text, VbStrConv.Narrow) '金額を半角に変換
        If Not IsNumeric(H001218.Text) Then
            H001218.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001218
            End If
        Else
            H001218.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001218.Text))
        End If
        H001418.Text = StrConv(H001418.Text, VbStrConv.Narrow) '金額を半角に変換
        If Not IsNumeric(H001418.Text) Then
            H001418.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001418
            End If
        Else
            H001418.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001418.Text))
        End If
        H001518.Text = StrConv(H001518.Text, VbStrConv.Narrow) '金額を半角に変換
        If Not IsNumeric(H001518.Text) Then
            H001518.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001518
            End If
        Else
            H001518.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001518.Text))
        End If
        ' A lone sign or decimal point, such as "-" or ".", contains no digits. It fails the test
        ' and resets the field.
        H001119.Text = StrConv(H001119.Text, VbStrConv.Narrow) '金額を半角に変換
        If Not IsNumeric(H001119.Text) Then
            H001119.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001119
            End If
        Else
            H001119.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001119.Text))
        End If
        H001219.Text = StrConv(H001219.Text, VbStrConv.Narrow) '金額を半角に変換
        If Not IsNumeric(H001219.Text) Then
            H001219.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001219
            End If
        Else
            H001219.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001219.Text))
        End If
        H001419.Text = StrConv(H001419.Text, VbStrConv.Narrow) '金額を半角に変換
        If Not IsNumeric(H001419.Text) Then
            H001419.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001419
            End If
        Else
            H001419.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001419.Text))
        End If
        H001519.Text = StrConv(H001519.Text, VbStrConv.Narrow) '金額を半角に変換
        If Not IsNumeric(H001519.Text) Then
            H001519.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001519
            End If
        Else
            H001519.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001519.Text))
        End If
        ' Two decimal points, as in "1.2.3", cannot be read as one number, so the text fails and
        ' the field becomes "0".
        H001120.Text = StrConv(H001120.Text, VbStrConv.Narrow) '金額を半角に変換
        If Not IsNumeric(H001120.Text) Then
            H001120.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001120
            End If
        Else
            H001120.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001120.Text))
        End If
        H001220.Text = StrConv(H001220.Text, VbStrConv.Narrow) '金額を半角に変換
        If Not IsNumeric(H001220.Text) Then
            H001220.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001220
            End If
        Else
            H001220.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001220.Text))
        End If
        H001420.Text = StrConv(H001420.Text, VbStrConv.Narrow) '金額を半角に変換
        If Not IsNumeric(H001420.Text) Then
            H001420.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001420
            End If
        Else
            H001420.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001420.Text))
        End If
        H001520.Text = StrConv(H001520.Text, VbStrConv.Narrow) '金額を半角に変換
        If Not IsNumeric(H001520.Text) Then
            H001520.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001520
            End If
        Else
            H001520.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001520.Text))
        End If
        H001121.Text = StrConv(H001121.Text, VbStrConv.Narrow) '金額を半角に変換
        If Not IsNumeric(H001121.Text) Then
            H001121.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001121
            End If
        Else
            ' The pass checks only that the text is a number. Negative amounts and zero pass, and
            ' no limit applies below the Decimal range.
            H001121.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001121.Text))
        End If
        H001221.Text = StrConv(H001221.Text, VbStrConv.Narrow) '金額を半角に変換
        If Not IsNumeric(H001221.Text) Then
            H001221.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001221
            End If
        Else
            H001221.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001221.Text))
        End If
        H001421.Text = StrConv(H001421.Text, VbStrConv.Narrow) '金額を半角に変換
        If Not IsNumeric(H001421.Text) Then
            H001421.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001421
            End If
        Else
            H001421.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001421.Text))
        End If
        H001521.Text = StrConv(H001521.Text, VbStrConv.Narrow) '金額を半角に変換
        If Not IsNumeric(H001521.Text) Then
            H001521.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001521
            End If
        Else
            H001521.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001521.Text))
        End If
        ' By the four-block formula, H001122 is 70 + (22 - 15) × 4 + 1 = 99th in the order.
        H001122.Text = StrConv(H001122.Text, VbStrConv.Narrow) '金額を半角に変換
        If Not IsNumeric(H001122.Text) Then
            H001122.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001122
            End If
        Else
            H001122.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001122.Text))
        End If
        H001222.Text = StrConv(H001222.Text, VbStrConv.Narrow) '金額を半角に変換
        If Not IsNumeric(H001222.Text) Then
            H001222.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001222
            End If
        Else
            H001222.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001222.Text))
        End If
        H001422.Text = StrConv(H001422.Text, VbStrConv.Narrow) '金額を半角に変換
        If Not IsNumeric(H001422.Text) Then
            H001422.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001422
            End If
        Else
            H001422.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001422.Text))
        End If
        H001522.Text = StrConv(H001522.Text, VbStrConv.Narrow) '金額を半角に変換
        If Not IsNumeric(H001522.Text) Then
            H001522.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001522
            End If
        Else
            H001522.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001522.Text))
        End If
        ' An empty field is still empty after conversion, so it reaches the test unchanged and
        ' fails there.
        H001123.Text = StrConv(H001123.Text, VbStrConv.Narrow) '金額を半角に変換
        If Not IsNumeric(H001123.Text) Then
            H001123.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001123
            End If
        Else
            H001123.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001123.Text))
        End If
        H001223.Text = StrConv(H001223.Text, VbStrConv.Narrow) '金額を半角に変換
        If Not IsNumeric(H001223.Text) Then
            H001223.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001223
            End If
        Else
            H001223.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001223.Text))
        End If
        H001423.Text = StrConv(H001423.Text, VbStrConv.Narrow) '金額を半角に変換
        If Not IsNumeric(H001423.Text) Then
            H001423.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001423
            End If
        Else
            H001423.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001423.Text))
        End If
        H001523.Text = StrConv(H001523.Text, VbStrConv.Narrow) '金額を半角に変換
        If Not IsNumeric(H001523.Text) Then
            H001523.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001523
            End If
        Else
            H001523.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001523.Text))
        End If
        ' The blocks run top to bottom with no early exit. All 126 of them run whether the first
        ' field fails or none do.
        H001124.Text = StrConv(H001124.Text, VbStrConv.Narrow) '金額を半角に変換
        If Not IsNumeric(H001124.Text) Then
            H001124.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001124
            End If
        Else
            H001124.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001124.Text))
        End If
        H001224.Text = StrConv(H001224.Text, VbStrConv.Narrow) '金額を半角に変換
        If Not IsNumeric(H001224.Text) Then
            H001224.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001224
            End If
        Else
            H001224.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001224.Text))
        End If
        H001424.Text = StrConv(H001424.Text, VbStrConv.Narrow) '金額を半角に変換
        If Not IsNumeric(H001424.Text) Then
            H001424.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001424
            End If
        Else
            H001424.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001424.Text))
        End If
        H001524.Text = StrConv(H001524.Text, VbStrConv.Narrow) '金額を半角に変換
        If Not IsNumeric(H001524.Text) Then
            H001524.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001524
            End If
        Else
            H001524.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001524.Text))
        End If
        ' If H001525 and H001126 both fail, H001525 gets focus. A suffix's H0015 group comes
        ' before the H0011 group of the next suffix.
        H001125.Text = StrConv(H001125.Text, VbStrConv.Narrow) '金額を半角に変換
        If Not IsNumeric(H001125.Text) Then
            H001125.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001125
            End If
        Else
            H001125.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001125.Text))
        End If
        H001225.Text = StrConv(H001225.Text, VbStrConv.Narrow) '金額を半角に変換
        If Not IsNumeric(H001225.Text) Then
            H001225.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001225
            End If
        Else
            H001225.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001225.Text))
        End If
        H001425.Text = StrConv(H001425.Text, VbStrConv.Narrow) '金額を半角に変換
        If Not IsNumeric(H001425.Text) Then
            H001425.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001425
            End If
        Else
            H001425.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001425.Text))
        End If
        H001525.Text = StrConv(H001525.Text, VbStrConv.Narrow) '金額を半角に変換
        If Not IsNumeric(H001525.Text) Then
            H001525.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001525
            End If
        Else
            H001525.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001525.Text))
        End If
        ' H001126 is 70 + (26 - 15) × 4 + 1 = 115th, so it can take focus only if the 114 fields
        ' before it passed.
        H001126.Text = StrConv(H001126.Text, VbStrConv.Narrow) '金額を半角に変換
        If Not IsNumeric(H001126.Text) Then
            H001126.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001126
            End If
        Else
            H001126.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001126.Text))
        End If
        H001226.Text = StrConv(H001226.Text, VbStrConv.Narrow) '金額を半角に変換
        If Not IsNumeric(H001226.Text) Then
            H001226.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001226
            End If
        Else
            H001226.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001226.Text))
        End If
        H001426.Text = StrConv(H001426.Text, VbStrConv.Narrow) '金額を半角に変換
        If Not IsNumeric(H001426.Text) Then
            H001426.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001426
            End If
        Else
            H001426.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001426.Text))
        End If
        H001526.Text = StrConv(H001526.Text, VbStrConv.Narrow) '金額を半角に変換
        If Not IsNumeric(H001526.Text) Then
            H001526.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001526
            End If
        Else
            H001526.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001526.Text))
        End If
        ' H001127 is 119th. If it is the only bad field, Flg stays False through the first 118
        ' blocks and is set here.
        H001127.Text = StrConv(H001127.Text, VbStrConv.Narrow) '金額を半角に変換
        If Not IsNumeric(H001127.Text) Then
            H001127.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001127
            End If
        Else
            H001127.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001127.Text))
        End If
        H001227.Text = StrConv(H001227.Text, VbStrConv.Narrow) '金額を半角に変換
        If Not IsNumeric(H001227.Text) Then
            H001227.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001227
            End If
        Else
            H001227.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001227.Text))
        End If
        H001427.Text = StrConv(H001427.Text, VbStrConv.Narrow) '金額を半角に変換
        If Not IsNumeric(H001427.Text) Then
            H001427.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001427
            End If
        Else
            H001427.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001427.Text))
        End If
        H001527.Text = StrConv(H001527.Text, VbStrConv.Narrow) '金額を半角に変換
        If Not IsNumeric(H001527.Text) Then
            H001527.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001527
            End If
        Else
            H001527.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001527.Text))
        End If
        ' Last suffix: the four blocks from here close the pass. H001128 is 123rd and H001528 is
        ' 126th.
        H001128.Text = StrConv(H001128.Text, VbStrConv.Narrow) '金額を半角に変換
        If Not IsNumeric(H001128.Text) Then
            H001128.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001128
            End If
        Else
            H001128.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001128.Text))
        End If
        H001228.Text = StrConv(H001228.Text, VbStrConv.Narrow) '金額を半角に変換
        If Not IsNumeric(H001228.Text) Then
            H001228.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001228
            End If
        Else
            H001228.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001228.Text))
        End If
        H001428.Text = StrConv(H001428.Text, VbStrConv.Narrow) '金額を半角に変換
        If Not IsNumeric(H001428.Text) Then
            H001428.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001428
            End If
        Else
            H001428.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001428.Text))
        End If
        ' Last field in the order. It takes focus only when it is the only field that fails.
        H001528.Text = StrConv(H001528.Text, VbStrConv.Narrow) '金額を半角に変換
        If Not IsNumeric(H001528.Text) Then
            H001528.Text = 0
            If Flg = False Then
                Flg = True
                obj = H001528
            End If
        Else
            ' After this line Flg and obj are no longer written. The code below only reads them.
            H001528.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001528.Text))
        End If
        ' By this point every field has already been rewritten. The page sent back shows "0" in
        ' each bad field and formatted numbers in the good ones, whether or not the check passes.
        If Flg = True Then
            ' JMsgBox receives two texts: the first reads "data check", the second asks the user
            ' to check the input. It is called once per failing pass, however many fields failed.
            JMsgBox("データチェック", "入力内容を確認して下さい。")
            ' obj cannot be Nothing here, because it is assigned in the same step that sets Flg to
            ' True. Focus takes effect in the browser when the page is rendered.
            obj.Focus()
            ' Assigning to the function's own name sets its return value. The following Exit
            ' Function leaves before the True assignment below could overwrite it.
            Gamen_Check = False
            Exit Function
        End If
        ' Reached only when no field failed.
        Gamen_Check = True
        ' A caller that got False must not call this method again in the same request to recheck.
        ' Every bad field now holds "0", so a second pass would return True.
        Exit Function
    End Function
End Class
