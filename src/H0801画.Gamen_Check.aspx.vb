Imports System.Data.SqlClient
Imports SELNETIX.GlobalVariables
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports SELNETIX.Utility

Partial Public Class H0801画
    Inherits System.Web.UI.Page

#Region "項目チェック"
    ''' <summary>
    ''' 項目チェック
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function Gamen_Check() As Boolean
        ' Returns True only when every amount field holds a numeric value. The narrowing above
        ' must run before these checks, so full-width digits are already half-width when IsNumeric
        ' sees them. Whatever the result, every field's text is rewritten: narrowed, then either
        ' formatted with separators or set to "0".
        Dim rtn As Boolean = False
        ' Set to True by the first box that fails and never reset afterwards, so it records only
        ' whether any box failed, not how many or which ones. The decision after the last check
        ' reads this flag and nothing else.
        Dim err As Boolean = False
        ' Stays Nothing when every field passes.
        Dim errCTL As WebControls.TextBox = Nothing
        ' Numeric test used by every box below. It accepts the same text that Decimal.Parse reads
        ' (Number style, current culture), so the formatting step only ever sees text it can parse.
        Dim parsedValue As Decimal
        ' Because this local is named IsNumeric, it hides the Visual Basic IsNumeric function
        ' inside this method, so each check below calls this Decimal.TryParse instead. parsedValue
        ' is overwritten on every call and not read again, and the Else branches parse the text a
        ' second time. Under the Number style, text such as " 500 ", "+500" or "500-" passes. Text
        ' such as "1e5", an amount with a currency sign, or a value in parentheses fails, and the
        ' box is zeroed.
        Dim IsNumeric As Func(Of String, Boolean) = Function(s As String) Decimal.TryParse(s, parsedValue)

#Region "半角変換"

