' Validates and normalizes a fixed set of numeric text boxes on an ASP.NET page before their
' values are used. Each box goes through the same steps in a fixed order: its text is narrowed to
' half-width, tested as a decimal, and then either reset to 0 and flagged or rewritten with
' thousands separators and no decimals. Only the first box that fails is remembered. After every
' box has been processed, a failed check shows one message, moves focus to that first box and
' returns False; otherwise it returns True.
Imports System.Data.SqlClient

Partial Public Class H0802画
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Returns True only when every listed box holds a number; either way it rewrites every box's
    ''' text, so callers should read the values after calling it.
    ''' </summary>
    Private Function Gamen_Check() As Boolean

        ' Starts False and only ever changes to True, on the first box that fails; it drives the
        ' result at the end.
        Dim ErrFlg As Boolean = False
        ' Holds the first failing box; it is set in the same statement that sets ErrFlg, so it is
        ' never Nothing when ErrFlg is True.
        Dim ErrPos As TextBox = Nothing
        ' Numeric test used by every box below. It accepts the same text that Decimal.Parse reads
        ' (Number style, current culture), so the formatting step only ever sees text it can parse.
        Dim parsedValue As Decimal
        ' The local name hides the Visual Basic IsNumeric function inside this method, so every
        ' IsNumeric call below goes through this lambda; parsedValue only receives TryParse's
        ' output and is never read.
        Dim IsNumeric As Func(Of String, Boolean) = Function(s As String) Decimal.TryParse(s, parsedValue)

        ' Narrowing turns full-width characters into half-width ones, e.g. full-width "１２３"
        ' becomes "123", so numbers typed in full-width mode pass the test.
        H0011.Text = StrConv(H0011.Text, VbStrConv.Narrow)
        ' Blank text, text such as "12a" and numbers beyond the Decimal range all fail here and
        ' take the reset branch.
        If Not IsNumeric(H0011.Text) Then
            ' The integer 0 is converted to the text "0"; the user's bad entry is replaced, so
            ' running the check again on the same page would pass this box.
            H0011.Text = 0
            ' In a single-line If, both statements after Then run only when ErrFlg was still
            ' False, so ErrPos keeps the first failing box and later failures are only reset to 0.
            If Not ErrFlg Then ErrFlg = True : ErrPos = H0011
        Else

            ' The format adds group separators and drops the fraction by rounding, e.g.
            ' "1234567.8" becomes "1,234,568" and "0.4" becomes "0" because the last placeholder
            ' is 0; negatives keep their sign. TryParse accepts group separators, so this output
            ' passes again on a later check.
            H0011.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0011.Text))
        End If
        ' Each following block repeats the same four steps for the next box; the order of the
        ' blocks decides which box gets focus when several are wrong.
        H0012.Text = StrConv(H0012.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0012.Text) Then
            H0012.Text = 0
            If Not ErrFlg Then ErrFlg = True : ErrPos = H0012
        Else

            H0012.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0012.Text))
        End If
        H0014.Text = StrConv(H0014.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0014.Text) Then
            H0014.Text = 0
            If Not ErrFlg Then ErrFlg = True : ErrPos = H0014
        Else

            H0014.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0014.Text))
        End If
        H0015.Text = StrConv(H0015.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0015.Text) Then
            H0015.Text = 0
            If Not ErrFlg Then ErrFlg = True : ErrPos = H0015
        Else

            H0015.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0015.Text))
        End If
        H0016.Text = StrConv(H0016.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0016.Text) Then
            H0016.Text = 0
            If Not ErrFlg Then ErrFlg = True : ErrPos = H0016
        Else

            H0016.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0016.Text))
        End If
        ' Boxes come in groups named by their first three digits; in every group the xx3 box is
        ' left out of the check.
        H0031.Text = StrConv(H0031.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0031.Text) Then
            H0031.Text = 0
            If Not ErrFlg Then ErrFlg = True : ErrPos = H0031
        Else

            H0031.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0031.Text))
        End If
        H0032.Text = StrConv(H0032.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0032.Text) Then
            H0032.Text = 0
            If Not ErrFlg Then ErrFlg = True : ErrPos = H0032
        Else

            H0032.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0032.Text))
        End If
        H0034.Text = StrConv(H0034.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0034.Text) Then
            H0034.Text = 0
            If Not ErrFlg Then ErrFlg = True : ErrPos = H0034
        Else

            H0034.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0034.Text))
        End If
        H0035.Text = StrConv(H0035.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0035.Text) Then
            H0035.Text = 0
            If Not ErrFlg Then ErrFlg = True : ErrPos = H0035
        Else

            H0035.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0035.Text))
        End If
        H0036.Text = StrConv(H0036.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0036.Text) Then
            H0036.Text = 0
            If Not ErrFlg Then ErrFlg = True : ErrPos = H0036
        Else

            H0036.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0036.Text))
        End If
        H0051.Text = StrConv(H0051.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0051.Text) Then
            H0051.Text = 0
            If Not ErrFlg Then ErrFlg = True : ErrPos = H0051
        Else

            H0051.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0051.Text))
        End If
        H0052.Text = StrConv(H0052.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0052.Text) Then
            H0052.Text = 0
            If Not ErrFlg Then ErrFlg = True : ErrPos = H0052
        Else

            H0052.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0052.Text))
        End If
        H0054.Text = StrConv(H0054.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0054.Text) Then
            H0054.Text = 0
            If Not ErrFlg Then ErrFlg = True : ErrPos = H0054
        Else

            H0054.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0054.Text))
        End If
        H0055.Text = StrConv(H0055.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0055.Text) Then
            H0055.Text = 0
            If Not ErrFlg Then ErrFlg = True : ErrPos = H0055
        Else

            H0055.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0055.Text))
        End If
        H0056.Text = StrConv(H0056.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0056.Text) Then
            H0056.Text = 0
            If Not ErrFlg Then ErrFlg = True : ErrPos = H0056
        Else

            H0056.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0056.Text))
        End If
        ' The 007x, 009x and 011x groups stop at the xx5 box, so no xx6 box is checked in them.
        H0071.Text = StrConv(H0071.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0071.Text) Then
            H0071.Text = 0
            If Not ErrFlg Then ErrFlg = True : ErrPos = H0071
        Else

            H0071.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0071.Text))
        End If
        H0072.Text = StrConv(H0072.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0072.Text) Then
            H0072.Text = 0
            If Not ErrFlg Then ErrFlg = True : ErrPos = H0072
        Else

            H0072.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0072.Text))
        End If
        H0074.Text = StrConv(H0074.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0074.Text) Then
            H0074.Text = 0
            If Not ErrFlg Then ErrFlg = True : ErrPos = H0074
        Else

            H0074.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0074.Text))
        End If
        H0075.Text = StrConv(H0075.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0075.Text) Then
            H0075.Text = 0
            If Not ErrFlg Then ErrFlg = True : ErrPos = H0075
        Else

            H0075.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0075.Text))
        End If
        H0091.Text = StrConv(H0091.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0091.Text) Then
            H0091.Text = 0
            If Not ErrFlg Then ErrFlg = True : ErrPos = H0091
        Else

            H0091.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0091.Text))
        End If
        H0092.Text = StrConv(H0092.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0092.Text) Then
            H0092.Text = 0
            If Not ErrFlg Then ErrFlg = True : ErrPos = H0092
        Else

            H0092.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0092.Text))
        End If
        H0094.Text = StrConv(H0094.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0094.Text) Then
            H0094.Text = 0
            If Not ErrFlg Then ErrFlg = True : ErrPos = H0094
        Else

            H0094.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0094.Text))
        End If
        H0095.Text = StrConv(H0095.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0095.Text) Then
            H0095.Text = 0
            If Not ErrFlg Then ErrFlg = True : ErrPos = H0095
        Else

            H0095.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0095.Text))
        End If
        ' The 011x group has the same four boxes as 007x and 009x; any failure here only takes
        ' focus if every earlier box passed.
        H0111.Text = StrConv(H0111.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0111.Text) Then
            H0111.Text = 0
            If Not ErrFlg Then ErrFlg = True : ErrPos = H0111
        Else

            H0111.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0111.Text))
        End If
        H0112.Text = StrConv(H0112.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0112.Text) Then
            H0112.Text = 0
            If Not ErrFlg Then ErrFlg = True : ErrPos = H0112
        Else

            H0112.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0112.Text))
        End If
        H0114.Text = StrConv(H0114.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0114.Text) Then
            H0114.Text = 0
            If Not ErrFlg Then ErrFlg = True : ErrPos = H0114
        Else

            H0114.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0114.Text))
        End If
        H0115.Text = StrConv(H0115.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0115.Text) Then
            H0115.Text = 0
            If Not ErrFlg Then ErrFlg = True : ErrPos = H0115
        Else

            H0115.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0115.Text))
        End If
        ' From the 013x group on, each group again includes its xx6 box.
        H0131.Text = StrConv(H0131.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0131.Text) Then
            H0131.Text = 0
            If Not ErrFlg Then ErrFlg = True : ErrPos = H0131
        Else

            H0131.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0131.Text))
        End If
        H0132.Text = StrConv(H0132.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0132.Text) Then
            H0132.Text = 0
            If Not ErrFlg Then ErrFlg = True : ErrPos = H0132
        Else

            H0132.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0132.Text))
        End If
        H0134.Text = StrConv(H0134.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0134.Text) Then
            H0134.Text = 0
            If Not ErrFlg Then ErrFlg = True : ErrPos = H0134
        Else

            H0134.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0134.Text))
        End If
        H0135.Text = StrConv(H0135.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0135.Text) Then
            H0135.Text = 0
            If Not ErrFlg Then ErrFlg = True : ErrPos = H0135
        Else

            H0135.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0135.Text))
        End If
        H0136.Text = StrConv(H0136.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0136.Text) Then
            H0136.Text = 0
            If Not ErrFlg Then ErrFlg = True : ErrPos = H0136
        Else

            H0136.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0136.Text))
        End If
        H0141.Text = StrConv(H0141.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0141.Text) Then
            H0141.Text = 0
            If Not ErrFlg Then ErrFlg = True : ErrPos = H0141
        Else

            H0141.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0141.Text))
        End If
        H0142.Text = StrConv(H0142.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0142.Text) Then
            H0142.Text = 0
            If Not ErrFlg Then ErrFlg = True : ErrPos = H0142
        Else

            H0142.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0142.Text))
        End If
        H0144.Text = StrConv(H0144.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0144.Text) Then
            H0144.Text = 0
            If Not ErrFlg Then ErrFlg = True : ErrPos = H0144
        Else

            H0144.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0144.Text))
        End If
        H0145.Text = StrConv(H0145.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0145.Text) Then
            H0145.Text = 0
            If Not ErrFlg Then ErrFlg = True : ErrPos = H0145
        Else

            H0145.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0145.Text))
        End If
        H0146.Text = StrConv(H0146.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0146.Text) Then
            H0146.Text = 0
            If Not ErrFlg Then ErrFlg = True : ErrPos = H0146
        Else

            H0146.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0146.Text))
        End If
        H0161.Text = StrConv(H0161.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0161.Text) Then
            H0161.Text = 0
            If Not ErrFlg Then ErrFlg = True : ErrPos = H0161
        Else

            H0161.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0161.Text))
        End If
        H0162.Text = StrConv(H0162.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0162.Text) Then
            H0162.Text = 0
            If Not ErrFlg Then ErrFlg = True : ErrPos = H0162
        Else

            H0162.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0162.Text))
        End If
        H0164.Text = StrConv(H0164.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0164.Text) Then
            H0164.Text = 0
            If Not ErrFlg Then ErrFlg = True : ErrPos = H0164
        Else

            H0164.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0164.Text))
        End If
        H0165.Text = StrConv(H0165.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0165.Text) Then
            H0165.Text = 0
            If Not ErrFlg Then ErrFlg = True : ErrPos = H0165
        Else

            H0165.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0165.Text))
        End If
        H0166.Text = StrConv(H0166.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0166.Text) Then
            H0166.Text = 0
            If Not ErrFlg Then ErrFlg = True : ErrPos = H0166
        Else

            H0166.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0166.Text))
        End If
        ' The 017x group is the last; a new box needs a block with these same four steps, placed
        ' where its focus priority should be.
        H0171.Text = StrConv(H0171.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0171.Text) Then
            H0171.Text = 0
            If Not ErrFlg Then ErrFlg = True : ErrPos = H0171
        Else

            H0171.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0171.Text))
        End If
        H0172.Text = StrConv(H0172.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0172.Text) Then
            H0172.Text = 0
            If Not ErrFlg Then ErrFlg = True : ErrPos = H0172
        Else

            H0172.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0172.Text))
        End If
        H0174.Text = StrConv(H0174.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0174.Text) Then
            H0174.Text = 0
            If Not ErrFlg Then ErrFlg = True : ErrPos = H0174
        Else

            H0174.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0174.Text))
        End If
        H0175.Text = StrConv(H0175.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0175.Text) Then
            H0175.Text = 0
            If Not ErrFlg Then ErrFlg = True : ErrPos = H0175
        Else

            H0175.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0175.Text))
        End If
        H0176.Text = StrConv(H0176.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0176.Text) Then
            H0176.Text = 0
            If Not ErrFlg Then ErrFlg = True : ErrPos = H0176
        Else

            H0176.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0176.Text))
        End If
        ' This point is reached only after every box has been rewritten, so even on failure the
        ' valid boxes already show their formatted values.
        If ErrFlg Then
            ' One message, with the title "data check" and the text "please check the input",
            ' covers however many boxes failed; the boxes themselves are not named.
            JMsgBox("データチェック", "入力内容を確認して下さい。")
            ' Puts the cursor on the first failing box in block order; the other failing boxes now
            ' show 0 and are not marked separately.
            ErrPos.Focus()
            ' False tells the caller that at least one box was reset to 0 and that the values
            ' should not be used yet.
            Return False
        Else
            ' True means every box now holds grouped whole-number text that Decimal.Parse can read
            ' back.
            Return True
        End If
    End Function

End Class
