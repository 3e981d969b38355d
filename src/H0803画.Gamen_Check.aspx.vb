' Checks and normalizes the numeric entry boxes on this page. Each box's text is first narrowed
' from full-width to half-width characters, then tested as a decimal number. A box that passes is
' rewritten as a grouped whole number; one that fails is reset to "0". Every box is processed in
' the fixed section order ① to ⑧, even after a failure, so one pass resets every bad entry and
' reformats every good one. Only the first failing box is remembered; at the end a message is
' shown, focus moves to that box and False is returned, while a fully valid form returns True.
Imports System.Web.UI.WebControls

Partial Public Class H0803画
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Box text is rewritten before the result is known, so the boxes change whether the method
    ''' returns True or False. Because text it writes, such as "1,234", is itself accepted by the
    ''' numeric test, running the check again on a later postback leaves good values unchanged.
    ''' </summary>
    Private Function Gamen_Check() As Boolean
        ' Set on the first failure and never cleared afterwards, so it also serves as the "first
        ' error already recorded" guard for errorField.
        Dim errorFlg As Boolean = False
        ' Holds the first box, in code order, whose text failed the test. It stays Nothing while
        ' errorFlg is False, which is why the Focus call at the end is reached only after it has
        ' been set.
        Dim errorField As TextBox = Nothing
        ' Numeric test used by every box below. It accepts the same text that Decimal.Parse reads
        ' (Number style, current culture), so the formatting step only ever sees text it can parse.
        Dim parsedValue As Decimal
        ' Every IsNumeric call below resolves to this local lambda, not to the Visual Basic
        ' runtime function of the same name. Input too large for Decimal makes TryParse return
        ' False rather than throw, so such a box is simply reset like any other failure.
        Dim IsNumeric As Func(Of String, Boolean) = Function(s As String) Decimal.TryParse(s, parsedValue)

        '①所管_予算（歳入）
        '  千円単位
        H0011.Text = StrConv(H0011.Text, VbStrConv.Narrow)
        ' The StrConv step above must run before this test: "１２３" would fail, but after narrowing
        ' it reads "123" and passes. Leading and trailing spaces are allowed by the Number style,
        ' including a full-width space that narrowing has turned half-width.
        If Not IsNumeric(H0011.Text) Then
            ' An empty or non-numeric entry is overwritten with the Integer 0, which becomes the
            ' text "0". The user's original entry is lost, so the box that later receives focus
            ' shows 0.
            H0011.Text = 0
            ' Only the first failure sets errorField. Later failures are still reset to "0" but do
            ' not change which box gets the focus.
            If errorFlg = False Then
                errorFlg = True
                errorField = H0011
            End If
        Else
            ' The final 0 in the pattern keeps zero visible as "0" rather than empty. With no
            ' decimal places, fractions are rounded away: "1234567.2" becomes "1,234,567".
            ' Separators come from the current culture, the same culture TryParse reads, so the
            ' result passes the test again.
            H0011.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0011.Text))
        End If

        '①所管_当該年度決算額
        '  千円単位
        H0012.Text = StrConv(H0012.Text, VbStrConv.Narrow)
        ' Example: a full-width "１，２３４" narrows to "1,234". It passes because the Number style
        ' allows group separators, and it is written back unchanged as "1,234".
        If Not IsNumeric(H0012.Text) Then
            H0012.Text = 0
            If errorFlg = False Then
                errorFlg = True
                errorField = H0012
            End If
        Else
            H0012.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0012.Text))
        End If

        '①所管_差引増減
        '  千円単位
        H0014.Text = StrConv(H0014.Text, VbStrConv.Narrow)
        ' Example: "-500" passes with its leading sign and formats as "-500". The pattern has no
        ' separate negative section, so negatives simply carry a minus sign.
        If Not IsNumeric(H0014.Text) Then
            H0014.Text = 0
            If errorFlg = False Then
                errorFlg = True
                errorField = H0014
            End If
        Else
            H0014.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0014.Text))
        End If

        '②国_元年度当初予算額
        '  千円単位
        H0015.Text = StrConv(H0015.Text, VbStrConv.Narrow)
        ' Example: "500-" also passes, because the Number style allows a trailing sign, and it is
        ' rewritten in the usual form "-500".
        If Not IsNumeric(H0015.Text) Then
            H0015.Text = 0
            If errorFlg = False Then
                errorFlg = True
                errorField = H0015
            End If
        Else
            H0015.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0015.Text))
        End If

        '②国_元年度決算額
        '  千円単位
        H0016.Text = StrConv(H0016.Text, VbStrConv.Narrow)
        ' Example: "1e3" fails, because the Number style does not allow exponents. H0016 becomes
        ' "0" and, if no earlier box failed, it receives the focus.
        If Not IsNumeric(H0016.Text) Then
            H0016.Text = 0
            If errorFlg = False Then
                errorFlg = True
                errorField = H0016
            End If
        Else
            H0016.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0016.Text))
        End If

        '②都道府県_元年度当初予算額
        '  千円単位
        H0031.Text = StrConv(H0031.Text, VbStrConv.Narrow)
        ' Example: a currency sign such as "¥1000" fails the test, because currency symbols are
        ' outside the Number style.
        If Not IsNumeric(H0031.Text) Then
            H0031.Text = 0
            If errorFlg = False Then
                errorFlg = True
                errorField = H0031
            End If
        Else
            H0031.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0031.Text))
        End If

        '②都道府県_元年度決算額
        '  千円単位
        H0032.Text = StrConv(H0032.Text, VbStrConv.Narrow)
        ' Example: "(300)" fails, because accounting-style parentheses are not part of the Number
        ' style; only a sign marks a negative amount.
        If Not IsNumeric(H0032.Text) Then
            H0032.Text = 0
            If errorFlg = False Then
                errorFlg = True
                errorField = H0032
            End If
        Else
            H0032.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0032.Text))
        End If

        '②その他_元年度当初予算額
        '  千円単位
        H0034.Text = StrConv(H0034.Text, VbStrConv.Narrow)
        ' Example: a positive fraction below one half, such as "0.4", passes the test but is
        ' written back as "0".
        If Not IsNumeric(H0034.Text) Then
            H0034.Text = 0
            If errorFlg = False Then
                errorFlg = True
                errorField = H0034
            End If
        Else
            H0034.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0034.Text))
        End If

        '②その他_元年度決算額
        '  千円単位
        H0035.Text = StrConv(H0035.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0035.Text) Then
            H0035.Text = 0
            If errorFlg = False Then
                errorFlg = True
                errorField = H0035
            End If
        Else
            H0035.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0035.Text))
        End If

        '②小計_計_元年度当初予算額
        '  千円単位
        H0036.Text = StrConv(H0036.Text, VbStrConv.Narrow)
        ' Subtotal and total boxes (小計, 計, 合計) throughout this method are checked and formatted
        ' like any other entry; nothing here compares them with the rows they total.
        If Not IsNumeric(H0036.Text) Then
            H0036.Text = 0
            If errorFlg = False Then
                errorFlg = True
                errorField = H0036
            End If
        Else
            H0036.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0036.Text))
        End If

        '③国_前年度繰越額
        '  千円単位
        H0051.Text = StrConv(H0051.Text, VbStrConv.Narrow)
        ' Example: "123456789012" passes and formats as "123,456,789,012". Digits beyond the
        ' pattern's own placeholders are still printed in full, with grouping continued.
        If Not IsNumeric(H0051.Text) Then
            H0051.Text = 0
            If errorFlg = False Then
                errorFlg = True
                errorField = H0051
            End If
        Else
            H0051.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0051.Text))
        End If

        '③国_同左に対する元年度収入額
        '  千円単位
        H0052.Text = StrConv(H0052.Text, VbStrConv.Narrow)
        ' Example: "1 234", with a space inside, fails because whitespace is allowed only at the
        ' ends, so the box is reset to "0".
        If Not IsNumeric(H0052.Text) Then
            H0052.Text = 0
            If errorFlg = False Then
                errorFlg = True
                errorField = H0052
            End If
        Else
            H0052.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0052.Text))
        End If

        '③国_翌年度繰越額
        '  千円単位
        H0054.Text = StrConv(H0054.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0054.Text) Then
            H0054.Text = 0
            If errorFlg = False Then
                errorFlg = True
                errorField = H0054
            End If
        Else
            H0054.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0054.Text))
        End If

        '③国_計_当初予算額
        '  千円単位
        H0055.Text = StrConv(H0055.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0055.Text) Then
            H0055.Text = 0
            If errorFlg = False Then
                errorFlg = True
                errorField = H0055
            End If
        Else
            H0055.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0055.Text))
        End If

        '③国_計_決算額
        '  千円単位
        H0056.Text = StrConv(H0056.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0056.Text) Then
            H0056.Text = 0
            If errorFlg = False Then
                errorFlg = True
                errorField = H0056
            End If
        Else
            H0056.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0056.Text))
        End If

        '③都道府県_前年度繰越額
        '  千円単位
        H0071.Text = StrConv(H0071.Text, VbStrConv.Narrow)
        ' Example: if H0071 and H0091 both hold letters and no earlier box failed, both become
        ' "0". Since errorField already points at H0071 when H0091 is reached, focus lands on
        ' H0071.
        If Not IsNumeric(H0071.Text) Then
            H0071.Text = 0
            If errorFlg = False Then
                errorFlg = True
                errorField = H0071
            End If
        Else
            H0071.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0071.Text))
        End If

        '③都道府県_同左に対する元年度収入額
        '  千円単位
        H0072.Text = StrConv(H0072.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0072.Text) Then
            H0072.Text = 0
            If errorFlg = False Then
                errorFlg = True
                errorField = H0072
            End If
        Else
            H0072.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0072.Text))
        End If

        '③都道府県_翌年度繰越額
        '  千円単位
        H0074.Text = StrConv(H0074.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0074.Text) Then
            H0074.Text = 0
            If errorFlg = False Then
                errorFlg = True
                errorField = H0074
            End If
        Else
            H0074.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0074.Text))
        End If

        '③都道府県_計_当初予算額
        '  千円単位
        H0075.Text = StrConv(H0075.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0075.Text) Then
            H0075.Text = 0
            If errorFlg = False Then
                errorFlg = True
                errorField = H0075
            End If
        Else
            H0075.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0075.Text))
        End If

        '③その他_前年度繰越額
        '  千円単位
        H0091.Text = StrConv(H0091.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0091.Text) Then
            H0091.Text = 0
            If errorFlg = False Then
                errorFlg = True
                errorField = H0091
            End If
        Else
            H0091.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0091.Text))
        End If

        '③その他_同左に対する元年度収入額
        '  千円単位
        H0092.Text = StrConv(H0092.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0092.Text) Then
            H0092.Text = 0
            If errorFlg = False Then
                errorFlg = True
                errorField = H0092
            End If
        Else
            H0092.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0092.Text))
        End If

        '③その他_翌年度繰越額
        '  千円単位
        H0094.Text = StrConv(H0094.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0094.Text) Then
            H0094.Text = 0
            If errorFlg = False Then
                errorFlg = True
                errorField = H0094
            End If
        Else
            H0094.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0094.Text))
        End If

        '③その他_計_当初予算額
        '  千円単位
        H0095.Text = StrConv(H0095.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0095.Text) Then
            H0095.Text = 0
            If errorFlg = False Then
                errorFlg = True
                errorField = H0095
            End If
        Else
            H0095.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0095.Text))
        End If

        '③合計_前年度繰越額
        '  千円単位
        H0111.Text = StrConv(H0111.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0111.Text) Then
            H0111.Text = 0
            If errorFlg = False Then
                errorFlg = True
                errorField = H0111
            End If
        Else
            H0111.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0111.Text))
        End If

        '③合計_同左に対する元年度収入額
        '  千円単位
        H0112.Text = StrConv(H0112.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0112.Text) Then
            H0112.Text = 0
            If errorFlg = False Then
                errorFlg = True
                errorField = H0112
            End If
        Else
            H0112.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0112.Text))
        End If

        '③合計_翌年度繰越額
        '  千円単位
        H0114.Text = StrConv(H0114.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0114.Text) Then
            H0114.Text = 0
            If errorFlg = False Then
                errorFlg = True
                errorField = H0114
            End If
        Else
            H0114.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0114.Text))
        End If

        '③合計_計_当初予算額
        '  千円単位
        H0115.Text = StrConv(H0115.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0115.Text) Then
            H0115.Text = 0
            If errorFlg = False Then
                errorFlg = True
                errorField = H0115
            End If
        Else
            H0115.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0115.Text))
        End If

        '④市債_元年度当初予算額
        '  千円単位
        H0131.Text = StrConv(H0131.Text, VbStrConv.Narrow)
        ' Example: a box holding only a full-width space narrows to " " and fails like an empty
        ' box, so H0131 is reset to "0".
        If Not IsNumeric(H0131.Text) Then
            H0131.Text = 0
            If errorFlg = False Then
                errorFlg = True
                errorField = H0131
            End If
        Else
            H0131.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0131.Text))
        End If


        '④市債_元年度決算額
        '  千円単位
        H0132.Text = StrConv(H0132.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0132.Text) Then
            H0132.Text = 0
            If errorFlg = False Then
                errorFlg = True
                errorField = H0132
            End If
        Else
            H0132.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0132.Text))
        End If

        '④その他_元年度当初予算額
        '  千円単位
        H0134.Text = StrConv(H0134.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0134.Text) Then
            H0134.Text = 0
            If errorFlg = False Then
                errorFlg = True
                errorField = H0134
            End If
        Else
            H0134.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0134.Text))
        End If

        '④その他_元年度決算額
        '  千円単位
        H0135.Text = StrConv(H0135.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0135.Text) Then
            H0135.Text = 0
            If errorFlg = False Then
                errorFlg = True
                errorField = H0135
            End If
        Else
            H0135.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0135.Text))
        End If

        '④小計_計_元年度当初予算額
        '  千円単位
        H0136.Text = StrConv(H0136.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0136.Text) Then
            H0136.Text = 0
            If errorFlg = False Then
                errorFlg = True
                errorField = H0136
            End If
        Else
            H0136.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0136.Text))
        End If

        '⑤起債の見込み
        '  千円単位
        H0141.Text = StrConv(H0141.Text, VbStrConv.Narrow)
        ' Example: "+5000" passes with its leading plus sign and is written back as "5,000",
        ' without the sign.
        If Not IsNumeric(H0141.Text) Then
            H0141.Text = 0
            If errorFlg = False Then
                errorFlg = True
                errorField = H0141
            End If
        Else
            H0141.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0141.Text))
        End If

        '⑥受益者分担金_計_元年度賦課予定額
        '  千円単位
        H0142.Text = StrConv(H0142.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0142.Text) Then
            H0142.Text = 0
            If errorFlg = False Then
                errorFlg = True
                errorField = H0142
            End If
        Else
            H0142.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0142.Text))
        End If

        '⑦分担金_繰越額のうち調整未済額
        '  千円単位
        H0144.Text = StrConv(H0144.Text, VbStrConv.Narrow)
        ' Example: in a culture where "." is the decimal point, "1.000" parses as one and is
        ' written back as "1". How "." and "," are read depends on the server's current culture.
        If Not IsNumeric(H0144.Text) Then
            H0144.Text = 0
            If errorFlg = False Then
                errorFlg = True
                errorField = H0144
            End If
        Else
            H0144.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0144.Text))
        End If

        '⑦分担金_元年度収入未済額
        '  千円単位
        H0145.Text = StrConv(H0145.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0145.Text) Then
            H0145.Text = 0
            If errorFlg = False Then
                errorFlg = True
                errorField = H0145
            End If
        Else
            H0145.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0145.Text))
        End If

        '⑦分担金_合計
        '  千円単位
        H0146.Text = StrConv(H0146.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0146.Text) Then
            H0146.Text = 0
            If errorFlg = False Then
                errorFlg = True
                errorField = H0146
            End If
        Else
            H0146.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0146.Text))
        End If

        '⑧国_地方債_当初予算額
        '  千円単位
        H0161.Text = StrConv(H0161.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0161.Text) Then
            H0161.Text = 0
            If errorFlg = False Then
                errorFlg = True
                errorField = H0161
            End If
        Else
            H0161.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0161.Text))
        End If

        '⑧国_地方債_決算額
        '  千円単位
        H0162.Text = StrConv(H0162.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0162.Text) Then
            H0162.Text = 0
            If errorFlg = False Then
                errorFlg = True
                errorField = H0162
            End If
        Else
            H0162.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0162.Text))
        End If

        '⑧国_一時借入金_当初予算額
        '  千円単位
        H0164.Text = StrConv(H0164.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0164.Text) Then
            H0164.Text = 0
            If errorFlg = False Then
                errorFlg = True
                errorField = H0164
            End If
        Else
            H0164.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0164.Text))
        End If

        '⑧国_一時借入金_決算額
        '  千円単位
        H0165.Text = StrConv(H0165.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0165.Text) Then
            H0165.Text = 0
            If errorFlg = False Then
                errorFlg = True
                errorField = H0165
            End If
        Else
            H0165.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0165.Text))
        End If

        '⑧国_歳計剰余金_元年度予算充当額
        '  千円単位
        H0166.Text = StrConv(H0166.Text, VbStrConv.Narrow)
        ' Example: under a culture that uses "," for groups, "12,345.6" passes and is rounded to
        ' the whole number "12,346".
        If Not IsNumeric(H0166.Text) Then
            H0166.Text = 0
            If errorFlg = False Then
                errorFlg = True
                errorField = H0166
            End If
        Else
            H0166.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0166.Text))
        End If

        '⑧都道府県_地方債_当初予算額
        '  千円単位
        H0171.Text = StrConv(H0171.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0171.Text) Then
            H0171.Text = 0
            If errorFlg = False Then
                errorFlg = True
                errorField = H0171
            End If
        Else
            H0171.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0171.Text))
        End If

        '⑧都道府県_地方債_決算額
        '  千円単位
        H0172.Text = StrConv(H0172.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0172.Text) Then
            H0172.Text = 0
            If errorFlg = False Then
                errorFlg = True
                errorField = H0172
            End If
        Else
            H0172.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0172.Text))
        End If

        '⑧都道府県_一時借入金_当初予算額
        '  千円単位
        H0174.Text = StrConv(H0174.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0174.Text) Then
            H0174.Text = 0
            If errorFlg = False Then
                errorFlg = True
                errorField = H0174
            End If
        Else
            H0174.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0174.Text))
        End If

        '⑧都道府県_一時借入金_決算額
        '  千円単位
        H0175.Text = StrConv(H0175.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0175.Text) Then
            H0175.Text = 0
            If errorFlg = False Then
                errorFlg = True
                errorField = H0175
            End If
        Else
            H0175.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0175.Text))
        End If

        '⑧都道府県_歳計剰余金_元年度予算充当額
        '  千円単位
        H0176.Text = StrConv(H0176.Text, VbStrConv.Narrow)
        ' This is the last box checked, so after this block errorField names the earliest failure
        ' across all sections, or is still Nothing.
        If Not IsNumeric(H0176.Text) Then
            H0176.Text = 0
            If errorFlg = False Then
                errorFlg = True
                errorField = H0176
            End If
        Else
            H0176.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0176.Text))
        End If

        ' Reached only after every box has been rewritten, so when the message appears, the bad
        ' entries already show "0".
        If errorFlg = True Then
            ' JMsgBox is called with a title and a message asking the user to check the input. The
            ' message does not name the failing box, so the focus move below is what points the
            ' user to it.
            JMsgBox("データチェック", "入力内容を確認して下さい。")
            ' errorField cannot be Nothing here, because it is assigned in the same branch that
            ' first sets errorFlg.
            errorField.Focus()
            Return False
        End If

        ' Returned only when every box passed, at which point all boxes hold grouped whole-number
        ' text.
        Return True
    End Function

End Class
