Imports System.Web.UI.WebControls

Partial Public Class H082F画
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Gamen_Check converts and checks every amount field on the grid. It returns True only when
    ''' all of them held numbers. Each field gets its own block with the same three steps: narrow
    ''' the text, check it, then either reset it to 0 or reformat it. Every field is processed even
    ''' after one has failed, so a single call corrects the whole grid. The controls keep the
    ''' rewritten text whether the result is True or False. The order of the blocks decides which
    ''' failing field gets the focus.
    ''' </summary>
    Private Function Gamen_Check() As Boolean
        ' The function name doubles as the return value, so any exit before the end returns False.
        Gamen_Check = False
        ' Becomes True once any field has failed. It is only ever set during a call, never
        ' cleared.
        Dim BolSyuCd As Boolean = False
        ' First field that failed, in check order. It stays Nothing when every field is numeric,
        ' and it is set at the same moment BolSyuCd turns True.
        Dim TxtSyuCd As TextBox = Nothing
        ' Numeric test used by every box below. It accepts the same text that Decimal.Parse reads
        ' (Number style, current culture), so the formatting step only ever sees text it can parse.
        Dim parsedValue As Decimal
        ' Because this local is named IsNumeric, each IsNumeric call in this method reaches the
        ' lambda rather than the Visual Basic runtime function of that name, whose rules differ.
        ' Under a culture with comma grouping and a dot decimal point, the Number style accepts
        ' spaces around the value, one leading or trailing sign, one decimal point and group
        ' commas. It rejects currency signs, percent signs, parentheses and exponents, so "$100",
        ' "100%", "(5)" and "1e3" all return False. Values beyond the Decimal range also return
        ' False instead of throwing.
        Dim IsNumeric As Func(Of String, Boolean) = Function(s As String) Decimal.TryParse(s, parsedValue)

        ' StrConv with Narrow turns full-width characters into half-width ones before any check.
        ' For example, "１２３４" typed through a Japanese input method becomes "1234" and is checked
        ' and parsed as digits. The narrowed text is written back, so the field shows exactly what
        ' IsNumeric saw. This block comes first in check order, so a failure here always takes the
        ' focus.
        H001101.Text = StrConv(H001101.Text, VbStrConv.Narrow)
        ' IsNumeric("") is False, so a blank field is handled like non-numeric text: it is set to
        ' 0 and raises the warning. IsNumeric also accepts group separators. A value this method
        ' formatted on an earlier call, such as "1,234", therefore passes again. Decimal.Parse
        ' with its default number style accepts separators too, so the same text also parses.
        If IsNumeric(H001101.Text) = False Then
            ' Assigning the Integer 0 to the Text property relies on implicit conversion, so the
            ' field shows "0". This only compiles with Option Strict Off. Because "0" passes
            ' IsNumeric, this field passes on a second call with no edits and is then formatted as
            ' "0".
            H001101.Text = 0
            ' In a single-line If, every statement after the colon belongs to the Then part. So
            ' TxtSyuCd is assigned only while BolSyuCd is still False, which keeps it on the first
            ' failing field in check order. Later failures change nothing. If this is split onto
            ' separate lines without a block If, TxtSyuCd would be overwritten by every failing
            ' field and the focus would move to the last one. The same pattern repeats in every
            ' block below.
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001101
        Else
            ' The pattern has no decimal part, so any fraction is rounded off: 1234.4 shows as
            ' "1,234". Each comma groups digits using the current culture's separator. Parsing on
            ' the next call uses the same culture, so the two stay in step only while the culture
            ' stays the same. The final 0 placeholder makes zero show as "0" rather than an empty
            ' string. Digits beyond the placeholders are still written and grouped: 1234567890123
            ' gives "1,234,567,890,123". A negative entry keeps its minus sign: -5000 gives
            ' "-5,000". The field is rewritten even when nothing fails, so callers read formatted
            ' text afterwards.
            H001101.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001101.Text))
        End If

        ' H001201 is second in check order, so its failure is recorded for the focus only when
        ' H001101 held a number. Example: H001101 holds "abc" and this field holds "xyz". Both are
        ' reset to 0, BolSyuCd already turned True in the first block, and TxtSyuCd stays on
        ' H001101.
        H001201.Text = StrConv(H001201.Text, VbStrConv.Narrow)
        ' The Number style allows a sign after the digits, so "12-" passes this test. The Else
        ' branch then rewrites it as "-12", the same text that typing "-12" directly would give.
        If IsNumeric(H001201.Text) = False Then
            ' The reset replaces whatever the user typed, so after a failed check the rejected
            ' entry is gone from this field. Only the warning, and for the first failure the
            ' focus, point back to it.
            H001201.Text = 0
            ' When H001101 has already failed, BolSyuCd is True here and the condition is False.
            ' The whole rest of the line is then skipped, including the TxtSyuCd assignment.
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001201
        Else
            ' Decimal.Parse does not throw here, because IsNumeric has just accepted the same
            ' narrowed text with the same style and culture. Example with comma grouping: "
            ' 1234.6 " has allowed outer spaces and parses to 1234.6. It is written back as
            ' "1,235", with the spaces gone.
            H001201.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001201.Text))
        End If

        ' H001401 is third. Fields are taken in the order their blocks appear, not by the digits
        ' of their names. The first suffix group runs H001101, H001201, H001401, H001501, H001601,
        ' and only then do the names ending in 02 follow.
        H001401.Text = StrConv(H001401.Text, VbStrConv.Narrow)
        ' Leading zeros pass: "007" is accepted here and written back as "7", because the pattern
        ' pads nothing beyond its final 0 placeholder.
        If IsNumeric(H001401.Text) = False Then
            H001401.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001401
        Else
            ' A fraction under one half shows as a bare zero. "0.4" passes, the rounded output
            ' written here is "0", and a later call reads that as the amount 0, so the fraction is
            ' gone.
            H001401.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001401.Text))
        End If

        ' H001501 is fourth. Narrowing covers full-width separators as well as digits, so "１，０００"
        ' becomes "1,000", passes the test and is written back as "1,000".
        H001501.Text = StrConv(H001501.Text, VbStrConv.Narrow)
        If IsNumeric(H001501.Text) = False Then
            H001501.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001501
        Else
            ' Rounding can add a digit and a separator: "999.9" parses as 999.9 and is written
            ' back as "1,000".
            H001501.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001501.Text))
        End If

        ' H001601 is fifth and closes the first suffix group. If the four fields before it held
        ' numbers and this one fails, it takes the focus however many later fields fail too.
        H001601.Text = StrConv(H001601.Text, VbStrConv.Narrow)
        If IsNumeric(H001601.Text) = False Then
            H001601.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001601
        Else
            ' With comma grouping, parsing accepts commas that do not split thousands, so "1,2,3"
            ' is read as 123. It is written back as "123" with the stray commas gone.
            H001601.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001601.Text))
        End If

        ' H001102 starts the second suffix group and is sixth. Every suffix group repeats the
        ' column order of the first. So any failing field whose name ends in 01 outranks every
        ' failing field ending in 02 for the focus.
        H001102.Text = StrConv(H001102.Text, VbStrConv.Narrow)
        ' An exponent is outside the Number style, so "1e3" fails here even though it names a
        ' thousand. The field becomes "0", not "1,000".
        If IsNumeric(H001102.Text) = False Then
            H001102.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001102
        Else
            ' A trailing decimal point with no digits after it is accepted: "1234." parses as 1234
            ' and is written back as "1,234".
            H001102.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001102.Text))
        End If

        ' H001202 is seventh. Both branches assign Text, so after this block the field keeps its
        ' entry as typed only when that entry already equals the output, as "0" or "1,234" do.
        H001202.Text = StrConv(H001202.Text, VbStrConv.Narrow)
        If IsNumeric(H001202.Text) = False Then
            H001202.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001202
        Else
            H001202.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001202.Text))
        End If

        H001402.Text = StrConv(H001402.Text, VbStrConv.Narrow)
        If IsNumeric(H001402.Text) = False Then
            H001402.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001402
        Else
            ' Fraction zeros disappear: "1,000.00" parses as 1000 and is written back as "1,000".
            H001402.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001402.Text))
        End If

        H001502.Text = StrConv(H001502.Text, VbStrConv.Narrow)
        If IsNumeric(H001502.Text) = False Then
            H001502.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001502
        Else
            H001502.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001502.Text))
        End If

        H001602.Text = StrConv(H001602.Text, VbStrConv.Narrow)
        If IsNumeric(H001602.Text) = False Then
            H001602.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001602
        Else
            H001602.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001602.Text))
        End If

        ' H001103 opens the third suffix group and is eleventh in check order. A failure here
        ' takes the focus only when all ten fields of the first two groups held numbers.
        H001103.Text = StrConv(H001103.Text, VbStrConv.Narrow)
        If IsNumeric(H001103.Text) = False Then
            H001103.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001103
        Else
            H001103.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001103.Text))
        End If

        H001203.Text = StrConv(H001203.Text, VbStrConv.Narrow)
        ' The Number style does not read parentheses as a negative sign. "(500)" fails, the field
        ' becomes "0", and the amount 500 is not kept in any form.
        If IsNumeric(H001203.Text) = False Then
            H001203.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001203
        Else
            H001203.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001203.Text))
        End If

        H001403.Text = StrConv(H001403.Text, VbStrConv.Narrow)
        If IsNumeric(H001403.Text) = False Then
            H001403.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001403
        Else
            ' A leading plus sign is accepted and dropped from the output: "+50" is written back
            ' as "50".
            H001403.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001403.Text))
        End If

        H001503.Text = StrConv(H001503.Text, VbStrConv.Narrow)
        If IsNumeric(H001503.Text) = False Then
            H001503.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001503
        Else
            H001503.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001503.Text))
        End If

        H001603.Text = StrConv(H001603.Text, VbStrConv.Narrow)
        If IsNumeric(H001603.Text) = False Then
            H001603.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001603
        Else
            H001603.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001603.Text))
        End If

        ' H001104 opens the fourth suffix group and is sixteenth in order. The blocks share no
        ' loop. Adding a field means adding a whole block at the place whose focus priority it
        ' should have, and removing one means deleting its whole block.
        H001104.Text = StrConv(H001104.Text, VbStrConv.Narrow)
        If IsNumeric(H001104.Text) = False Then
            H001104.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001104
        Else
            H001104.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001104.Text))
        End If

        H001204.Text = StrConv(H001204.Text, VbStrConv.Narrow)
        If IsNumeric(H001204.Text) = False Then
            H001204.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001204
        Else
            ' Text already in output form, such as "12,345", parses and formats back to the same
            ' string. A repeated call therefore leaves a valid field as it was.
            H001204.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001204.Text))
        End If

        H001404.Text = StrConv(H001404.Text, VbStrConv.Narrow)
        If IsNumeric(H001404.Text) = False Then
            H001404.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001404
        Else
            H001404.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001404.Text))
        End If

        H001504.Text = StrConv(H001504.Text, VbStrConv.Narrow)
        If IsNumeric(H001504.Text) = False Then
            H001504.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001504
        Else
            H001504.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001504.Text))
        End If

        H001604.Text = StrConv(H001604.Text, VbStrConv.Narrow)
        If IsNumeric(H001604.Text) = False Then
            H001604.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001604
        Else
            H001604.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001604.Text))
        End If

        ' H001105 opens the fifth suffix group and is 21st in check order.
        H001105.Text = StrConv(H001105.Text, VbStrConv.Narrow)
        ' A currency sign makes the test fail. "$100" is not read as 100 here, so the field is
        ' reset to "0".
        If IsNumeric(H001105.Text) = False Then
            H001105.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001105
        Else
            H001105.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001105.Text))
        End If

        H001205.Text = StrConv(H001205.Text, VbStrConv.Narrow)
        If IsNumeric(H001205.Text) = False Then
            H001205.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001205
        Else
            H001205.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001205.Text))
        End If

        H001405.Text = StrConv(H001405.Text, VbStrConv.Narrow)
        ' A space inside the digits splits the entry. "12 34" fails because the Number style
        ' allows white space only before and after the value.
        If IsNumeric(H001405.Text) = False Then
            H001405.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001405
        Else
            H001405.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001405.Text))
        End If

        H001505.Text = StrConv(H001505.Text, VbStrConv.Narrow)
        If IsNumeric(H001505.Text) = False Then
            H001505.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001505
        Else
            H001505.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001505.Text))
        End If

        H001605.Text = StrConv(H001605.Text, VbStrConv.Narrow)
        If IsNumeric(H001605.Text) = False Then
            H001605.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001605
        Else
            H001605.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001605.Text))
        End If

        ' H001106 opens the sixth suffix group and is 26th in check order.
        H001106.Text = StrConv(H001106.Text, VbStrConv.Narrow)
        ' A second decimal point makes the entry fail, so "1.2.3" is reset to "0" instead of being
        ' read as a number.
        If IsNumeric(H001106.Text) = False Then
            H001106.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001106
        Else
            H001106.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001106.Text))
        End If

        H001206.Text = StrConv(H001206.Text, VbStrConv.Narrow)
        If IsNumeric(H001206.Text) = False Then
            H001206.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001206
        Else
            H001206.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001206.Text))
        End If

        H001406.Text = StrConv(H001406.Text, VbStrConv.Narrow)
        ' A sign with no digits is not a number. "-" or "+" alone fails here, and the field shows
        ' "0" afterwards.
        If IsNumeric(H001406.Text) = False Then
            H001406.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001406
        Else
            H001406.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001406.Text))
        End If

        H001506.Text = StrConv(H001506.Text, VbStrConv.Narrow)
        If IsNumeric(H001506.Text) = False Then
            H001506.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001506
        Else
            H001506.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001506.Text))
        End If

        H001606.Text = StrConv(H001606.Text, VbStrConv.Narrow)
        If IsNumeric(H001606.Text) = False Then
            H001606.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001606
        Else
            H001606.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001606.Text))
        End If

        ' H001107 opens the seventh suffix group and is 31st. Which field receives the focus
        ' depends only on where its block sits. Moving blocks changes where the user is sent, but
        ' never the True or False result.
        H001107.Text = StrConv(H001107.Text, VbStrConv.Narrow)
        If IsNumeric(H001107.Text) = False Then
            H001107.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001107
        Else
            H001107.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001107.Text))
        End If

        H001207.Text = StrConv(H001207.Text, VbStrConv.Narrow)
        If IsNumeric(H001207.Text) = False Then
            H001207.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001207
        Else
            H001207.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001207.Text))
        End If

        H001407.Text = StrConv(H001407.Text, VbStrConv.Narrow)
        ' Overflow counts as a failure. A 1 followed by 29 zeros is above the Decimal range, so
        ' TryParse returns False and the field is reset to "0" instead of raising an error.
        If IsNumeric(H001407.Text) = False Then
            H001407.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001407
        Else
            H001407.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001407.Text))
        End If

        H001507.Text = StrConv(H001507.Text, VbStrConv.Narrow)
        If IsNumeric(H001507.Text) = False Then
            H001507.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001507
        Else
            H001507.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001507.Text))
        End If

        H001607.Text = StrConv(H001607.Text, VbStrConv.Narrow)
        If IsNumeric(H001607.Text) = False Then
            H001607.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001607
        Else
            H001607.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001607.Text))
        End If

        ' H001108 opens the eighth suffix group and is 36th. If this field and H001101 both fail,
        ' H001101 keeps the focus. It was recorded first, and the recording step here is then
        ' skipped.
        H001108.Text = StrConv(H001108.Text, VbStrConv.Narrow)
        If IsNumeric(H001108.Text) = False Then
            H001108.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001108
        Else
            H001108.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001108.Text))
        End If

        H001208.Text = StrConv(H001208.Text, VbStrConv.Narrow)
        If IsNumeric(H001208.Text) = False Then
            H001208.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001208
        Else
            H001208.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001208.Text))
        End If

        H001408.Text = StrConv(H001408.Text, VbStrConv.Narrow)
        If IsNumeric(H001408.Text) = False Then
            H001408.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001408
        Else
            ' The largest Decimal, 79228162514264337593543950335, still passes and is written back
            ' as "79,228,162,514,264,337,593,543,950,335". One more unit would overflow, fail the
            ' test and be reset to "0".
            H001408.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001408.Text))
        End If

        H001508.Text = StrConv(H001508.Text, VbStrConv.Narrow)
        If IsNumeric(H001508.Text) = False Then
            H001508.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001508
        Else
            H001508.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001508.Text))
        End If

        H001608.Text = StrConv(H001608.Text, VbStrConv.Narrow)
        If IsNumeric(H001608.Text) = False Then
            H001608.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001608
        Else
            H001608.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001608.Text))
        End If

        ' H001109 opens the ninth suffix group and is 41st. Each block touches only its own
        ' control and the shared locals, so a block can be moved or copied without changing its
        ' neighbours; only the focus order shifts.
        H001109.Text = StrConv(H001109.Text, VbStrConv.Narrow)
        If IsNumeric(H001109.Text) = False Then
            H001109.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001109
        Else
            H001109.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001109.Text))
        End If

        H001209.Text = StrConv(H001209.Text, VbStrConv.Narrow)
        If IsNumeric(H001209.Text) = False Then
            H001209.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001209
        Else
            H001209.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001209.Text))
        End If

        H001409.Text = StrConv(H001409.Text, VbStrConv.Narrow)
        If IsNumeric(H001409.Text) = False Then
            H001409.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001409
        Else
            ' The rounded text is what a later call parses, so the fraction is lost for good.
            ' "2.7" becomes "3" now and stays 3 on every later call.
            H001409.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001409.Text))
        End If

        H001509.Text = StrConv(H001509.Text, VbStrConv.Narrow)
        If IsNumeric(H001509.Text) = False Then
            H001509.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001509
        Else
            H001509.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001509.Text))
        End If

        H001609.Text = StrConv(H001609.Text, VbStrConv.Narrow)
        If IsNumeric(H001609.Text) = False Then
            H001609.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001609
        Else
            H001609.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001609.Text))
        End If

        ' H001110 opens the tenth suffix group and is 46th. Partly full-width entries are handled
        ' as well: "１2.7" narrows to "12.7" and is finally written back as "13".
        H001110.Text = StrConv(H001110.Text, VbStrConv.Narrow)
        If IsNumeric(H001110.Text) = False Then
            H001110.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001110
        Else
            H001110.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001110.Text))
        End If

        H001210.Text = StrConv(H001210.Text, VbStrConv.Narrow)
        If IsNumeric(H001210.Text) = False Then
            H001210.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001210
        Else
            H001210.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001210.Text))
        End If

        H001410.Text = StrConv(H001410.Text, VbStrConv.Narrow)
        ' An entry of spaces alone has no digits, so it fails like an empty field and is reset to
        ' "0".
        If IsNumeric(H001410.Text) = False Then
            H001410.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001410
        Else
            H001410.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001410.Text))
        End If

        H001510.Text = StrConv(H001510.Text, VbStrConv.Narrow)
        If IsNumeric(H001510.Text) = False Then
            H001510.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001510
        Else
            H001510.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001510.Text))
        End If

        H001610.Text = StrConv(H001610.Text, VbStrConv.Narrow)
        If IsNumeric(H001610.Text) = False Then
            H001610.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001610
        Else
            H001610.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001610.Text))
        End If

        ' H001111 opens the eleventh suffix group and is 51st. TxtSyuCd stores a reference to the
        ' control itself. The focus set at the end therefore acts on this very TextBox, whose text
        ' by then already reads "0".
        H001111.Text = StrConv(H001111.Text, VbStrConv.Narrow)
        If IsNumeric(H001111.Text) = False Then
            H001111.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001111
        Else
            H001111.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001111.Text))
        End If

        H001211.Text = StrConv(H001211.Text, VbStrConv.Narrow)
        If IsNumeric(H001211.Text) = False Then
            H001211.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001211
        Else
            H001211.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001211.Text))
        End If

        H001411.Text = StrConv(H001411.Text, VbStrConv.Narrow)
        ' Trailing letters make the whole entry fail. "12abc" is not read as 12 but is reset to
        ' "0".
        If IsNumeric(H001411.Text) = False Then
            H001411.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001411
        Else
            H001411.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001411.Text))
        End If

        H001511.Text = StrConv(H001511.Text, VbStrConv.Narrow)
        If IsNumeric(H001511.Text) = False Then
            H001511.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001511
        Else
            H001511.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001511.Text))
        End If

        H001611.Text = StrConv(H001611.Text, VbStrConv.Narrow)
        If IsNumeric(H001611.Text) = False Then
            H001611.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001611
        Else
            H001611.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001611.Text))
        End If

        ' H001112 opens the twelfth suffix group and is 56th in check order.
        H001112.Text = StrConv(H001112.Text, VbStrConv.Narrow)
        ' Hexadecimal notation is not accepted. "0x1F" contains letters the Number style rejects,
        ' so the field becomes "0".
        If IsNumeric(H001112.Text) = False Then
            H001112.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001112
        Else
            H001112.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001112.Text))
        End If

        H001212.Text = StrConv(H001212.Text, VbStrConv.Narrow)
        If IsNumeric(H001212.Text) = False Then
            H001212.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001212
        Else
            H001212.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001212.Text))
        End If

        H001412.Text = StrConv(H001412.Text, VbStrConv.Narrow)
        ' A doubled sign fails: "--5" is reset to "0". By contrast "-5" and "5-" both pass and
        ' come out as "-5".
        If IsNumeric(H001412.Text) = False Then
            H001412.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001412
        Else
            H001412.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001412.Text))
        End If

        H001512.Text = StrConv(H001512.Text, VbStrConv.Narrow)
        If IsNumeric(H001512.Text) = False Then
            H001512.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001512
        Else
            H001512.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001512.Text))
        End If

        H001612.Text = StrConv(H001612.Text, VbStrConv.Narrow)
        If IsNumeric(H001612.Text) = False Then
            H001612.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001612
        Else
            H001612.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001612.Text))
        End If

        ' H001113 opens the thirteenth suffix group and is 61st. A failure here takes the focus
        ' only if the first 60 fields all held numbers. A later failure in this group, such as in
        ' H001213, is then reset without taking the focus.
        H001113.Text = StrConv(H001113.Text, VbStrConv.Narrow)
        If IsNumeric(H001113.Text) = False Then
            H001113.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001113
        Else
            H001113.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001113.Text))
        End If

        H001213.Text = StrConv(H001213.Text, VbStrConv.Narrow)
        If IsNumeric(H001213.Text) = False Then
            H001213.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001213
        Else
            H001213.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001213.Text))
        End If

        H001413.Text = StrConv(H001413.Text, VbStrConv.Narrow)
        ' With a comma as the group separator, a space does not group digits. "1 000" fails and is
        ' reset to "0", while "1,000" passes.
        If IsNumeric(H001413.Text) = False Then
            H001413.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001413
        Else
            H001413.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001413.Text))
        End If

        H001513.Text = StrConv(H001513.Text, VbStrConv.Narrow)
        If IsNumeric(H001513.Text) = False Then
            H001513.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001513
        Else
            H001513.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001513.Text))
        End If

        H001613.Text = StrConv(H001613.Text, VbStrConv.Narrow)
        If IsNumeric(H001613.Text) = False Then
            H001613.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001613
        Else
            H001613.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001613.Text))
        End If

        ' H001114 opens the fourteenth suffix group and is 66th in check order.
        H001114.Text = StrConv(H001114.Text, VbStrConv.Narrow)
        If IsNumeric(H001114.Text) = False Then
            H001114.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001114
        Else
            ' Copied values with a leading space and grouping pass: " 3,500" is written back as
            ' "3,500".
            H001114.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001114.Text))
        End If

        H001214.Text = StrConv(H001214.Text, VbStrConv.Narrow)
        If IsNumeric(H001214.Text) = False Then
            H001214.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001214
        Else
            H001214.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001214.Text))
        End If

        H001414.Text = StrConv(H001414.Text, VbStrConv.Narrow)
        If IsNumeric(H001414.Text) = False Then
            H001414.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001414
        Else
            ' Formatting can lengthen the text. "1234567" has seven characters and is written back
            ' as "1,234,567", which has nine.
            H001414.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001414.Text))
        End If

        H001514.Text = StrConv(H001514.Text, VbStrConv.Narrow)
        If IsNumeric(H001514.Text) = False Then
            H001514.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001514
        Else
            H001514.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001514.Text))
        End If

        H001614.Text = StrConv(H001614.Text, VbStrConv.Narrow)
        If IsNumeric(H001614.Text) = False Then
            H001614.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001614
        Else
            H001614.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001614.Text))
        End If

        ' H001115 opens the fifteenth suffix group and is 71st. Both branches below overwrite the
        ' narrowed text. Narrowing therefore changes only what IsNumeric and Decimal.Parse read;
        ' the text that stays in the field comes from one of the two branches.
        H001115.Text = StrConv(H001115.Text, VbStrConv.Narrow)
        If IsNumeric(H001115.Text) = False Then
            H001115.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001115
        Else
            H001115.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001115.Text))
        End If

        H001215.Text = StrConv(H001215.Text, VbStrConv.Narrow)
        If IsNumeric(H001215.Text) = False Then
            H001215.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001215
        Else
            H001215.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001215.Text))
        End If

        H001415.Text = StrConv(H001415.Text, VbStrConv.Narrow)
        If IsNumeric(H001415.Text) = False Then
            H001415.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001415
        Else
            ' A leading decimal point is accepted: ".7" parses as 0.7 and is written back as "1".
            H001415.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001415.Text))
        End If

        H001515.Text = StrConv(H001515.Text, VbStrConv.Narrow)
        If IsNumeric(H001515.Text) = False Then
            H001515.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001515
        Else
            H001515.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001515.Text))
        End If

        H001615.Text = StrConv(H001615.Text, VbStrConv.Narrow)
        If IsNumeric(H001615.Text) = False Then
            H001615.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001615
        Else
            H001615.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001615.Text))
        End If

        ' H001116 opens the sixteenth suffix group and is 76th. Suppose H001216 and H001616 both
        ' fail and all earlier fields passed. The focus then goes to H001216, which comes first in
        ' this group.
        H001116.Text = StrConv(H001116.Text, VbStrConv.Narrow)
        If IsNumeric(H001116.Text) = False Then
            H001116.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001116
        Else
            H001116.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001116.Text))
        End If

        H001216.Text = StrConv(H001216.Text, VbStrConv.Narrow)
        If IsNumeric(H001216.Text) = False Then
            H001216.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001216
        Else
            H001216.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001216.Text))
        End If

        H001416.Text = StrConv(H001416.Text, VbStrConv.Narrow)
        If IsNumeric(H001416.Text) = False Then
            H001416.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001416
        Else
            ' The whole digits are kept in full before rounding: "12345678901.9" becomes
            ' "12,345,678,902".
            H001416.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001416.Text))
        End If

        H001516.Text = StrConv(H001516.Text, VbStrConv.Narrow)
        If IsNumeric(H001516.Text) = False Then
            H001516.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001516
        Else
            H001516.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001516.Text))
        End If

        H001616.Text = StrConv(H001616.Text, VbStrConv.Narrow)
        If IsNumeric(H001616.Text) = False Then
            H001616.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001616
        Else
            H001616.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001616.Text))
        End If

        ' H001117 opens the seventeenth suffix group and is 81st. Each block names its control in
        ' every step. When a block is copied for another field, every reference must change;
        ' otherwise one control is tested while another is reset, formatted or focused.
        H001117.Text = StrConv(H001117.Text, VbStrConv.Narrow)
        If IsNumeric(H001117.Text) = False Then
            H001117.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001117
        Else
            H001117.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001117.Text))
        End If

        H001217.Text = StrConv(H001217.Text, VbStrConv.Narrow)
        If IsNumeric(H001217.Text) = False Then
            H001217.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001217
        Else
            H001217.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001217.Text))
        End If

        H001417.Text = StrConv(H001417.Text, VbStrConv.Narrow)
        If IsNumeric(H001417.Text) = False Then
            H001417.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001417
        Else
            ' Mixed widths work because narrowing comes first. "1，234" with a full-width comma
            ' becomes "1,234" and is written back unchanged.
            H001417.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001417.Text))
        End If

        H001517.Text = StrConv(H001517.Text, VbStrConv.Narrow)
        If IsNumeric(H001517.Text) = False Then
            H001517.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001517
        Else
            H001517.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001517.Text))
        End If

        H001617.Text = StrConv(H001617.Text, VbStrConv.Narrow)
        If IsNumeric(H001617.Text) = False Then
            H001617.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001617
        Else
            H001617.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001617.Text))
        End If

        ' H001118 opens the eighteenth suffix group and is 86th. If this is the only failing
        ' field, the call returns False even though every other field was reformatted and holds a
        ' valid amount.
        H001118.Text = StrConv(H001118.Text, VbStrConv.Narrow)
        If IsNumeric(H001118.Text) = False Then
            H001118.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001118
        Else
            H001118.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001118.Text))
        End If

        H001218.Text = StrConv(H001218.Text, VbStrConv.Narrow)
        If IsNumeric(H001218.Text) = False Then
            H001218.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001218
        Else
            H001218.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001218.Text))
        End If

        H001418.Text = StrConv(H001418.Text, VbStrConv.Narrow)
        If IsNumeric(H001418.Text) = False Then
            H001418.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001418
        Else
            ' With a dot as the decimal point, a comma inside a short number is read as grouping.
            ' "3,5" parses as 35 and shows "35", not a rounded 3.5.
            H001418.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001418.Text))
        End If

        H001518.Text = StrConv(H001518.Text, VbStrConv.Narrow)
        If IsNumeric(H001518.Text) = False Then
            H001518.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001518
        Else
            H001518.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001518.Text))
        End If

        H001618.Text = StrConv(H001618.Text, VbStrConv.Narrow)
        If IsNumeric(H001618.Text) = False Then
            H001618.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001618
        Else
            H001618.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001618.Text))
        End If

        ' H001119 opens the nineteenth suffix group and is 91st. No block compares fields with
        ' each other and no total or range is tested. Each block asks only whether its own text
        ' reads as a number.
        H001119.Text = StrConv(H001119.Text, VbStrConv.Narrow)
        If IsNumeric(H001119.Text) = False Then
            H001119.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001119
        Else
            H001119.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001119.Text))
        End If

        H001219.Text = StrConv(H001219.Text, VbStrConv.Narrow)
        If IsNumeric(H001219.Text) = False Then
            H001219.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001219
        Else
            H001219.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001219.Text))
        End If

        H001419.Text = StrConv(H001419.Text, VbStrConv.Narrow)
        If IsNumeric(H001419.Text) = False Then
            H001419.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001419
        Else
            ' Extra fraction digits round as a whole: "5.499" is written back as "5".
            H001419.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001419.Text))
        End If

        H001519.Text = StrConv(H001519.Text, VbStrConv.Narrow)
        If IsNumeric(H001519.Text) = False Then
            H001519.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001519
        Else
            H001519.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001519.Text))
        End If

        H001619.Text = StrConv(H001619.Text, VbStrConv.Narrow)
        If IsNumeric(H001619.Text) = False Then
            H001619.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001619
        Else
            H001619.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001619.Text))
        End If

        ' H001120 opens the twentieth suffix group and is 96th. Within each of the first thirty
        ' groups the H0016 field is checked last. It takes the focus only when the four fields
        ' before it in its group, and all earlier groups, passed.
        H001120.Text = StrConv(H001120.Text, VbStrConv.Narrow)
        If IsNumeric(H001120.Text) = False Then
            H001120.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001120
        Else
            H001120.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001120.Text))
        End If

        H001220.Text = StrConv(H001220.Text, VbStrConv.Narrow)
        If IsNumeric(H001220.Text) = False Then
            H001220.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001220
        Else
            H001220.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001220.Text))
        End If

        H001420.Text = StrConv(H001420.Text, VbStrConv.Narrow)
        ' Text with a unit after the number fails. "100 units" is reset to "0" rather than read as
        ' 100.
        If IsNumeric(H001420.Text) = False Then
            H001420.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001420
        Else
            H001420.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001420.Text))
        End If

        H001520.Text = StrConv(H001520.Text, VbStrConv.Narrow)
        If IsNumeric(H001520.Text) = False Then
            H001520.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001520
        Else
            H001520.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001520.Text))
        End If

        H001620.Text = StrConv(H001620.Text, VbStrConv.Narrow)
        If IsNumeric(H001620.Text) = False Then
            H001620.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001620
        Else
            H001620.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001620.Text))
        End If

        ' H001121 opens the 21st suffix group and is 101st. Suppose a field here fails along with
        ' one in the suffix 20 group. Both become "0", but only the suffix 20 field gets the
        ' focus, so the user must find this one by its 0.
        H001121.Text = StrConv(H001121.Text, VbStrConv.Narrow)
        If IsNumeric(H001121.Text) = False Then
            H001121.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001121
        Else
            H001121.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001121.Text))
        End If

        H001221.Text = StrConv(H001221.Text, VbStrConv.Narrow)
        If IsNumeric(H001221.Text) = False Then
            H001221.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001221
        Else
            H001221.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001221.Text))
        End If

        H001421.Text = StrConv(H001421.Text, VbStrConv.Narrow)
        If IsNumeric(H001421.Text) = False Then
            H001421.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001421
        Else
            ' Decimal.Parse reads the narrowed text the field now holds, not the original entry. A
            ' full-width amount that passed is therefore parsed in its half-width form.
            H001421.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001421.Text))
        End If

        H001521.Text = StrConv(H001521.Text, VbStrConv.Narrow)
        If IsNumeric(H001521.Text) = False Then
            H001521.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001521
        Else
            H001521.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001521.Text))
        End If

        H001621.Text = StrConv(H001621.Text, VbStrConv.Narrow)
        If IsNumeric(H001621.Text) = False Then
            H001621.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001621
        Else
            H001621.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001621.Text))
        End If

        ' H001122 opens the 22nd suffix group and is 106th. Suppose H001422 holds "x", this field
        ' holds "y", and all earlier fields are numeric. This field then takes the focus because
        ' its block runs first.
        H001122.Text = StrConv(H001122.Text, VbStrConv.Narrow)
        If IsNumeric(H001122.Text) = False Then
            H001122.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001122
        Else
            H001122.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001122.Text))
        End If

        H001222.Text = StrConv(H001222.Text, VbStrConv.Narrow)
        If IsNumeric(H001222.Text) = False Then
            H001222.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001222
        Else
            H001222.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001222.Text))
        End If

        H001422.Text = StrConv(H001422.Text, VbStrConv.Narrow)
        If IsNumeric(H001422.Text) = False Then
            H001422.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001422
        Else
            ' The output has no decimal point, so code that reads these fields after a call gets
            ' whole amounts even when fractions were typed.
            H001422.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001422.Text))
        End If

        H001522.Text = StrConv(H001522.Text, VbStrConv.Narrow)
        If IsNumeric(H001522.Text) = False Then
            H001522.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001522
        Else
            H001522.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001522.Text))
        End If

        H001622.Text = StrConv(H001622.Text, VbStrConv.Narrow)
        If IsNumeric(H001622.Text) = False Then
            H001622.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001622
        Else
            H001622.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001622.Text))
        End If

        ' H001123 opens the 23rd suffix group and is 111th. BolSyuCd and TxtSyuCd are locals, so
        ' each call starts with no failure recorded. A failure found in an earlier call does not
        ' carry into this one.
        H001123.Text = StrConv(H001123.Text, VbStrConv.Narrow)
        If IsNumeric(H001123.Text) = False Then
            H001123.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001123
        Else
            H001123.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001123.Text))
        End If

        H001223.Text = StrConv(H001223.Text, VbStrConv.Narrow)
        If IsNumeric(H001223.Text) = False Then
            H001223.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001223
        Else
            H001223.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001223.Text))
        End If

        H001423.Text = StrConv(H001423.Text, VbStrConv.Narrow)
        If IsNumeric(H001423.Text) = False Then
            H001423.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001423
        Else
            ' A fraction below one half leaves a large amount unchanged: "1,000,000.2" is written
            ' back as "1,000,000".
            H001423.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001423.Text))
        End If

        H001523.Text = StrConv(H001523.Text, VbStrConv.Narrow)
        If IsNumeric(H001523.Text) = False Then
            H001523.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001523
        Else
            H001523.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001523.Text))
        End If

        H001623.Text = StrConv(H001623.Text, VbStrConv.Narrow)
        If IsNumeric(H001623.Text) = False Then
            H001623.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001623
        Else
            H001623.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001623.Text))
        End If

        ' H001124 opens the 24th suffix group and is 116th. The column order H0011, H0012, H0014,
        ' H0015, H0016 repeats unchanged in every group up to suffix 30.
        H001124.Text = StrConv(H001124.Text, VbStrConv.Narrow)
        If IsNumeric(H001124.Text) = False Then
            H001124.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001124
        Else
            H001124.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001124.Text))
        End If

        H001224.Text = StrConv(H001224.Text, VbStrConv.Narrow)
        If IsNumeric(H001224.Text) = False Then
            H001224.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001224
        Else
            H001224.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001224.Text))
        End If

        H001424.Text = StrConv(H001424.Text, VbStrConv.Narrow)
        If IsNumeric(H001424.Text) = False Then
            H001424.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001424
        Else
            ' Twelve nines fill exactly the pattern's placeholders: "999999999999" is written back
            ' as "999,999,999,999".
            H001424.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001424.Text))
        End If

        H001524.Text = StrConv(H001524.Text, VbStrConv.Narrow)
        If IsNumeric(H001524.Text) = False Then
            H001524.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001524
        Else
            H001524.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001524.Text))
        End If

        H001624.Text = StrConv(H001624.Text, VbStrConv.Narrow)
        If IsNumeric(H001624.Text) = False Then
            H001624.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001624
        Else
            H001624.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001624.Text))
        End If

        ' H001125 opens the 25th suffix group and is 121st. A failure anywhere earlier does not
        ' stop this block. This field and every later one are still formatted when the call
        ' returns False.
        H001125.Text = StrConv(H001125.Text, VbStrConv.Narrow)
        If IsNumeric(H001125.Text) = False Then
            H001125.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001125
        Else
            H001125.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001125.Text))
        End If

        H001225.Text = StrConv(H001225.Text, VbStrConv.Narrow)
        If IsNumeric(H001225.Text) = False Then
            H001225.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001225
        Else
            H001225.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001225.Text))
        End If

        H001425.Text = StrConv(H001425.Text, VbStrConv.Narrow)
        If IsNumeric(H001425.Text) = False Then
            H001425.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001425
        Else
            ' "0.0" passes as zero and is written back as "0".
            H001425.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001425.Text))
        End If

        H001525.Text = StrConv(H001525.Text, VbStrConv.Narrow)
        If IsNumeric(H001525.Text) = False Then
            H001525.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001525
        Else
            H001525.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001525.Text))
        End If

        H001625.Text = StrConv(H001625.Text, VbStrConv.Narrow)
        If IsNumeric(H001625.Text) = False Then
            H001625.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001625
        Else
            H001625.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001625.Text))
        End If

        ' H001126 opens the 26th suffix group and is 126th. For a failing entry, the narrowed text
        ' is written and then replaced by "0" within the same block, so only "0" is left to
        ' render.
        H001126.Text = StrConv(H001126.Text, VbStrConv.Narrow)
        If IsNumeric(H001126.Text) = False Then
            H001126.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001126
        Else
            H001126.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001126.Text))
        End If

        H001226.Text = StrConv(H001226.Text, VbStrConv.Narrow)
        If IsNumeric(H001226.Text) = False Then
            H001226.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001226
        Else
            H001226.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001226.Text))
        End If

        H001426.Text = StrConv(H001426.Text, VbStrConv.Narrow)
        ' A sign between digits fails. "1-2" is reset to "0", because the Number style allows a
        ' sign only before or after the whole value.
        If IsNumeric(H001426.Text) = False Then
            H001426.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001426
        Else
            H001426.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001426.Text))
        End If

        H001526.Text = StrConv(H001526.Text, VbStrConv.Narrow)
        If IsNumeric(H001526.Text) = False Then
            H001526.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001526
        Else
            H001526.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001526.Text))
        End If

        H001626.Text = StrConv(H001626.Text, VbStrConv.Narrow)
        If IsNumeric(H001626.Text) = False Then
            H001626.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001626
        Else
            H001626.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001626.Text))
        End If

        ' H001127 opens the 27th suffix group and is 131st. If the first 130 fields passed and
        ' this one holds "a", it becomes TxtSyuCd even when H001627 or later fields hold text as
        ' well.
        H001127.Text = StrConv(H001127.Text, VbStrConv.Narrow)
        If IsNumeric(H001127.Text) = False Then
            H001127.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001127
        Else
            H001127.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001127.Text))
        End If

        H001227.Text = StrConv(H001227.Text, VbStrConv.Narrow)
        If IsNumeric(H001227.Text) = False Then
            H001227.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001227
        Else
            H001227.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001227.Text))
        End If

        H001427.Text = StrConv(H001427.Text, VbStrConv.Narrow)
        If IsNumeric(H001427.Text) = False Then
            H001427.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001427
        Else
            ' The text can change even when the amount does not: "1000" is written back as "1,000"
            ' with the same value.
            H001427.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001427.Text))
        End If

        H001527.Text = StrConv(H001527.Text, VbStrConv.Narrow)
        If IsNumeric(H001527.Text) = False Then
            H001527.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001527
        Else
            H001527.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001527.Text))
        End If

        H001627.Text = StrConv(H001627.Text, VbStrConv.Narrow)
        If IsNumeric(H001627.Text) = False Then
            H001627.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001627
        Else
            H001627.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001627.Text))
        End If

        ' H001128 opens the 28th suffix group and is 136th. The test reads whatever the Text
        ' property holds at call time. A value set there by code is checked, reset or formatted
        ' exactly like typed input.
        H001128.Text = StrConv(H001128.Text, VbStrConv.Narrow)
        If IsNumeric(H001128.Text) = False Then
            H001128.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001128
        Else
            H001128.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001128.Text))
        End If

        H001228.Text = StrConv(H001228.Text, VbStrConv.Narrow)
        If IsNumeric(H001228.Text) = False Then
            H001228.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001228
        Else
            H001228.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001228.Text))
        End If

        H001428.Text = StrConv(H001428.Text, VbStrConv.Narrow)
        If IsNumeric(H001428.Text) = False Then
            H001428.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001428
        Else
            ' Groups and a fraction together: "12,345,678.9" rounds to 12345679 and is written
            ' back as "12,345,679".
            H001428.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001428.Text))
        End If

        H001528.Text = StrConv(H001528.Text, VbStrConv.Narrow)
        If IsNumeric(H001528.Text) = False Then
            H001528.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001528
        Else
            H001528.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001528.Text))
        End If

        H001628.Text = StrConv(H001628.Text, VbStrConv.Narrow)
        If IsNumeric(H001628.Text) = False Then
            H001628.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001628
        Else
            H001628.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001628.Text))
        End If

        ' H001129 opens the 29th suffix group and is 141st. Full-width digits narrow to ASCII
        ' ones, so "５０００" typed entirely in full width is checked as "5000" and ends as "5,000".
        H001129.Text = StrConv(H001129.Text, VbStrConv.Narrow)
        If IsNumeric(H001129.Text) = False Then
            H001129.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001129
        Else
            H001129.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001129.Text))
        End If

        H001229.Text = StrConv(H001229.Text, VbStrConv.Narrow)
        If IsNumeric(H001229.Text) = False Then
            H001229.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001229
        Else
            H001229.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001229.Text))
        End If

        H001429.Text = StrConv(H001429.Text, VbStrConv.Narrow)
        If IsNumeric(H001429.Text) = False Then
            H001429.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001429
        Else
            ' Suppose the current culture used a comma as its decimal point. Then "1,234", written
            ' here by an earlier call under a comma-grouping culture, would be read as 1.234 and
            ' rewritten as "1".
            H001429.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001429.Text))
        End If

        H001529.Text = StrConv(H001529.Text, VbStrConv.Narrow)
        If IsNumeric(H001529.Text) = False Then
            H001529.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001529
        Else
            H001529.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001529.Text))
        End If

        H001629.Text = StrConv(H001629.Text, VbStrConv.Narrow)
        If IsNumeric(H001629.Text) = False Then
            H001629.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001629
        Else
            H001629.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001629.Text))
        End If

        ' H001130 opens the 30th suffix group and is 146th. Together with H001630 at 150th, it
        ' makes up the last group with five fields.
        H001130.Text = StrConv(H001130.Text, VbStrConv.Narrow)
        If IsNumeric(H001130.Text) = False Then
            H001130.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001130
        Else
            H001130.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001130.Text))
        End If

        H001230.Text = StrConv(H001230.Text, VbStrConv.Narrow)
        If IsNumeric(H001230.Text) = False Then
            H001230.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001230
        Else
            H001230.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001230.Text))
        End If

        H001430.Text = StrConv(H001430.Text, VbStrConv.Narrow)
        If IsNumeric(H001430.Text) = False Then
            H001430.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001430
        Else
            ' "3.3" is written back as "3", so the 0.3 is dropped from the field.
            H001430.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001430.Text))
        End If

        H001530.Text = StrConv(H001530.Text, VbStrConv.Narrow)
        If IsNumeric(H001530.Text) = False Then
            H001530.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001530
        Else
            H001530.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001530.Text))
        End If

        H001630.Text = StrConv(H001630.Text, VbStrConv.Narrow)
        If IsNumeric(H001630.Text) = False Then
            H001630.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001630
        Else
            H001630.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001630.Text))
        End If

        ' H001131 is 151st. From this suffix through 60, each group checks four fields in the
        ' order H0011, H0012, H0014, H0015, so each group starts four places after the one before.
        H001131.Text = StrConv(H001131.Text, VbStrConv.Narrow)
        If IsNumeric(H001131.Text) = False Then
            H001131.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001131
        Else
            H001131.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001131.Text))
        End If

        H001231.Text = StrConv(H001231.Text, VbStrConv.Narrow)
        If IsNumeric(H001231.Text) = False Then
            H001231.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001231
        Else
            H001231.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001231.Text))
        End If

        H001431.Text = StrConv(H001431.Text, VbStrConv.Narrow)
        If IsNumeric(H001431.Text) = False Then
            H001431.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001431
        Else
            H001431.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001431.Text))
        End If

        H001531.Text = StrConv(H001531.Text, VbStrConv.Narrow)
        If IsNumeric(H001531.Text) = False Then
            H001531.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001531
        Else
            H001531.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001531.Text))
        End If

        ' H001132 is 155th and follows H001531 directly. From suffix 31 on, the first field of the
        ' group for suffix s sits at position 151 + 4 × (s − 31).
        H001132.Text = StrConv(H001132.Text, VbStrConv.Narrow)
        If IsNumeric(H001132.Text) = False Then
            H001132.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001132
        Else
            H001132.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001132.Text))
        End If

        H001232.Text = StrConv(H001232.Text, VbStrConv.Narrow)
        If IsNumeric(H001232.Text) = False Then
            H001232.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001232
        Else
            H001232.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001232.Text))
        End If

        H001432.Text = StrConv(H001432.Text, VbStrConv.Narrow)
        If IsNumeric(H001432.Text) = False Then
            H001432.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001432
        Else
            ' Negative fractions round to the nearer whole number: "-2.3" is written back as "-2".
            H001432.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001432.Text))
        End If

        H001532.Text = StrConv(H001532.Text, VbStrConv.Narrow)
        If IsNumeric(H001532.Text) = False Then
            H001532.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001532
        Else
            H001532.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001532.Text))
        End If

        ' H001133 is 159th. The reset and the recording happen before the next block runs, so a
        ' failure here is already in BolSyuCd when H001233 is tested.
        H001133.Text = StrConv(H001133.Text, VbStrConv.Narrow)
        If IsNumeric(H001133.Text) = False Then
            H001133.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001133
        Else
            H001133.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001133.Text))
        End If

        H001233.Text = StrConv(H001233.Text, VbStrConv.Narrow)
        If IsNumeric(H001233.Text) = False Then
            H001233.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001233
        Else
            H001233.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001233.Text))
        End If

        H001433.Text = StrConv(H001433.Text, VbStrConv.Narrow)
        ' A text placeholder such as "N/A" fails and is reset, so afterwards the field reads as an
        ' amount of 0.
        If IsNumeric(H001433.Text) = False Then
            H001433.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001433
        Else
            H001433.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001433.Text))
        End If

        H001533.Text = StrConv(H001533.Text, VbStrConv.Narrow)
        If IsNumeric(H001533.Text) = False Then
            H001533.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001533
        Else
            H001533.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001533.Text))
        End If

        H001134.Text = StrConv(H001134.Text, VbStrConv.Narrow)
        If IsNumeric(H001134.Text) = False Then
            H001134.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001134
        Else
            H001134.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001134.Text))
        End If

        H001234.Text = StrConv(H001234.Text, VbStrConv.Narrow)
        If IsNumeric(H001234.Text) = False Then
            H001234.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001234
        Else
            H001234.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001234.Text))
        End If

        H001434.Text = StrConv(H001434.Text, VbStrConv.Narrow)
        If IsNumeric(H001434.Text) = False Then
            H001434.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001434
        Else
            H001434.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001434.Text))
        End If

        H001534.Text = StrConv(H001534.Text, VbStrConv.Narrow)
        If IsNumeric(H001534.Text) = False Then
            H001534.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001534
        Else
            H001534.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001534.Text))
        End If

        ' H001135 is 167th. When several fields fail, the number of failures is not kept. Only the
        ' flag and the first failing field survive to the end of the call.
        H001135.Text = StrConv(H001135.Text, VbStrConv.Narrow)
        If IsNumeric(H001135.Text) = False Then
            H001135.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001135
        Else
            H001135.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001135.Text))
        End If

        H001235.Text = StrConv(H001235.Text, VbStrConv.Narrow)
        If IsNumeric(H001235.Text) = False Then
            H001235.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001235
        Else
            H001235.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001235.Text))
        End If

        H001435.Text = StrConv(H001435.Text, VbStrConv.Narrow)
        If IsNumeric(H001435.Text) = False Then
            H001435.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001435
        Else
            ' The output grouping comes from the pattern, not from the input: "12,34" parses as
            ' 1234 and is rewritten as "1,234".
            H001435.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001435.Text))
        End If

        H001535.Text = StrConv(H001535.Text, VbStrConv.Narrow)
        If IsNumeric(H001535.Text) = False Then
            H001535.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001535
        Else
            H001535.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001535.Text))
        End If

        H001136.Text = StrConv(H001136.Text, VbStrConv.Narrow)
        If IsNumeric(H001136.Text) = False Then
            H001136.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001136
        Else
            H001136.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001136.Text))
        End If

        H001236.Text = StrConv(H001236.Text, VbStrConv.Narrow)
        If IsNumeric(H001236.Text) = False Then
            H001236.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001236
        Else
            H001236.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001236.Text))
        End If

        H001436.Text = StrConv(H001436.Text, VbStrConv.Narrow)
        If IsNumeric(H001436.Text) = False Then
            H001436.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001436
        Else
            H001436.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001436.Text))
        End If

        H001536.Text = StrConv(H001536.Text, VbStrConv.Narrow)
        If IsNumeric(H001536.Text) = False Then
            H001536.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001536
        Else
            H001536.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001536.Text))
        End If

        ' H001137 is 175th. A failure in any of the 174 fields checked before it wins the focus
        ' over this one.
        H001137.Text = StrConv(H001137.Text, VbStrConv.Narrow)
        If IsNumeric(H001137.Text) = False Then
            H001137.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001137
        Else
            H001137.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001137.Text))
        End If

        H001237.Text = StrConv(H001237.Text, VbStrConv.Narrow)
        If IsNumeric(H001237.Text) = False Then
            H001237.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001237
        Else
            H001237.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001237.Text))
        End If

        H001437.Text = StrConv(H001437.Text, VbStrConv.Narrow)
        If IsNumeric(H001437.Text) = False Then
            H001437.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001437
        Else
            ' Spaces on both ends of a signed value are allowed: "  -7  " passes and is written
            ' back as "-7".
            H001437.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001437.Text))
        End If

        H001537.Text = StrConv(H001537.Text, VbStrConv.Narrow)
        If IsNumeric(H001537.Text) = False Then
            H001537.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001537
        Else
            H001537.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001537.Text))
        End If

        H001138.Text = StrConv(H001138.Text, VbStrConv.Narrow)
        If IsNumeric(H001138.Text) = False Then
            H001138.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001138
        Else
            H001138.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001138.Text))
        End If

        H001238.Text = StrConv(H001238.Text, VbStrConv.Narrow)
        If IsNumeric(H001238.Text) = False Then
            H001238.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001238
        Else
            H001238.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001238.Text))
        End If

        H001438.Text = StrConv(H001438.Text, VbStrConv.Narrow)
        If IsNumeric(H001438.Text) = False Then
            H001438.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001438
        Else
            H001438.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001438.Text))
        End If

        H001538.Text = StrConv(H001538.Text, VbStrConv.Narrow)
        If IsNumeric(H001538.Text) = False Then
            H001538.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001538
        Else
            H001538.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001538.Text))
        End If

        ' H001139 is 183rd. Fields rewritten during a call that returns False stay rewritten. The
        ' page therefore shows grouped amounts in every valid field along with the warning.
        H001139.Text = StrConv(H001139.Text, VbStrConv.Narrow)
        If IsNumeric(H001139.Text) = False Then
            H001139.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001139
        Else
            H001139.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001139.Text))
        End If

        H001239.Text = StrConv(H001239.Text, VbStrConv.Narrow)
        If IsNumeric(H001239.Text) = False Then
            H001239.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001239
        Else
            H001239.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001239.Text))
        End If

        H001439.Text = StrConv(H001439.Text, VbStrConv.Narrow)
        If IsNumeric(H001439.Text) = False Then
            H001439.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001439
        Else
            ' A full-width zero works: "０" narrows to "0", passes and is written back as "0".
            H001439.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001439.Text))
        End If

        H001539.Text = StrConv(H001539.Text, VbStrConv.Narrow)
        If IsNumeric(H001539.Text) = False Then
            H001539.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001539
        Else
            H001539.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001539.Text))
        End If

        H001140.Text = StrConv(H001140.Text, VbStrConv.Narrow)
        If IsNumeric(H001140.Text) = False Then
            H001140.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001140
        Else
            H001140.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001140.Text))
        End If

        H001240.Text = StrConv(H001240.Text, VbStrConv.Narrow)
        If IsNumeric(H001240.Text) = False Then
            H001240.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001240
        Else
            H001240.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001240.Text))
        End If

        H001440.Text = StrConv(H001440.Text, VbStrConv.Narrow)
        If IsNumeric(H001440.Text) = False Then
            H001440.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001440
        Else
            H001440.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001440.Text))
        End If

        H001540.Text = StrConv(H001540.Text, VbStrConv.Narrow)
        If IsNumeric(H001540.Text) = False Then
            H001540.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001540
        Else
            H001540.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001540.Text))
        End If

        ' H001141 is 191st. Suppose every field from here to the end fails while all earlier ones
        ' passed. This one then gets the focus, and the other 79 are reset to "0" with no focus of
        ' their own.
        H001141.Text = StrConv(H001141.Text, VbStrConv.Narrow)
        If IsNumeric(H001141.Text) = False Then
            H001141.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001141
        Else
            H001141.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001141.Text))
        End If

        H001241.Text = StrConv(H001241.Text, VbStrConv.Narrow)
        If IsNumeric(H001241.Text) = False Then
            H001241.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001241
        Else
            H001241.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001241.Text))
        End If

        H001441.Text = StrConv(H001441.Text, VbStrConv.Narrow)
        If IsNumeric(H001441.Text) = False Then
            H001441.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001441
        Else
            ' A trailing sign also works with a fraction: "12,345.6-" parses as -12345.6 and is
            ' written back as "-12,346".
            H001441.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001441.Text))
        End If

        H001541.Text = StrConv(H001541.Text, VbStrConv.Narrow)
        If IsNumeric(H001541.Text) = False Then
            H001541.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001541
        Else
            H001541.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001541.Text))
        End If

        H001142.Text = StrConv(H001142.Text, VbStrConv.Narrow)
        If IsNumeric(H001142.Text) = False Then
            H001142.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001142
        Else
            H001142.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001142.Text))
        End If

        H001242.Text = StrConv(H001242.Text, VbStrConv.Narrow)
        If IsNumeric(H001242.Text) = False Then
            H001242.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001242
        Else
            H001242.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001242.Text))
        End If

        H001442.Text = StrConv(H001442.Text, VbStrConv.Narrow)
        If IsNumeric(H001442.Text) = False Then
            H001442.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001442
        Else
            H001442.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001442.Text))
        End If

        H001542.Text = StrConv(H001542.Text, VbStrConv.Narrow)
        If IsNumeric(H001542.Text) = False Then
            H001542.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001542
        Else
            H001542.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001542.Text))
        End If

        ' H001143 is 199th in check order.
        H001143.Text = StrConv(H001143.Text, VbStrConv.Narrow)
        ' Two decimal points in a row fail, so "5.." is reset to "0".
        If IsNumeric(H001143.Text) = False Then
            H001143.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001143
        Else
            H001143.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001143.Text))
        End If

        H001243.Text = StrConv(H001243.Text, VbStrConv.Narrow)
        If IsNumeric(H001243.Text) = False Then
            H001243.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001243
        Else
            H001243.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001243.Text))
        End If

        H001443.Text = StrConv(H001443.Text, VbStrConv.Narrow)
        If IsNumeric(H001443.Text) = False Then
            H001443.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001443
        Else
            ' Leading zeros before a group comma are dropped: "00,001" parses as 1 and is written
            ' back as "1".
            H001443.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001443.Text))
        End If

        H001543.Text = StrConv(H001543.Text, VbStrConv.Narrow)
        If IsNumeric(H001543.Text) = False Then
            H001543.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001543
        Else
            H001543.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001543.Text))
        End If

        H001144.Text = StrConv(H001144.Text, VbStrConv.Narrow)
        If IsNumeric(H001144.Text) = False Then
            H001144.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001144
        Else
            H001144.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001144.Text))
        End If

        H001244.Text = StrConv(H001244.Text, VbStrConv.Narrow)
        If IsNumeric(H001244.Text) = False Then
            H001244.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001244
        Else
            H001244.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001244.Text))
        End If

        H001444.Text = StrConv(H001444.Text, VbStrConv.Narrow)
        If IsNumeric(H001444.Text) = False Then
            H001444.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001444
        Else
            H001444.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001444.Text))
        End If

        H001544.Text = StrConv(H001544.Text, VbStrConv.Narrow)
        If IsNumeric(H001544.Text) = False Then
            H001544.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001544
        Else
            H001544.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001544.Text))
        End If

        ' H001145 is 207th. Its outcome depends on nothing from earlier blocks except BolSyuCd,
        ' and BolSyuCd only decides whether TxtSyuCd is set here.
        H001145.Text = StrConv(H001145.Text, VbStrConv.Narrow)
        If IsNumeric(H001145.Text) = False Then
            H001145.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001145
        Else
            H001145.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001145.Text))
        End If

        H001245.Text = StrConv(H001245.Text, VbStrConv.Narrow)
        If IsNumeric(H001245.Text) = False Then
            H001245.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001245
        Else
            H001245.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001245.Text))
        End If

        H001445.Text = StrConv(H001445.Text, VbStrConv.Narrow)
        If IsNumeric(H001445.Text) = False Then
            H001445.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001445
        Else
            ' A 28-digit value, a 1 followed by 27 zeros, stays inside the Decimal range. It is
            ' written back as "1" followed by nine groups of "000".
            H001445.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001445.Text))
        End If

        H001545.Text = StrConv(H001545.Text, VbStrConv.Narrow)
        If IsNumeric(H001545.Text) = False Then
            H001545.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001545
        Else
            H001545.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001545.Text))
        End If

        H001146.Text = StrConv(H001146.Text, VbStrConv.Narrow)
        If IsNumeric(H001146.Text) = False Then
            H001146.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001146
        Else
            H001146.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001146.Text))
        End If

        H001246.Text = StrConv(H001246.Text, VbStrConv.Narrow)
        If IsNumeric(H001246.Text) = False Then
            H001246.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001246
        Else
            H001246.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001246.Text))
        End If

        H001446.Text = StrConv(H001446.Text, VbStrConv.Narrow)
        If IsNumeric(H001446.Text) = False Then
            H001446.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001446
        Else
            H001446.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001446.Text))
        End If

        H001546.Text = StrConv(H001546.Text, VbStrConv.Narrow)
        If IsNumeric(H001546.Text) = False Then
            H001546.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001546
        Else
            H001546.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001546.Text))
        End If

        ' H001147 is 215th in check order.
        H001147.Text = StrConv(H001147.Text, VbStrConv.Narrow)
        ' A percent sign is outside the Number style, so "100%" fails and is reset to "0".
        If IsNumeric(H001147.Text) = False Then
            H001147.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001147
        Else
            H001147.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001147.Text))
        End If

        H001247.Text = StrConv(H001247.Text, VbStrConv.Narrow)
        If IsNumeric(H001247.Text) = False Then
            H001247.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001247
        Else
            H001247.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001247.Text))
        End If

        H001447.Text = StrConv(H001447.Text, VbStrConv.Narrow)
        If IsNumeric(H001447.Text) = False Then
            H001447.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001447
        Else
            ' A grouped amount with a trailing sign passes: "10,000-" is read as -10000 and
            ' written back as "-10,000".
            H001447.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001447.Text))
        End If

        H001547.Text = StrConv(H001547.Text, VbStrConv.Narrow)
        If IsNumeric(H001547.Text) = False Then
            H001547.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001547
        Else
            H001547.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001547.Text))
        End If

        H001148.Text = StrConv(H001148.Text, VbStrConv.Narrow)
        If IsNumeric(H001148.Text) = False Then
            H001148.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001148
        Else
            H001148.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001148.Text))
        End If

        H001248.Text = StrConv(H001248.Text, VbStrConv.Narrow)
        If IsNumeric(H001248.Text) = False Then
            H001248.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001248
        Else
            H001248.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001248.Text))
        End If

        H001448.Text = StrConv(H001448.Text, VbStrConv.Narrow)
        If IsNumeric(H001448.Text) = False Then
            H001448.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001448
        Else
            H001448.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001448.Text))
        End If

        H001548.Text = StrConv(H001548.Text, VbStrConv.Narrow)
        If IsNumeric(H001548.Text) = False Then
            H001548.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001548
        Else
            H001548.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001548.Text))
        End If

        ' H001149 is 223rd. BolSyuCd never stops a block from running; after a failure it only
        ' keeps later blocks from changing TxtSyuCd.
        H001149.Text = StrConv(H001149.Text, VbStrConv.Narrow)
        If IsNumeric(H001149.Text) = False Then
            H001149.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001149
        Else
            H001149.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001149.Text))
        End If

        H001249.Text = StrConv(H001249.Text, VbStrConv.Narrow)
        If IsNumeric(H001249.Text) = False Then
            H001249.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001249
        Else
            H001249.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001249.Text))
        End If

        H001449.Text = StrConv(H001449.Text, VbStrConv.Narrow)
        If IsNumeric(H001449.Text) = False Then
            H001449.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001449
        Else
            ' A value this method wrote as negative passes again on a later call: "-1,234" reads
            ' as -1234 and is written back as "-1,234".
            H001449.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001449.Text))
        End If

        H001549.Text = StrConv(H001549.Text, VbStrConv.Narrow)
        If IsNumeric(H001549.Text) = False Then
            H001549.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001549
        Else
            H001549.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001549.Text))
        End If

        H001150.Text = StrConv(H001150.Text, VbStrConv.Narrow)
        If IsNumeric(H001150.Text) = False Then
            H001150.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001150
        Else
            H001150.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001150.Text))
        End If

        H001250.Text = StrConv(H001250.Text, VbStrConv.Narrow)
        If IsNumeric(H001250.Text) = False Then
            H001250.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001250
        Else
            H001250.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001250.Text))
        End If

        H001450.Text = StrConv(H001450.Text, VbStrConv.Narrow)
        If IsNumeric(H001450.Text) = False Then
            H001450.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001450
        Else
            H001450.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001450.Text))
        End If

        H001550.Text = StrConv(H001550.Text, VbStrConv.Narrow)
        If IsNumeric(H001550.Text) = False Then
            H001550.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001550
        Else
            H001550.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001550.Text))
        End If

        ' H001151 is 231st in check order.
        H001151.Text = StrConv(H001151.Text, VbStrConv.Narrow)
        ' A leading symbol other than a sign fails, so "#5" is reset to "0".
        If IsNumeric(H001151.Text) = False Then
            H001151.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001151
        Else
            H001151.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001151.Text))
        End If

        H001251.Text = StrConv(H001251.Text, VbStrConv.Narrow)
        If IsNumeric(H001251.Text) = False Then
            H001251.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001251
        Else
            H001251.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001251.Text))
        End If

        H001451.Text = StrConv(H001451.Text, VbStrConv.Narrow)
        If IsNumeric(H001451.Text) = False Then
            H001451.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001451
        Else
            ' "50.51" rounds up and is written back as "51".
            H001451.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001451.Text))
        End If

        H001551.Text = StrConv(H001551.Text, VbStrConv.Narrow)
        If IsNumeric(H001551.Text) = False Then
            H001551.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001551
        Else
            H001551.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001551.Text))
        End If

        H001152.Text = StrConv(H001152.Text, VbStrConv.Narrow)
        If IsNumeric(H001152.Text) = False Then
            H001152.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001152
        Else
            H001152.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001152.Text))
        End If

        H001252.Text = StrConv(H001252.Text, VbStrConv.Narrow)
        If IsNumeric(H001252.Text) = False Then
            H001252.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001252
        Else
            H001252.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001252.Text))
        End If

        H001452.Text = StrConv(H001452.Text, VbStrConv.Narrow)
        If IsNumeric(H001452.Text) = False Then
            H001452.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001452
        Else
            H001452.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001452.Text))
        End If

        H001552.Text = StrConv(H001552.Text, VbStrConv.Narrow)
        If IsNumeric(H001552.Text) = False Then
            H001552.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001552
        Else
            H001552.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001552.Text))
        End If

        ' H001153 is 239th. Every block finishes before the final branch runs. So whenever the
        ' warning appears, each field, before or after the first failure, already holds its final
        ' text.
        H001153.Text = StrConv(H001153.Text, VbStrConv.Narrow)
        If IsNumeric(H001153.Text) = False Then
            H001153.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001153
        Else
            H001153.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001153.Text))
        End If

        H001253.Text = StrConv(H001253.Text, VbStrConv.Narrow)
        If IsNumeric(H001253.Text) = False Then
            H001253.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001253
        Else
            H001253.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001253.Text))
        End If

        H001453.Text = StrConv(H001453.Text, VbStrConv.Narrow)
        If IsNumeric(H001453.Text) = False Then
            H001453.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001453
        Else
            ' Spaces, a plus sign, grouping and a fraction together: "  +3,000.49  " passes and is
            ' written back as "3,000".
            H001453.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001453.Text))
        End If

        H001553.Text = StrConv(H001553.Text, VbStrConv.Narrow)
        If IsNumeric(H001553.Text) = False Then
            H001553.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001553
        Else
            H001553.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001553.Text))
        End If

        H001154.Text = StrConv(H001154.Text, VbStrConv.Narrow)
        If IsNumeric(H001154.Text) = False Then
            H001154.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001154
        Else
            H001154.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001154.Text))
        End If

        H001254.Text = StrConv(H001254.Text, VbStrConv.Narrow)
        If IsNumeric(H001254.Text) = False Then
            H001254.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001254
        Else
            H001254.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001254.Text))
        End If

        H001454.Text = StrConv(H001454.Text, VbStrConv.Narrow)
        If IsNumeric(H001454.Text) = False Then
            H001454.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001454
        Else
            H001454.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001454.Text))
        End If

        H001554.Text = StrConv(H001554.Text, VbStrConv.Narrow)
        If IsNumeric(H001554.Text) = False Then
            H001554.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001554
        Else
            H001554.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001554.Text))
        End If

        ' H001155 is 247th in check order.
        H001155.Text = StrConv(H001155.Text, VbStrConv.Narrow)
        ' A lone decimal point has no digits, so "." fails and is reset to "0".
        If IsNumeric(H001155.Text) = False Then
            H001155.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001155
        Else
            H001155.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001155.Text))
        End If

        H001255.Text = StrConv(H001255.Text, VbStrConv.Narrow)
        If IsNumeric(H001255.Text) = False Then
            H001255.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001255
        Else
            H001255.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001255.Text))
        End If

        H001455.Text = StrConv(H001455.Text, VbStrConv.Narrow)
        If IsNumeric(H001455.Text) = False Then
            H001455.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001455
        Else
            ' A fraction just under one rounds up: "0.999" is written back as "1".
            H001455.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001455.Text))
        End If

        H001555.Text = StrConv(H001555.Text, VbStrConv.Narrow)
        If IsNumeric(H001555.Text) = False Then
            H001555.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001555
        Else
            H001555.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001555.Text))
        End If

        H001156.Text = StrConv(H001156.Text, VbStrConv.Narrow)
        If IsNumeric(H001156.Text) = False Then
            H001156.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001156
        Else
            H001156.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001156.Text))
        End If

        H001256.Text = StrConv(H001256.Text, VbStrConv.Narrow)
        If IsNumeric(H001256.Text) = False Then
            H001256.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001256
        Else
            H001256.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001256.Text))
        End If

        H001456.Text = StrConv(H001456.Text, VbStrConv.Narrow)
        If IsNumeric(H001456.Text) = False Then
            H001456.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001456
        Else
            H001456.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001456.Text))
        End If

        H001556.Text = StrConv(H001556.Text, VbStrConv.Narrow)
        If IsNumeric(H001556.Text) = False Then
            H001556.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001556
        Else
            H001556.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001556.Text))
        End If

        ' H001157 is 255th in check order; fifteen fields remain to be checked after this one.
        H001157.Text = StrConv(H001157.Text, VbStrConv.Narrow)
        If IsNumeric(H001157.Text) = False Then
            H001157.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001157
        Else
            H001157.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001157.Text))
        End If

        H001257.Text = StrConv(H001257.Text, VbStrConv.Narrow)
        If IsNumeric(H001257.Text) = False Then
            H001257.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001257
        Else
            H001257.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001257.Text))
        End If

        H001457.Text = StrConv(H001457.Text, VbStrConv.Narrow)
        If IsNumeric(H001457.Text) = False Then
            H001457.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001457
        Else
            ' Large amounts round on their last whole digit: "123,456,789.51" is written back as
            ' "123,456,790".
            H001457.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001457.Text))
        End If

        H001557.Text = StrConv(H001557.Text, VbStrConv.Narrow)
        If IsNumeric(H001557.Text) = False Then
            H001557.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001557
        Else
            H001557.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001557.Text))
        End If

        H001158.Text = StrConv(H001158.Text, VbStrConv.Narrow)
        If IsNumeric(H001158.Text) = False Then
            H001158.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001158
        Else
            H001158.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001158.Text))
        End If

        H001258.Text = StrConv(H001258.Text, VbStrConv.Narrow)
        If IsNumeric(H001258.Text) = False Then
            H001258.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001258
        Else
            H001258.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001258.Text))
        End If

        H001458.Text = StrConv(H001458.Text, VbStrConv.Narrow)
        If IsNumeric(H001458.Text) = False Then
            H001458.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001458
        Else
            H001458.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001458.Text))
        End If

        H001558.Text = StrConv(H001558.Text, VbStrConv.Narrow)
        If IsNumeric(H001558.Text) = False Then
            H001558.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001558
        Else
            H001558.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001558.Text))
        End If

        ' H001159 is 263rd. Only the suffix 60 group, with the last four fields, follows this
        ' group.
        H001159.Text = StrConv(H001159.Text, VbStrConv.Narrow)
        If IsNumeric(H001159.Text) = False Then
            H001159.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001159
        Else
            H001159.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001159.Text))
        End If

        H001259.Text = StrConv(H001259.Text, VbStrConv.Narrow)
        If IsNumeric(H001259.Text) = False Then
            H001259.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001259
        Else
            H001259.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001259.Text))
        End If

        H001459.Text = StrConv(H001459.Text, VbStrConv.Narrow)
        If IsNumeric(H001459.Text) = False Then
            H001459.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001459
        Else
            ' A trailing sign on a small value: "7-" passes and is written back as "-7".
            H001459.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001459.Text))
        End If

        H001559.Text = StrConv(H001559.Text, VbStrConv.Narrow)
        If IsNumeric(H001559.Text) = False Then
            H001559.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001559
        Else
            H001559.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001559.Text))
        End If

        ' H001160 opens the last suffix group and is 267th. A failure here takes the focus only
        ' when all 266 fields before it passed.
        H001160.Text = StrConv(H001160.Text, VbStrConv.Narrow)
        If IsNumeric(H001160.Text) = False Then
            H001160.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001160
        Else
            H001160.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001160.Text))
        End If

        H001260.Text = StrConv(H001260.Text, VbStrConv.Narrow)
        If IsNumeric(H001260.Text) = False Then
            H001260.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001260
        Else
            H001260.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001260.Text))
        End If

        H001460.Text = StrConv(H001460.Text, VbStrConv.Narrow)
        If IsNumeric(H001460.Text) = False Then
            H001460.Text = 0
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001460
        Else
            ' H001460 is the last H0014 field checked. Its text is final before H001560, the last
            ' field, is tested.
            H001460.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001460.Text))
        End If

        ' Last field in check order. It gets the focus only when every field checked before it
        ' held a number.
        H001560.Text = StrConv(H001560.Text, VbStrConv.Narrow)
        ' This test is for the 270th and final field. If it is the only failing field, BolSyuCd
        ' turns True here for the first time.
        If IsNumeric(H001560.Text) = False Then
            ' No block follows this reset, so this "0" is the text the user sees for this field
            ' along with the warning.
            H001560.Text = 0
            ' If this line records the field, no earlier block set BolSyuCd. This is then the sole
            ' recorded failure, and the final branch sends the focus here.
            If BolSyuCd = False Then BolSyuCd = True : TxtSyuCd = H001560
        Else
            ' This is the method's last write to any field. The code after it only reads BolSyuCd
            ' and TxtSyuCd.
            H001560.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001560.Text))
        End If

        ' BolSyuCd is True only when at least one field failed. In that case TxtSyuCd holds the
        ' first failing field, so it is never Nothing inside this branch.
        If BolSyuCd = True Then
            ' The warning is shown once for the whole grid, however many fields were reset, and it
            ' names none of them. The focus set below points to the first one.
            JMsgBox("データチェック", "入力内容を確認して下さい。")
            ' Focus asks the page to place the cursor on this field when it is rendered back to
            ' the browser. The user lands on the first field that was reset to 0.
            TxtSyuCd.Focus()
            ' Leaving here returns False, the value set at the start. Gamen_Check = True below is
            ' reached only when no field failed.
            Exit Function
        End If

        ' Reached only after every field passed IsNumeric and was reformatted with group
        ' separators.
        Gamen_Check = True

    End Function

End Class
