Imports SELNETIX.ClsCommon
Imports System.Data.OleDb
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports iTextSharp.text.html

Partial Public Class H05画
    Inherits System.Web.UI.Page

    '' 入力チェック
    Private Function Gamen_Check() As Boolean
        ' Numeric test used by every box below. It accepts the same text that Decimal.Parse reads
        ' (Number style, current culture), so the formatting step only ever sees text it can parse.
        Dim parsedValue As Decimal
        ' The local name IsNumeric hides the Visual Basic IsNumeric function inside this method,
        ' so every test below uses this Decimal rule. Because the rule is Number style,
        ' surrounding spaces and a leading or trailing sign are accepted, so " 12 " passes and
        ' "5-" is read as -5.
        Dim IsNumeric As Func(Of String, Boolean) = Function(s As String) Decimal.TryParse(s, parsedValue)
        ' Each of the 17 rows nn has the same cells. H0011nn is a whole number and H0015nn is a
        ' whole number with group separators. H0017nn is a number with one decimal place, and
        ' H0012nn to H0014nn and H0016nn are text. Every cell is rewritten even after an error is
        ' found, so when the warning appears all bad number cells already show 0. The result stays
        ' False on every path except the last line.
        Gamen_Check = False
        ' errSw alone decides the result. One bad number cell in any of the seventeen rows makes
        ' the function return False, however many other cells pass.
        Dim errSw As Boolean = False
        ' This is set in the same branch that sets errSw, so it is never Nothing when errSw is
        ' True. The Focus call below relies on that.
        Dim errCon As TextBox = Nothing


        ' The narrowed text is written back to the cell even when it is valid, so full-width input
        ' is kept as half-width.
        H001101.Text = StrConv(H001101.Text, VbStrConv.Narrow)
        ' A blank cell is not numeric, so leaving any number cell empty counts as an error and
        ' resets it to 0. The narrowing on the line above must run first, so that full-width
        ' digits pass this test.
        If Not IsNumeric(H001101.Text) Then
            ' The integer 0 becomes the text "0" on assignment. The rejected entry is discarded,
            ' so after the warning the user sees 0 rather than what was typed.
            H001101.Text = 0
            ' Only the first bad cell is remembered: rows 01 to 17 in order, and within a row
            ' columns 1, 5, then 7. Later bad cells are still reset but do not move the focus
            ' target.
            If errSw = False Then
                ' From here on, errSw being True stops the branches in all later cells from
                ' replacing errCon.
                errSw = True
                errCon = H001101
            End If
        Else
            ' "#0" rounds to a whole number with no group separators. For example, "12.6" becomes
            ' "13" and "1234" stays "1234".
            H001101.Text = String.Format("{0:#0}", Decimal.Parse(H001101.Text))
        End If
        ' Text cells never raise an error. They are only passed through StrCut with the box's
        ' MaxLength, and unlike the number cells they are not narrowed.
        H001201.Text = StrCut(H001201.Text, H001201.MaxLength)
        ' Each text cell is cut to its own MaxLength, so the limit for a text column is whatever
        ' the page gives that particular box, and rows can differ if their boxes differ.
        H001301.Text = StrCut(H001301.Text, H001301.MaxLength)
        H001401.Text = StrCut(H001401.Text, H001401.MaxLength)
        ' Narrowing lets full-width digits and commas through. For example, "１，２３４" becomes
        ' "1,234", which the test accepts under a culture whose group separator is a comma, and
        ' the format then writes "1,234" back.
        H001501.Text = StrConv(H001501.Text, VbStrConv.Narrow)
        ' A cell that already shows "1,234" from an earlier check parses again, because Number
        ' style allows group separators. A form submitted twice without edits therefore passes
        ' this cell both times.
        If Not IsNumeric(H001501.Text) Then
            H001501.Text = 0
            If errSw = False Then
                errSw = True
                errCon = H001501
            End If
        Else
            ' "#,##0" rounds to a whole number and inserts group separators. For example,
            ' "1234567" becomes "1,234,567" and "0.4" becomes "0". Decimal.Parse accepts the
            ' separators this format writes.
            H001501.Text = String.Format("{0:#,##0}", Decimal.Parse(H001501.Text))
        End If
        H001601.Text = StrCut(H001601.Text, H001601.MaxLength)
        ' The one-decimal column accepts a sign like the others. For example, "-5" becomes "-5.0".
        H001701.Text = StrConv(H001701.Text, VbStrConv.Narrow)
        ' Number style does not allow an exponent, so "1e3" fails here and the cell is reset to 0.
        If Not IsNumeric(H001701.Text) Then
            H001701.Text = 0
            If errSw = False Then
                errSw = True
                errCon = H001701
            End If
        Else
            ' "#0.0" always shows exactly one decimal place. For example, "3.14" becomes "3.1" and
            ' "5" becomes "5.0".
            H001701.Text = String.Format("{0:#0.0}", Decimal.Parse(H001701.Text))
        End If
        ' Row 02 onward repeats row 01 cell for cell. A change to one row's rule or format has to
        ' be repeated in all seventeen rows.
        H001102.Text = StrConv(H001102.Text, VbStrConv.Narrow)
        ' Row 02's first cell becomes the focus target only when every number cell of row 01
        ' passed.
        If Not IsNumeric(H001102.Text) Then
            H001102.Text = 0
            If errSw = False Then
                errSw = True
                errCon = H001102
            End If
        Else
            ' Rounding here is to the nearest whole number. For example, "-7.8" becomes "-8".
            H001102.Text = String.Format("{0:#0}", Decimal.Parse(H001102.Text))
        End If
        H001202.Text = StrCut(H001202.Text, H001202.MaxLength)
        H001302.Text = StrCut(H001302.Text, H001302.MaxLength)
        H001402.Text = StrCut(H001402.Text, H001402.MaxLength)
        H001502.Text = StrConv(H001502.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001502.Text) Then
            ' Number style does not allow a currency symbol, so an entry such as "¥100" counts as
            ' bad and is reset to 0.
            H001502.Text = 0
            If errSw = False Then
                errSw = True
                errCon = H001502
            End If
        Else
            ' Full-width input is first narrowed. For example, "１２３４" becomes "1234" and is then
            ' written back as "1,234".
            H001502.Text = String.Format("{0:#,##0}", Decimal.Parse(H001502.Text))
        End If
        H001602.Text = StrCut(H001602.Text, H001602.MaxLength)
        H001702.Text = StrConv(H001702.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001702.Text) Then
            H001702.Text = 0
            If errSw = False Then
                errSw = True
                errCon = H001702
            End If
        Else
            ' Small fractions can vanish in this format. For example, "0.04" becomes "0.0".
            H001702.Text = String.Format("{0:#0.0}", Decimal.Parse(H001702.Text))
        End If
        H001103.Text = StrConv(H001103.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001103.Text) Then
            ' A reset cell holds "0", which passes the test. If the user presses the button again
            ' without editing, the check succeeds and the zeros go forward as real values.
            H001103.Text = 0
            If errSw = False Then
                errSw = True
                errCon = H001103
            End If
        Else
            ' Surrounding white space is allowed by the test and dropped by the format. For
            ' example, " 12 " becomes "12".
            H001103.Text = String.Format("{0:#0}", Decimal.Parse(H001103.Text))
        End If
        H001203.Text = StrCut(H001203.Text, H001203.MaxLength)
        H001303.Text = StrCut(H001303.Text, H001303.MaxLength)
        H001403.Text = StrCut(H001403.Text, H001403.MaxLength)
        H001503.Text = StrConv(H001503.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001503.Text) Then
            H001503.Text = 0
            If errSw = False Then
                errSw = True
                errCon = H001503
            End If
        Else
            H001503.Text = String.Format("{0:#,##0}", Decimal.Parse(H001503.Text))
        End If
        H001603.Text = StrCut(H001603.Text, H001603.MaxLength)
        H001703.Text = StrConv(H001703.Text, VbStrConv.Narrow)
        ' Number style does not allow parentheses, so "(5)" fails and is reset to 0, while "-5"
        ' and "5-" both pass.
        If Not IsNumeric(H001703.Text) Then
            H001703.Text = 0
            If errSw = False Then
                errSw = True
                errCon = H001703
            End If
        Else
            H001703.Text = String.Format("{0:#0.0}", Decimal.Parse(H001703.Text))
        End If
        H001104.Text = StrConv(H001104.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001104.Text) Then
            H001104.Text = 0
            If errSw = False Then
                errSw = True
                errCon = H001104
            End If
        Else
            ' A trailing sign is accepted. For example, "5-" is parsed as -5 and written back as
            ' "-5".
            H001104.Text = String.Format("{0:#0}", Decimal.Parse(H001104.Text))
        End If
        H001204.Text = StrCut(H001204.Text, H001204.MaxLength)
        H001304.Text = StrCut(H001304.Text, H001304.MaxLength)
        H001404.Text = StrCut(H001404.Text, H001404.MaxLength)
        H001504.Text = StrConv(H001504.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001504.Text) Then
            H001504.Text = 0
            If errSw = False Then
                errSw = True
                errCon = H001504
            End If
        Else
            H001504.Text = String.Format("{0:#,##0}", Decimal.Parse(H001504.Text))
        End If
        H001604.Text = StrCut(H001604.Text, H001604.MaxLength)
        H001704.Text = StrConv(H001704.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001704.Text) Then
            H001704.Text = 0
            If errSw = False Then
                errSw = True
                errCon = H001704
            End If
        Else
            H001704.Text = String.Format("{0:#0.0}", Decimal.Parse(H001704.Text))
        End If
        H001105.Text = StrConv(H001105.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001105.Text) Then
            H001105.Text = 0
            If errSw = False Then
                errSw = True
                errCon = H001105
            End If
        Else
            ' Values beyond Decimal's range also fail the test. A 1 followed by twenty-nine zeros
            ' cannot be parsed, so that cell becomes 0 and counts as an error.
            H001105.Text = String.Format("{0:#0}", Decimal.Parse(H001105.Text))
        End If
        H001205.Text = StrCut(H001205.Text, H001205.MaxLength)
        H001305.Text = StrCut(H001305.Text, H001305.MaxLength)
        H001405.Text = StrCut(H001405.Text, H001405.MaxLength)
        H001505.Text = StrConv(H001505.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001505.Text) Then
            H001505.Text = 0
            If errSw = False Then
                errSw = True
                errCon = H001505
            End If
        Else
            H001505.Text = String.Format("{0:#,##0}", Decimal.Parse(H001505.Text))
        End If
        H001605.Text = StrCut(H001605.Text, H001605.MaxLength)
        H001705.Text = StrConv(H001705.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001705.Text) Then
            H001705.Text = 0
            If errSw = False Then
                errSw = True
                errCon = H001705
            End If
        Else
            H001705.Text = String.Format("{0:#0.0}", Decimal.Parse(H001705.Text))
        End If
        H001106.Text = StrConv(H001106.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001106.Text) Then
            H001106.Text = 0
            If errSw = False Then
                errSw = True
                errCon = H001106
            End If
        Else
            H001106.Text = String.Format("{0:#0}", Decimal.Parse(H001106.Text))
        End If
        H001206.Text = StrCut(H001206.Text, H001206.MaxLength)
        H001306.Text = StrCut(H001306.Text, H001306.MaxLength)
        H001406.Text = StrCut(H001406.Text, H001406.MaxLength)
        H001506.Text = StrConv(H001506.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001506.Text) Then
            H001506.Text = 0
            If errSw = False Then
                errSw = True
                errCon = H001506
            End If
        Else
            H001506.Text = String.Format("{0:#,##0}", Decimal.Parse(H001506.Text))
        End If
        H001606.Text = StrCut(H001606.Text, H001606.MaxLength)
        H001706.Text = StrConv(H001706.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001706.Text) Then
            H001706.Text = 0
            If errSw = False Then
                errSw = True
                errCon = H001706
            End If
        Else
            H001706.Text = String.Format("{0:#0.0}", Decimal.Parse(H001706.Text))
        End If
        H001107.Text = StrConv(H001107.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001107.Text) Then
            H001107.Text = 0
            If errSw = False Then
                errSw = True
                errCon = H001107
            End If
        Else
            H001107.Text = String.Format("{0:#0}", Decimal.Parse(H001107.Text))
        End If
        H001207.Text = StrCut(H001207.Text, H001207.MaxLength)
        H001307.Text = StrCut(H001307.Text, H001307.MaxLength)
        H001407.Text = StrCut(H001407.Text, H001407.MaxLength)
        H001507.Text = StrConv(H001507.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001507.Text) Then
            H001507.Text = 0
            If errSw = False Then
                errSw = True
                errCon = H001507
            End If
        Else
            H001507.Text = String.Format("{0:#,##0}", Decimal.Parse(H001507.Text))
        End If
        H001607.Text = StrCut(H001607.Text, H001607.MaxLength)
        H001707.Text = StrConv(H001707.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001707.Text) Then
            H001707.Text = 0
            If errSw = False Then
                errSw = True
                errCon = H001707
            End If
        Else
            H001707.Text = String.Format("{0:#0.0}", Decimal.Parse(H001707.Text))
        End If
        H001108.Text = StrConv(H001108.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001108.Text) Then
            H001108.Text = 0
            If errSw = False Then
                errSw = True
                errCon = H001108
            End If
        Else
            H001108.Text = String.Format("{0:#0}", Decimal.Parse(H001108.Text))
        End If
        H001208.Text = StrCut(H001208.Text, H001208.MaxLength)
        H001308.Text = StrCut(H001308.Text, H001308.MaxLength)
        H001408.Text = StrCut(H001408.Text, H001408.MaxLength)
        H001508.Text = StrConv(H001508.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001508.Text) Then
            H001508.Text = 0
            If errSw = False Then
                errSw = True
                errCon = H001508
            End If
        Else
            H001508.Text = String.Format("{0:#,##0}", Decimal.Parse(H001508.Text))
        End If
        H001608.Text = StrCut(H001608.Text, H001608.MaxLength)
        H001708.Text = StrConv(H001708.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001708.Text) Then
            H001708.Text = 0
            If errSw = False Then
                errSw = True
                errCon = H001708
            End If
        Else
            H001708.Text = String.Format("{0:#0.0}", Decimal.Parse(H001708.Text))
        End If
        H001109.Text = StrConv(H001109.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001109.Text) Then
            H001109.Text = 0
            If errSw = False Then
                errSw = True
                errCon = H001109
            End If
        Else
            H001109.Text = String.Format("{0:#0}", Decimal.Parse(H001109.Text))
        End If
        H001209.Text = StrCut(H001209.Text, H001209.MaxLength)
        H001309.Text = StrCut(H001309.Text, H001309.MaxLength)
        H001409.Text = StrCut(H001409.Text, H001409.MaxLength)
        H001509.Text = StrConv(H001509.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001509.Text) Then
            H001509.Text = 0
            If errSw = False Then
                errSw = True
                errCon = H001509
            End If
        Else
            H001509.Text = String.Format("{0:#,##0}", Decimal.Parse(H001509.Text))
        End If
        H001609.Text = StrCut(H001609.Text, H001609.MaxLength)
        H001709.Text = StrConv(H001709.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001709.Text) Then
            H001709.Text = 0
            If errSw = False Then
                ' By this point errSw stays True once it is set, because nothing in the method
                ' ever clears it.
                errSw = True
                errCon = H001709
            End If
        Else
            H001709.Text = String.Format("{0:#0.0}", Decimal.Parse(H001709.Text))
        End If
        H001110.Text = StrConv(H001110.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001110.Text) Then
            H001110.Text = 0
            If errSw = False Then
                errSw = True
                errCon = H001110
            End If
        Else
            H001110.Text = String.Format("{0:#0}", Decimal.Parse(H001110.Text))
        End If
        H001210.Text = StrCut(H001210.Text, H001210.MaxLength)
        H001310.Text = StrCut(H001310.Text, H001310.MaxLength)
        H001410.Text = StrCut(H001410.Text, H001410.MaxLength)
        H001510.Text = StrConv(H001510.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001510.Text) Then
            H001510.Text = 0
            If errSw = False Then
                errSw = True
                errCon = H001510
            End If
        Else
            H001510.Text = String.Format("{0:#,##0}", Decimal.Parse(H001510.Text))
        End If
        H001610.Text = StrCut(H001610.Text, H001610.MaxLength)
        H001710.Text = StrConv(H001710.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001710.Text) Then
            H001710.Text = 0
            If errSw = False Then
                errSw = True
                errCon = H001710
            End If
        Else
            H001710.Text = String.Format("{0:#0.0}", Decimal.Parse(H001710.Text))
        End If
        H001111.Text = StrConv(H001111.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001111.Text) Then
            H001111.Text = 0
            If errSw = False Then
                errSw = True
                errCon = H001111
            End If
        Else
            H001111.Text = String.Format("{0:#0}", Decimal.Parse(H001111.Text))
        End If
        H001211.Text = StrCut(H001211.Text, H001211.MaxLength)
        H001311.Text = StrCut(H001311.Text, H001311.MaxLength)
        H001411.Text = StrCut(H001411.Text, H001411.MaxLength)
        H001511.Text = StrConv(H001511.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001511.Text) Then
            H001511.Text = 0
            If errSw = False Then
                errSw = True
                errCon = H001511
            End If
        Else
            H001511.Text = String.Format("{0:#,##0}", Decimal.Parse(H001511.Text))
        End If
        H001611.Text = StrCut(H001611.Text, H001611.MaxLength)
        H001711.Text = StrConv(H001711.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001711.Text) Then
            H001711.Text = 0
            If errSw = False Then
                errSw = True
                errCon = H001711
            End If
        Else
            H001711.Text = String.Format("{0:#0.0}", Decimal.Parse(H001711.Text))
        End If
        H001112.Text = StrConv(H001112.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001112.Text) Then
            H001112.Text = 0
            If errSw = False Then
                errSw = True
                errCon = H001112
            End If
        Else
            H001112.Text = String.Format("{0:#0}", Decimal.Parse(H001112.Text))
        End If
        H001212.Text = StrCut(H001212.Text, H001212.MaxLength)
        H001312.Text = StrCut(H001312.Text, H001312.MaxLength)
        H001412.Text = StrCut(H001412.Text, H001412.MaxLength)
        H001512.Text = StrConv(H001512.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001512.Text) Then
            H001512.Text = 0
            If errSw = False Then
                errSw = True
                errCon = H001512
            End If
        Else
            H001512.Text = String.Format("{0:#,##0}", Decimal.Parse(H001512.Text))
        End If
        H001612.Text = StrCut(H001612.Text, H001612.MaxLength)
        H001712.Text = StrConv(H001712.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001712.Text) Then
            H001712.Text = 0
            If errSw = False Then
                errSw = True
                errCon = H001712
            End If
        Else
            H001712.Text = String.Format("{0:#0.0}", Decimal.Parse(H001712.Text))
        End If
        H001113.Text = StrConv(H001113.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001113.Text) Then
            H001113.Text = 0
            If errSw = False Then
                errSw = True
                errCon = H001113
            End If
        Else
            H001113.Text = String.Format("{0:#0}", Decimal.Parse(H001113.Text))
        End If
        H001213.Text = StrCut(H001213.Text, H001213.MaxLength)
        H001313.Text = StrCut(H001313.Text, H001313.MaxLength)
        H001413.Text = StrCut(H001413.Text, H001413.MaxLength)
        H001513.Text = StrConv(H001513.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001513.Text) Then
            H001513.Text = 0
            If errSw = False Then
                errSw = True
                errCon = H001513
            End If
        Else
            H001513.Text = String.Format("{0:#,##0}", Decimal.Parse(H001513.Text))
        End If
        H001613.Text = StrCut(H001613.Text, H001613.MaxLength)
        H001713.Text = StrConv(H001713.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001713.Text) Then
            H001713.Text = 0
            If errSw = False Then
                errSw = True
                errCon = H001713
            End If
        Else
            H001713.Text = String.Format("{0:#0.0}", Decimal.Parse(H001713.Text))
        End If
        H001114.Text = StrConv(H001114.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001114.Text) Then
            H001114.Text = 0
            If errSw = False Then
                errSw = True
                errCon = H001114
            End If
        Else
            H001114.Text = String.Format("{0:#0}", Decimal.Parse(H001114.Text))
        End If
        H001214.Text = StrCut(H001214.Text, H001214.MaxLength)
        H001314.Text = StrCut(H001314.Text, H001314.MaxLength)
        H001414.Text = StrCut(H001414.Text, H001414.MaxLength)
        H001514.Text = StrConv(H001514.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001514.Text) Then
            H001514.Text = 0
            If errSw = False Then
                errSw = True
                errCon = H001514
            End If
        Else
            H001514.Text = String.Format("{0:#,##0}", Decimal.Parse(H001514.Text))
        End If
        H001614.Text = StrCut(H001614.Text, H001614.MaxLength)
        H001714.Text = StrConv(H001714.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001714.Text) Then
            H001714.Text = 0
            If errSw = False Then
                errSw = True
                errCon = H001714
            End If
        Else
            H001714.Text = String.Format("{0:#0.0}", Decimal.Parse(H001714.Text))
        End If
        H001115.Text = StrConv(H001115.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001115.Text) Then
            H001115.Text = 0
            If errSw = False Then
                errSw = True
                errCon = H001115
            End If
        Else
            H001115.Text = String.Format("{0:#0}", Decimal.Parse(H001115.Text))
        End If
        H001215.Text = StrCut(H001215.Text, H001215.MaxLength)
        H001315.Text = StrCut(H001315.Text, H001315.MaxLength)
        H001415.Text = StrCut(H001415.Text, H001415.MaxLength)
        H001515.Text = StrConv(H001515.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001515.Text) Then
            H001515.Text = 0
            If errSw = False Then
                errSw = True
                errCon = H001515
            End If
        Else
            H001515.Text = String.Format("{0:#,##0}", Decimal.Parse(H001515.Text))
        End If
        H001615.Text = StrCut(H001615.Text, H001615.MaxLength)
        H001715.Text = StrConv(H001715.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001715.Text) Then
            H001715.Text = 0
            If errSw = False Then
                errSw = True
                errCon = H001715
            End If
        Else
            H001715.Text = String.Format("{0:#0.0}", Decimal.Parse(H001715.Text))
        End If
        H001116.Text = StrConv(H001116.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001116.Text) Then
            H001116.Text = 0
            If errSw = False Then
                errSw = True
                errCon = H001116
            End If
        Else
            H001116.Text = String.Format("{0:#0}", Decimal.Parse(H001116.Text))
        End If
        H001216.Text = StrCut(H001216.Text, H001216.MaxLength)
        H001316.Text = StrCut(H001316.Text, H001316.MaxLength)
        H001416.Text = StrCut(H001416.Text, H001416.MaxLength)
        H001516.Text = StrConv(H001516.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001516.Text) Then
            H001516.Text = 0
            If errSw = False Then
                errSw = True
                errCon = H001516
            End If
        Else
            H001516.Text = String.Format("{0:#,##0}", Decimal.Parse(H001516.Text))
        End If
        H001616.Text = StrCut(H001616.Text, H001616.MaxLength)
        H001716.Text = StrConv(H001716.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001716.Text) Then
            H001716.Text = 0
            If errSw = False Then
                errSw = True
                errCon = H001716
            End If
        Else
            H001716.Text = String.Format("{0:#0.0}", Decimal.Parse(H001716.Text))
        End If
        H001117.Text = StrConv(H001117.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001117.Text) Then
            H001117.Text = 0
            If errSw = False Then
                errSw = True
                errCon = H001117
            End If
        Else
            H001117.Text = String.Format("{0:#0}", Decimal.Parse(H001117.Text))
        End If
        H001217.Text = StrCut(H001217.Text, H001217.MaxLength)
        H001317.Text = StrCut(H001317.Text, H001317.MaxLength)
        H001417.Text = StrCut(H001417.Text, H001417.MaxLength)
        H001517.Text = StrConv(H001517.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001517.Text) Then
            H001517.Text = 0
            If errSw = False Then
                errSw = True
                errCon = H001517
            End If
        Else
            H001517.Text = String.Format("{0:#,##0}", Decimal.Parse(H001517.Text))
        End If
        H001617.Text = StrCut(H001617.Text, H001617.MaxLength)
        H001717.Text = StrConv(H001717.Text, VbStrConv.Narrow)
        If Not IsNumeric(H001717.Text) Then
            H001717.Text = 0
            If errSw = False Then
                errSw = True
                errCon = H001717
            End If
        Else
            H001717.Text = String.Format("{0:#0.0}", Decimal.Parse(H001717.Text))
        End If

        ' Only one warning is shown, however many cells failed.
        If errSw = True Then
            ' JMsgBox puts a browser alert on the page that is sent back. It shows the title and
            ' the message on two lines.
            JMsgBox("データチェック", "入力内容を確認して下さい。")
            ' Focus goes to the earliest bad cell in row order, not to the one the user last
            ' edited.
            errCon.Focus()
            ' The function returns False here. The cells keep their rewritten values, so the page
            ' comes back with bad number cells at 0 and text already shortened.
            Exit Function
        End If

        ' This line is reached only when every number cell parsed. Text cells that were shortened
        ' still count as passing.
        Gamen_Check = True

    End Function


End Class