#Region "金額欄"

        '当年度課税所得金額
        Me.H0011.Text = StrConv(Me.H0011.Text, VbStrConv.Narrow)

        '当年度繰戻対象所得金額
        Me.H0012.Text = StrConv(Me.H0012.Text, VbStrConv.Narrow)

        '前年市町村繰戻金額Ａ
        Me.H0019.Text = StrConv(Me.H0019.Text, VbStrConv.Narrow)

        '前年都道府県繰戻金額Ａ
        Me.H0014.Text = StrConv(Me.H0014.Text, VbStrConv.Narrow)

        '前年道府県繰戻金額Ｂ
        Me.H0015.Text = StrConv(Me.H0015.Text, VbStrConv.Narrow)

        '前前年市町村繰戻金額Ａ
        Me.H0016.Text = StrConv(Me.H0016.Text, VbStrConv.Narrow)

        '課税留保金額
        Me.H0031.Text = StrConv(Me.H0031.Text, VbStrConv.Narrow)
        '所得税額
        Me.H0032.Text = StrConv(Me.H0032.Text, VbStrConv.Narrow)
        '法人税額
        Me.H0039.Text = StrConv(Me.H0039.Text, VbStrConv.Narrow)
        '都道府県民税額
        Me.H0034.Text = StrConv(Me.H0034.Text, VbStrConv.Narrow)
        '道府県民税額Ｂ
        Me.H0035.Text = StrConv(Me.H0035.Text, VbStrConv.Narrow)
        '特別法人事業税額
        Me.H0036.Text = StrConv(Me.H0036.Text, VbStrConv.Narrow)
        '市町村民税額
        Me.H0051.Text = StrConv(Me.H0051.Text, VbStrConv.Narrow)
        '市町村民税額Ｃ
        Me.H0052.Text = StrConv(Me.H0052.Text, VbStrConv.Narrow)
        '事業税額
        Me.H0059.Text = StrConv(Me.H0059.Text, VbStrConv.Narrow)

        '当年中に確定した地方法人税額
        Me.H0054.Text = StrConv(Me.H0054.Text, VbStrConv.Narrow)
        '当年中に確定した既納付法人税額
        Me.H0055.Text = StrConv(Me.H0055.Text, VbStrConv.Narrow)
        '当年中に確定した既納付道府県民税額
        Me.H0056.Text = StrConv(Me.H0056.Text, VbStrConv.Narrow)

        '所得税額等の調整額の加減算額
        Me.H0071.Text = StrConv(Me.H0071.Text, VbStrConv.Narrow)
        '法人税額の調整額の加減算額
        Me.H0072.Text = StrConv(Me.H0072.Text, VbStrConv.Narrow)
        '33の金額（欄49）
        Me.H0074.Text = StrConv(Me.H0074.Text, VbStrConv.Narrow)
        '39の金額（欄50）
        Me.H0075.Text = StrConv(Me.H0075.Text, VbStrConv.Narrow)
        '34の金額（欄51）
        Me.H0091.Text = StrConv(Me.H0091.Text, VbStrConv.Narrow)
        '35の金額（欄52）
        Me.H0092.Text = StrConv(Me.H0092.Text, VbStrConv.Narrow)
        '51の金額（欄53）
        Me.H0094.Text = StrConv(Me.H0094.Text, VbStrConv.Narrow)
        '59の金額（欄54)
        Me.H0095.Text = StrConv(Me.H0095.Text, VbStrConv.Narrow)
        '所得税額の控除額
        Me.H0111.Text = StrConv(Me.H0111.Text, VbStrConv.Narrow)
        '法人税額の控除額
        Me.H0112.Text = StrConv(Me.H0112.Text, VbStrConv.Narrow)
        '45の金額（欄86)
        Me.H0114.Text = StrConv(Me.H0114.Text, VbStrConv.Narrow)
        '46の金額（欄87)
        Me.H0115.Text = StrConv(Me.H0115.Text, VbStrConv.Narrow)
        '課税標準法人税額（39）
        Me.H0131.Text = StrConv(Me.H0131.Text, VbStrConv.Narrow)
        '所得税額控除限度額（32－111）
        Me.H0132.Text = StrConv(Me.H0132.Text, VbStrConv.Narrow)
        '法人税額控除限度額（39－112）×34÷35　
        Me.H0139.Text = StrConv(Me.H0139.Text, VbStrConv.Narrow)
        '所得税額控除不足額（111－32)
        Me.H0134.Text = StrConv(Me.H0134.Text, VbStrConv.Narrow)
        '法人税額控除不足額（112－39）×34÷35　
        Me.H0135.Text = StrConv(Me.H0135.Text, VbStrConv.Narrow)
        '既納付地方法人税額（114)
        Me.H0136.Text = StrConv(Me.H0136.Text, VbStrConv.Narrow)
        '所得税額の控除不足額の還付額
        Me.H0141.Text = StrConv(Me.H0141.Text, VbStrConv.Narrow)
        '法人税額の控除不足額の還付額
        Me.H0142.Text = StrConv(Me.H0142.Text, VbStrConv.Narrow)
        '控除する所得税額
        Me.H0149.Text = StrConv(Me.H0149.Text, VbStrConv.Narrow)
        '既納付地方法人税額（134)
        Me.H0144.Text = StrConv(Me.H0144.Text, VbStrConv.Narrow)
        '既納付法人税額64（142＋134）
        Me.H0145.Text = StrConv(Me.H0145.Text, VbStrConv.Narrow)
        '既納付法人税額65（円単位）　143＋115　（地方法人税額）
        Me.H0146.Text = StrConv(Me.H0146.Text, VbStrConv.Narrow)
        '課税仮計額（欄74の外書き）
        Me.H0161.Text = StrConv(Me.H0161.Text, VbStrConv.Narrow)
        '課税仮計額（欄83の外書き）
        Me.H0162.Text = StrConv(Me.H0162.Text, VbStrConv.Narrow)
        '課税仮計額（欄122の外書き）
        Me.H0164.Text = StrConv(Me.H0164.Text, VbStrConv.Narrow)
        '50の金額（欄74)
        Me.H0165.Text = StrConv(Me.H0165.Text, VbStrConv.Narrow)
        '44の金額（欄83)
        Me.H0166.Text = StrConv(Me.H0166.Text, VbStrConv.Narrow)
        '115の金額　地方法人税額（欄122)
        Me.H0171.Text = StrConv(Me.H0171.Text, VbStrConv.Narrow)
        '累積額31の欄の計(繰越控除未済額）　欄(115)
        Me.H0172.Text = StrConv(Me.H0172.Text, VbStrConv.Narrow)
        '50の金額道府県民税の所得税額控除基準額（欄127)
        Me.H0174.Text = StrConv(Me.H0174.Text, VbStrConv.Narrow)
        '記入した金額の合計（欄130)
        Me.H0175.Text = StrConv(Me.H0175.Text, VbStrConv.Narrow)
        '当年度分として(2)欄に控除されるべき額（欄131)
        Me.H0176.Text = StrConv(Me.H0176.Text, VbStrConv.Narrow)

