' Normalises and validates a fixed set of numeric text boxes on the page, rewriting each box's
' text in place. Each box is first converted from full-width to half-width characters, then tested
' by the local numeric lambda. Text that parses is rewritten as a comma-grouped whole number, and
' text that does not is replaced with "0". The first failing box in checking order is remembered
' so that, after every box has been processed, one message is shown and focus is sent there. The
' function returns True only when all 52 boxes held parseable numbers, and otherwise returns False
' with the faulty boxes already zeroed.
Imports System.Data.SqlClient

Partial Public Class H0901画
    Inherits System.Web.UI.Page

    '********************************************************************************
    '入力チェック（表示時）
    '********************************************************************************
    Private Function Gamen_Check() As Boolean
        ' Numeric test used by every box below. It accepts the same text that Decimal.Parse reads
        ' (Number style, current culture), so the formatting step only ever sees text it can parse.
        Dim parsedValue As Decimal
        ' Declaring a local named IsNumeric hides the Visual Basic runtime IsNumeric inside this
        ' method, so every check below follows Decimal.TryParse rules instead. For example "1.5e3"
        ' is rejected here and reset to 0 because exponents are not allowed. A value too large for
        ' Decimal also fails here, so the later Decimal.Parse is never reached with it.
        ' parsedValue is captured by the lambda and overwritten on every call.
        Dim IsNumeric As Func(Of String, Boolean) = Function(s As String) Decimal.TryParse(s, parsedValue)

        '戻り値
        Gamen_Check = False

        ' wChk turns True at the first box that fails and then stays True. It marks the overall
        ' result as failed, and it stops later failures from replacing objFocus, so focus goes to
        ' the earliest bad box in checking order rather than the last.
        Dim wChk As Boolean = False
        ' Holds the box to focus after the message. It is set only at the moment wChk flips to
        ' True, so it is non-Nothing exactly when wChk is True, which the Focus call at the end
        ' relies on.
        Dim objFocus As System.Web.UI.WebControls.TextBox = Nothing

        ' StrConv with Narrow turns full-width digits, commas and signs into their half-width
        ' forms, so input such as "１，２００" becomes "1,200" and can pass the numeric test. It runs
        ' before the test, and the converted text is written back even when the value later fails.
        H0011.Text = StrConv(H0011.Text, VbStrConv.Narrow)
        ' Empty or blank text fails TryParse, so a cleared box is treated as an error and set to 0
        ' rather than accepted silently.
        If Not IsNumeric(H0011.Text) Then
            ' The box is reset to "0" and processing carries on, so one pass zeroes every bad box
            ' instead of stopping at the first.
            H0011.Text = 0
            If Not wChk Then
                wChk = True
                objFocus = H0011
            End If
        Else
            'カンマ編集して表示
            H0011.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0011.Text))
        End If

        H0012.Text = StrConv(H0012.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0012.Text) Then
            H0012.Text = 0
            If Not wChk Then
                wChk = True
                objFocus = H0012
            End If
        Else
            'カンマ編集して表示
            H0012.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0012.Text))
        End If

        ' Boxes are checked in the order written here, not in the numeric order of their names.
        ' H0019 comes before H0014, so if both hold bad text the focus goes to H0019.
        H0019.Text = StrConv(H0019.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0019.Text) Then
            H0019.Text = 0
            If Not wChk Then
                wChk = True
                objFocus = H0019
            End If
        Else
            'カンマ編集して表示
            H0019.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0019.Text))
        End If

        ' The same sequence (narrow, test, then reset or format) repeats for every remaining box.
        ' A box that has no copy of this sequence is neither formatted nor able to make the
        ' function fail, and where a copy is placed decides its focus priority.
        H0014.Text = StrConv(H0014.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0014.Text) Then
            H0014.Text = 0
            If Not wChk Then
                wChk = True
                objFocus = H0014
            End If
        Else
            'カンマ編集して表示
            H0014.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0014.Text))
        End If

        H0015.Text = StrConv(H0015.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0015.Text) Then
            H0015.Text = 0
            If Not wChk Then
                wChk = True
                objFocus = H0015
            End If
        Else
            'カンマ編集して表示
            H0015.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0015.Text))
        End If

        H0016.Text = StrConv(H0016.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0016.Text) Then
            H0016.Text = 0
            If Not wChk Then
                wChk = True
                objFocus = H0016
            End If
        Else
            'カンマ編集して表示
            H0016.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0016.Text))
        End If

        ' Names run in groups sharing a three-digit prefix. The 001, 003, 005, 013 and 014 groups
        ' each check six boxes, ending in 1, 2, 9, 4, 5 and 6, in that order.
        H0031.Text = StrConv(H0031.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0031.Text) Then
            H0031.Text = 0
            If Not wChk Then
                wChk = True
                objFocus = H0031
            End If
        Else
            'カンマ編集して表示
            H0031.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0031.Text))
        End If

        H0032.Text = StrConv(H0032.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0032.Text) Then
            H0032.Text = 0
            If Not wChk Then
                wChk = True
                objFocus = H0032
            End If
        Else
            'カンマ編集して表示
            H0032.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0032.Text))
        End If

        H0039.Text = StrConv(H0039.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0039.Text) Then
            H0039.Text = 0
            If Not wChk Then
                wChk = True
                objFocus = H0039
            End If
        Else
            'カンマ編集して表示
            H0039.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0039.Text))
        End If

        ' Within a group, the box ending in 9 is checked between those ending in 2 and 4. It
        ' therefore wins focus over the 4, 5 and 6 boxes of the same group.
        H0034.Text = StrConv(H0034.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0034.Text) Then
            H0034.Text = 0
            If Not wChk Then
                wChk = True
                objFocus = H0034
            End If
        Else
            'カンマ編集して表示
            H0034.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0034.Text))
        End If

        H0035.Text = StrConv(H0035.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0035.Text) Then
            H0035.Text = 0
            If Not wChk Then
                wChk = True
                objFocus = H0035
            End If
        Else
            'カンマ編集して表示
            H0035.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0035.Text))
        End If

        H0036.Text = StrConv(H0036.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0036.Text) Then
            H0036.Text = 0
            If Not wChk Then
                wChk = True
                objFocus = H0036
            End If
        Else
            'カンマ編集して表示
            H0036.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0036.Text))
        End If

        ' Anything beyond Decimal's range fails the test. A 30-digit number, for example, is
        ' replaced by 0 and flagged instead of throwing at Decimal.Parse.
        H0051.Text = StrConv(H0051.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0051.Text) Then
            H0051.Text = 0
            If Not wChk Then
                wChk = True
                objFocus = H0051
            End If
        Else
            'カンマ編集して表示
            H0051.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0051.Text))
        End If

        H0052.Text = StrConv(H0052.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0052.Text) Then
            H0052.Text = 0
            If Not wChk Then
                wChk = True
                objFocus = H0052
            End If
        Else
            'カンマ編集して表示
            H0052.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0052.Text))
        End If

        H0059.Text = StrConv(H0059.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0059.Text) Then
            H0059.Text = 0
            If Not wChk Then
                wChk = True
                objFocus = H0059
            End If
        Else
            'カンマ編集して表示
            H0059.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0059.Text))
        End If

        H0054.Text = StrConv(H0054.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0054.Text) Then
            H0054.Text = 0
            If Not wChk Then
                wChk = True
                objFocus = H0054
            End If
        Else
            'カンマ編集して表示
            H0054.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0054.Text))
        End If

        ' The formatted value replaces what the user typed, so any decimal digits they entered
        ' disappear from the box once this runs.
        H0055.Text = StrConv(H0055.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0055.Text) Then
            H0055.Text = 0
            If Not wChk Then
                wChk = True
                objFocus = H0055
            End If
        Else
            'カンマ編集して表示
            H0055.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0055.Text))
        End If

        H0056.Text = StrConv(H0056.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0056.Text) Then
            H0056.Text = 0
            If Not wChk Then
                wChk = True
                objFocus = H0056
            End If
        Else
            'カンマ編集して表示
            H0056.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0056.Text))
        End If

        ' The 007, 009 and 011 groups are checked with four boxes each, those ending in 1, 2, 4
        ' and 5.
        H0071.Text = StrConv(H0071.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0071.Text) Then
            H0071.Text = 0
            If Not wChk Then
                wChk = True
                objFocus = H0071
            End If
        Else
            'カンマ編集して表示
            H0071.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0071.Text))
        End If

        H0072.Text = StrConv(H0072.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0072.Text) Then
            H0072.Text = 0
            If Not wChk Then
                wChk = True
                objFocus = H0072
            End If
        Else
            'カンマ編集して表示
            H0072.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0072.Text))
        End If

        H0074.Text = StrConv(H0074.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0074.Text) Then
            H0074.Text = 0
            If Not wChk Then
                wChk = True
                objFocus = H0074
            End If
        Else
            'カンマ編集して表示
            H0074.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0074.Text))
        End If

        H0075.Text = StrConv(H0075.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0075.Text) Then
            H0075.Text = 0
            If Not wChk Then
                wChk = True
                objFocus = H0075
            End If
        Else
            'カンマ編集して表示
            H0075.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0075.Text))
        End If

        H0091.Text = StrConv(H0091.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0091.Text) Then
            H0091.Text = 0
            If Not wChk Then
                wChk = True
                objFocus = H0091
            End If
        Else
            'カンマ編集して表示
            H0091.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0091.Text))
        End If

        ' Text already formatted by an earlier call, such as "12,345", parses again with its group
        ' separators and is written back unchanged.
        H0092.Text = StrConv(H0092.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0092.Text) Then
            H0092.Text = 0
            If Not wChk Then
                wChk = True
                objFocus = H0092
            End If
        Else
            'カンマ編集して表示
            H0092.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0092.Text))
        End If

        H0094.Text = StrConv(H0094.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0094.Text) Then
            H0094.Text = 0
            If Not wChk Then
                wChk = True
                objFocus = H0094
            End If
        Else
            'カンマ編集して表示
            H0094.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0094.Text))
        End If

        H0095.Text = StrConv(H0095.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0095.Text) Then
            H0095.Text = 0
            If Not wChk Then
                wChk = True
                objFocus = H0095
            End If
        Else
            'カンマ編集して表示
            H0095.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0095.Text))
        End If

        ' The pattern's placeholders do not cap the length: a larger integer part still prints in
        ' full with grouping continued. For example, 1234567890123456 becomes
        ' "1,234,567,890,123,456".
        H0111.Text = StrConv(H0111.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0111.Text) Then
            H0111.Text = 0
            If Not wChk Then
                wChk = True
                objFocus = H0111
            End If
        Else
            'カンマ編集して表示
            H0111.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0111.Text))
        End If

        H0112.Text = StrConv(H0112.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0112.Text) Then
            H0112.Text = 0
            If Not wChk Then
                wChk = True
                objFocus = H0112
            End If
        Else
            'カンマ編集して表示
            H0112.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0112.Text))
        End If

        H0114.Text = StrConv(H0114.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0114.Text) Then
            H0114.Text = 0
            If Not wChk Then
                wChk = True
                objFocus = H0114
            End If
        Else
            'カンマ編集して表示
            H0114.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0114.Text))
        End If

        H0115.Text = StrConv(H0115.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0115.Text) Then
            H0115.Text = 0
            If Not wChk Then
                wChk = True
                objFocus = H0115
            End If
        Else
            'カンマ編集して表示
            H0115.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0115.Text))
        End If

        H0131.Text = StrConv(H0131.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0131.Text) Then
            H0131.Text = 0
            If Not wChk Then
                wChk = True
                objFocus = H0131
            End If
        Else
            'カンマ編集して表示
            H0131.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0131.Text))
        End If

        H0132.Text = StrConv(H0132.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0132.Text) Then
            H0132.Text = 0
            If Not wChk Then
                wChk = True
                objFocus = H0132
            End If
        Else
            'カンマ編集して表示
            H0132.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0132.Text))
        End If

        ' Leading and trailing spaces are allowed by the parse, so " 12 " passes and is written
        ' back as "12".
        H0139.Text = StrConv(H0139.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0139.Text) Then
            H0139.Text = 0
            If Not wChk Then
                wChk = True
                objFocus = H0139
            End If
        Else
            'カンマ編集して表示
            H0139.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0139.Text))
        End If

        H0134.Text = StrConv(H0134.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0134.Text) Then
            H0134.Text = 0
            If Not wChk Then
                wChk = True
                objFocus = H0134
            End If
        Else
            'カンマ編集して表示
            H0134.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0134.Text))
        End If

        ' A box reset to 0 counts as failed for this call even though "0" itself would pass.
        ' Resubmitting the page unchanged therefore succeeds with 0 in that box.
        H0135.Text = StrConv(H0135.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0135.Text) Then
            H0135.Text = 0
            If Not wChk Then
                wChk = True
                objFocus = H0135
            End If
        Else
            'カンマ編集して表示
            H0135.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0135.Text))
        End If

        H0136.Text = StrConv(H0136.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0136.Text) Then
            H0136.Text = 0
            If Not wChk Then
                wChk = True
                objFocus = H0136
            End If
        Else
            'カンマ編集して表示
            H0136.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0136.Text))
        End If

        H0141.Text = StrConv(H0141.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0141.Text) Then
            H0141.Text = 0
            If Not wChk Then
                wChk = True
                objFocus = H0141
            End If
        Else
            'カンマ編集して表示
            H0141.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0141.Text))
        End If

        H0142.Text = StrConv(H0142.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0142.Text) Then
            H0142.Text = 0
            If Not wChk Then
                wChk = True
                objFocus = H0142
            End If
        Else
            'カンマ編集して表示
            H0142.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0142.Text))
        End If

        H0149.Text = StrConv(H0149.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0149.Text) Then
            H0149.Text = 0
            If Not wChk Then
                wChk = True
                objFocus = H0149
            End If
        Else
            'カンマ編集して表示
            H0149.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0149.Text))
        End If

        H0144.Text = StrConv(H0144.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0144.Text) Then
            H0144.Text = 0
            If Not wChk Then
                wChk = True
                objFocus = H0144
            End If
        Else
            'カンマ編集して表示
            H0144.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0144.Text))
        End If

        H0145.Text = StrConv(H0145.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0145.Text) Then
            H0145.Text = 0
            If Not wChk Then
                wChk = True
                objFocus = H0145
            End If
        Else
            'カンマ編集して表示
            H0145.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0145.Text))
        End If

        H0146.Text = StrConv(H0146.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0146.Text) Then
            H0146.Text = 0
            If Not wChk Then
                wChk = True
                objFocus = H0146
            End If
        Else
            'カンマ編集して表示
            H0146.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0146.Text))
        End If

        ' The 016 and 017 groups check five boxes each, ending in 1, 2, 4, 5 and 6.
        H0161.Text = StrConv(H0161.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0161.Text) Then
            H0161.Text = 0
            If Not wChk Then
                wChk = True
                objFocus = H0161
            End If
        Else
            'カンマ編集して表示
            H0161.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0161.Text))
        End If

        H0162.Text = StrConv(H0162.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0162.Text) Then
            H0162.Text = 0
            If Not wChk Then
                wChk = True
                objFocus = H0162
            End If
        Else
            'カンマ編集して表示
            H0162.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0162.Text))
        End If

        H0164.Text = StrConv(H0164.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0164.Text) Then
            H0164.Text = 0
            If Not wChk Then
                wChk = True
                objFocus = H0164
            End If
        Else
            'カンマ編集して表示
            H0164.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0164.Text))
        End If

        H0165.Text = StrConv(H0165.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0165.Text) Then
            H0165.Text = 0
            If Not wChk Then
                wChk = True
                objFocus = H0165
            End If
        Else
            'カンマ編集して表示
            H0165.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0165.Text))
        End If

        H0166.Text = StrConv(H0166.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0166.Text) Then
            H0166.Text = 0
            If Not wChk Then
                wChk = True
                objFocus = H0166
            End If
        Else
            'カンマ編集して表示
            H0166.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0166.Text))
        End If

        H0171.Text = StrConv(H0171.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0171.Text) Then
            H0171.Text = 0
            If Not wChk Then
                wChk = True
                objFocus = H0171
            End If
        Else
            'カンマ編集して表示
            H0171.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0171.Text))
        End If

        H0172.Text = StrConv(H0172.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0172.Text) Then
            H0172.Text = 0
            If Not wChk Then
                wChk = True
                objFocus = H0172
            End If
        Else
            'カンマ編集して表示
            H0172.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0172.Text))
        End If

        ' A fraction below one half is dropped by the format: "12.4" passes and is shown as "12".
        H0174.Text = StrConv(H0174.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0174.Text) Then
            H0174.Text = 0
            If Not wChk Then
                wChk = True
                objFocus = H0174
            End If
        Else
            'カンマ編集して表示
            H0174.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0174.Text))
        End If

        H0175.Text = StrConv(H0175.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0175.Text) Then
            H0175.Text = 0
            If Not wChk Then
                wChk = True
                objFocus = H0175
            End If
        Else
            'カンマ編集して表示
            H0175.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0175.Text))
        End If

        ' This is the last box in the sequence, so it can receive focus only when every box before
        ' it holds parseable text.
        H0176.Text = StrConv(H0176.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0176.Text) Then
            H0176.Text = 0
            If Not wChk Then
                wChk = True
                objFocus = H0176
            End If
        Else
            'カンマ編集して表示
            H0176.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0176.Text))
        End If



        ' Reached only after all boxes are processed. The single "Data check" / "Please check the
        ' input" message is raised once, no matter how many boxes failed.
        If wChk = True Then
            Call JMsgBox("データチェック", "入力内容を確認して下さい。")
            ' objFocus is always set when wChk is True, so this call never sees Nothing, and focus
            ' lands on the first failing box in checking order.
            objFocus.Focus()
            ' Leaves with the False assigned at the start. Callers see False while the bad boxes
            ' already show "0" and the good ones are already reformatted.
            Exit Function
        End If

        ' Reached only when every box parsed, so True means all of them now hold comma-grouped
        ' whole numbers.
        Gamen_Check = True

    End Function

End Class
