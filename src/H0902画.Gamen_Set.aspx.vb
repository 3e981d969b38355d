' Copies one row from an ODBC reader onto the page's controls. Numeric columns become formatted
' text in text boxes with matching names, and ten flag columns set ten check boxes. Each check box
' that ends up checked makes a pair of text boxes editable. The method then builds the Text001
' label from the date in NENDO and saves the row's UPDCHK value in gupdchk and in
' Session("UpdChk"). The caller must pass a reader that is already on a row and has every tb1_
' column read here, or the reader's indexer throws.
Imports System.Data.Odbc

Partial Public Class H0902画
    Inherits System.Web.UI.Page


    '******************************************************************************
    '* 機能      : 画面セット処理
    '* 機能説明  :
    '******************************************************************************
    Private Function Gamen_Set(ByVal Rd As OdbcDataReader) As Boolean


        ' H0001 and H0193 are the only fields here that use the four-decimal pattern. A value of
        ' 1234.5 shows as "1,234.5000" and 0 shows as "0.0000". A null column takes the first
        ' branch and shows a bare "0", so zero and null look different in these two fields. IIf
        ' evaluates both branches, so the format call runs even for a null column and its result
        ' is thrown away.
        H0001.Text = IIf(IsDBNull(Rd("tb1_H0001")), "0", String.Format("{0:##,###,##0.0000}", Rd("tb1_H0001")))

        ' The integer pattern adds group separators and always shows at least one digit, so
        ' 1234567 becomes "1,234,567" and 0 becomes "0". The pattern has no decimal places, so a
        ' fractional value such as 1234.56 is rounded and shows as "1,235". A null column also
        ' shows "0", so a stored zero and a missing value look the same on screen.
        H0011.Text = IIf(IsDBNull(Rd("tb1_H0011")), "0", String.Format("{0:###,###,###,##0}", Rd("tb1_H0011")))
        H0012.Text = IIf(IsDBNull(Rd("tb1_H0012")), "0", String.Format("{0:###,###,###,##0}", Rd("tb1_H0012")))
        H0013.Text = IIf(IsDBNull(Rd("tb1_H0013")), "0", String.Format("{0:###,###,###,##0}", Rd("tb1_H0013")))
        H0014.Text = IIf(IsDBNull(Rd("tb1_H0014")), "0", String.Format("{0:###,###,###,##0}", Rd("tb1_H0014")))
        H0015.Text = IIf(IsDBNull(Rd("tb1_H0015")), "0", String.Format("{0:###,###,###,##0}", Rd("tb1_H0015")))
        H0016.Text = IIf(IsDBNull(Rd("tb1_H0016")), "0", String.Format("{0:###,###,###,##0}", Rd("tb1_H0016")))
        H0017.Text = IIf(IsDBNull(Rd("tb1_H0017")), "0", String.Format("{0:###,###,###,##0}", Rd("tb1_H0017")))
        H0018.Text = IIf(IsDBNull(Rd("tb1_H0018")), "0", String.Format("{0:###,###,###,##0}", Rd("tb1_H0018")))
        ' Each column is read by name, not by position, so the order of these assignments does not
        ' matter. To add a field, add both the page control and a matching tb1_ column in the
        ' reader's result; if the column is missing, the indexer throws before any later line
        ' runs.
        H0021.Text = IIf(IsDBNull(Rd("tb1_H0021")), "0", String.Format("{0:###,###,###,##0}", Rd("tb1_H0021")))
        H0022.Text = IIf(IsDBNull(Rd("tb1_H0022")), "0", String.Format("{0:###,###,###,##0}", Rd("tb1_H0022")))
        H0023.Text = IIf(IsDBNull(Rd("tb1_H0023")), "0", String.Format("{0:###,###,###,##0}", Rd("tb1_H0023")))
        H0024.Text = IIf(IsDBNull(Rd("tb1_H0024")), "0", String.Format("{0:###,###,###,##0}", Rd("tb1_H0024")))
        H0025.Text = IIf(IsDBNull(Rd("tb1_H0025")), "0", String.Format("{0:###,###,###,##0}", Rd("tb1_H0025")))
        H0026.Text = IIf(IsDBNull(Rd("tb1_H0026")), "0", String.Format("{0:###,###,###,##0}", Rd("tb1_H0026")))
        H0027.Text = IIf(IsDBNull(Rd("tb1_H0027")), "0", String.Format("{0:###,###,###,##0}", Rd("tb1_H0027")))
        H0028.Text = IIf(IsDBNull(Rd("tb1_H0028")), "0", String.Format("{0:###,###,###,##0}", Rd("tb1_H0028")))
        H0031.Text = IIf(IsDBNull(Rd("tb1_H0031")), "0", String.Format("{0:###,###,###,##0}", Rd("tb1_H0031")))
        H0032.Text = IIf(IsDBNull(Rd("tb1_H0032")), "0", String.Format("{0:###,###,###,##0}", Rd("tb1_H0032")))
        H0033.Text = IIf(IsDBNull(Rd("tb1_H0033")), "0", String.Format("{0:###,###,###,##0}", Rd("tb1_H0033")))
        H0034.Text = IIf(IsDBNull(Rd("tb1_H0034")), "0", String.Format("{0:###,###,###,##0}", Rd("tb1_H0034")))
        H0035.Text = IIf(IsDBNull(Rd("tb1_H0035")), "0", String.Format("{0:###,###,###,##0}", Rd("tb1_H0035")))
        H0036.Text = IIf(IsDBNull(Rd("tb1_H0036")), "0", String.Format("{0:###,###,###,##0}", Rd("tb1_H0036")))
        H0037.Text = IIf(IsDBNull(Rd("tb1_H0037")), "0", String.Format("{0:###,###,###,##0}", Rd("tb1_H0037")))
        H0038.Text = IIf(IsDBNull(Rd("tb1_H0038")), "0", String.Format("{0:###,###,###,##0}", Rd("tb1_H0038")))
        H0041.Text = IIf(IsDBNull(Rd("tb1_H0041")), "0", String.Format("{0:###,###,###,##0}", Rd("tb1_H0041")))
        H0042.Text = IIf(IsDBNull(Rd("tb1_H0042")), "0", String.Format("{0:###,###,###,##0}", Rd("tb1_H0042")))
        H0043.Text = IIf(IsDBNull(Rd("tb1_H0043")), "0", String.Format("{0:###,###,###,##0}", Rd("tb1_H0043")))
        H0044.Text = IIf(IsDBNull(Rd("tb1_H0044")), "0", String.Format("{0:###,###,###,##0}", Rd("tb1_H0044")))
        H0045.Text = IIf(IsDBNull(Rd("tb1_H0045")), "0", String.Format("{0:###,###,###,##0}", Rd("tb1_H0045")))
        H0046.Text = IIf(IsDBNull(Rd("tb1_H0046")), "0", String.Format("{0:###,###,###,##0}", Rd("tb1_H0046")))
        H0047.Text = IIf(IsDBNull(Rd("tb1_H0047")), "0", String.Format("{0:###,###,###,##0}", Rd("tb1_H0047")))
        H0048.Text = IIf(IsDBNull(Rd("tb1_H0048")), "0", String.Format("{0:###,###,###,##0}", Rd("tb1_H0048")))
        H0051.Text = IIf(IsDBNull(Rd("tb1_H0051")), "0", String.Format("{0:###,###,###,##0}", Rd("tb1_H0051")))
        H0052.Text = IIf(IsDBNull(Rd("tb1_H0052")), "0", String.Format("{0:###,###,###,##0}", Rd("tb1_H0052")))
        H0053.Text = IIf(IsDBNull(Rd("tb1_H0053")), "0", String.Format("{0:###,###,###,##0}", Rd("tb1_H0053")))
        H0054.Text = IIf(IsDBNull(Rd("tb1_H0054")), "0", String.Format("{0:###,###,###,##0}", Rd("tb1_H0054")))
        H0055.Text = IIf(IsDBNull(Rd("tb1_H0055")), "0", String.Format("{0:###,###,###,##0}", Rd("tb1_H0055")))
        H0056.Text = IIf(IsDBNull(Rd("tb1_H0056")), "0", String.Format("{0:###,###,###,##0}", Rd("tb1_H0056")))
        H0057.Text = IIf(IsDBNull(Rd("tb1_H0057")), "0", String.Format("{0:###,###,###,##0}", Rd("tb1_H0057")))
        H0058.Text = IIf(IsDBNull(Rd("tb1_H0058")), "0", String.Format("{0:###,###,###,##0}", Rd("tb1_H0058")))
        H0061.Text = IIf(IsDBNull(Rd("tb1_H0061")), "0", String.Format("{0:###,###,###,##0}", Rd("tb1_H0061")))
        H0062.Text = IIf(IsDBNull(Rd("tb1_H0062")), "0", String.Format("{0:###,###,###,##0}", Rd("tb1_H0062")))
        ' The numbering skips some suffixes, for example H0063, H0076 and H0086, so the tens
        ' groups do not all hold the same fields. Only the names that appear in these lines are
        ' filled.
        H0071.Text = IIf(IsDBNull(Rd("tb1_H0071")), "0", String.Format("{0:###,###,###,##0}", Rd("tb1_H0071")))
        H0072.Text = IIf(IsDBNull(Rd("tb1_H0072")), "0", String.Format("{0:###,###,###,##0}", Rd("tb1_H0072")))
        H0073.Text = IIf(IsDBNull(Rd("tb1_H0073")), "0", String.Format("{0:###,###,###,##0}", Rd("tb1_H0073")))
        H0074.Text = IIf(IsDBNull(Rd("tb1_H0074")), "0", String.Format("{0:###,###,###,##0}", Rd("tb1_H0074")))
        H0075.Text = IIf(IsDBNull(Rd("tb1_H0075")), "0", String.Format("{0:###,###,###,##0}", Rd("tb1_H0075")))
        H0077.Text = IIf(IsDBNull(Rd("tb1_H0077")), "0", String.Format("{0:###,###,###,##0}", Rd("tb1_H0077")))
        H0078.Text = IIf(IsDBNull(Rd("tb1_H0078")), "0", String.Format("{0:###,###,###,##0}", Rd("tb1_H0078")))
        H0081.Text = IIf(IsDBNull(Rd("tb1_H0081")), "0", String.Format("{0:###,###,###,##0}", Rd("tb1_H0081")))
        H0082.Text = IIf(IsDBNull(Rd("tb1_H0082")), "0", String.Format("{0:###,###,###,##0}", Rd("tb1_H0082")))
        H0083.Text = IIf(IsDBNull(Rd("tb1_H0083")), "0", String.Format("{0:###,###,###,##0}", Rd("tb1_H0083")))
        H0084.Text = IIf(IsDBNull(Rd("tb1_H0084")), "0", String.Format("{0:###,###,###,##0}", Rd("tb1_H0084")))
        H0085.Text = IIf(IsDBNull(Rd("tb1_H0085")), "0", String.Format("{0:###,###,###,##0}", Rd("tb1_H0085")))
        H0087.Text = IIf(IsDBNull(Rd("tb1_H0087")), "0", String.Format("{0:###,###,###,##0}", Rd("tb1_H0087")))
        H0088.Text = IIf(IsDBNull(Rd("tb1_H0088")), "0", String.Format("{0:###,###,###,##0}", Rd("tb1_H0088")))
        H0091.Text = IIf(IsDBNull(Rd("tb1_H0091")), "0", String.Format("{0:###,###,###,##0}", Rd("tb1_H0091")))
        H0092.Text = IIf(IsDBNull(Rd("tb1_H0092")), "0", String.Format("{0:###,###,###,##0}", Rd("tb1_H0092")))
        H0093.Text = IIf(IsDBNull(Rd("tb1_H0093")), "0", String.Format("{0:###,###,###,##0}", Rd("tb1_H0093")))
        H0094.Text = IIf(IsDBNull(Rd("tb1_H0094")), "0", String.Format("{0:###,###,###,##0}", Rd("tb1_H0094")))
        H0095.Text = IIf(IsDBNull(Rd("tb1_H0095")), "0", String.Format("{0:###,###,###,##0}", Rd("tb1_H0095")))
        H0097.Text = IIf(IsDBNull(Rd("tb1_H0097")), "0", String.Format("{0:###,###,###,##0}", Rd("tb1_H0097")))
        H0098.Text = IIf(IsDBNull(Rd("tb1_H0098")), "0", String.Format("{0:###,###,###,##0}", Rd("tb1_H0098")))
        H0101.Text = IIf(IsDBNull(Rd("tb1_H0101")), "0", String.Format("{0:###,###,###,##0}", Rd("tb1_H0101")))
        H0102.Text = IIf(IsDBNull(Rd("tb1_H0102")), "0", String.Format("{0:###,###,###,##0}", Rd("tb1_H0102")))
        H0103.Text = IIf(IsDBNull(Rd("tb1_H0103")), "0", String.Format("{0:###,###,###,##0}", Rd("tb1_H0103")))
        H0104.Text = IIf(IsDBNull(Rd("tb1_H0104")), "0", String.Format("{0:###,###,###,##0}", Rd("tb1_H0104")))
        H0105.Text = IIf(IsDBNull(Rd("tb1_H0105")), "0", String.Format("{0:###,###,###,##0}", Rd("tb1_H0105")))
        H0107.Text = IIf(IsDBNull(Rd("tb1_H0107")), "0", String.Format("{0:###,###,###,##0}", Rd("tb1_H0107")))
        H0108.Text = IIf(IsDBNull(Rd("tb1_H0108")), "0", String.Format("{0:###,###,###,##0}", Rd("tb1_H0108")))
        H0111.Text = IIf(IsDBNull(Rd("tb1_H0111")), "0", String.Format("{0:###,###,###,##0}", Rd("tb1_H0111")))
        H0112.Text = IIf(IsDBNull(Rd("tb1_H0112")), "0", String.Format("{0:###,###,###,##0}", Rd("tb1_H0112")))
        H0113.Text = IIf(IsDBNull(Rd("tb1_H0113")), "0", String.Format("{0:###,###,###,##0}", Rd("tb1_H0113")))
        H0114.Text = IIf(IsDBNull(Rd("tb1_H0114")), "0", String.Format("{0:###,###,###,##0}", Rd("tb1_H0114")))
        H0115.Text = IIf(IsDBNull(Rd("tb1_H0115")), "0", String.Format("{0:###,###,###,##0}", Rd("tb1_H0115")))
        H0117.Text = IIf(IsDBNull(Rd("tb1_H0117")), "0", String.Format("{0:###,###,###,##0}", Rd("tb1_H0117")))
        H0118.Text = IIf(IsDBNull(Rd("tb1_H0118")), "0", String.Format("{0:###,###,###,##0}", Rd("tb1_H0118")))
        H0121.Text = IIf(IsDBNull(Rd("tb1_H0121")), "0", String.Format("{0:###,###,###,##0}", Rd("tb1_H0121")))
        H0122.Text = IIf(IsDBNull(Rd("tb1_H0122")), "0", String.Format("{0:###,###,###,##0}", Rd("tb1_H0122")))
        H0131.Text = IIf(IsDBNull(Rd("tb1_H0131")), "0", String.Format("{0:###,###,###,##0}", Rd("tb1_H0131")))
        H0132.Text = IIf(IsDBNull(Rd("tb1_H0132")), "0", String.Format("{0:###,###,###,##0}", Rd("tb1_H0132")))
        H0133.Text = IIf(IsDBNull(Rd("tb1_H0133")), "0", String.Format("{0:###,###,###,##0}", Rd("tb1_H0133")))
        H0134.Text = IIf(IsDBNull(Rd("tb1_H0134")), "0", String.Format("{0:###,###,###,##0}", Rd("tb1_H0134")))
        H0135.Text = IIf(IsDBNull(Rd("tb1_H0135")), "0", String.Format("{0:###,###,###,##0}", Rd("tb1_H0135")))
        H0136.Text = IIf(IsDBNull(Rd("tb1_H0136")), "0", String.Format("{0:###,###,###,##0}", Rd("tb1_H0136")))
        H0137.Text = IIf(IsDBNull(Rd("tb1_H0137")), "0", String.Format("{0:###,###,###,##0}", Rd("tb1_H0137")))
        H0138.Text = IIf(IsDBNull(Rd("tb1_H0138")), "0", String.Format("{0:###,###,###,##0}", Rd("tb1_H0138")))
        H0141.Text = IIf(IsDBNull(Rd("tb1_H0141")), "0", String.Format("{0:###,###,###,##0}", Rd("tb1_H0141")))
        H0142.Text = IIf(IsDBNull(Rd("tb1_H0142")), "0", String.Format("{0:###,###,###,##0}", Rd("tb1_H0142")))
        H0143.Text = IIf(IsDBNull(Rd("tb1_H0143")), "0", String.Format("{0:###,###,###,##0}", Rd("tb1_H0143")))
        H0144.Text = IIf(IsDBNull(Rd("tb1_H0144")), "0", String.Format("{0:###,###,###,##0}", Rd("tb1_H0144")))
        H0145.Text = IIf(IsDBNull(Rd("tb1_H0145")), "0", String.Format("{0:###,###,###,##0}", Rd("tb1_H0145")))
        H0146.Text = IIf(IsDBNull(Rd("tb1_H0146")), "0", String.Format("{0:###,###,###,##0}", Rd("tb1_H0146")))
        H0147.Text = IIf(IsDBNull(Rd("tb1_H0147")), "0", String.Format("{0:###,###,###,##0}", Rd("tb1_H0147")))
        H0148.Text = IIf(IsDBNull(Rd("tb1_H0148")), "0", String.Format("{0:###,###,###,##0}", Rd("tb1_H0148")))
        H0151.Text = IIf(IsDBNull(Rd("tb1_H0151")), "0", String.Format("{0:###,###,###,##0}", Rd("tb1_H0151")))
        H0152.Text = IIf(IsDBNull(Rd("tb1_H0152")), "0", String.Format("{0:###,###,###,##0}", Rd("tb1_H0152")))
        H0161.Text = IIf(IsDBNull(Rd("tb1_H0161")), "0", String.Format("{0:###,###,###,##0}", Rd("tb1_H0161")))
        H0162.Text = IIf(IsDBNull(Rd("tb1_H0162")), "0", String.Format("{0:###,###,###,##0}", Rd("tb1_H0162")))
        H0163.Text = IIf(IsDBNull(Rd("tb1_H0163")), "0", String.Format("{0:###,###,###,##0}", Rd("tb1_H0163")))
        H0164.Text = IIf(IsDBNull(Rd("tb1_H0164")), "0", String.Format("{0:###,###,###,##0}", Rd("tb1_H0164")))
        H0165.Text = IIf(IsDBNull(Rd("tb1_H0165")), "0", String.Format("{0:###,###,###,##0}", Rd("tb1_H0165")))
        H0166.Text = IIf(IsDBNull(Rd("tb1_H0166")), "0", String.Format("{0:###,###,###,##0}", Rd("tb1_H0166")))
        H0167.Text = IIf(IsDBNull(Rd("tb1_H0167")), "0", String.Format("{0:###,###,###,##0}", Rd("tb1_H0167")))
        H0168.Text = IIf(IsDBNull(Rd("tb1_H0168")), "0", String.Format("{0:###,###,###,##0}", Rd("tb1_H0168")))
        H0171.Text = IIf(IsDBNull(Rd("tb1_H0171")), "0", String.Format("{0:###,###,###,##0}", Rd("tb1_H0171")))
        H0172.Text = IIf(IsDBNull(Rd("tb1_H0172")), "0", String.Format("{0:###,###,###,##0}", Rd("tb1_H0172")))
        H0173.Text = IIf(IsDBNull(Rd("tb1_H0173")), "0", String.Format("{0:###,###,###,##0}", Rd("tb1_H0173")))
        H0174.Text = IIf(IsDBNull(Rd("tb1_H0174")), "0", String.Format("{0:###,###,###,##0}", Rd("tb1_H0174")))
        H0175.Text = IIf(IsDBNull(Rd("tb1_H0175")), "0", String.Format("{0:###,###,###,##0}", Rd("tb1_H0175")))
        H0176.Text = IIf(IsDBNull(Rd("tb1_H0176")), "0", String.Format("{0:###,###,###,##0}", Rd("tb1_H0176")))
        H0177.Text = IIf(IsDBNull(Rd("tb1_H0177")), "0", String.Format("{0:###,###,###,##0}", Rd("tb1_H0177")))
        H0178.Text = IIf(IsDBNull(Rd("tb1_H0178")), "0", String.Format("{0:###,###,###,##0}", Rd("tb1_H0178")))
        H0181.Text = IIf(IsDBNull(Rd("tb1_H0181")), "0", String.Format("{0:###,###,###,##0}", Rd("tb1_H0181")))
        H0182.Text = IIf(IsDBNull(Rd("tb1_H0182")), "0", String.Format("{0:###,###,###,##0}", Rd("tb1_H0182")))
        H0191.Text = IIf(IsDBNull(Rd("tb1_H0191")), "0", String.Format("{0:###,###,###,##0}", Rd("tb1_H0191")))
        H0192.Text = IIf(IsDBNull(Rd("tb1_H0192")), "0", String.Format("{0:###,###,###,##0}", Rd("tb1_H0192")))
        ' H0193 goes back to the four-decimal pattern of H0001. It is the last value field filled
        ' before the flag columns are read.
        H0193.Text = IIf(IsDBNull(Rd("tb1_H0193")), "0", String.Format("{0:##,###,##0.0000}", Rd("tb1_H0193")))

        入力01.Checked = If(Not IsDBNull(Rd("tb1_入力フラグ01")), If(Rd("tb1_入力フラグ01") = 0, 0, 1), 0)
        ' Each flag becomes a check state. A non-null 0 gives unchecked, any other non-null value
        ' gives 1 (True), and null gives unchecked. When checked, H0017 and H0018 become editable
        ' and get a white background. When unchecked, this method changes nothing, and it never
        ' sets them back to read-only. They keep whatever ReadOnly setting and style they already
        ' had.
        If 入力01.Checked = True Then
            H0017.ReadOnly = False
            H0017.Style.Add("background-color", "#FFFFFF")
            H0018.ReadOnly = False
            H0018.Style.Add("background-color", "#FFFFFF")
        End If
        入力02.Checked = If(Not IsDBNull(Rd("tb1_入力フラグ02")), If(Rd("tb1_入力フラグ02") = 0, 0, 1), 0)
        ' Flag 02 follows the same rule for H0037 and H0038. For every flag, the unlocked pair is
        ' the last two fields of a tens group: 17/18 end group 01, and 37/38 end group 03. Groups
        ' 02, 04, 06, 08, 10, 12, 15, 18 and 19 have no flag and are never unlocked here.
        If 入力02.Checked = True Then
            H0037.ReadOnly = False
            H0037.Style.Add("background-color", "#FFFFFF")
            H0038.ReadOnly = False
            H0038.Style.Add("background-color", "#FFFFFF")
        End If
        入力03.Checked = If(Not IsDBNull(Rd("tb1_入力フラグ03")), If(Rd("tb1_入力フラグ03") = 0, 0, 1), 0)
        If 入力03.Checked = True Then
            H0057.ReadOnly = False
            H0057.Style.Add("background-color", "#FFFFFF")
            H0058.ReadOnly = False
            H0058.Style.Add("background-color", "#FFFFFF")
        End If
        入力04.Checked = If(Not IsDBNull(Rd("tb1_入力フラグ04")), If(Rd("tb1_入力フラグ04") = 0, 0, 1), 0)
        ' In group 07 there is no H0076, so the pair H0077/H0078 still forms the last two fields
        ' after H0075. Groups 08 to 11 have the same gap, so the same holds for flags 05 and 06.
        If 入力04.Checked = True Then
            H0077.ReadOnly = False
            H0077.Style.Add("background-color", "#FFFFFF")
            H0078.ReadOnly = False
            H0078.Style.Add("background-color", "#FFFFFF")
        End If
        入力05.Checked = If(Not IsDBNull(Rd("tb1_入力フラグ05")), If(Rd("tb1_入力フラグ05") = 0, 0, 1), 0)
        If 入力05.Checked = True Then
            H0097.ReadOnly = False
            H0097.Style.Add("background-color", "#FFFFFF")
            H0098.ReadOnly = False
            H0098.Style.Add("background-color", "#FFFFFF")
        End If
        入力06.Checked = If(Not IsDBNull(Rd("tb1_入力フラグ06")), If(Rd("tb1_入力フラグ06") = 0, 0, 1), 0)
        If 入力06.Checked = True Then
            H0117.ReadOnly = False
            H0117.Style.Add("background-color", "#FFFFFF")
            H0118.ReadOnly = False
            H0118.Style.Add("background-color", "#FFFFFF")
        End If
        入力07.Checked = If(Not IsDBNull(Rd("tb1_入力フラグ07")), If(Rd("tb1_入力フラグ07") = 0, 0, 1), 0)
        If 入力07.Checked = True Then
            H0137.ReadOnly = False
            H0137.Style.Add("background-color", "#FFFFFF")
            H0138.ReadOnly = False
            H0138.Style.Add("background-color", "#FFFFFF")
        End If
        入力08.Checked = If(Not IsDBNull(Rd("tb1_入力フラグ08")), If(Rd("tb1_入力フラグ08") = 0, 0, 1), 0)
        ' Flags 01 to 07 step by 20 in the field numbers (17, 37, … 137), but flag 08 breaks that
        ' step. It controls H0147 and H0148, only ten after flag 07's pair. Flag 09 then uses
        ' H0167/H0168 and flag 10 uses H0177/H0178.
        If 入力08.Checked = True Then
            H0147.ReadOnly = False
            H0147.Style.Add("background-color", "#FFFFFF")
            H0148.ReadOnly = False
            H0148.Style.Add("background-color", "#FFFFFF")
        End If
        入力09.Checked = If(Not IsDBNull(Rd("tb1_入力フラグ09")), If(Rd("tb1_入力フラグ09") = 0, 0, 1), 0)
        If 入力09.Checked = True Then
            H0167.ReadOnly = False
            H0167.Style.Add("background-color", "#FFFFFF")
            H0168.ReadOnly = False
            H0168.Style.Add("background-color", "#FFFFFF")
        End If
        入力10.Checked = If(Not IsDBNull(Rd("tb1_入力フラグ10")), If(Rd("tb1_入力フラグ10") = 0, 0, 1), 0)
        ' Flag 10 is the last flag. The fields of groups 18 and 19, and the four-decimal H0001 and
        ' H0193, are not tied to any check box and are never made editable here.
        If 入力10.Checked = True Then
            H0177.ReadOnly = False
            H0177.Style.Add("background-color", "#FFFFFF")
            H0178.ReadOnly = False
            H0178.Style.Add("background-color", "#FFFFFF")
        End If

        '### 20200728 ADD START 市町村コード250009(５月分)対応 -------------------------------------------------
        If Date.Parse(NENDO.Text) = "2019/01/01" Then
            ' NENDO.Text must parse as a date, or Date.Parse throws before Text001 is set. The
            ' parsed date is compared with the string "2019/01/01", which VB converts to a date,
            ' so only that exact day takes this branch. In this branch the second year comes from
            ' a date five months later. For "2019/01/01", cm.GetWareki receives "20190101" first
            ' and then "20190601".
            Me.Text001.Text = "(新規分/70歳以上一般分)<" & cm.GetWareki(Date.Parse(Me.NENDO.Text).ToString("yyyyMMdd")) & "年 3月から" & cm.GetWareki(DateAdd("M", 5, Date.Parse(Me.NENDO.Text)).ToString("yyyyMMdd")) & "年10月までにかかる分>"
        Else
            ' For any other date, both calls to cm.GetWareki receive the same yyyyMMdd string. For
            ' example, "2020/04/01" passes "20200401" twice, so both year parts of the label come
            ' from one date.
            Me.Text001.Text = "(新規分/70歳以上一般分)<" & cm.GetWareki(Date.Parse(Me.NENDO.Text).ToString("yyyyMMdd")) & "年 3月から" & cm.GetWareki(Date.Parse(Me.NENDO.Text).ToString("yyyyMMdd")) & "年10月までにかかる分>"
        End If
        '### 20200728 ADD E N D --------------------------------------------------------------------------------


        Me.gupdchk(0) = ""
        ' Slot 0 is cleared and slot 1 takes the row's UPDCHK value as read, with no IsDBNull
        ' check, unlike the fields above. gupdchk must already have at least two elements, or the
        ' write to index 1 throws. The whole array is then stored in Session("UpdChk"), which
        ' makes it reachable from later requests in the same session.
        Me.gupdchk(1) = Rd("tb1_UPDCHK")
        Session("UpdChk") = gupdchk


        ' There is no path that returns False. A missing column, a reader not on a row or an
        ' unparsable NENDO raises an exception instead. A caller that tests the result therefore
        ' only ever sees True.
        Return True

    End Function

End Class