#End Region

#End Region

#Region "数値チェック"

#Region "金額欄"

        '当年度課税所得金額
        If (IsNumeric(Me.H0011.Text) = False) Then
            ' An invalid entry is replaced by "0" so the field holds a number on the next pass.
            ' This includes a blank field, because IsNumeric("") is False, so leaving a field
            ' empty raises the warning. The Integer 0 becomes the text "0" by implicit conversion,
            ' and what the user typed is lost.
            Me.H0011.Text = 0
            ' Only the first failing field is kept in errCTL. Later failures are still zeroed but
            ' never take focus. "First" means first in this check order, not in control-ID order.
            If (err = False) Then
                ' err and errCTL are always set together, so errCTL is never Nothing once err is
                ' True.
                err = True
                ' H0011 is tested first, so err is always still False when it fails here. A
                ' failure of this box therefore always wins the focus, whatever else fails later.
                errCTL = Me.H0011
            End If
        Else
            ' The format keeps no decimals and groups by thousands. For example, 1234567 shows as
            ' "1,234,567", 1234.5 rounds to "1,235", -500 stays "-500", and 0 shows as "0" through
            ' the final 0 placeholder. Decimal.Parse accepts the group separators again, so a
            ' field already formatted on an earlier postback parses back to the same value.
            Me.H0011.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(Me.H0011.Text))
        End If

        '当年度繰戻対象所得金額
        If (IsNumeric(Me.H0012.Text) = False) Then
            ' The "0" written here passes the check on the next call and is then formatted as "0".
            ' A second click with no edit no longer flags this box.
            Me.H0012.Text = 0
            ' Worked case: H0011 holds "abc" and H0012 holds "x". Both boxes become "0", but err
            ' is already True at this point, so errCTL stays on H0011.
            If (err = False) Then
                err = True
                errCTL = Me.H0012
            End If
        Else
            ' Fractions are lost in the box itself, not only on screen. "12.6" is written back as
            ' "13" and "0.4" as "0", so any later read of this Text gets the rounded whole number,
            ' not what was typed.
            Me.H0012.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(Me.H0012.Text))
        End If

        '前年市町村繰戻金額Ａ
        If (IsNumeric(Me.H0019.Text) = False) Then
            Me.H0019.Text = 0
            If (err = False) Then
                err = True
                ' H0019 is checked before H0014, so when both are invalid, focus goes to H0019.
                errCTL = Me.H0019
            End If
        Else
            ' A full-width entry such as "１２３４" reaches this branch already narrowed to "1234" and
            ' is written back as "1,234".
            Me.H0019.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(Me.H0019.Text))
        End If

        '前年都道府県繰戻金額Ａ
        If (IsNumeric(Me.H0014.Text) = False) Then
            ' A number too large for Decimal, such as one with 30 digits, also fails TryParse. It
            ' is replaced by "0" here instead of reaching Decimal.Parse in the Else branch.
            Me.H0014.Text = 0
            If (err = False) Then
                err = True
                errCTL = Me.H0014
            End If
        Else
            ' The pattern has twelve digit places, but longer values are not cut. 1234567890123 is
            ' written as "1,234,567,890,123", because the commas only switch on grouping and every
            ' integral digit is still printed.
            Me.H0014.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(Me.H0014.Text))
        End If

        '前年道府県繰戻金額Ｂ
        If (IsNumeric(Me.H0015.Text) = False) Then
            ' Text made only of spaces fails as well, since TryParse needs at least one digit. A
            ' box cleared with the space bar ends up as "0" and raises the warning.
            Me.H0015.Text = 0
            If (err = False) Then
                err = True
                errCTL = Me.H0015
            End If
        Else
            Me.H0015.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(Me.H0015.Text))
        End If

        '前前年市町村繰戻金額Ａ
        If (IsNumeric(Me.H0016.Text) = False) Then
            Me.H0016.Text = 0
            If (err = False) Then
                err = True
                errCTL = Me.H0016
            End If
        Else
            Me.H0016.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(Me.H0016.Text))
        End If

        '課税留保金額
        If (IsNumeric(Me.H0031.Text) = False) Then
            Me.H0031.Text = 0
            If (err = False) Then
                err = True
                errCTL = Me.H0031
            End If
        Else
            Me.H0031.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(Me.H0031.Text))
        End If

        '所得税額
        If (IsNumeric(Me.H0032.Text) = False) Then
            ' A bare sign such as "-" or "+" has no digits, so it fails TryParse and becomes "0"
            ' here.
            Me.H0032.Text = 0
            If (err = False) Then
                err = True
                errCTL = Me.H0032
            End If
        Else
            ' This branch takes input such as ".6", which passes and is written back as "1". A
            ' lone "." fails instead and is zeroed in the branch above.
            Me.H0032.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(Me.H0032.Text))
        End If

        '法人税額
        If (IsNumeric(Me.H0039.Text) = False) Then
            ' Boxes are not tested in number order here: H0039 comes right after H0032 and before
            ' H0034, H0035 and H0036.
            Me.H0039.Text = 0
            If (err = False) Then
                err = True
                ' So when H0039 and H0034 both fail and no earlier box did, the focus goes to
                ' H0039.
                errCTL = Me.H0039
            End If
        Else
            Me.H0039.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(Me.H0039.Text))
        End If

        '都道府県民税額
        If (IsNumeric(Me.H0034.Text) = False) Then
            Me.H0034.Text = 0
            If (err = False) Then
                err = True
                errCTL = Me.H0034
            End If
        Else
            Me.H0034.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(Me.H0034.Text))
        End If

        '道府県民税額Ｂ
        If (IsNumeric(Me.H0035.Text) = False) Then
            Me.H0035.Text = 0
            If (err = False) Then
                err = True
                errCTL = Me.H0035
            End If
        Else
            ' A box already formatted by an earlier call keeps its text. "1,235" parses to 1235
            ' and formats back to "1,235", so running the check twice changes nothing in boxes
            ' that passed.
            Me.H0035.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(Me.H0035.Text))
        End If

        '特別法人事業税額
        If (IsNumeric(Me.H0036.Text) = False) Then
            Me.H0036.Text = 0
            If (err = False) Then
                err = True
                errCTL = Me.H0036
            End If
        Else
            Me.H0036.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(Me.H0036.Text))
        End If

        '市町村民税額
        If (IsNumeric(Me.H0051.Text) = False) Then
            Me.H0051.Text = 0
            If (err = False) Then
                err = True
                errCTL = Me.H0051
            End If
        Else
            Me.H0051.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(Me.H0051.Text))
        End If

        '市町村民税額Ｃ
        If (IsNumeric(Me.H0052.Text) = False) Then
            Me.H0052.Text = 0
            If (err = False) Then
                err = True
                errCTL = Me.H0052
            End If
        Else
            Me.H0052.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(Me.H0052.Text))
        End If

        '事業税額
        If (IsNumeric(Me.H0059.Text) = False) Then
            Me.H0059.Text = 0
            If (err = False) Then
                err = True
                ' H0059 is tested between H0052 and H0054. With H0059 and H0054 both invalid and
                ' nothing earlier failing, the cursor lands on H0059.
                errCTL = Me.H0059
            End If
        Else
            Me.H0059.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(Me.H0059.Text))
        End If

        '当年中に確定した地方法人税額
        If (IsNumeric(Me.H0054.Text) = False) Then
            Me.H0054.Text = 0
            If (err = False) Then
                err = True
                errCTL = Me.H0054
            End If
        Else
            Me.H0054.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(Me.H0054.Text))
        End If

        '当年中に確定した既納付法人税額
        If (IsNumeric(Me.H0055.Text) = False) Then
            Me.H0055.Text = 0
            If (err = False) Then
                err = True
                errCTL = Me.H0055
            End If
        Else
            Me.H0055.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(Me.H0055.Text))
        End If

        '当年中に確定した既納付道府県民税額
        If (IsNumeric(Me.H0056.Text) = False) Then
            Me.H0056.Text = 0
            If (err = False) Then
                err = True
                errCTL = Me.H0056
            End If
        Else
            Me.H0056.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(Me.H0056.Text))
        End If

        '所得税額等の調整額の加減算額
        If (IsNumeric(Me.H0071.Text) = False) Then
            Me.H0071.Text = 0
            If (err = False) Then
                err = True
                errCTL = Me.H0071
            End If
        Else
            ' Negative amounts pass and keep their sign. "-1234567" is written back as
            ' "-1,234,567".
            Me.H0071.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(Me.H0071.Text))
        End If

        '法人税額の調整額の加減算額
        If (IsNumeric(Me.H0072.Text) = False) Then
            Me.H0072.Text = 0
            If (err = False) Then
                err = True
                errCTL = Me.H0072
            End If
        Else
            Me.H0072.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(Me.H0072.Text))
        End If

        '33の金額（欄49）
        If (IsNumeric(Me.H0074.Text) = False) Then
            Me.H0074.Text = 0
            If (err = False) Then
                err = True
                errCTL = Me.H0074
            End If
        Else
            Me.H0074.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(Me.H0074.Text))
        End If

        '39の金額（欄50）
        If (IsNumeric(Me.H0075.Text) = False) Then
            Me.H0075.Text = 0
            If (err = False) Then
                err = True
                errCTL = Me.H0075
            End If
        Else
            Me.H0075.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(Me.H0075.Text))
        End If

        '34の金額（欄51）
        If (IsNumeric(Me.H0091.Text) = False) Then
            Me.H0091.Text = 0
            If (err = False) Then
                err = True
                errCTL = Me.H0091
            End If
        Else
            Me.H0091.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(Me.H0091.Text))
        End If

        '35の金額（欄52）
        If (IsNumeric(Me.H0092.Text) = False) Then
            Me.H0092.Text = 0
            If (err = False) Then
                err = True
                errCTL = Me.H0092
            End If
        Else
            Me.H0092.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(Me.H0092.Text))
        End If

        '51の金額（欄53）
        If (IsNumeric(Me.H0094.Text) = False) Then
            Me.H0094.Text = 0
            If (err = False) Then
                err = True
                errCTL = Me.H0094
            End If
        Else
            Me.H0094.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(Me.H0094.Text))
        End If

        '59の金額（欄54)
        If (IsNumeric(Me.H0095.Text) = False) Then
            Me.H0095.Text = 0
            If (err = False) Then
                err = True
                errCTL = Me.H0095
            End If
        Else
            Me.H0095.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(Me.H0095.Text))
        End If

        '所得税額の控除額
        If (IsNumeric(Me.H0111.Text) = False) Then
            Me.H0111.Text = 0
            If (err = False) Then
                err = True
                errCTL = Me.H0111
            End If
        Else
            Me.H0111.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(Me.H0111.Text))
        End If

        '法人税額の控除額
        If (IsNumeric(Me.H0112.Text) = False) Then
            Me.H0112.Text = 0
            If (err = False) Then
                err = True
                errCTL = Me.H0112
            End If
        Else
            Me.H0112.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(Me.H0112.Text))
        End If

        '45の金額（欄86)
        If (IsNumeric(Me.H0114.Text) = False) Then
            Me.H0114.Text = 0
            If (err = False) Then
                err = True
                errCTL = Me.H0114
            End If
        Else
            Me.H0114.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(Me.H0114.Text))
        End If

        '46の金額（欄87)
        If (IsNumeric(Me.H0115.Text) = False) Then
            Me.H0115.Text = 0
            If (err = False) Then
                err = True
                errCTL = Me.H0115
            End If
        Else
            Me.H0115.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(Me.H0115.Text))
        End If

        '課税標準法人税額（39）
        If (IsNumeric(Me.H0131.Text) = False) Then
            Me.H0131.Text = 0
            If (err = False) Then
                err = True
                errCTL = Me.H0131
            End If
        Else
            Me.H0131.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(Me.H0131.Text))
        End If

        '所得税額控除限度額（32－111）
        If (IsNumeric(Me.H0132.Text) = False) Then
            Me.H0132.Text = 0
            If (err = False) Then
                err = True
                errCTL = Me.H0132
            End If
        Else
            Me.H0132.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(Me.H0132.Text))
        End If

        '法人税額控除限度額（39－112）×34÷35　
        If (IsNumeric(Me.H0139.Text) = False) Then
            Me.H0139.Text = 0
            If (err = False) Then
                err = True
                ' H0139 is tested before H0134, H0135 and H0136, so it takes the focus over them
                ' when several of these fail together.
                errCTL = Me.H0139
            End If
        Else
            Me.H0139.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(Me.H0139.Text))
        End If

        '所得税額控除不足額（111－32)
        If (IsNumeric(Me.H0134.Text) = False) Then
            Me.H0134.Text = 0
            If (err = False) Then
                err = True
                errCTL = Me.H0134
            End If
        Else
            Me.H0134.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(Me.H0134.Text))
        End If

        '法人税額控除不足額（112－39）×34÷35　
        If (IsNumeric(Me.H0135.Text) = False) Then
            Me.H0135.Text = 0
            If (err = False) Then
                err = True
                errCTL = Me.H0135
            End If
        Else
            Me.H0135.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(Me.H0135.Text))
        End If

        '既納付地方法人税額（114)
        If (IsNumeric(Me.H0136.Text) = False) Then
            Me.H0136.Text = 0
            If (err = False) Then
                err = True
                errCTL = Me.H0136
            End If
        Else
            Me.H0136.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(Me.H0136.Text))
        End If

        '所得税額の控除不足額の還付額　(134と136を比較して少ない方)
        If (IsNumeric(Me.H0141.Text) = False) Then
            Me.H0141.Text = 0
            If (err = False) Then
                err = True
                errCTL = Me.H0141
            End If
        Else
            Me.H0141.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(Me.H0141.Text))
        End If

        '法人税額の控除不足額の還付額（135>総法人税割額(33)）　(135と116を比較して少ない方)
        If (IsNumeric(Me.H0142.Text) = False) Then
            Me.H0142.Text = 0
            If (err = False) Then
                err = True
                errCTL = Me.H0142
            End If
        Else
            Me.H0142.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(Me.H0142.Text))
        End If

        '控除する所得税額　（32－61－111－133)
        If (IsNumeric(Me.H0149.Text) = False) Then
            Me.H0149.Text = 0
            If (err = False) Then
                err = True
                ' In the same way, H0149 is tested before H0144, H0145 and H0146 and takes the
                ' focus ahead of them.
                errCTL = Me.H0149
            End If
        Else
            Me.H0149.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(Me.H0149.Text))
        End If

        '既納付地方法人税額（134)
        If (IsNumeric(Me.H0144.Text) = False) Then
            Me.H0144.Text = 0
            If (err = False) Then
                err = True
                errCTL = Me.H0144
            End If
        Else
            Me.H0144.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(Me.H0144.Text))
        End If

        '既納付法人税額64（142＋134）
        If (IsNumeric(Me.H0145.Text) = False) Then
            ' Spaces inside the digits, as in "1 234", are not accepted where commas group digits,
            ' because the style allows white space only at the ends. Such text is zeroed rather
            ' than formatted.
            Me.H0145.Text = 0
            If (err = False) Then
                err = True
                errCTL = Me.H0145
            End If
        Else
            Me.H0145.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(Me.H0145.Text))
        End If

        '既納付法人税額65（円単位）　143＋115　（地方法人税額）
        If (IsNumeric(Me.H0146.Text) = False) Then
            Me.H0146.Text = 0
            If (err = False) Then
                err = True
                errCTL = Me.H0146
            End If
        Else
            Me.H0146.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(Me.H0146.Text))
        End If

        '課税仮計額（欄74の外書き）　　39＋49＋50
        If (IsNumeric(Me.H0161.Text) = False) Then
            Me.H0161.Text = 0
            If (err = False) Then
                err = True
                errCTL = Me.H0161
            End If
        Else
            ' No box is compared with any other anywhere in this method. A total that differs from
            ' the sum named in its label still passes, as long as it reads as a number.
            Me.H0161.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(Me.H0161.Text))
        End If

        '課税仮計額（欄83の外書き）　32＋44＋45
        If (IsNumeric(Me.H0162.Text) = False) Then
            Me.H0162.Text = 0
            If (err = False) Then
                err = True
                errCTL = Me.H0162
            End If
        Else
            Me.H0162.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(Me.H0162.Text))
        End If

        '課税仮計額（欄122の外書き）　　115＋101＋102＋103×34/35×△1
        If (IsNumeric(Me.H0164.Text) = False) Then
            Me.H0164.Text = 0
            If (err = False) Then
                err = True
                errCTL = Me.H0164
            End If
        Else
            Me.H0164.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(Me.H0164.Text))
        End If

        '50の金額（欄74)
        If (IsNumeric(Me.H0165.Text) = False) Then
            Me.H0165.Text = 0
            If (err = False) Then
                err = True
                errCTL = Me.H0165
            End If
        Else
            Me.H0165.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(Me.H0165.Text))
        End If

        '44の金額（欄83)
        If (IsNumeric(Me.H0166.Text) = False) Then
            Me.H0166.Text = 0
            If (err = False) Then
                err = True
                errCTL = Me.H0166
            End If
        Else
            Me.H0166.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(Me.H0166.Text))
        End If

        '115の金額　地方法人税額（欄122)
        If (IsNumeric(Me.H0171.Text) = False) Then
            Me.H0171.Text = 0
            If (err = False) Then
                err = True
                ' H0171 to H0176 are the last boxes tested. One of them takes the focus only when
                ' every box before it passed.
                errCTL = Me.H0171
            End If
        Else
            Me.H0171.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(Me.H0171.Text))
        End If

        '累積額31の欄の計(繰越控除未済額）　欄(115)
        If (IsNumeric(Me.H0172.Text) = False) Then
            Me.H0172.Text = 0
            If (err = False) Then
                err = True
                errCTL = Me.H0172
            End If
        Else
            Me.H0172.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(Me.H0172.Text))
        End If

        '50の金額道府県民税の所得税額控除基準額（欄127)
        If (IsNumeric(Me.H0174.Text) = False) Then
            Me.H0174.Text = 0
            If (err = False) Then
                err = True
                errCTL = Me.H0174
            End If
        Else
            Me.H0174.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(Me.H0174.Text))
        End If

        '50の金額（(16)、(17)、(18)又は(19)）の合計　は欄に記入した金額の合計（欄130)
        If (IsNumeric(Me.H0175.Text) = False) Then
            Me.H0175.Text = 0
            If (err = False) Then
                err = True
                errCTL = Me.H0175
            End If
        Else
            Me.H0175.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(Me.H0175.Text))
        End If

        '当年度分として(2)欄に控除されるべき額（欄131)
        If (IsNumeric(Me.H0176.Text) = False) Then
            Me.H0176.Text = 0
            If (err = False) Then
                err = True
                ' H0176 is the last box. After its block, err and errCTL hold their final values
                ' for the decision below.
                errCTL = Me.H0176
            End If
        Else
            ' This is the last write to any box. The rest of the method changes no Text and only
            ' shows the message, sets the focus and chooses the result.
            Me.H0176.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(Me.H0176.Text))
        End If
#End Region

#End Region

        ' Every field has been checked by this point, so all invalid fields are zeroed in the same
        ' pass, even though the warning appears once and only the first invalid field gets focus.
        If (err = True) Then
            ' The title and text are fixed, so the message never names the failing box or how many
            ' failed. The focus set next is the only pointer to the box to fix.
            JMsgBox("データチェック", "入力内容を確認して下さい。")
            ' Focus asks the page to put the cursor in errCTL when the response is rendered. Only
            ' the first failing box in check order is targeted, even if several were zeroed.
            errCTL.Focus()
            rtn = False
            ' Exit Function leaves with the function's own return value, which is still the
            ' Boolean default False, so the caller gets False here whatever rtn holds.
            Exit Function
        End If

        ' Reached only when no field failed.
        rtn = True

        ' A True result means no box was zeroed in this call. Each of the 52 boxes now holds text
        ' in the grouped whole-number form, for example "1,234", which Decimal.Parse reads back
        ' under the same culture.
        Return rtn
    End Function
#End Region

End Class
