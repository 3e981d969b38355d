Imports System.Web.UI.WebControls

Partial Public Class H093F画
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Normalizes every amount box on the page and reports whether all of them held a number. Each
    ''' box is converted to half-width, checked, and written back as either a grouped whole number
    ''' or 0. After this runs, every box holds text that passes the same check again. Processing
    ''' never stops at the first failure, so boxes after a bad one are normalized too.
    ''' </summary>
    Private Function Gamen_Check() As Boolean
        ' Numeric test used by every box below. It accepts the same text that Decimal.Parse reads
        ' (Number style, current culture), so the formatting step only ever sees text it can parse.
        Dim parsedValue As Decimal
        ' The lambda captures parsedValue, so every call writes into that same variable. Because
        ' this local is named IsNumeric, each IsNumeric call in this function goes to
        ' Decimal.TryParse rather than to the VB runtime function of that name. TryParse returns
        ' False instead of throwing for empty text, for text that is only spaces and for numbers
        ' outside Decimal's range, so no block below needs a Try around the check.
        Dim IsNumeric As Func(Of String, Boolean) = Function(s As String) Decimal.TryParse(s, parsedValue)

        ' Starts as False and becomes True only in the branch where no box failed, so any other
        ' path reports failure.
        Dim RtnVal As Boolean = False

        ' ErrFlg and ErrCtrl are always set together in the same step. That is what lets the end
        ' of the function call Focus on ErrCtrl without checking for Nothing.
        Dim ErrFlg As Boolean = False
        ' Holds the first failing box only; later failures leave it unchanged.
        Dim ErrCtrl As TextBox = Nothing

        ' Full-width digits, signs and commas typed through an IME become half-width here, for
        ' example "１２３４" becomes "1234". The converted text is written back before the check, so
        ' the box shows half-width text whatever the outcome.
        H001101.Text = StrConv(H001101.Text, VbStrConv.Narrow)
        ' IsNumeric is False for an empty or blank box, so an untouched box counts as an error and
        ' is reset to 0, the same as text containing letters. A box where 0 was actually typed
        ' passes. Text already in the "1,234" form from an earlier submit also passes, because the
        ' current culture's group separator is accepted.
        If Not IsNumeric(H001101.Text) Then
            ' The Integer 0 becomes the text "0" implicitly. What the user typed is discarded, so
            ' the warning is the only sign that something was wrong.
            H001101.Text = 0
            ' Only the first failure in block order is recorded. The order of the blocks below
            ' therefore decides which box receives focus.
            If ErrFlg = False Then
                ' Setting the flag here closes the If above for every later block. A later failing
                ' box is still reset to 0, but it skips this pair of assignments, so it cannot
                ' replace the box already recorded.
                ErrFlg = True
                ' ErrCtrl holds a reference to the TextBox itself, so the Focus call at the end
                ' acts on this same control, whose Text was just set to "0".
                ErrCtrl = H001101
            End If
        Else
            ' Reformats as a whole number with group separators: "1234567" becomes "1,234,567",
            ' "-1234" becomes "-1,234", and "0" stays "0" because the last placeholder is a 0. The
            ' pattern has no decimal places, so a fraction is rounded away, for example "1234.6"
            ' becomes "1,235". Numbers with more digits than the pattern are still printed in
            ' full. The separator comes from the current culture, the same culture decimal.Parse
            ' and IsNumeric read with, so the output is accepted by this check on the next submit.
            H001101.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001101.Text))
        End If
        ' The blocks are ordered by the last two digits of the box name, from 01 to 28. Within
        ' each group they run through H0011, H0012, H0014, H0015 and H0016; there is no H0013 box.
        ' Every block repeats the steps of the first one, so any change to the handling has to be
        ' made in each block.
        H001201.Text = StrConv(H001201.Text, VbStrConv.Narrow)
        ' Example: if H001101 held "abc" and this box is empty, both end as "0". ErrCtrl stays
        ' H001101 because ErrFlg was already True when this block ran, so the warning sends focus
        ' to H001101, not here.
        If Not IsNumeric(H001201.Text) Then
            ' The reset is done for every failing box, recorded or not. A page with several bad
            ' entries therefore comes back with each of them showing 0, and only one of them
            ' focused.
            H001201.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001201
            End If
        Else
            ' The examples in these comments assume a culture whose group separator is a comma and
            ' whose decimal point is a period. Number style accepts a trailing sign as well as a
            ' leading one, so "300-" passes the check and is written back here as "-300", the
            ' leading-sign form that the next submit reads the same way.
            H001201.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001201.Text))
        End If
        ' Signs and decimal points narrow along with digits: "－１２．５" becomes "-12.5", which passes
        ' the check and goes on to the formatting below.
        H001401.Text = StrConv(H001401.Text, VbStrConv.Narrow)
        ' Number style allows no currency symbol, no parentheses and no exponent. "$100", "(100)"
        ' and "1E3" each fail here, and the box is reset to 0.
        If Not IsNumeric(H001401.Text) Then
            H001401.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001401
            End If
        Else
            ' Continuing the example above, -12.5 is written as "-13". The pattern rounds a
            ' midpoint away from zero, not to the even neighbour, so "2.5" becomes "3" while "0.4"
            ' becomes "0".
            H001401.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001401.Text))
        End If
        ' Letters narrow too but stay letters: "１２ａ" becomes "12a", which fails the check, so the
        ' box is reset to 0.
        H001501.Text = StrConv(H001501.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001501.Text) Then
            H001501.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001501
            End If
        Else
            ' The formatting drops that space: " 100" parses as 100 and is written back as "100".
            H001501.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001501.Text))
        End If
        ' Group separators are accepted wherever they fall among the integer digits, not only
        ' every three places, so "1,2,3" passes as 123.
        H001601.Text = StrConv(H001601.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001601.Text) Then
            H001601.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001601
            End If
        Else
            ' That entry comes back regrouped as "123". The shown text can therefore differ from
            ' what was typed even when the box passes.
            H001601.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001601.Text))
        End If
        ' Group 02 starts here with the same order as group 01. A failure anywhere in group 01
        ' therefore takes focus ahead of any failure from here on.
        H001102.Text = StrConv(H001102.Text, VbStrConv.Narrow)
        ' Decimal holds at most 29 integer digits. A 30-digit entry is outside its range, so
        ' TryParse returns False and the box is reset to 0 like any other bad entry.
        If Not IsNumeric(H001102.Text) Then
            H001102.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001102
            End If
        Else
            ' Example beyond the pattern's 12 digit placeholders: "12345678901234" becomes
            ' "12,345,678,901,234", with the extra digits grouped the same way as the rest.
            H001102.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001102.Text))
        End If
        ' Each block reads and writes only its own box, so whether one box passes never depends on
        ' another. ErrFlg only chooses which failing box is remembered.
        H001202.Text = StrConv(H001202.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001202.Text) Then
            H001202.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001202
            End If
        Else
            ' The page renders each box's current Text in its response. This box therefore shows
            ' the grouped form even when the function returns False because of some other box.
            H001202.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001202.Text))
        End If
        ' A leading plus sign and leading zeros are both accepted, so "+500" and "007" pass the
        ' check.
        H001402.Text = StrConv(H001402.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001402.Text) Then
            H001402.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001402
            End If
        Else
            ' Neither survives the formatting: "+500" comes back as "500" and "007" as "7".
            H001402.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001402.Text))
        End If
        ' The check uses Decimal, not Integer, so amounts past Integer's upper limit of 2147483647
        ' still pass. For example, "3000000000" passes.
        H001502.Text = StrConv(H001502.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001502.Text) Then
            H001502.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001502
            End If
        Else
            ' That example is written back as "3,000,000,000".
            H001502.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001502.Text))
        End If
        ' On a page where every box is left blank, each block takes its failure branch. Every box
        ' then shows "0", ErrCtrl is H001101 from the very first block, and the function returns
        ' False.
        H001602.Text = StrConv(H001602.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001602.Text) Then
            H001602.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001602
            End If
        Else
            ' Code that reads these boxes after this function gets text such as "1,234".
            ' Integer.Parse with its default style rejects the separator, so such code has to
            ' allow group separators, as decimal.Parse does here.
            H001602.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001602.Text))
        End If
        ' A full-width comma narrows to ",", so "１，０００" becomes "1,000" and passes.
        H001103.Text = StrConv(H001103.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001103.Text) Then
            H001103.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001103
            End If
        Else
            ' Formatting the text a box already holds gives back the same text: "1,000" parses as
            ' 1000 and is written as "1,000" again. Resubmitting boxes that passed earlier
            ' therefore leaves them unchanged.
            H001103.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001103.Text))
        End If
        H001203.Text = StrConv(H001203.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001203.Text) Then
            H001203.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001203
            End If
        Else
            H001203.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001203.Text))
        End If
        ' The decimal point used by the check also comes from the current culture. Under a culture
        ' whose decimal point is a comma and whose group separator is a period, "1,5" reads as one
        ' and a half, and the formatting then writes it as "2".
        H001403.Text = StrConv(H001403.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001403.Text) Then
            H001403.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001403
            End If
        Else
            ' Both the separator character and the group size come from the current culture's
            ' number format. The same value can therefore be shown with different grouping under a
            ' different culture.
            H001403.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001403.Text))
        End If
        H001503.Text = StrConv(H001503.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001503.Text) Then
            ' Assigning the Integer 0 to this String property relies on implicit conversion. It
            ' compiles only while Option Strict is Off; under Option Strict On each such line is a
            ' compile error.
            H001503.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001503
            End If
        Else
            H001503.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001503.Text))
        End If
        H001603.Text = StrConv(H001603.Text, VbStrConv.Narrow)
        ' The check is numeric only, with no bound besides Decimal's range, so a negative amount
        ' such as "-5000" passes.
        If Not IsNumeric(H001603.Text) Then
            H001603.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001603
            End If
        Else
            ' That entry is written back as "-5,000", with the minus placed ahead of the first
            ' digit group.
            H001603.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001603.Text))
        End If
        ' StrConv also narrows full-width katakana into half-width forms. Such text is still not a
        ' number and fails the check below.
        H001104.Text = StrConv(H001104.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001104.Text) Then
            H001104.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001104
            End If
        Else
            H001104.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001104.Text))
        End If
        H001204.Text = StrConv(H001204.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001204.Text) Then
            H001204.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001204
            End If
        Else
            H001204.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001204.Text))
        End If
        H001404.Text = StrConv(H001404.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001404.Text) Then
            H001404.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001404
            End If
        Else
            H001404.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001404.Text))
        End If
        H001504.Text = StrConv(H001504.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001504.Text) Then
            H001504.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001504
            End If
        Else
            H001504.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001504.Text))
        End If
        H001604.Text = StrConv(H001604.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001604.Text) Then
            H001604.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001604
            End If
        Else
            H001604.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001604.Text))
        End If
        ' Full-width and half-width digits can be mixed in one entry: "1２3" narrows to "123" and
        ' passes.
        H001105.Text = StrConv(H001105.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001105.Text) Then
            H001105.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001105
            End If
        Else
            H001105.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001105.Text))
        End If
        H001205.Text = StrConv(H001205.Text, VbStrConv.Narrow)
        ' A lone sign or a lone decimal point, such as "-" or ".", holds no digit and fails, so
        ' the box becomes 0.
        If Not IsNumeric(H001205.Text) Then
            H001205.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001205
            End If
        Else
            H001205.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001205.Text))
        End If
        H001405.Text = StrConv(H001405.Text, VbStrConv.Narrow)
        ' Number style allows white space only before and after the number, not between digits.
        ' Under a culture whose group separator is a comma, "1 000" fails and the box becomes 0.
        If Not IsNumeric(H001405.Text) Then
            H001405.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001405
            End If
        Else
            ' Trailing zeros after the decimal point add nothing: "100.00" parses as 100 and is
            ' written as "100".
            H001405.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001405.Text))
        End If
        H001505.Text = StrConv(H001505.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001505.Text) Then
            H001505.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001505
            End If
        Else
            H001505.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001505.Text))
        End If
        H001605.Text = StrConv(H001605.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001605.Text) Then
            H001605.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001605
            End If
        Else
            H001605.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001605.Text))
        End If
        H001106.Text = StrConv(H001106.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001106.Text) Then
            H001106.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001106
            End If
        Else
            H001106.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001106.Text))
        End If
        H001206.Text = StrConv(H001206.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001206.Text) Then
            H001206.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001206
            End If
        Else
            H001206.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001206.Text))
        End If
        H001406.Text = StrConv(H001406.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001406.Text) Then
            H001406.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001406
            End If
        Else
            H001406.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001406.Text))
        End If
        H001506.Text = StrConv(H001506.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001506.Text) Then
            H001506.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001506
            End If
        Else
            H001506.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001506.Text))
        End If
        H001606.Text = StrConv(H001606.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001606.Text) Then
            H001606.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001606
            End If
        Else
            H001606.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001606.Text))
        End If
        H001107.Text = StrConv(H001107.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001107.Text) Then
            H001107.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001107
            End If
        Else
            H001107.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001107.Text))
        End If
        H001207.Text = StrConv(H001207.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001207.Text) Then
            H001207.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001207
            End If
        Else
            H001207.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001207.Text))
        End If
        H001407.Text = StrConv(H001407.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001407.Text) Then
            H001407.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001407
            End If
        Else
            H001407.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001407.Text))
        End If
        H001507.Text = StrConv(H001507.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001507.Text) Then
            H001507.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001507
            End If
        Else
            H001507.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001507.Text))
        End If
        H001607.Text = StrConv(H001607.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001607.Text) Then
            H001607.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001607
            End If
        Else
            ' Negative fractions round away from zero as well: "-0.5" is written as "-1" and
            ' "-1.5" as "-2".
            H001607.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001607.Text))
        End If
        H001108.Text = StrConv(H001108.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001108.Text) Then
            H001108.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001108
            End If
        Else
            H001108.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001108.Text))
        End If
        H001208.Text = StrConv(H001208.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001208.Text) Then
            H001208.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001208
            End If
        Else
            H001208.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001208.Text))
        End If
        H001408.Text = StrConv(H001408.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001408.Text) Then
            H001408.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001408
            End If
        Else
            H001408.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001408.Text))
        End If
        H001508.Text = StrConv(H001508.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001508.Text) Then
            H001508.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001508
            End If
        Else
            H001508.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001508.Text))
        End If
        H001608.Text = StrConv(H001608.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001608.Text) Then
            H001608.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001608
            End If
        Else
            H001608.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001608.Text))
        End If
        H001109.Text = StrConv(H001109.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001109.Text) Then
            H001109.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001109
            End If
        Else
            ' The formatted text never contains a decimal point. After a True result each box
            ' holds a whole amount even if a fraction was typed, because the fraction is removed
            ' from the box's text itself, not only from its display.
            H001109.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001109.Text))
        End If
        H001209.Text = StrConv(H001209.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001209.Text) Then
            H001209.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001209
            End If
        Else
            H001209.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001209.Text))
        End If
        H001409.Text = StrConv(H001409.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001409.Text) Then
            H001409.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001409
            End If
        Else
            H001409.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001409.Text))
        End If
        H001509.Text = StrConv(H001509.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001509.Text) Then
            H001509.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001509
            End If
        Else
            H001509.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001509.Text))
        End If
        H001609.Text = StrConv(H001609.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001609.Text) Then
            H001609.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001609
            End If
        Else
            H001609.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001609.Text))
        End If
        H001110.Text = StrConv(H001110.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001110.Text) Then
            H001110.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001110
            End If
        Else
            H001110.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001110.Text))
        End If
        H001210.Text = StrConv(H001210.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001210.Text) Then
            H001210.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001210
            End If
        Else
            H001210.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001210.Text))
        End If
        H001410.Text = StrConv(H001410.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001410.Text) Then
            H001410.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001410
            End If
        Else
            H001410.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001410.Text))
        End If
        H001510.Text = StrConv(H001510.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001510.Text) Then
            H001510.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001510
            End If
        Else
            H001510.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001510.Text))
        End If
        H001610.Text = StrConv(H001610.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001610.Text) Then
            H001610.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001610
            End If
        Else
            H001610.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001610.Text))
        End If
        H001111.Text = StrConv(H001111.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001111.Text) Then
            H001111.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001111
            End If
        Else
            H001111.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001111.Text))
        End If
        H001211.Text = StrConv(H001211.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001211.Text) Then
            H001211.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001211
            End If
        Else
            H001211.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001211.Text))
        End If
        H001411.Text = StrConv(H001411.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001411.Text) Then
            H001411.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001411
            End If
        Else
            H001411.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001411.Text))
        End If
        H001511.Text = StrConv(H001511.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001511.Text) Then
            H001511.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001511
            End If
        Else
            H001511.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001511.Text))
        End If
        H001611.Text = StrConv(H001611.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001611.Text) Then
            H001611.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001611
            End If
        Else
            H001611.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001611.Text))
        End If
        H001112.Text = StrConv(H001112.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001112.Text) Then
            H001112.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001112
            End If
        Else
            H001112.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001112.Text))
        End If
        H001212.Text = StrConv(H001212.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001212.Text) Then
            H001212.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001212
            End If
        Else
            H001212.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001212.Text))
        End If
        H001412.Text = StrConv(H001412.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001412.Text) Then
            H001412.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001412
            End If
        Else
            H001412.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001412.Text))
        End If
        H001512.Text = StrConv(H001512.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001512.Text) Then
            H001512.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001512
            End If
        Else
            H001512.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001512.Text))
        End If
        H001612.Text = StrConv(H001612.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001612.Text) Then
            H001612.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001612
            End If
        Else
            H001612.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001612.Text))
        End If
        H001113.Text = StrConv(H001113.Text, VbStrConv.Narrow)
        ' Zero typed in another form, such as "000" or "0.00", passes the check and is written as
        ' "0".
        If Not IsNumeric(H001113.Text) Then
            H001113.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001113
            End If
        Else
            H001113.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001113.Text))
        End If
        H001213.Text = StrConv(H001213.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001213.Text) Then
            H001213.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001213
            End If
        Else
            H001213.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001213.Text))
        End If
        H001413.Text = StrConv(H001413.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001413.Text) Then
            H001413.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001413
            End If
        Else
            H001413.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001413.Text))
        End If
        H001513.Text = StrConv(H001513.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001513.Text) Then
            H001513.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001513
            End If
        Else
            H001513.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001513.Text))
        End If
        H001613.Text = StrConv(H001613.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001613.Text) Then
            H001613.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001613
            End If
        Else
            H001613.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001613.Text))
        End If
        H001114.Text = StrConv(H001114.Text, VbStrConv.Narrow)
        ' A fraction below one half, such as "0.4", also ends as "0" but counts as a pass. A blank
        ' box shows the same "0" but counts as a failure, so the two cases look alike afterwards.
        If Not IsNumeric(H001114.Text) Then
            H001114.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001114
            End If
        Else
            H001114.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001114.Text))
        End If
        H001214.Text = StrConv(H001214.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001214.Text) Then
            H001214.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001214
            End If
        Else
            H001214.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001214.Text))
        End If
        H001414.Text = StrConv(H001414.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001414.Text) Then
            H001414.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001414
            End If
        Else
            H001414.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001414.Text))
        End If
        H001514.Text = StrConv(H001514.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001514.Text) Then
            H001514.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001514
            End If
        Else
            H001514.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001514.Text))
        End If
        ' H001614 is the last H0016 box that is checked.
        H001614.Text = StrConv(H001614.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001614.Text) Then
            H001614.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001614
            End If
        Else
            H001614.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001614.Text))
        End If
        ' From group 15 through group 28 there is no H0016 box, so each group has four blocks
        ' instead of five.
        H001115.Text = StrConv(H001115.Text, VbStrConv.Narrow)
        ' H001115 runs right after H001614. A failing box anywhere in groups 01 to 14 therefore
        ' takes focus ahead of any box from group 15 on.
        If Not IsNumeric(H001115.Text) Then
            H001115.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001115
            End If
        Else
            H001115.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001115.Text))
        End If
        H001215.Text = StrConv(H001215.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001215.Text) Then
            H001215.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001215
            End If
        Else
            H001215.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001215.Text))
        End If
        H001415.Text = StrConv(H001415.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001415.Text) Then
            H001415.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001415
            End If
        Else
            H001415.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001415.Text))
        End If
        H001515.Text = StrConv(H001515.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001515.Text) Then
            H001515.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001515
            End If
        Else
            H001515.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001515.Text))
        End If
        H001116.Text = StrConv(H001116.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001116.Text) Then
            H001116.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001116
            End If
        Else
            H001116.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001116.Text))
        End If
        H001216.Text = StrConv(H001216.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001216.Text) Then
            H001216.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001216
            End If
        Else
            H001216.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001216.Text))
        End If
        H001416.Text = StrConv(H001416.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001416.Text) Then
            H001416.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001416
            End If
        Else
            H001416.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001416.Text))
        End If
        H001516.Text = StrConv(H001516.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001516.Text) Then
            H001516.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001516
            End If
        Else
            H001516.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001516.Text))
        End If
        H001117.Text = StrConv(H001117.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001117.Text) Then
            H001117.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001117
            End If
        Else
            H001117.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001117.Text))
        End If
        H001217.Text = StrConv(H001217.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001217.Text) Then
            H001217.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001217
            End If
        Else
            H001217.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001217.Text))
        End If
        H001417.Text = StrConv(H001417.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001417.Text) Then
            H001417.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001417
            End If
        Else
            H001417.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001417.Text))
        End If
        H001517.Text = StrConv(H001517.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001517.Text) Then
            H001517.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001517
            End If
        Else
            H001517.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001517.Text))
        End If
        H001118.Text = StrConv(H001118.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001118.Text) Then
            H001118.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001118
            End If
        Else
            H001118.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001118.Text))
        End If
        H001218.Text = StrConv(H001218.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001218.Text) Then
            H001218.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001218
            End If
        Else
            H001218.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001218.Text))
        End If
        H001418.Text = StrConv(H001418.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001418.Text) Then
            H001418.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001418
            End If
        Else
            H001418.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001418.Text))
        End If
        H001518.Text = StrConv(H001518.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001518.Text) Then
            H001518.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001518
            End If
        Else
            H001518.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001518.Text))
        End If
        H001119.Text = StrConv(H001119.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001119.Text) Then
            H001119.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001119
            End If
        Else
            H001119.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001119.Text))
        End If
        H001219.Text = StrConv(H001219.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001219.Text) Then
            H001219.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001219
            End If
        Else
            H001219.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001219.Text))
        End If
        H001419.Text = StrConv(H001419.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001419.Text) Then
            H001419.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001419
            End If
        Else
            H001419.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001419.Text))
        End If
        H001519.Text = StrConv(H001519.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001519.Text) Then
            H001519.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001519
            End If
        Else
            H001519.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001519.Text))
        End If
        H001120.Text = StrConv(H001120.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001120.Text) Then
            H001120.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001120
            End If
        Else
            H001120.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001120.Text))
        End If
        H001220.Text = StrConv(H001220.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001220.Text) Then
            H001220.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001220
            End If
        Else
            H001220.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001220.Text))
        End If
        H001420.Text = StrConv(H001420.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001420.Text) Then
            H001420.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001420
            End If
        Else
            H001420.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001420.Text))
        End If
        H001520.Text = StrConv(H001520.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001520.Text) Then
            H001520.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001520
            End If
        Else
            H001520.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001520.Text))
        End If
        H001121.Text = StrConv(H001121.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001121.Text) Then
            H001121.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001121
            End If
        Else
            H001121.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001121.Text))
        End If
        H001221.Text = StrConv(H001221.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001221.Text) Then
            H001221.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001221
            End If
        Else
            H001221.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001221.Text))
        End If
        H001421.Text = StrConv(H001421.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001421.Text) Then
            H001421.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001421
            End If
        Else
            H001421.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001421.Text))
        End If
        H001521.Text = StrConv(H001521.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001521.Text) Then
            H001521.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001521
            End If
        Else
            H001521.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001521.Text))
        End If
        H001122.Text = StrConv(H001122.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001122.Text) Then
            H001122.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001122
            End If
        Else
            H001122.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001122.Text))
        End If
        H001222.Text = StrConv(H001222.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001222.Text) Then
            H001222.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001222
            End If
        Else
            H001222.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001222.Text))
        End If
        H001422.Text = StrConv(H001422.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001422.Text) Then
            H001422.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001422
            End If
        Else
            H001422.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001422.Text))
        End If
        H001522.Text = StrConv(H001522.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001522.Text) Then
            H001522.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001522
            End If
        Else
            H001522.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001522.Text))
        End If
        H001123.Text = StrConv(H001123.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001123.Text) Then
            H001123.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001123
            End If
        Else
            H001123.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001123.Text))
        End If
        H001223.Text = StrConv(H001223.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001223.Text) Then
            H001223.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001223
            End If
        Else
            H001223.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001223.Text))
        End If
        H001423.Text = StrConv(H001423.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001423.Text) Then
            H001423.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001423
            End If
        Else
            H001423.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001423.Text))
        End If
        H001523.Text = StrConv(H001523.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001523.Text) Then
            H001523.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001523
            End If
        Else
            H001523.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001523.Text))
        End If
        ' Each block names its box seven times: twice in the narrowing line, once in the check,
        ' once in the reset, once in ErrCtrl and twice in the formatting. A copied block with one
        ' name left unchanged would check one box but reset, focus or format another.
        H001124.Text = StrConv(H001124.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001124.Text) Then
            H001124.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001124
            End If
        Else
            H001124.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001124.Text))
        End If
        H001224.Text = StrConv(H001224.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001224.Text) Then
            H001224.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001224
            End If
        Else
            H001224.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001224.Text))
        End If
        H001424.Text = StrConv(H001424.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001424.Text) Then
            H001424.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001424
            End If
        Else
            H001424.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001424.Text))
        End If
        H001524.Text = StrConv(H001524.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001524.Text) Then
            H001524.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001524
            End If
        Else
            H001524.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001524.Text))
        End If
        H001125.Text = StrConv(H001125.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001125.Text) Then
            H001125.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001125
            End If
        Else
            H001125.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001125.Text))
        End If
        H001225.Text = StrConv(H001225.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001225.Text) Then
            H001225.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001225
            End If
        Else
            H001225.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001225.Text))
        End If
        H001425.Text = StrConv(H001425.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001425.Text) Then
            H001425.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001425
            End If
        Else
            H001425.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001425.Text))
        End If
        H001525.Text = StrConv(H001525.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001525.Text) Then
            H001525.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001525
            End If
        Else
            H001525.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001525.Text))
        End If
        H001126.Text = StrConv(H001126.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001126.Text) Then
            H001126.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001126
            End If
        Else
            H001126.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001126.Text))
        End If
        H001226.Text = StrConv(H001226.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001226.Text) Then
            H001226.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001226
            End If
        Else
            H001226.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001226.Text))
        End If
        H001426.Text = StrConv(H001426.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001426.Text) Then
            H001426.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001426
            End If
        Else
            H001426.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001426.Text))
        End If
        H001526.Text = StrConv(H001526.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001526.Text) Then
            H001526.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001526
            End If
        Else
            H001526.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001526.Text))
        End If
        H001127.Text = StrConv(H001127.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001127.Text) Then
            H001127.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001127
            End If
        Else
            H001127.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001127.Text))
        End If
        H001227.Text = StrConv(H001227.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001227.Text) Then
            H001227.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001227
            End If
        Else
            H001227.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001227.Text))
        End If
        H001427.Text = StrConv(H001427.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001427.Text) Then
            H001427.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001427
            End If
        Else
            H001427.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001427.Text))
        End If
        H001527.Text = StrConv(H001527.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001527.Text) Then
            H001527.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001527
            End If
        Else
            H001527.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001527.Text))
        End If
        ' Group 28 is the last. A box added to the page is neither checked nor reformatted unless
        ' a block is added for it. Where that block sits decides whether the new box can take
        ' focus ahead of the others.
        H001128.Text = StrConv(H001128.Text, VbStrConv.Narrow)
        ' These four blocks run last. A failure in H001128 is recorded only when none of the 122
        ' boxes before it failed.
        If Not IsNumeric(H001128.Text) Then
            H001128.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001128
            End If
        Else
            H001128.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001128.Text))
        End If
        H001228.Text = StrConv(H001228.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001228.Text) Then
            H001228.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001228
            End If
        Else
            H001228.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001228.Text))
        End If
        H001428.Text = StrConv(H001428.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001428.Text) Then
            H001428.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001428
            End If
        Else
            H001428.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001428.Text))
        End If
        H001528.Text = StrConv(H001528.Text, VbStrConv.Narrow)
        ' H001528's block is the final one, so its failure can take focus only if all 125 boxes
        ' before it passed.
        If Not IsNumeric(H001528.Text) Then
            H001528.Text = 0
            If ErrFlg = False Then
                ErrFlg = True
                ErrCtrl = H001528
            End If
        Else
            ' After this line each of the 126 boxes has been narrowed and holds either "0" or a
            ' grouped whole number.
            H001528.Text = String.Format("{0:###,###,###,##0}", decimal.Parse(H001528.Text))
        End If

        ' Reached only after every box has been rewritten, so the page already shows the
        ' normalized values when the warning appears.
        If ErrFlg Then
            ' Shows a single message for the whole page, titled "データチェック" and asking the user to
            ' check the input, however many boxes failed.
            JMsgBox("データチェック", "入力内容を確認して下さい。")
            ' ErrCtrl cannot be Nothing here because it is assigned in the same step that sets
            ' ErrFlg. Focus goes to the first failing box in block order, which now shows 0.
            ErrCtrl.Focus()
            ' A caller gets False here even though every box now holds valid text. The result
            ' therefore reports what was submitted, not what the page now shows.
            RtnVal = False
        Else
            ' True means every box now holds a whole number with group separators in half-width
            ' digits.
            RtnVal = True
        End If

        ' The boxes keep their rewritten text in both cases. After a False result the bad entries
        ' are already 0, so submitting again without edits would return True.
        Return RtnVal

    End Function

End Class
