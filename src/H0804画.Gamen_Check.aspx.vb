' Cleans up and validates a fixed set of numeric text boxes on the page, on the server. Each box's
' text is turned from full-width into half-width characters and then tested as a decimal. A box
' that passes is rewritten with thousands separators; a box that fails is reset to "0". The boxes
' are checked one after another in a fixed order, and two locals remember whether anything failed
' and which box failed first. After the last box, any failure shows one message, moves focus to
' that first failing box and makes Gamen_Check return False, while the rewritten texts stay on the
' page either way.
Imports System.Web.UI
Imports System.Web.UI.WebControls

Partial Public Class H0804画
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Returns True only when no box failed the numeric test. The text boxes are changed in place
    ''' whatever the result, so a caller that stops on False still shows the user the zeroed and
    ''' regrouped values.
    ''' </summary>
    Private Function Gamen_Check() As Boolean

        ' Set on the first failure and never cleared. It also serves as the "focus already chosen"
        ' marker for all later blocks.
        Dim bErr As Boolean = False
        ' Holds the first failing box. It stays Nothing until bErr turns True, and both are set
        ' together in each block, so the final block never calls Focus on Nothing.
        Dim objFocus As Control = Nothing
        ' Numeric test used by every box below. It accepts the same text that Decimal.Parse reads
        ' (Number style, current culture), so the formatting step only ever sees text it can parse.
        Dim parsedValue As Decimal
        ' This local name hides the Visual Basic IsNumeric function inside this method, so each
        ' check below goes through Decimal.TryParse. Empty or blank text, letters, or a value
        ' beyond the Decimal range all give False here.
        Dim IsNumeric As Func(Of String, Boolean) = Function(s As String) Decimal.TryParse(s, parsedValue)

        ' StrConv with Narrow turns full-width characters typed through an input method into
        ' half-width ones before the test. For example, "１２，３４５" becomes "12,345", which then
        ' passes instead of being reset.
        H0011.Text = StrConv(H0011.Text, VbStrConv.Narrow)
        ' A failing box is always overwritten, even when an earlier box has already failed; only
        ' the choice of focus is limited to the first failure.
        If IsNumeric(H0011.Text) = False Then
            ' The Integer 0 is converted implicitly to the String "0". The user sees 0 in place of
            ' what they typed, and a later run of this check passes on that box.
            H0011.Text = 0
            ' This guard keeps focus on the earliest failing box in block order. For example, if
            ' H0012 and H0031 both fail, objFocus stays H0012.
            If bErr = False Then
                bErr = True
                objFocus = H0011
            End If
        Else
            ' The custom format groups the integer part with the current culture's separator and
            ' rounds away the fraction. "1234567.6" becomes "1,234,568", and "0" stays "0" because
            ' of the closing 0 placeholder. The grouped text parses again under the same rules, so
            ' running the check a second time leaves the value unchanged.
            H0011.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0011.Text))
        End If

        ' This block repeats the narrow, test and reset-or-format steps from the block above for
        ' the next box. A change to the rule has to be made in every block to keep the boxes
        ' alike.
        H0012.Text = StrConv(H0012.Text, VbStrConv.Narrow)
        If IsNumeric(H0012.Text) = False Then
            H0012.Text = 0
            If bErr = False Then
                bErr = True
                objFocus = H0012
            End If
        Else
            H0012.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0012.Text))
        End If

        H0014.Text = StrConv(H0014.Text, VbStrConv.Narrow)
        If IsNumeric(H0014.Text) = False Then
            H0014.Text = 0
            If bErr = False Then
                bErr = True
                objFocus = H0014
            End If
        Else
            H0014.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0014.Text))
        End If

        H0015.Text = StrConv(H0015.Text, VbStrConv.Narrow)
        If IsNumeric(H0015.Text) = False Then
            H0015.Text = 0
            If bErr = False Then
                bErr = True
                objFocus = H0015
            End If
        Else
            H0015.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0015.Text))
        End If

        H0016.Text = StrConv(H0016.Text, VbStrConv.Narrow)
        If IsNumeric(H0016.Text) = False Then
            H0016.Text = 0
            If bErr = False Then
                bErr = True
                objFocus = H0016
            End If
        Else
            H0016.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0016.Text))
        End If

        ' H0031 comes after the H001x boxes, so a failure here takes focus only if none of those
        ' boxes failed.
        H0031.Text = StrConv(H0031.Text, VbStrConv.Narrow)
        If IsNumeric(H0031.Text) = False Then
            H0031.Text = 0
            If bErr = False Then
                bErr = True
                objFocus = H0031
            End If
        Else
            H0031.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0031.Text))
        End If

        H0032.Text = StrConv(H0032.Text, VbStrConv.Narrow)
        If IsNumeric(H0032.Text) = False Then
            H0032.Text = 0
            If bErr = False Then
                bErr = True
                objFocus = H0032
            End If
        Else
            H0032.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0032.Text))
        End If

        H0034.Text = StrConv(H0034.Text, VbStrConv.Narrow)
        If IsNumeric(H0034.Text) = False Then
            H0034.Text = 0
            If bErr = False Then
                bErr = True
                objFocus = H0034
            End If
        Else
            H0034.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0034.Text))
        End If

        H0035.Text = StrConv(H0035.Text, VbStrConv.Narrow)
        If IsNumeric(H0035.Text) = False Then
            H0035.Text = 0
            If bErr = False Then
                bErr = True
                objFocus = H0035
            End If
        Else
            H0035.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0035.Text))
        End If

        H0036.Text = StrConv(H0036.Text, VbStrConv.Narrow)
        If IsNumeric(H0036.Text) = False Then
            H0036.Text = 0
            If bErr = False Then
                bErr = True
                objFocus = H0036
            End If
        Else
            H0036.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0036.Text))
        End If

        ' Leading and trailing spaces pass the test. For example, " 1200 " is rewritten as
        ' "1,200", so stray spaces vanish rather than causing a reset.
        H0051.Text = StrConv(H0051.Text, VbStrConv.Narrow)
        If IsNumeric(H0051.Text) = False Then
            H0051.Text = 0
            If bErr = False Then
                bErr = True
                objFocus = H0051
            End If
        Else
            H0051.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0051.Text))
        End If

        H0052.Text = StrConv(H0052.Text, VbStrConv.Narrow)
        If IsNumeric(H0052.Text) = False Then
            H0052.Text = 0
            If bErr = False Then
                bErr = True
                objFocus = H0052
            End If
        Else
            H0052.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0052.Text))
        End If

        H0054.Text = StrConv(H0054.Text, VbStrConv.Narrow)
        If IsNumeric(H0054.Text) = False Then
            H0054.Text = 0
            If bErr = False Then
                bErr = True
                objFocus = H0054
            End If
        Else
            H0054.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0054.Text))
        End If

        H0055.Text = StrConv(H0055.Text, VbStrConv.Narrow)
        If IsNumeric(H0055.Text) = False Then
            H0055.Text = 0
            If bErr = False Then
                bErr = True
                objFocus = H0055
            End If
        Else
            H0055.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0055.Text))
        End If

        H0056.Text = StrConv(H0056.Text, VbStrConv.Narrow)
        If IsNumeric(H0056.Text) = False Then
            H0056.Text = 0
            If bErr = False Then
                bErr = True
                objFocus = H0056
            End If
        Else
            H0056.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0056.Text))
        End If

        ' The H007x boxes have no box ending in 6, unlike the groups above. A box added to the
        ' page needs its own full block at the right place in this sequence, or it is neither
        ' checked nor given focus.
        H0071.Text = StrConv(H0071.Text, VbStrConv.Narrow)
        If IsNumeric(H0071.Text) = False Then
            H0071.Text = 0
            If bErr = False Then
                bErr = True
                objFocus = H0071
            End If
        Else
            H0071.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0071.Text))
        End If

        H0072.Text = StrConv(H0072.Text, VbStrConv.Narrow)
        If IsNumeric(H0072.Text) = False Then
            H0072.Text = 0
            If bErr = False Then
                bErr = True
                objFocus = H0072
            End If
        Else
            H0072.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0072.Text))
        End If

        H0074.Text = StrConv(H0074.Text, VbStrConv.Narrow)
        If IsNumeric(H0074.Text) = False Then
            H0074.Text = 0
            If bErr = False Then
                bErr = True
                objFocus = H0074
            End If
        Else
            H0074.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0074.Text))
        End If

        H0075.Text = StrConv(H0075.Text, VbStrConv.Narrow)
        If IsNumeric(H0075.Text) = False Then
            H0075.Text = 0
            If bErr = False Then
                bErr = True
                objFocus = H0075
            End If
        Else
            H0075.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0075.Text))
        End If

        ' The check accepts a trailing minus sign as well as a leading one. For example, "1500-"
        ' parses as -1500 and is shown as "-1,500".
        H0091.Text = StrConv(H0091.Text, VbStrConv.Narrow)
        If IsNumeric(H0091.Text) = False Then
            H0091.Text = 0
            If bErr = False Then
                bErr = True
                objFocus = H0091
            End If
        Else
            H0091.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0091.Text))
        End If

        H0092.Text = StrConv(H0092.Text, VbStrConv.Narrow)
        If IsNumeric(H0092.Text) = False Then
            H0092.Text = 0
            If bErr = False Then
                bErr = True
                objFocus = H0092
            End If
        Else
            H0092.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0092.Text))
        End If

        H0094.Text = StrConv(H0094.Text, VbStrConv.Narrow)
        If IsNumeric(H0094.Text) = False Then
            H0094.Text = 0
            If bErr = False Then
                bErr = True
                objFocus = H0094
            End If
        Else
            H0094.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0094.Text))
        End If

        H0095.Text = StrConv(H0095.Text, VbStrConv.Narrow)
        If IsNumeric(H0095.Text) = False Then
            H0095.Text = 0
            If bErr = False Then
                bErr = True
                objFocus = H0095
            End If
        Else
            H0095.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0095.Text))
        End If

        ' A fraction below one half rounds to zero. For example, "0.4" passes the test but is
        ' shown as "0", the same text a failed box gets, although only a failure sets bErr.
        H0111.Text = StrConv(H0111.Text, VbStrConv.Narrow)
        If IsNumeric(H0111.Text) = False Then
            H0111.Text = 0
            If bErr = False Then
                bErr = True
                objFocus = H0111
            End If
        Else
            H0111.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0111.Text))
        End If

        H0112.Text = StrConv(H0112.Text, VbStrConv.Narrow)
        If IsNumeric(H0112.Text) = False Then
            H0112.Text = 0
            If bErr = False Then
                bErr = True
                objFocus = H0112
            End If
        Else
            H0112.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0112.Text))
        End If

        H0114.Text = StrConv(H0114.Text, VbStrConv.Narrow)
        If IsNumeric(H0114.Text) = False Then
            H0114.Text = 0
            If bErr = False Then
                bErr = True
                objFocus = H0114
            End If
        Else
            H0114.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0114.Text))
        End If

        H0115.Text = StrConv(H0115.Text, VbStrConv.Narrow)
        If IsNumeric(H0115.Text) = False Then
            H0115.Text = 0
            If bErr = False Then
                bErr = True
                objFocus = H0115
            End If
        Else
            H0115.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0115.Text))
        End If

        ' Text with 30 digits is beyond the Decimal range. TryParse then returns False, so the box
        ' is reset to 0 and marked as failed; the Parse call in the Else branch is never reached
        ' with it.
        H0131.Text = StrConv(H0131.Text, VbStrConv.Narrow)
        If IsNumeric(H0131.Text) = False Then
            H0131.Text = 0
            If bErr = False Then
                bErr = True
                objFocus = H0131
            End If
        Else
            H0131.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0131.Text))
        End If

        H0132.Text = StrConv(H0132.Text, VbStrConv.Narrow)
        If IsNumeric(H0132.Text) = False Then
            H0132.Text = 0
            If bErr = False Then
                bErr = True
                objFocus = H0132
            End If
        Else
            H0132.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0132.Text))
        End If

        H0134.Text = StrConv(H0134.Text, VbStrConv.Narrow)
        If IsNumeric(H0134.Text) = False Then
            H0134.Text = 0
            If bErr = False Then
                bErr = True
                objFocus = H0134
            End If
        Else
            H0134.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0134.Text))
        End If

        H0135.Text = StrConv(H0135.Text, VbStrConv.Narrow)
        If IsNumeric(H0135.Text) = False Then
            H0135.Text = 0
            If bErr = False Then
                bErr = True
                objFocus = H0135
            End If
        Else
            H0135.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0135.Text))
        End If

        H0136.Text = StrConv(H0136.Text, VbStrConv.Narrow)
        If IsNumeric(H0136.Text) = False Then
            H0136.Text = 0
            If bErr = False Then
                bErr = True
                objFocus = H0136
            End If
        Else
            H0136.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0136.Text))
        End If

        ' Parentheses are not accepted as a negative sign. "(1500)" fails here and becomes "0".
        H0141.Text = StrConv(H0141.Text, VbStrConv.Narrow)
        If IsNumeric(H0141.Text) = False Then
            H0141.Text = 0
            If bErr = False Then
                bErr = True
                objFocus = H0141
            End If
        Else
            H0141.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0141.Text))
        End If

        H0142.Text = StrConv(H0142.Text, VbStrConv.Narrow)
        If IsNumeric(H0142.Text) = False Then
            H0142.Text = 0
            If bErr = False Then
                bErr = True
                objFocus = H0142
            End If
        Else
            H0142.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0142.Text))
        End If

        H0144.Text = StrConv(H0144.Text, VbStrConv.Narrow)
        If IsNumeric(H0144.Text) = False Then
            H0144.Text = 0
            If bErr = False Then
                bErr = True
                objFocus = H0144
            End If
        Else
            H0144.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0144.Text))
        End If

        H0145.Text = StrConv(H0145.Text, VbStrConv.Narrow)
        If IsNumeric(H0145.Text) = False Then
            H0145.Text = 0
            If bErr = False Then
                bErr = True
                objFocus = H0145
            End If
        Else
            H0145.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0145.Text))
        End If

        H0146.Text = StrConv(H0146.Text, VbStrConv.Narrow)
        If IsNumeric(H0146.Text) = False Then
            H0146.Text = 0
            If bErr = False Then
                bErr = True
                objFocus = H0146
            End If
        Else
            H0146.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0146.Text))
        End If

        ' A separator typed in the wrong place, such as "1,2,3", is still accepted, because the
        ' thousands option does not check group positions. Such text is regrouped as "123".
        H0161.Text = StrConv(H0161.Text, VbStrConv.Narrow)
        If IsNumeric(H0161.Text) = False Then
            H0161.Text = 0
            If bErr = False Then
                bErr = True
                objFocus = H0161
            End If
        Else
            H0161.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0161.Text))
        End If

        H0162.Text = StrConv(H0162.Text, VbStrConv.Narrow)
        If IsNumeric(H0162.Text) = False Then
            H0162.Text = 0
            If bErr = False Then
                bErr = True
                objFocus = H0162
            End If
        Else
            H0162.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0162.Text))
        End If

        H0164.Text = StrConv(H0164.Text, VbStrConv.Narrow)
        If IsNumeric(H0164.Text) = False Then
            H0164.Text = 0
            If bErr = False Then
                bErr = True
                objFocus = H0164
            End If
        Else
            H0164.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0164.Text))
        End If

        H0165.Text = StrConv(H0165.Text, VbStrConv.Narrow)
        If IsNumeric(H0165.Text) = False Then
            H0165.Text = 0
            If bErr = False Then
                bErr = True
                objFocus = H0165
            End If
        Else
            H0165.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0165.Text))
        End If

        H0166.Text = StrConv(H0166.Text, VbStrConv.Narrow)
        If IsNumeric(H0166.Text) = False Then
            H0166.Text = 0
            If bErr = False Then
                bErr = True
                objFocus = H0166
            End If
        Else
            H0166.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0166.Text))
        End If

        ' Each value is formatted from a fresh Decimal.Parse of the narrowed text. Parse and
        ' TryParse use the same style and culture, so this Else branch does not throw.
        H0171.Text = StrConv(H0171.Text, VbStrConv.Narrow)
        If IsNumeric(H0171.Text) = False Then
            H0171.Text = 0
            If bErr = False Then
                bErr = True
                objFocus = H0171
            End If
        Else
            H0171.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0171.Text))
        End If

        H0172.Text = StrConv(H0172.Text, VbStrConv.Narrow)
        If IsNumeric(H0172.Text) = False Then
            H0172.Text = 0
            If bErr = False Then
                bErr = True
                objFocus = H0172
            End If
        Else
            H0172.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0172.Text))
        End If

        H0174.Text = StrConv(H0174.Text, VbStrConv.Narrow)
        If IsNumeric(H0174.Text) = False Then
            H0174.Text = 0
            If bErr = False Then
                bErr = True
                objFocus = H0174
            End If
        Else
            H0174.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0174.Text))
        End If

        H0175.Text = StrConv(H0175.Text, VbStrConv.Narrow)
        If IsNumeric(H0175.Text) = False Then
            H0175.Text = 0
            If bErr = False Then
                bErr = True
                objFocus = H0175
            End If
        Else
            H0175.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0175.Text))
        End If

        ' H0176 is the last box checked, so it gets focus only when every box above it passed.
        H0176.Text = StrConv(H0176.Text, VbStrConv.Narrow)
        If IsNumeric(H0176.Text) = False Then
            H0176.Text = 0
            If bErr = False Then
                bErr = True
                objFocus = H0176
            End If
        Else
            H0176.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0176.Text))
        End If

        ' This check runs once after all the boxes, so the user sees a single message however many
        ' boxes failed.
        If bErr = True Then
            JMsgBox("データチェック", "入力内容を確認して下さい。")
            ' Focus is set on the server-side control, so the cursor lands in the first failing
            ' box when the page is sent back.
            objFocus.Focus()
            ' Returning False here comes after every box has been rewritten. Callers get no list
            ' of the failing boxes, only the zeroed text and the focused control.
            Return False
        End If

        ' Reached only when no block set bErr, so each box now holds grouped numeric text.
        Return True
    End Function

End Class
