' Cleans up and checks the page's numeric entry boxes before the page acts on them, and returns
' True only when every box held a number. Each box is first converted to narrow (half-width)
' characters. Its text is then either rewritten as a grouped whole number or, if it does not
' parse, replaced with "0". Every box is processed even after a failure. The first failing box, in
' the order written below, is remembered so that one message is shown and focus lands there. The
' result depends only on the boxes' Text properties, which this method also changes.
Option Explicit On
Option Strict On

Imports System.Data.SqlClient
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports Reports
Imports System.Web.HttpContext

Imports System.Drawing.Printing

Partial Public Class H0904画
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Callers should treat False as "stop and let the user correct the input". By the time either
    ''' value comes back, every box's Text has already been rewritten, whether or not it passed.
    ''' </summary>
    Private Function Gamen_Check() As Boolean
        ' Numeric test used by every box below. It accepts the same text that Decimal.Parse reads
        ' (Number style, current culture), so the formatting step only ever sees text it can parse.
        Dim parsedValue As Decimal
        ' Declaring a local named IsNumeric hides the Visual Basic IsNumeric function inside this
        ' method. Every check below therefore uses this lambda. parsedValue is only the out target
        ' TryParse needs.
        Dim IsNumeric As Func(Of String, Boolean) = Function(s As String) Decimal.TryParse(s, parsedValue)
        ' The function name is the return variable, so any exit before the final assignment
        ' reports failure.
        Gamen_Check = False

        ' These two locals carry the "first failure" state across all the blocks. boolFocus is set
        ' once, and the If guards in later blocks keep txtFocus pointing at the earliest failing
        ' box.
        Dim boolFocus As Boolean = False
        Dim txtFocus As TextBox = Nothing

        ' Narrowing comes before parsing, so full-width digits typed with an IME count as numbers.
        ' For example, "１２３４" becomes "1234", which then passes.
        H0011.Text = StrConv(H0011.Text, VbStrConv.Narrow)
        ' An empty box fails here and is counted as an error. It is not treated as zero input.
        If Not IsNumeric(H0011.Text) Then
            ' The bad text is replaced before returning. Resubmitting the page unchanged would
            ' then pass, with this box as 0.
            H0011.Text = "0"
            ' The colon-separated If is a one-line block. Only the first failure, H0011 if it
            ' fails, takes focus; later failures just become "0".
            If boolFocus = False Then : boolFocus = True : txtFocus = H0011 : End If
        Else
            ' The custom format has no decimal placeholder, so fractions are rounded to a whole
            ' number. With a comma group separator, 1234567 becomes "1,234,567" and 0.4 becomes
            ' "0".
            H0011.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0011.Text))
        End If

        ' Each block repeats the same steps for its own box. To add a box, copy a whole block,
        ' including the focus guard, so the first-failure rule still holds.
        H0012.Text = StrConv(H0012.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0012.Text) Then
            H0012.Text = "0"
            If boolFocus = False Then : boolFocus = True : txtFocus = H0012 : End If
        Else
            H0012.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0012.Text))
        End If

        ' The Number style allows thousands separators, so a box already shown as "12,345" parses
        ' back to 12345. Running the check again leaves it unchanged.
        H0014.Text = StrConv(H0014.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0014.Text) Then
            H0014.Text = "0"
            If boolFocus = False Then : boolFocus = True : txtFocus = H0014 : End If
        Else
            H0014.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0014.Text))
        End If

        ' Leading and trailing spaces are accepted by the Number style, so " 12 " becomes "12"
        ' rather than "0".
        H0015.Text = StrConv(H0015.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0015.Text) Then
            H0015.Text = "0"
            If boolFocus = False Then : boolFocus = True : txtFocus = H0015 : End If
        Else
            H0015.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0015.Text))
        End If

        ' A trailing sign is accepted too: "5-" parses as -5 and is shown as "-5", keeping its
        ' minus sign.
        H0016.Text = StrConv(H0016.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0016.Text) Then
            H0016.Text = "0"
            If boolFocus = False Then : boolFocus = True : txtFocus = H0016 : End If
        Else
            H0016.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0016.Text))
        End If


        ' This group repeats the suffixes 1, 2, 4, 5 and 6 used in the first group. The block
        ' order here sets which box gets focus when several fail.
        H0031.Text = StrConv(H0031.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0031.Text) Then
            H0031.Text = "0"
            If boolFocus = False Then : boolFocus = True : txtFocus = H0031 : End If
        Else
            H0031.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0031.Text))
        End If

        H0032.Text = StrConv(H0032.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0032.Text) Then
            H0032.Text = "0"
            If boolFocus = False Then : boolFocus = True : txtFocus = H0032 : End If
        Else
            H0032.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0032.Text))
        End If

        H0034.Text = StrConv(H0034.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0034.Text) Then
            H0034.Text = "0"
            If boolFocus = False Then : boolFocus = True : txtFocus = H0034 : End If
        Else
            H0034.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0034.Text))
        End If

        ' Text in exponent form such as "1e3" is not allowed by the Number style. It fails the
        ' check and becomes "0".
        H0035.Text = StrConv(H0035.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0035.Text) Then
            H0035.Text = "0"
            If boolFocus = False Then : boolFocus = True : txtFocus = H0035 : End If
        Else
            H0035.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0035.Text))
        End If

        H0036.Text = StrConv(H0036.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0036.Text) Then
            H0036.Text = "0"
            If boolFocus = False Then : boolFocus = True : txtFocus = H0036 : End If
        Else
            H0036.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0036.Text))
        End If

        ' A currency symbol, as in "¥100", is outside the Number style as well, so such input is
        ' replaced with "0".
        H0051.Text = StrConv(H0051.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0051.Text) Then
            H0051.Text = "0"
            If boolFocus = False Then : boolFocus = True : txtFocus = H0051 : End If
        Else
            H0051.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0051.Text))
        End If

        H0052.Text = StrConv(H0052.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0052.Text) Then
            H0052.Text = "0"
            If boolFocus = False Then : boolFocus = True : txtFocus = H0052 : End If
        Else
            H0052.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0052.Text))
        End If


        ' Parentheses for negatives, such as "(5)", are not accepted either. Only a leading or
        ' trailing sign marks a negative value.
        H0054.Text = StrConv(H0054.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0054.Text) Then
            H0054.Text = "0"
            If boolFocus = False Then : boolFocus = True : txtFocus = H0054 : End If
        Else
            H0054.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0054.Text))
        End If

        H0055.Text = StrConv(H0055.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0055.Text) Then
            H0055.Text = "0"
            If boolFocus = False Then : boolFocus = True : txtFocus = H0055 : End If
        Else
            H0055.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0055.Text))
        End If


        H0056.Text = StrConv(H0056.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0056.Text) Then
            H0056.Text = "0"
            If boolFocus = False Then : boolFocus = True : txtFocus = H0056 : End If
        Else
            H0056.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0056.Text))
        End If

        ' Values wider than the format pattern still get grouped, because the comma repeats the
        ' culture's grouping. 12345678901234 becomes "12,345,678,901,234".
        H0071.Text = StrConv(H0071.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0071.Text) Then
            H0071.Text = "0"
            If boolFocus = False Then : boolFocus = True : txtFocus = H0071 : End If
        Else
            H0071.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0071.Text))
        End If


        H0072.Text = StrConv(H0072.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0072.Text) Then
            H0072.Text = "0"
            If boolFocus = False Then : boolFocus = True : txtFocus = H0072 : End If
        Else
            H0072.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0072.Text))
        End If

        H0074.Text = StrConv(H0074.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0074.Text) Then
            H0074.Text = "0"
            If boolFocus = False Then : boolFocus = True : txtFocus = H0074 : End If
        Else
            H0074.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0074.Text))
        End If

        H0075.Text = StrConv(H0075.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0075.Text) Then
            H0075.Text = "0"
            If boolFocus = False Then : boolFocus = True : txtFocus = H0075 : End If
        Else
            H0075.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0075.Text))
        End If


        ' The suffix set varies from group to group. Each box is only checked if it has its own
        ' block here.
        H0091.Text = StrConv(H0091.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0091.Text) Then
            H0091.Text = "0"
            If boolFocus = False Then : boolFocus = True : txtFocus = H0091 : End If
        Else
            H0091.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0091.Text))
        End If

        H0092.Text = StrConv(H0092.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0092.Text) Then
            H0092.Text = "0"
            If boolFocus = False Then : boolFocus = True : txtFocus = H0092 : End If
        Else
            H0092.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0092.Text))
        End If

        H0094.Text = StrConv(H0094.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0094.Text) Then
            H0094.Text = "0"
            If boolFocus = False Then : boolFocus = True : txtFocus = H0094 : End If
        Else
            H0094.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0094.Text))
        End If

        H0095.Text = StrConv(H0095.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0095.Text) Then
            H0095.Text = "0"
            If boolFocus = False Then : boolFocus = True : txtFocus = H0095 : End If
        Else
            H0095.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0095.Text))
        End If


        ' A single invalid box, such as "abc" here, makes the whole method return False, while the
        ' other boxes keep their formatted values.
        H0111.Text = StrConv(H0111.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0111.Text) Then
            H0111.Text = "0"
            If boolFocus = False Then : boolFocus = True : txtFocus = H0111 : End If
        Else
            H0111.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0111.Text))
        End If

        H0112.Text = StrConv(H0112.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0112.Text) Then
            H0112.Text = "0"
            If boolFocus = False Then : boolFocus = True : txtFocus = H0112 : End If
        Else
            H0112.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0112.Text))
        End If

        H0114.Text = StrConv(H0114.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0114.Text) Then
            H0114.Text = "0"
            If boolFocus = False Then : boolFocus = True : txtFocus = H0114 : End If
        Else
            H0114.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0114.Text))
        End If

        H0115.Text = StrConv(H0115.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0115.Text) Then
            H0115.Text = "0"
            If boolFocus = False Then : boolFocus = True : txtFocus = H0115 : End If
        Else
            H0115.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0115.Text))
        End If


        ' Blocks run top to bottom, so if H0131 and a box in an earlier group both fail, the
        ' earlier box keeps focus.
        H0131.Text = StrConv(H0131.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0131.Text) Then
            H0131.Text = "0"
            If boolFocus = False Then : boolFocus = True : txtFocus = H0131 : End If
        Else
            H0131.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0131.Text))
        End If

        H0132.Text = StrConv(H0132.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0132.Text) Then
            H0132.Text = "0"
            If boolFocus = False Then : boolFocus = True : txtFocus = H0132 : End If
        Else
            H0132.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0132.Text))
        End If

        H0134.Text = StrConv(H0134.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0134.Text) Then
            H0134.Text = "0"
            If boolFocus = False Then : boolFocus = True : txtFocus = H0134 : End If
        Else
            H0134.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0134.Text))
        End If

        H0135.Text = StrConv(H0135.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0135.Text) Then
            H0135.Text = "0"
            If boolFocus = False Then : boolFocus = True : txtFocus = H0135 : End If
        Else
            H0135.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0135.Text))
        End If

        H0136.Text = StrConv(H0136.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0136.Text) Then
            H0136.Text = "0"
            If boolFocus = False Then : boolFocus = True : txtFocus = H0136 : End If
        Else
            H0136.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0136.Text))
        End If

        ' This group continues the same pattern. Every box here is narrowed, parsed and rewritten
        ' in the same way.
        H0141.Text = StrConv(H0141.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0141.Text) Then
            H0141.Text = "0"
            If boolFocus = False Then : boolFocus = True : txtFocus = H0141 : End If
        Else
            H0141.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0141.Text))
        End If

        H0142.Text = StrConv(H0142.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0142.Text) Then
            H0142.Text = "0"
            If boolFocus = False Then : boolFocus = True : txtFocus = H0142 : End If
        Else
            H0142.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0142.Text))
        End If

        H0144.Text = StrConv(H0144.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0144.Text) Then
            H0144.Text = "0"
            If boolFocus = False Then : boolFocus = True : txtFocus = H0144 : End If
        Else
            H0144.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0144.Text))
        End If

        H0145.Text = StrConv(H0145.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0145.Text) Then
            H0145.Text = "0"
            If boolFocus = False Then : boolFocus = True : txtFocus = H0145 : End If
        Else
            H0145.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0145.Text))
        End If

        H0146.Text = StrConv(H0146.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0146.Text) Then
            H0146.Text = "0"
            If boolFocus = False Then : boolFocus = True : txtFocus = H0146 : End If
        Else
            H0146.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0146.Text))
        End If


        ' Zero stays "0" because the last placeholder in the format is 0. The formatted text is
        ' never empty.
        H0161.Text = StrConv(H0161.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0161.Text) Then
            H0161.Text = "0"
            If boolFocus = False Then : boolFocus = True : txtFocus = H0161 : End If
        Else
            H0161.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0161.Text))
        End If

        H0162.Text = StrConv(H0162.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0162.Text) Then
            H0162.Text = "0"
            If boolFocus = False Then : boolFocus = True : txtFocus = H0162 : End If
        Else
            H0162.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0162.Text))
        End If

        H0164.Text = StrConv(H0164.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0164.Text) Then
            H0164.Text = "0"
            If boolFocus = False Then : boolFocus = True : txtFocus = H0164 : End If
        Else
            H0164.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0164.Text))
        End If

        H0165.Text = StrConv(H0165.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0165.Text) Then
            H0165.Text = "0"
            If boolFocus = False Then : boolFocus = True : txtFocus = H0165 : End If
        Else
            H0165.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0165.Text))
        End If

        H0166.Text = StrConv(H0166.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0166.Text) Then
            H0166.Text = "0"
            If boolFocus = False Then : boolFocus = True : txtFocus = H0166 : End If
        Else
            H0166.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0166.Text))
        End If

        ' Decimal parsing covers the full decimal range, so long digit strings pass as long as
        ' they fit in a Decimal.
        H0171.Text = StrConv(H0171.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0171.Text) Then
            H0171.Text = "0"
            If boolFocus = False Then : boolFocus = True : txtFocus = H0171 : End If
        Else
            H0171.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0171.Text))
        End If

        H0172.Text = StrConv(H0172.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0172.Text) Then
            H0172.Text = "0"
            If boolFocus = False Then : boolFocus = True : txtFocus = H0172 : End If
        Else
            H0172.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0172.Text))
        End If

        H0174.Text = StrConv(H0174.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0174.Text) Then
            H0174.Text = "0"
            If boolFocus = False Then : boolFocus = True : txtFocus = H0174 : End If
        Else
            H0174.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0174.Text))
        End If

        H0175.Text = StrConv(H0175.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0175.Text) Then
            H0175.Text = "0"
            If boolFocus = False Then : boolFocus = True : txtFocus = H0175 : End If
        Else
            H0175.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0175.Text))
        End If

        ' This is the last box. The focus choice is final after it, so the check below sees the
        ' complete result.
        H0176.Text = StrConv(H0176.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0176.Text) Then
            H0176.Text = "0"
            If boolFocus = False Then : boolFocus = True : txtFocus = H0176 : End If
        Else
            H0176.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0176.Text))
        End If

        ' The message is shown once, however many boxes failed. txtFocus is never Nothing here
        ' because it is set together with boolFocus.
        If boolFocus = True Then
            ' The title reads "Data check" and the text asks the user to check what they entered.
            Call JMsgBox("データチェック", "入力内容を確認して下さい。")
            ' Focus goes to the earliest failing box, which now shows "0", so the user can retype
            ' it.
            txtFocus.Focus()
            Return False
        End If
        ' This is reached only when no box failed, and every box now holds its grouped
        ' whole-number form.
        Gamen_Check = True
    End Function
End Class
