Imports System.Data.SqlClient

Partial Public Class H084F画
    Inherits System.Web.UI.Page

    '****************************************************************************
    '　機能：入力チェックを行う
    '　引数：なし
    '　戻値：チェック結果　True:OK　False:NG
    '****************************************************************************
    Private Function Gamen_Check() As Boolean
        ' Every amount box is converted and rewritten in one fixed pass, even after an earlier box
        ' has failed. Each box then holds either its formatted amount or "0". The result is True
        ' only when every box held a numeric value.
        Dim Check_Flg As Boolean = False
        ' Holds the first box that failed, in the order the blocks below run. It is set in the
        ' same statement as Check_Flg, so it is never Nothing once Check_Flg is True.
        Dim Selected_Txt As TextBox = Nothing
        ' Numeric test used by every box below. It accepts the same text that Decimal.Parse reads
        ' (Number style, current culture), so the formatting step only ever sees text it can parse.
        Dim parsedValue As Decimal
        ' The local lambda named IsNumeric hides the Visual Basic IsNumeric function for the rest
        ' of this method, so every block below is judged by Decimal.TryParse alone. Under that
        ' parse, white space at either end, a leading or trailing sign, one decimal point and
        ' group separators are allowed, but exponents, parentheses and currency symbols are not.
        ' Each call writes its result into parsedValue, which nothing reads, so a box that passes
        ' is parsed a second time by Decimal.Parse in its Else branch.
        Dim IsNumeric As Func(Of String, Boolean) = Function(s As String) Decimal.TryParse(s, parsedValue)

        ' The text is narrowed before the numeric test, so full-width input such as "１２，３４５"
        ' reaches IsNumeric and Decimal.Parse as "12,345".
        H001101.Text = StrConv(H001101.Text, VbStrConv.Narrow)
        ' IsNumeric("") is False, so a blank box counts as invalid and is set to "0" like any
        ' other bad value. A value this method has already formatted, such as "1,234", passes
        ' again, so running the check on a later postback leaves it as it is.
        If IsNumeric(H001101.Text) = False Then
            ' The Integer 0 is stored as the text "0", and what the user typed is discarded.
            ' Because "0" is numeric, sending the page again unchanged passes this box.
            H001101.Text = 0
            ' In a single-line If, every statement after Then belongs to the condition, including
            ' the one after the colon. Only the first failure sets Selected_Txt, and later
            ' failures leave it alone. If this is rewritten as a block If, both assignments must
            ' stay inside it, or focus would move to the last bad box.
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001101
        Else
            ' The trailing 0 in the pattern makes zero show as "0" rather than an empty string.
            ' The commas switch on grouping by three, and digits beyond the placeholders are still
            ' printed. For example, "1234567" becomes "1,234,567", "-1234" becomes "-1,234", and
            ' "1234.6" is rounded to "1,235" because the pattern has no decimal places. The group
            ' separator comes from the current culture, and Decimal.Parse reads the text under the
            ' same culture.
            H001101.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001101.Text))
        End If
        ' Each row checks the 11, 12, 14, 15 and 16 boxes in that order, and there is no 13 box.
        ' The position of a block in this sequence decides which box gets focus when more than one
        ' is invalid.
        H001201.Text = StrConv(H001201.Text, VbStrConv.Narrow)
        ' After narrowing, full-width digits and signs reach the test as ASCII, so "－５００" is
        ' tested as "-500" and passes. Nothing limits the sign or size of an amount. Negatives are
        ' accepted like positives, and "-5000" is shown as "-5,000" by the Else branch.
        If IsNumeric(H001201.Text) = False Then
            H001201.Text = 0
            ' If H001201 and H001604 both hold letters, this statement runs first, sets Check_Flg
            ' and records H001201. When H001604 fails later, its text is still set to "0", but
            ' this condition is then False, so focus stays on H001201.
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001201
        Else
            ' The examples in these comments assume a culture whose group separator is a comma and
            ' whose decimal point is a period. Parsing and reformatting drop leading zeros and any
            ' zero fraction, so "000123" becomes "123" and "1,234.00" becomes "1,234".
            H001201.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001201.Text))
        End If
        ' Narrowing runs on every pass, including on text this method wrote on an earlier
        ' postback. For ASCII text such as "1,234" it changes nothing, so a formatted value comes
        ' through the conversion unchanged and passes the test again.
        H001401.Text = StrConv(H001401.Text, VbStrConv.Narrow)
        If IsNumeric(H001401.Text) = False Then
            ' Nothing keeps the rejected text, so after the page returns the user sees only "0"
            ' and has to type the amount again. A box that failed and a box where the user really
            ' typed 0 look the same afterwards.
            H001401.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001401
        Else
            ' Fractions are rounded to whole numbers instead of being rejected, so "0.4" becomes
            ' "0" and "2.7" becomes "3". After this assignment the box no longer holds the
            ' fraction the user typed.
            H001401.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001401.Text))
        End If
        H001501.Text = StrConv(H001501.Text, VbStrConv.Narrow)
        ' The parse does not allow exponent notation, so "1e3" fails here and the box becomes "0",
        ' even though the text stands for a number.
        If IsNumeric(H001501.Text) = False Then
            H001501.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001501
        Else
            H001501.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001501.Text))
        End If
        H001601.Text = StrConv(H001601.Text, VbStrConv.Narrow)
        ' Parentheses are not read as a negative sign, so "(100)" fails and is replaced by "0". A
        ' trailing sign is allowed, so "100-" passes and the Else branch shows it as "-100".
        If IsNumeric(H001601.Text) = False Then
            H001601.Text = 0
            ' Nothing in this method sets Check_Flg back to False. After the first failure this
            ' condition is False for every remaining box, so each later bad box is only set to
            ' zero and never takes focus.
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001601
        Else
            ' The parse does not check where group separators sit, so "1,2,3" is read as 123 and
            ' rewritten as "123". A misplaced comma is quietly corrected rather than reported as
            ' an error.
            H001601.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001601.Text))
        End If
        ' Rows are checked in ascending order, so a bad box in an earlier row always takes focus
        ' ahead of one in a later row.
        H001102.Text = StrConv(H001102.Text, VbStrConv.Narrow)
        ' Currency symbols fall outside the allowed parse style, so "$100" fails and this box is
        ' set to "0". Only a bare amount passes, with an optional sign, separators and decimal
        ' point.
        If IsNumeric(H001102.Text) = False Then
            H001102.Text = 0
            ' If H001102 is the first bad box, focus goes here even when later rows also hold
            ' errors. The remaining blocks still run, so every later box is rewritten before the
            ' method returns.
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001102
        Else
            ' Formatted text parses back to the same value. For example, "-1,234" is read as -1234
            ' and written again as "-1,234", so running the check twice leaves the box unchanged.
            H001102.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001102.Text))
        End If
        ' Narrowing changes only the width of characters. Full-width letters or katakana become
        ' their half-width forms and still fail the test, so text like that ends as "0".
        H001202.Text = StrConv(H001202.Text, VbStrConv.Narrow)
        If IsNumeric(H001202.Text) = False Then
            H001202.Text = 0
            ' Within row 02 the order is H001102, H001202, H001402, H001502, H001602. If H001202
            ' and H001502 are both bad, this statement records H001202, and the H001502 block
            ' leaves that choice alone.
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001202
        Else
            H001202.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001202.Text))
        End If
        H001402.Text = StrConv(H001402.Text, VbStrConv.Narrow)
        ' Text with two decimal points cannot be parsed, so "1.2.3" fails here and becomes "0".
        ' "1.23" passes and is shown as "1".
        If IsNumeric(H001402.Text) = False Then
            H001402.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001402
        Else
            ' An amount with more digits than the pattern has placeholders still prints in full,
            ' so "12345678901234" becomes "12,345,678,901,234". Only text that cannot fit in a
            ' Decimal fails, and it ends as "0".
            H001402.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001402.Text))
        End If
        ' Each box is overwritten in place, and no copy of the raw text is kept. A caller that
        ' needs what the user typed, rather than the rounded and formatted amount, must read it
        ' before calling this method.
        H001502.Text = StrConv(H001502.Text, VbStrConv.Narrow)
        If IsNumeric(H001502.Text) = False Then
            H001502.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001502
        Else
            ' The text written here parses back to the same whole number under the same culture.
            ' Both the parse and the format follow whatever culture is current at the time. If
            ' that culture changes between postbacks, the separators can be read differently.
            H001502.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001502.Text))
        End If
        H001602.Text = StrConv(H001602.Text, VbStrConv.Narrow)
        ' Extra or misplaced signs are rejected, so "--5" and "5-5" both fail and become "0". The
        ' only forms that pass have a single sign at the start or at the end.
        If IsNumeric(H001602.Text) = False Then
            H001602.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001602
        Else
            H001602.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001602.Text))
        End If
        ' Text made only of spaces fails just like blank text. A box the user cleared with the
        ' space bar is therefore set to "0" rather than left empty.
        H001103.Text = StrConv(H001103.Text, VbStrConv.Narrow)
        If IsNumeric(H001103.Text) = False Then
            H001103.Text = 0
            ' If H001101 was already bad, it was recorded first, and this statement leaves
            ' Selected_Txt alone. H001103 is set to zero but does not take focus.
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001103
        Else
            H001103.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001103.Text))
        End If
        H001203.Text = StrConv(H001203.Text, VbStrConv.Narrow)
        If IsNumeric(H001203.Text) = False Then
            H001203.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001203
        Else
            H001203.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001203.Text))
        End If
        H001403.Text = StrConv(H001403.Text, VbStrConv.Narrow)
        If IsNumeric(H001403.Text) = False Then
            H001403.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001403
        Else
            ' A leading plus sign is allowed and is dropped in the output, so "+2500" becomes
            ' "2,500".
            H001403.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001403.Text))
        End If
        H001503.Text = StrConv(H001503.Text, VbStrConv.Narrow)
        If IsNumeric(H001503.Text) = False Then
            H001503.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001503
        Else
            H001503.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001503.Text))
        End If
        H001603.Text = StrConv(H001603.Text, VbStrConv.Narrow)
        If IsNumeric(H001603.Text) = False Then
            H001603.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001603
        Else
            H001603.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001603.Text))
        End If
        ' Before row 04 starts, every box in rows 01 to 03 holds either a formatted amount or "0",
        ' whether or not a failure has already been found.
        H001104.Text = StrConv(H001104.Text, VbStrConv.Narrow)
        ' Full-width commas are narrowed together with the digits, so "１，０００，０００" is tested as
        ' "1,000,000" and written back in that same form.
        If IsNumeric(H001104.Text) = False Then
            H001104.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001104
        Else
            H001104.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001104.Text))
        End If
        H001204.Text = StrConv(H001204.Text, VbStrConv.Narrow)
        If IsNumeric(H001204.Text) = False Then
            H001204.Text = 0
            ' If one box in row 03 and another here in row 04 are bad, the row 03 box was recorded
            ' first. This assignment is then skipped, and focus stays on the earlier row.
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001204
        Else
            H001204.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001204.Text))
        End If
        ' The narrowed text is written back to the box before the test. A failing box is then
        ' overwritten with "0", so only entries that pass keep any trace of the conversion.
        H001404.Text = StrConv(H001404.Text, VbStrConv.Narrow)
        If IsNumeric(H001404.Text) = False Then
            H001404.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001404
        Else
            H001404.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001404.Text))
        End If
        H001504.Text = StrConv(H001504.Text, VbStrConv.Narrow)
        If IsNumeric(H001504.Text) = False Then
            H001504.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001504
        Else
            ' A formatted value that the user then edits, such as "1,234" changed to "1,2345",
            ' still parses because separator positions are ignored. It is rewritten as "12,345".
            H001504.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001504.Text))
        End If
        H001604.Text = StrConv(H001604.Text, VbStrConv.Narrow)
        If IsNumeric(H001604.Text) = False Then
            H001604.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001604
        Else
            H001604.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001604.Text))
        End If
        ' Different ways of writing zero end up the same. "00" and "0.0" both parse as zero and
        ' are shown as "0" because of the last placeholder in the pattern.
        H001105.Text = StrConv(H001105.Text, VbStrConv.Narrow)
        If IsNumeric(H001105.Text) = False Then
            H001105.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001105
        Else
            H001105.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001105.Text))
        End If
        H001205.Text = StrConv(H001205.Text, VbStrConv.Narrow)
        If IsNumeric(H001205.Text) = False Then
            H001205.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001205
        Else
            H001205.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001205.Text))
        End If
        H001405.Text = StrConv(H001405.Text, VbStrConv.Narrow)
        ' The test reads the narrowed text, so the narrowing step must stay before it.
        ' Decimal.TryParse reads only ASCII digits, so without narrowing a full-width entry such
        ' as "４００" would fail and be set to zero.
        If IsNumeric(H001405.Text) = False Then
            H001405.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001405
        Else
            H001405.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001405.Text))
        End If
        H001505.Text = StrConv(H001505.Text, VbStrConv.Narrow)
        If IsNumeric(H001505.Text) = False Then
            H001505.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001505
        Else
            H001505.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001505.Text))
        End If
        H001605.Text = StrConv(H001605.Text, VbStrConv.Narrow)
        If IsNumeric(H001605.Text) = False Then
            H001605.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001605
        Else
            H001605.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001605.Text))
        End If
        ' An entry too large for a Decimal makes TryParse return False instead of throwing. An
        ' overflowing amount is therefore handled like any other bad value: the box becomes "0"
        ' and may take focus.
        H001106.Text = StrConv(H001106.Text, VbStrConv.Narrow)
        If IsNumeric(H001106.Text) = False Then
            H001106.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001106
        Else
            H001106.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001106.Text))
        End If
        H001206.Text = StrConv(H001206.Text, VbStrConv.Narrow)
        If IsNumeric(H001206.Text) = False Then
            H001206.Text = 0
            ' In row 06, H001206 comes ahead of H001406, H001506 and H001606 for focus. It comes
            ' after H001106 and after any bad box in rows 01 to 05.
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001206
        Else
            H001206.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001206.Text))
        End If
        H001406.Text = StrConv(H001406.Text, VbStrConv.Narrow)
        If IsNumeric(H001406.Text) = False Then
            H001406.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001406
        Else
            H001406.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001406.Text))
        End If
        H001506.Text = StrConv(H001506.Text, VbStrConv.Narrow)
        If IsNumeric(H001506.Text) = False Then
            ' The Integer 0 is stored through an implicit conversion to String. Under Option
            ' Strict On, this assignment would have to be written with the text "0".
            H001506.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001506
        Else
            H001506.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001506.Text))
        End If
        H001606.Text = StrConv(H001606.Text, VbStrConv.Narrow)
        If IsNumeric(H001606.Text) = False Then
            H001606.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001606
        Else
            H001606.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001606.Text))
        End If
        H001107.Text = StrConv(H001107.Text, VbStrConv.Narrow)
        ' Letters mixed with digits, such as "12a", or "1O0" typed with a capital O, make the
        ' whole text fail. No stray characters are stripped, and the box is replaced with "0".
        If IsNumeric(H001107.Text) = False Then
            H001107.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001107
        Else
            H001107.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001107.Text))
        End If
        H001207.Text = StrConv(H001207.Text, VbStrConv.Narrow)
        If IsNumeric(H001207.Text) = False Then
            H001207.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001207
        Else
            H001207.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001207.Text))
        End If
        H001407.Text = StrConv(H001407.Text, VbStrConv.Narrow)
        If IsNumeric(H001407.Text) = False Then
            H001407.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001407
        Else
            ' Rounding can add a separator. "999.9" rounds to 1000 and is shown as "1,000", so the
            ' text after this step can be longer than what was typed.
            H001407.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001407.Text))
        End If
        H001507.Text = StrConv(H001507.Text, VbStrConv.Narrow)
        If IsNumeric(H001507.Text) = False Then
            H001507.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001507
        Else
            H001507.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001507.Text))
        End If
        H001607.Text = StrConv(H001607.Text, VbStrConv.Narrow)
        If IsNumeric(H001607.Text) = False Then
            H001607.Text = 0
            ' In row 07 the 16 box comes last. A bad H001607 takes focus only when all of rows 01
            ' to 06 and the other four boxes of row 07 passed.
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001607
        Else
            H001607.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001607.Text))
        End If
        H001108.Text = StrConv(H001108.Text, VbStrConv.Narrow)
        If IsNumeric(H001108.Text) = False Then
            H001108.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001108
        Else
            H001108.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001108.Text))
        End If
        H001208.Text = StrConv(H001208.Text, VbStrConv.Narrow)
        If IsNumeric(H001208.Text) = False Then
            H001208.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001208
        Else
            H001208.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001208.Text))
        End If
        H001408.Text = StrConv(H001408.Text, VbStrConv.Narrow)
        ' After a failed pass every bad box holds "0", which passes. Calling this method again on
        ' the same page therefore returns True, and the bad entries count as zero unless the user
        ' types them again.
        If IsNumeric(H001408.Text) = False Then
            H001408.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001408
        Else
            H001408.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001408.Text))
        End If
        H001508.Text = StrConv(H001508.Text, VbStrConv.Narrow)
        ' A lone sign, separator or decimal point, such as "-", "," or ".", holds no digits and
        ' fails, so the box is set to "0".
        If IsNumeric(H001508.Text) = False Then
            H001508.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001508
        Else
            H001508.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001508.Text))
        End If
        H001608.Text = StrConv(H001608.Text, VbStrConv.Narrow)
        If IsNumeric(H001608.Text) = False Then
            H001608.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001608
        Else
            H001608.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001608.Text))
        End If
        ' Each block reads and writes only its own control. Moving a block changes which box wins
        ' focus but never changes any amount.
        H001109.Text = StrConv(H001109.Text, VbStrConv.Narrow)
        If IsNumeric(H001109.Text) = False Then
            H001109.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001109
        Else
            H001109.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001109.Text))
        End If
        H001209.Text = StrConv(H001209.Text, VbStrConv.Narrow)
        If IsNumeric(H001209.Text) = False Then
            H001209.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001209
        Else
            H001209.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001209.Text))
        End If
        H001409.Text = StrConv(H001409.Text, VbStrConv.Narrow)
        If IsNumeric(H001409.Text) = False Then
            H001409.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001409
        Else
            ' A sign can be combined with separators. "1,234-" passes and is shown as "-1,234",
            ' and "-1,234" is left as it is.
            H001409.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001409.Text))
        End If
        ' Narrowing and testing happen one box at a time, so a full-width entry in one box and a
        ' half-width entry in the next are handled the same way.
        H001509.Text = StrConv(H001509.Text, VbStrConv.Narrow)
        If IsNumeric(H001509.Text) = False Then
            H001509.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001509
        Else
            H001509.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001509.Text))
        End If
        H001609.Text = StrConv(H001609.Text, VbStrConv.Narrow)
        If IsNumeric(H001609.Text) = False Then
            H001609.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001609
        Else
            H001609.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001609.Text))
        End If
        H001110.Text = StrConv(H001110.Text, VbStrConv.Narrow)
        If IsNumeric(H001110.Text) = False Then
            H001110.Text = 0
            ' A failure in row 10 can take focus only when no box in rows 01 to 09 failed, because
            ' all those blocks have already had their chance to set Check_Flg.
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001110
        Else
            H001110.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001110.Text))
        End If
        H001210.Text = StrConv(H001210.Text, VbStrConv.Narrow)
        If IsNumeric(H001210.Text) = False Then
            H001210.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001210
        Else
            ' The pattern has no fraction part, so trailing zeros that the Decimal carries do not
            ' show, and "50.000" becomes "50".
            H001210.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001210.Text))
        End If
        H001410.Text = StrConv(H001410.Text, VbStrConv.Narrow)
        If IsNumeric(H001410.Text) = False Then
            H001410.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001410
        Else
            H001410.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001410.Text))
        End If
        H001510.Text = StrConv(H001510.Text, VbStrConv.Narrow)
        If IsNumeric(H001510.Text) = False Then
            H001510.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001510
        Else
            H001510.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001510.Text))
        End If
        H001610.Text = StrConv(H001610.Text, VbStrConv.Narrow)
        If IsNumeric(H001610.Text) = False Then
            H001610.Text = 0
            ' Only the first failing box is remembered. The method keeps no list of all the
            ' failing boxes, so the message that follows cannot name which boxes were bad.
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001610
        Else
            H001610.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001610.Text))
        End If
        H001111.Text = StrConv(H001111.Text, VbStrConv.Narrow)
        ' When the group separator is a comma, spaces inside the number are not allowed. So "1
        ' 000" fails here and becomes "0", while " 1000 " passes.
        If IsNumeric(H001111.Text) = False Then
            H001111.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001111
        Else
            H001111.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001111.Text))
        End If
        ' Full-width decimal points are narrowed as well, so "１２．７" is read as 12.7 and shown as
        ' "13" after rounding.
        H001211.Text = StrConv(H001211.Text, VbStrConv.Narrow)
        If IsNumeric(H001211.Text) = False Then
            H001211.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001211
        Else
            H001211.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001211.Text))
        End If
        H001411.Text = StrConv(H001411.Text, VbStrConv.Narrow)
        If IsNumeric(H001411.Text) = False Then
            H001411.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001411
        Else
            H001411.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001411.Text))
        End If
        H001511.Text = StrConv(H001511.Text, VbStrConv.Narrow)
        If IsNumeric(H001511.Text) = False Then
            H001511.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001511
        Else
            H001511.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001511.Text))
        End If
        H001611.Text = StrConv(H001611.Text, VbStrConv.Narrow)
        If IsNumeric(H001611.Text) = False Then
            H001611.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001611
        Else
            H001611.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001611.Text))
        End If
        H001112.Text = StrConv(H001112.Text, VbStrConv.Narrow)
        If IsNumeric(H001112.Text) = False Then
            H001112.Text = 0
            ' A bad H001112 takes focus over any bad box later in row 12 and in rows 13 to 36,
            ' provided nothing in rows 01 to 11 failed.
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001112
        Else
            H001112.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001112.Text))
        End If
        H001212.Text = StrConv(H001212.Text, VbStrConv.Narrow)
        If IsNumeric(H001212.Text) = False Then
            H001212.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001212
        Else
            H001212.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001212.Text))
        End If
        H001412.Text = StrConv(H001412.Text, VbStrConv.Narrow)
        ' Zero and negatives both pass this test. The check says nothing about whether an amount
        ' is positive or inside any range; it only makes sure every box ends up holding a number.
        If IsNumeric(H001412.Text) = False Then
            H001412.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001412
        Else
            H001412.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001412.Text))
        End If
        H001512.Text = StrConv(H001512.Text, VbStrConv.Narrow)
        If IsNumeric(H001512.Text) = False Then
            H001512.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001512
        Else
            H001512.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001512.Text))
        End If
        H001612.Text = StrConv(H001612.Text, VbStrConv.Narrow)
        If IsNumeric(H001612.Text) = False Then
            H001612.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001612
        Else
            ' The test and Decimal.Parse share the same style and culture, so this call gets only
            ' text that already passed. Changing one of them without the other would break that
            ' pairing.
            H001612.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001612.Text))
        End If
        H001113.Text = StrConv(H001113.Text, VbStrConv.Narrow)
        If IsNumeric(H001113.Text) = False Then
            H001113.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001113
        Else
            H001113.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001113.Text))
        End If
        H001213.Text = StrConv(H001213.Text, VbStrConv.Narrow)
        If IsNumeric(H001213.Text) = False Then
            H001213.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001213
        Else
            H001213.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001213.Text))
        End If
        H001413.Text = StrConv(H001413.Text, VbStrConv.Narrow)
        ' Text pasted with a trailing tab or line break still passes, because the parse allows
        ' white space at both ends. The box then holds the trimmed, formatted amount.
        If IsNumeric(H001413.Text) = False Then
            H001413.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001413
        Else
            H001413.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001413.Text))
        End If
        H001513.Text = StrConv(H001513.Text, VbStrConv.Narrow)
        ' In a culture that groups with commas, a comma is not read as a decimal point. "12,5"
        ' parses as 125 and is shown as "125", not "13".
        If IsNumeric(H001513.Text) = False Then
            H001513.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001513
        Else
            H001513.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001513.Text))
        End If
        H001613.Text = StrConv(H001613.Text, VbStrConv.Narrow)
        If IsNumeric(H001613.Text) = False Then
            H001613.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001613
        Else
            H001613.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001613.Text))
        End If
        H001114.Text = StrConv(H001114.Text, VbStrConv.Narrow)
        If IsNumeric(H001114.Text) = False Then
            H001114.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001114
        Else
            ' For a value such as "1234567.8", this step rounds to 1234568 and writes "1,234,568".
            ' The box never keeps the decimal digits.
            H001114.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001114.Text))
        End If
        H001214.Text = StrConv(H001214.Text, VbStrConv.Narrow)
        If IsNumeric(H001214.Text) = False Then
            H001214.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001214
        Else
            H001214.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001214.Text))
        End If
        H001414.Text = StrConv(H001414.Text, VbStrConv.Narrow)
        If IsNumeric(H001414.Text) = False Then
            H001414.Text = 0
            ' The 14 box comes right after the 12 box in each row. In row 14, a bad H001414 comes
            ' ahead of H001514 and H001614 for focus, but not ahead of H001214.
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001414
        Else
            H001414.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001414.Text))
        End If
        H001514.Text = StrConv(H001514.Text, VbStrConv.Narrow)
        If IsNumeric(H001514.Text) = False Then
            H001514.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001514
        Else
            H001514.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001514.Text))
        End If
        H001614.Text = StrConv(H001614.Text, VbStrConv.Narrow)
        If IsNumeric(H001614.Text) = False Then
            H001614.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001614
        Else
            H001614.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001614.Text))
        End If
        ' H001115 is rewritten even if many boxes before it failed, because no block returns
        ' early. The pass does the same work whether the input is good or bad.
        H001115.Text = StrConv(H001115.Text, VbStrConv.Narrow)
        If IsNumeric(H001115.Text) = False Then
            H001115.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001115
        Else
            H001115.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001115.Text))
        End If
        H001215.Text = StrConv(H001215.Text, VbStrConv.Narrow)
        If IsNumeric(H001215.Text) = False Then
            H001215.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001215
        Else
            H001215.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001215.Text))
        End If
        H001415.Text = StrConv(H001415.Text, VbStrConv.Narrow)
        ' Mixed signs, as in "+-5", fail and give "0".
        If IsNumeric(H001415.Text) = False Then
            H001415.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001415
        Else
            H001415.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001415.Text))
        End If
        H001515.Text = StrConv(H001515.Text, VbStrConv.Narrow)
        If IsNumeric(H001515.Text) = False Then
            H001515.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001515
        Else
            ' A fraction below one half, such as "0.3", passes and is stored as "0", which looks
            ' the same as a rejected entry.
            H001515.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001515.Text))
        End If
        H001615.Text = StrConv(H001615.Text, VbStrConv.Narrow)
        If IsNumeric(H001615.Text) = False Then
            H001615.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001615
        Else
            H001615.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001615.Text))
        End If
        ' Row 16 works like the other rows from 01 to 19. It has five boxes, checked as 11, 12,
        ' 14, 15, 16, and the first failure in that order wins focus for the row.
        H001116.Text = StrConv(H001116.Text, VbStrConv.Narrow)
        If IsNumeric(H001116.Text) = False Then
            H001116.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001116
        Else
            H001116.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001116.Text))
        End If
        H001216.Text = StrConv(H001216.Text, VbStrConv.Narrow)
        If IsNumeric(H001216.Text) = False Then
            H001216.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001216
        Else
            H001216.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001216.Text))
        End If
        H001416.Text = StrConv(H001416.Text, VbStrConv.Narrow)
        If IsNumeric(H001416.Text) = False Then
            H001416.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001416
        Else
            H001416.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001416.Text))
        End If
        H001516.Text = StrConv(H001516.Text, VbStrConv.Narrow)
        If IsNumeric(H001516.Text) = False Then
            H001516.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001516
        Else
            ' Both branches leave the text non-empty, so code that reads this box after the method
            ' returns finds either "0" or a formatted amount.
            H001516.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001516.Text))
        End If
        H001616.Text = StrConv(H001616.Text, VbStrConv.Narrow)
        If IsNumeric(H001616.Text) = False Then
            H001616.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001616
        Else
            H001616.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001616.Text))
        End If
        ' A number written with a full-width minus and full-width commas, such as "－１，２３４", is
        ' narrowed in one call and passes as "-1,234".
        H001117.Text = StrConv(H001117.Text, VbStrConv.Narrow)
        If IsNumeric(H001117.Text) = False Then
            H001117.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001117
        Else
            H001117.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001117.Text))
        End If
        H001217.Text = StrConv(H001217.Text, VbStrConv.Narrow)
        If IsNumeric(H001217.Text) = False Then
            H001217.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001217
        Else
            H001217.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001217.Text))
        End If
        H001417.Text = StrConv(H001417.Text, VbStrConv.Narrow)
        If IsNumeric(H001417.Text) = False Then
            H001417.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001417
        Else
            H001417.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001417.Text))
        End If
        H001517.Text = StrConv(H001517.Text, VbStrConv.Narrow)
        If IsNumeric(H001517.Text) = False Then
            H001517.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001517
        Else
            ' A value below one can end as 1, because "0.9" rounds up and is shown as "1".
            H001517.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001517.Text))
        End If
        H001617.Text = StrConv(H001617.Text, VbStrConv.Narrow)
        If IsNumeric(H001617.Text) = False Then
            H001617.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001617
        Else
            H001617.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001617.Text))
        End If
        ' Rows 18 and 19 are the last ones with five boxes. Rows 20 to 36 below have no 16 box, so
        ' the number of boxes checked per row changes there.
        H001118.Text = StrConv(H001118.Text, VbStrConv.Narrow)
        If IsNumeric(H001118.Text) = False Then
            H001118.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001118
        Else
            H001118.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001118.Text))
        End If
        H001218.Text = StrConv(H001218.Text, VbStrConv.Narrow)
        If IsNumeric(H001218.Text) = False Then
            H001218.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001218
        Else
            H001218.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001218.Text))
        End If
        H001418.Text = StrConv(H001418.Text, VbStrConv.Narrow)
        If IsNumeric(H001418.Text) = False Then
            H001418.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001418
        Else
            H001418.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001418.Text))
        End If
        H001518.Text = StrConv(H001518.Text, VbStrConv.Narrow)
        If IsNumeric(H001518.Text) = False Then
            H001518.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001518
        Else
            H001518.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001518.Text))
        End If
        H001618.Text = StrConv(H001618.Text, VbStrConv.Narrow)
        If IsNumeric(H001618.Text) = False Then
            H001618.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001618
        Else
            H001618.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001618.Text))
        End If
        H001119.Text = StrConv(H001119.Text, VbStrConv.Narrow)
        If IsNumeric(H001119.Text) = False Then
            H001119.Text = 0
            ' If every box up to here passed and only H001119 fails, it becomes the focused box,
            ' even though it sits near the end of the five-box rows.
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001119
        Else
            H001119.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001119.Text))
        End If
        H001219.Text = StrConv(H001219.Text, VbStrConv.Narrow)
        If IsNumeric(H001219.Text) = False Then
            H001219.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001219
        Else
            ' The Decimal parsed here is dropped once it has been formatted. The method returns
            ' only a Boolean, so any code that needs the numbers has to parse the box text again.
            H001219.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001219.Text))
        End If
        H001419.Text = StrConv(H001419.Text, VbStrConv.Narrow)
        If IsNumeric(H001419.Text) = False Then
            H001419.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001419
        Else
            H001419.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001419.Text))
        End If
        H001519.Text = StrConv(H001519.Text, VbStrConv.Narrow)
        If IsNumeric(H001519.Text) = False Then
            H001519.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001519
        Else
            H001519.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001519.Text))
        End If
        ' H001619 is the last box checked in the 16 column. The method checks 95 boxes across rows
        ' 01 to 19, and rows 20 to 36 add 68 more, for 163 in total.
        H001619.Text = StrConv(H001619.Text, VbStrConv.Narrow)
        If IsNumeric(H001619.Text) = False Then
            H001619.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001619
        Else
            H001619.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001619.Text))
        End If
        ' From row 20 through row 36, each row checks four boxes: 11, 12, 14 and 15. No 16 box is
        ' checked for these rows.
        H001120.Text = StrConv(H001120.Text, VbStrConv.Narrow)
        ' In the four-box rows the focus order within a row is 11, 12, 14, 15. A bad H001120
        ' therefore comes ahead of the other three boxes of row 20.
        If IsNumeric(H001120.Text) = False Then
            H001120.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001120
        Else
            H001120.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001120.Text))
        End If
        H001220.Text = StrConv(H001220.Text, VbStrConv.Narrow)
        If IsNumeric(H001220.Text) = False Then
            H001220.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001220
        Else
            H001220.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001220.Text))
        End If
        H001420.Text = StrConv(H001420.Text, VbStrConv.Narrow)
        If IsNumeric(H001420.Text) = False Then
            H001420.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001420
        Else
            H001420.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001420.Text))
        End If
        H001520.Text = StrConv(H001520.Text, VbStrConv.Narrow)
        If IsNumeric(H001520.Text) = False Then
            H001520.Text = 0
            ' A failure in H001520 records focus only when none of the 95 boxes in rows 01 to 19
            ' failed, and none of H001120, H001220 or H001420 did either.
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001520
        Else
            H001520.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001520.Text))
        End If
        H001121.Text = StrConv(H001121.Text, VbStrConv.Narrow)
        If IsNumeric(H001121.Text) = False Then
            H001121.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001121
        Else
            H001121.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001121.Text))
        End If
        H001221.Text = StrConv(H001221.Text, VbStrConv.Narrow)
        If IsNumeric(H001221.Text) = False Then
            H001221.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001221
        Else
            H001221.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001221.Text))
        End If
        H001421.Text = StrConv(H001421.Text, VbStrConv.Narrow)
        If IsNumeric(H001421.Text) = False Then
            H001421.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001421
        Else
            H001421.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001421.Text))
        End If
        H001521.Text = StrConv(H001521.Text, VbStrConv.Narrow)
        If IsNumeric(H001521.Text) = False Then
            H001521.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001521
        Else
            H001521.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001521.Text))
        End If
        ' Rows 20 onward use the same narrowing, test and format steps as the rows above, so every
        ' parse and rounding rule described earlier applies here without change.
        H001122.Text = StrConv(H001122.Text, VbStrConv.Narrow)
        If IsNumeric(H001122.Text) = False Then
            H001122.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001122
        Else
            H001122.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001122.Text))
        End If
        H001222.Text = StrConv(H001222.Text, VbStrConv.Narrow)
        If IsNumeric(H001222.Text) = False Then
            H001222.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001222
        Else
            H001222.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001222.Text))
        End If
        H001422.Text = StrConv(H001422.Text, VbStrConv.Narrow)
        If IsNumeric(H001422.Text) = False Then
            H001422.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001422
        Else
            H001422.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001422.Text))
        End If
        H001522.Text = StrConv(H001522.Text, VbStrConv.Narrow)
        If IsNumeric(H001522.Text) = False Then
            H001522.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001522
        Else
            H001522.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001522.Text))
        End If
        H001123.Text = StrConv(H001123.Text, VbStrConv.Narrow)
        If IsNumeric(H001123.Text) = False Then
            H001123.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001123
        Else
            ' Leading zeros combined with separators, as in "0,012", parse as 12 and are shown as
            ' "12".
            H001123.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001123.Text))
        End If
        H001223.Text = StrConv(H001223.Text, VbStrConv.Narrow)
        If IsNumeric(H001223.Text) = False Then
            H001223.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001223
        Else
            H001223.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001223.Text))
        End If
        H001423.Text = StrConv(H001423.Text, VbStrConv.Narrow)
        If IsNumeric(H001423.Text) = False Then
            H001423.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001423
        Else
            H001423.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001423.Text))
        End If
        H001523.Text = StrConv(H001523.Text, VbStrConv.Narrow)
        If IsNumeric(H001523.Text) = False Then
            H001523.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001523
        Else
            H001523.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001523.Text))
        End If
        H001124.Text = StrConv(H001124.Text, VbStrConv.Narrow)
        If IsNumeric(H001124.Text) = False Then
            ' A failing box gets the Integer 0 as text, and that is exactly what the pattern
            ' prints for zero, so both branches show zero the same way.
            H001124.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001124
        Else
            H001124.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001124.Text))
        End If
        H001224.Text = StrConv(H001224.Text, VbStrConv.Narrow)
        ' An entry such as "1,000円", with a unit character after the digits, fails. The parse
        ' allows nothing after the digits except white space and a sign, so the box becomes "0".
        If IsNumeric(H001224.Text) = False Then
            H001224.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001224
        Else
            H001224.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001224.Text))
        End If
        H001424.Text = StrConv(H001424.Text, VbStrConv.Narrow)
        If IsNumeric(H001424.Text) = False Then
            H001424.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001424
        Else
            H001424.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001424.Text))
        End If
        H001524.Text = StrConv(H001524.Text, VbStrConv.Narrow)
        If IsNumeric(H001524.Text) = False Then
            H001524.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001524
        Else
            H001524.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001524.Text))
        End If
        H001125.Text = StrConv(H001125.Text, VbStrConv.Narrow)
        If IsNumeric(H001125.Text) = False Then
            H001125.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001125
        Else
            H001125.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001125.Text))
        End If
        H001225.Text = StrConv(H001225.Text, VbStrConv.Narrow)
        If IsNumeric(H001225.Text) = False Then
            H001225.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001225
        Else
            H001225.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001225.Text))
        End If
        H001425.Text = StrConv(H001425.Text, VbStrConv.Narrow)
        If IsNumeric(H001425.Text) = False Then
            H001425.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001425
        Else
            H001425.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001425.Text))
        End If
        H001525.Text = StrConv(H001525.Text, VbStrConv.Narrow)
        If IsNumeric(H001525.Text) = False Then
            H001525.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001525
        Else
            H001525.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001525.Text))
        End If
        ' Row 26 is still checked when an earlier row has already failed. Focus cannot move here
        ' in that case, but each box is still set to zero or reformatted, so the page shows
        ' consistent values.
        H001126.Text = StrConv(H001126.Text, VbStrConv.Narrow)
        If IsNumeric(H001126.Text) = False Then
            H001126.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001126
        Else
            H001126.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001126.Text))
        End If
        H001226.Text = StrConv(H001226.Text, VbStrConv.Narrow)
        If IsNumeric(H001226.Text) = False Then
            H001226.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001226
        Else
            H001226.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001226.Text))
        End If
        H001426.Text = StrConv(H001426.Text, VbStrConv.Narrow)
        If IsNumeric(H001426.Text) = False Then
            H001426.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001426
        Else
            H001426.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001426.Text))
        End If
        H001526.Text = StrConv(H001526.Text, VbStrConv.Narrow)
        If IsNumeric(H001526.Text) = False Then
            H001526.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001526
        Else
            H001526.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001526.Text))
        End If
        H001127.Text = StrConv(H001127.Text, VbStrConv.Narrow)
        If IsNumeric(H001127.Text) = False Then
            H001127.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001127
        Else
            H001127.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001127.Text))
        End If
        H001227.Text = StrConv(H001227.Text, VbStrConv.Narrow)
        If IsNumeric(H001227.Text) = False Then
            H001227.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001227
        Else
            H001227.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001227.Text))
        End If
        H001427.Text = StrConv(H001427.Text, VbStrConv.Narrow)
        If IsNumeric(H001427.Text) = False Then
            H001427.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001427
        Else
            H001427.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001427.Text))
        End If
        H001527.Text = StrConv(H001527.Text, VbStrConv.Narrow)
        If IsNumeric(H001527.Text) = False Then
            H001527.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001527
        Else
            H001527.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001527.Text))
        End If
        H001128.Text = StrConv(H001128.Text, VbStrConv.Narrow)
        If IsNumeric(H001128.Text) = False Then
            H001128.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001128
        Else
            ' Amounts much wider than the pattern pass, up to the Decimal limit, and print every
            ' digit with grouping. No maximum length is enforced here.
            H001128.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001128.Text))
        End If
        H001228.Text = StrConv(H001228.Text, VbStrConv.Narrow)
        If IsNumeric(H001228.Text) = False Then
            H001228.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001228
        Else
            H001228.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001228.Text))
        End If
        H001428.Text = StrConv(H001428.Text, VbStrConv.Narrow)
        If IsNumeric(H001428.Text) = False Then
            H001428.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001428
        Else
            H001428.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001428.Text))
        End If
        H001528.Text = StrConv(H001528.Text, VbStrConv.Narrow)
        If IsNumeric(H001528.Text) = False Then
            H001528.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001528
        Else
            H001528.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001528.Text))
        End If
        H001129.Text = StrConv(H001129.Text, VbStrConv.Narrow)
        ' Numerals written in kanji are not digits to the parse, and narrowing leaves them
        ' unchanged, so such text fails and the box becomes "0".
        If IsNumeric(H001129.Text) = False Then
            H001129.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001129
        Else
            H001129.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001129.Text))
        End If
        H001229.Text = StrConv(H001229.Text, VbStrConv.Narrow)
        If IsNumeric(H001229.Text) = False Then
            H001229.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001229
        Else
            H001229.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001229.Text))
        End If
        H001429.Text = StrConv(H001429.Text, VbStrConv.Narrow)
        If IsNumeric(H001429.Text) = False Then
            H001429.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001429
        Else
            H001429.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001429.Text))
        End If
        H001529.Text = StrConv(H001529.Text, VbStrConv.Narrow)
        If IsNumeric(H001529.Text) = False Then
            H001529.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001529
        Else
            H001529.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001529.Text))
        End If
        ' An exponent typed in full-width, such as "１Ｅ３", narrows to "1E3" and still fails,
        ' because the parse style allows no exponent.
        H001130.Text = StrConv(H001130.Text, VbStrConv.Narrow)
        If IsNumeric(H001130.Text) = False Then
            H001130.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001130
        Else
            H001130.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001130.Text))
        End If
        H001230.Text = StrConv(H001230.Text, VbStrConv.Narrow)
        If IsNumeric(H001230.Text) = False Then
            H001230.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001230
        Else
            H001230.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001230.Text))
        End If
        H001430.Text = StrConv(H001430.Text, VbStrConv.Narrow)
        If IsNumeric(H001430.Text) = False Then
            H001430.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001430
        Else
            H001430.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001430.Text))
        End If
        H001530.Text = StrConv(H001530.Text, VbStrConv.Narrow)
        If IsNumeric(H001530.Text) = False Then
            H001530.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001530
        Else
            H001530.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001530.Text))
        End If
        ' A trailing full-width sign, as in "３００－", is narrowed to "300-" and shown as "-300".
        H001131.Text = StrConv(H001131.Text, VbStrConv.Narrow)
        If IsNumeric(H001131.Text) = False Then
            H001131.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001131
        Else
            H001131.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001131.Text))
        End If
        H001231.Text = StrConv(H001231.Text, VbStrConv.Narrow)
        If IsNumeric(H001231.Text) = False Then
            H001231.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001231
        Else
            H001231.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001231.Text))
        End If
        H001431.Text = StrConv(H001431.Text, VbStrConv.Narrow)
        If IsNumeric(H001431.Text) = False Then
            H001431.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001431
        Else
            H001431.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001431.Text))
        End If
        H001531.Text = StrConv(H001531.Text, VbStrConv.Narrow)
        If IsNumeric(H001531.Text) = False Then
            H001531.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001531
        Else
            H001531.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001531.Text))
        End If
        H001132.Text = StrConv(H001132.Text, VbStrConv.Narrow)
        If IsNumeric(H001132.Text) = False Then
            H001132.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001132
        Else
            H001132.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001132.Text))
        End If
        H001232.Text = StrConv(H001232.Text, VbStrConv.Narrow)
        If IsNumeric(H001232.Text) = False Then
            H001232.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001232
        Else
            H001232.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001232.Text))
        End If
        H001432.Text = StrConv(H001432.Text, VbStrConv.Narrow)
        If IsNumeric(H001432.Text) = False Then
            H001432.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001432
        Else
            H001432.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001432.Text))
        End If
        H001532.Text = StrConv(H001532.Text, VbStrConv.Narrow)
        If IsNumeric(H001532.Text) = False Then
            H001532.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001532
        Else
            H001532.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001532.Text))
        End If
        H001133.Text = StrConv(H001133.Text, VbStrConv.Narrow)
        If IsNumeric(H001133.Text) = False Then
            H001133.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001133
        Else
            ' A value with misplaced separators and a fraction, such as "12,34.56", parses as
            ' 1234.56 and is shown as "1,235".
            H001133.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001133.Text))
        End If
        H001233.Text = StrConv(H001233.Text, VbStrConv.Narrow)
        If IsNumeric(H001233.Text) = False Then
            H001233.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001233
        Else
            H001233.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001233.Text))
        End If
        H001433.Text = StrConv(H001433.Text, VbStrConv.Narrow)
        If IsNumeric(H001433.Text) = False Then
            H001433.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001433
        Else
            H001433.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001433.Text))
        End If
        H001533.Text = StrConv(H001533.Text, VbStrConv.Narrow)
        If IsNumeric(H001533.Text) = False Then
            H001533.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001533
        Else
            H001533.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001533.Text))
        End If
        ' Boxes in row 34 are only checked for numeric text. No box is compared with another, so
        ' no total or rule across boxes is applied in this pass.
        H001134.Text = StrConv(H001134.Text, VbStrConv.Narrow)
        If IsNumeric(H001134.Text) = False Then
            H001134.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001134
        Else
            H001134.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001134.Text))
        End If
        H001234.Text = StrConv(H001234.Text, VbStrConv.Narrow)
        If IsNumeric(H001234.Text) = False Then
            H001234.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001234
        Else
            H001234.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001234.Text))
        End If
        H001434.Text = StrConv(H001434.Text, VbStrConv.Narrow)
        If IsNumeric(H001434.Text) = False Then
            H001434.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001434
        Else
            ' This box holds the rounded amount once the method returns, so any later step reads
            ' the whole number, not the fraction that was typed.
            H001434.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001434.Text))
        End If
        H001534.Text = StrConv(H001534.Text, VbStrConv.Narrow)
        If IsNumeric(H001534.Text) = False Then
            H001534.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001534
        Else
            H001534.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001534.Text))
        End If
        H001135.Text = StrConv(H001135.Text, VbStrConv.Narrow)
        If IsNumeric(H001135.Text) = False Then
            H001135.Text = 0
            ' Row 35 follows the same four-box pattern. A bad H001135 comes ahead of H001235,
            ' H001435 and H001535 for focus, and of no box in an earlier row.
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001135
        Else
            H001135.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001135.Text))
        End If
        H001235.Text = StrConv(H001235.Text, VbStrConv.Narrow)
        If IsNumeric(H001235.Text) = False Then
            H001235.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001235
        Else
            H001235.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001235.Text))
        End If
        H001435.Text = StrConv(H001435.Text, VbStrConv.Narrow)
        If IsNumeric(H001435.Text) = False Then
            H001435.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001435
        Else
            H001435.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001435.Text))
        End If
        H001535.Text = StrConv(H001535.Text, VbStrConv.Narrow)
        If IsNumeric(H001535.Text) = False Then
            H001535.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001535
        Else
            H001535.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001535.Text))
        End If
        ' Row 36 is the last row checked. A row added after it would have the lowest focus
        ' priority of all, unless its blocks were placed earlier in the sequence.
        H001136.Text = StrConv(H001136.Text, VbStrConv.Narrow)
        If IsNumeric(H001136.Text) = False Then
            H001136.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001136
        Else
            H001136.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001136.Text))
        End If
        H001236.Text = StrConv(H001236.Text, VbStrConv.Narrow)
        If IsNumeric(H001236.Text) = False Then
            H001236.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001236
        Else
            H001236.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001236.Text))
        End If
        ' A full-width plus sign, as in "＋８００", narrows to "+800" and is shown as "800".
        H001436.Text = StrConv(H001436.Text, VbStrConv.Narrow)
        If IsNumeric(H001436.Text) = False Then
            H001436.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001436
        Else
            H001436.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001436.Text))
        End If
        H001536.Text = StrConv(H001536.Text, VbStrConv.Narrow)
        ' H001536 is the last box tested, so it takes focus only when all of the other 162 boxes
        ' passed.
        If IsNumeric(H001536.Text) = False Then
            H001536.Text = 0
            If Check_Flg = False Then Check_Flg = True : Selected_Txt = H001536
        Else
            ' After this assignment the pass is complete, and Check_Flg tells the code below
            ' whether any of the 163 boxes failed.
            H001536.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H001536.Text))
        End If


        ' This is reached only after every box has been rewritten. A new amount box needs its own
        ' block above this point, and its position sets its priority for focus.
        If Check_Flg = True Then
            ' One message covers any number of invalid boxes. The title means "Data check", and
            ' the text asks the user to review what was entered.
            JMsgBox("データチェック", "入力内容を確認して下さい。")
            ' Selected_Txt cannot be Nothing here, because it was assigned when Check_Flg first
            ' became True. Control.Focus in ASP.NET applies the focus on the page sent back to the
            ' browser, so the caret lands on the first bad box.
            Selected_Txt.Focus()
            ' The boxes have already been rewritten, so the user sees "0" in every bad box and
            ' separators in every good one.
            Return False
        Else
            ' Every box now holds text with group separators, such as "1,234,567". Code that reads
            ' these values later has to accept the separators when it parses them.
            Return True
        End If

    End Function

End Class
