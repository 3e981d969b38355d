' Copies one row of an ODBC result onto this page's controls. Numeric columns become grouped text
' in the H-prefixed boxes, with NULL shown as "0". Each 入力フラグ column ticks its checkbox and
' unlocks the two boxes paired with it. A heading is then built from the date in NENDO.Text, and
' the row's UPDCHK value is saved in session. The reader must already be on a row, and NENDO.Text
' must hold a parseable date before this runs.
Imports System.Web.Services
Imports System.Data.Odbc
Imports System.Web.Script.Services
Imports System.ComponentModel

Partial Public Class H0903画
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' 画面表示
    ''' </summary>
    ''' <param name="Rd">入力データを取得したodbcDataReader</param>
    ''' <returns>True</returns>
    ''' <remarks></remarks>
    Private Function Gamen_Set(ByVal Rd As OdbcDataReader) As Boolean

        ' IIf is an ordinary function, so both branches are evaluated: String.Format runs even
        ' when the column is DBNull, and its result is thrown away in favour of "0". This format
        ' always shows four decimals, so 1234.5 gives "1,234.5000" and a stored 0 gives "0.0000",
        ' while NULL gives plain "0".
        H0001.Text = IIf(Not IsDBNull(Rd("tb1_H0001")), String.Format("{0:##,###,##0.0000}", Rd("tb1_H0001")), "0")
        ' From here on the integer pattern "###,###,###,##0" is used, which groups thousands and
        ' shows no decimals. For example, 1234567 gives "1,234,567", -1500 gives "-1,500" and 0
        ' gives "0", and any fractional part is rounded away rather than displayed.
        H0011.Text = IIf(Not IsDBNull(Rd("tb1_H0011")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0011")), "0")
        H0012.Text = IIf(Not IsDBNull(Rd("tb1_H0012")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0012")), "0")
        H0013.Text = IIf(Not IsDBNull(Rd("tb1_H0013")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0013")), "0")
        H0014.Text = IIf(Not IsDBNull(Rd("tb1_H0014")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0014")), "0")
        H0015.Text = IIf(Not IsDBNull(Rd("tb1_H0015")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0015")), "0")
        H0016.Text = IIf(Not IsDBNull(Rd("tb1_H0016")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0016")), "0")
        ' H0017 and H0018 are filled like the others, but whether they can be edited is decided
        ' further down by the 入力フラグ01 column.
        H0017.Text = IIf(Not IsDBNull(Rd("tb1_H0017")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0017")), "0")
        H0018.Text = IIf(Not IsDBNull(Rd("tb1_H0018")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0018")), "0")
        ' Each group of controls reads the tb1_ column with the same suffix as the control's name.
        ' Renaming either the control or the column breaks only that one line: the reader throws
        ' for an unknown column, and the build fails for an unknown control.
        H0021.Text = IIf(Not IsDBNull(Rd("tb1_H0021")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0021")), "0")
        H0022.Text = IIf(Not IsDBNull(Rd("tb1_H0022")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0022")), "0")
        H0023.Text = IIf(Not IsDBNull(Rd("tb1_H0023")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0023")), "0")
        H0024.Text = IIf(Not IsDBNull(Rd("tb1_H0024")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0024")), "0")
        H0025.Text = IIf(Not IsDBNull(Rd("tb1_H0025")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0025")), "0")
        H0026.Text = IIf(Not IsDBNull(Rd("tb1_H0026")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0026")), "0")
        H0027.Text = IIf(Not IsDBNull(Rd("tb1_H0027")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0027")), "0")
        H0028.Text = IIf(Not IsDBNull(Rd("tb1_H0028")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0028")), "0")
        H0031.Text = IIf(Not IsDBNull(Rd("tb1_H0031")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0031")), "0")
        H0032.Text = IIf(Not IsDBNull(Rd("tb1_H0032")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0032")), "0")
        H0033.Text = IIf(Not IsDBNull(Rd("tb1_H0033")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0033")), "0")
        H0034.Text = IIf(Not IsDBNull(Rd("tb1_H0034")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0034")), "0")
        H0035.Text = IIf(Not IsDBNull(Rd("tb1_H0035")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0035")), "0")
        H0036.Text = IIf(Not IsDBNull(Rd("tb1_H0036")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0036")), "0")
        ' H0037 and H0038 belong with 入力フラグ02 below, in the same way as H0017/H0018 belong with
        ' flag 01.
        H0037.Text = IIf(Not IsDBNull(Rd("tb1_H0037")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0037")), "0")
        H0038.Text = IIf(Not IsDBNull(Rd("tb1_H0038")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0038")), "0")
        H0041.Text = IIf(Not IsDBNull(Rd("tb1_H0041")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0041")), "0")
        H0042.Text = IIf(Not IsDBNull(Rd("tb1_H0042")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0042")), "0")
        H0043.Text = IIf(Not IsDBNull(Rd("tb1_H0043")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0043")), "0")
        H0044.Text = IIf(Not IsDBNull(Rd("tb1_H0044")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0044")), "0")
        H0045.Text = IIf(Not IsDBNull(Rd("tb1_H0045")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0045")), "0")
        H0046.Text = IIf(Not IsDBNull(Rd("tb1_H0046")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0046")), "0")
        H0047.Text = IIf(Not IsDBNull(Rd("tb1_H0047")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0047")), "0")
        H0048.Text = IIf(Not IsDBNull(Rd("tb1_H0048")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0048")), "0")
        H0051.Text = IIf(Not IsDBNull(Rd("tb1_H0051")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0051")), "0")
        H0052.Text = IIf(Not IsDBNull(Rd("tb1_H0052")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0052")), "0")
        H0053.Text = IIf(Not IsDBNull(Rd("tb1_H0053")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0053")), "0")
        H0054.Text = IIf(Not IsDBNull(Rd("tb1_H0054")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0054")), "0")
        H0055.Text = IIf(Not IsDBNull(Rd("tb1_H0055")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0055")), "0")
        H0056.Text = IIf(Not IsDBNull(Rd("tb1_H0056")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0056")), "0")
        H0057.Text = IIf(Not IsDBNull(Rd("tb1_H0057")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0057")), "0")
        H0058.Text = IIf(Not IsDBNull(Rd("tb1_H0058")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0058")), "0")
        ' This group stops after H0062, so no H0067/H0068 pair and no checkbox exist for it in the
        ' flag section below.
        H0061.Text = IIf(Not IsDBNull(Rd("tb1_H0061")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0061")), "0")
        H0062.Text = IIf(Not IsDBNull(Rd("tb1_H0062")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0062")), "0")
        H0071.Text = IIf(Not IsDBNull(Rd("tb1_H0071")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0071")), "0")
        H0072.Text = IIf(Not IsDBNull(Rd("tb1_H0072")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0072")), "0")
        H0073.Text = IIf(Not IsDBNull(Rd("tb1_H0073")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0073")), "0")
        H0074.Text = IIf(Not IsDBNull(Rd("tb1_H0074")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0074")), "0")
        H0075.Text = IIf(Not IsDBNull(Rd("tb1_H0075")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0075")), "0")
        ' H0076 is not read. H0077 and H0078 are the pair that 入力フラグ04 unlocks.
        H0077.Text = IIf(Not IsDBNull(Rd("tb1_H0077")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0077")), "0")
        H0078.Text = IIf(Not IsDBNull(Rd("tb1_H0078")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0078")), "0")
        H0081.Text = IIf(Not IsDBNull(Rd("tb1_H0081")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0081")), "0")
        H0082.Text = IIf(Not IsDBNull(Rd("tb1_H0082")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0082")), "0")
        H0083.Text = IIf(Not IsDBNull(Rd("tb1_H0083")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0083")), "0")
        H0084.Text = IIf(Not IsDBNull(Rd("tb1_H0084")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0084")), "0")
        H0085.Text = IIf(Not IsDBNull(Rd("tb1_H0085")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0085")), "0")
        H0087.Text = IIf(Not IsDBNull(Rd("tb1_H0087")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0087")), "0")
        H0088.Text = IIf(Not IsDBNull(Rd("tb1_H0088")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0088")), "0")
        H0091.Text = IIf(Not IsDBNull(Rd("tb1_H0091")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0091")), "0")
        H0092.Text = IIf(Not IsDBNull(Rd("tb1_H0092")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0092")), "0")
        H0093.Text = IIf(Not IsDBNull(Rd("tb1_H0093")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0093")), "0")
        H0094.Text = IIf(Not IsDBNull(Rd("tb1_H0094")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0094")), "0")
        H0095.Text = IIf(Not IsDBNull(Rd("tb1_H0095")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0095")), "0")
        H0097.Text = IIf(Not IsDBNull(Rd("tb1_H0097")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0097")), "0")
        H0098.Text = IIf(Not IsDBNull(Rd("tb1_H0098")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0098")), "0")
        H0101.Text = IIf(Not IsDBNull(Rd("tb1_H0101")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0101")), "0")
        H0102.Text = IIf(Not IsDBNull(Rd("tb1_H0102")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0102")), "0")
        H0103.Text = IIf(Not IsDBNull(Rd("tb1_H0103")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0103")), "0")
        H0104.Text = IIf(Not IsDBNull(Rd("tb1_H0104")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0104")), "0")
        H0105.Text = IIf(Not IsDBNull(Rd("tb1_H0105")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0105")), "0")
        H0107.Text = IIf(Not IsDBNull(Rd("tb1_H0107")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0107")), "0")
        H0108.Text = IIf(Not IsDBNull(Rd("tb1_H0108")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0108")), "0")
        H0111.Text = IIf(Not IsDBNull(Rd("tb1_H0111")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0111")), "0")
        H0112.Text = IIf(Not IsDBNull(Rd("tb1_H0112")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0112")), "0")
        H0113.Text = IIf(Not IsDBNull(Rd("tb1_H0113")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0113")), "0")
        H0114.Text = IIf(Not IsDBNull(Rd("tb1_H0114")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0114")), "0")
        H0115.Text = IIf(Not IsDBNull(Rd("tb1_H0115")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0115")), "0")
        H0117.Text = IIf(Not IsDBNull(Rd("tb1_H0117")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0117")), "0")
        H0118.Text = IIf(Not IsDBNull(Rd("tb1_H0118")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0118")), "0")
        ' Like the H006x group, this group has only two columns and no flag-controlled pair.
        H0121.Text = IIf(Not IsDBNull(Rd("tb1_H0121")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0121")), "0")
        H0122.Text = IIf(Not IsDBNull(Rd("tb1_H0122")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0122")), "0")
        H0131.Text = IIf(Not IsDBNull(Rd("tb1_H0131")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0131")), "0")
        H0132.Text = IIf(Not IsDBNull(Rd("tb1_H0132")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0132")), "0")
        H0133.Text = IIf(Not IsDBNull(Rd("tb1_H0133")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0133")), "0")
        H0134.Text = IIf(Not IsDBNull(Rd("tb1_H0134")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0134")), "0")
        H0135.Text = IIf(Not IsDBNull(Rd("tb1_H0135")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0135")), "0")
        H0136.Text = IIf(Not IsDBNull(Rd("tb1_H0136")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0136")), "0")
        H0137.Text = IIf(Not IsDBNull(Rd("tb1_H0137")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0137")), "0")
        H0138.Text = IIf(Not IsDBNull(Rd("tb1_H0138")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0138")), "0")
        H0141.Text = IIf(Not IsDBNull(Rd("tb1_H0141")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0141")), "0")
        H0142.Text = IIf(Not IsDBNull(Rd("tb1_H0142")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0142")), "0")
        H0143.Text = IIf(Not IsDBNull(Rd("tb1_H0143")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0143")), "0")
        H0144.Text = IIf(Not IsDBNull(Rd("tb1_H0144")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0144")), "0")
        H0145.Text = IIf(Not IsDBNull(Rd("tb1_H0145")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0145")), "0")
        H0146.Text = IIf(Not IsDBNull(Rd("tb1_H0146")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0146")), "0")
        H0147.Text = IIf(Not IsDBNull(Rd("tb1_H0147")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0147")), "0")
        H0148.Text = IIf(Not IsDBNull(Rd("tb1_H0148")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0148")), "0")
        ' H0151 and H0152 form another two-column group that no flag unlocks.
        H0151.Text = IIf(Not IsDBNull(Rd("tb1_H0151")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0151")), "0")
        H0152.Text = IIf(Not IsDBNull(Rd("tb1_H0152")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0152")), "0")
        H0161.Text = IIf(Not IsDBNull(Rd("tb1_H0161")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0161")), "0")
        H0162.Text = IIf(Not IsDBNull(Rd("tb1_H0162")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0162")), "0")
        H0163.Text = IIf(Not IsDBNull(Rd("tb1_H0163")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0163")), "0")
        H0164.Text = IIf(Not IsDBNull(Rd("tb1_H0164")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0164")), "0")
        H0165.Text = IIf(Not IsDBNull(Rd("tb1_H0165")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0165")), "0")
        H0166.Text = IIf(Not IsDBNull(Rd("tb1_H0166")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0166")), "0")
        H0167.Text = IIf(Not IsDBNull(Rd("tb1_H0167")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0167")), "0")
        H0168.Text = IIf(Not IsDBNull(Rd("tb1_H0168")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0168")), "0")
        H0171.Text = IIf(Not IsDBNull(Rd("tb1_H0171")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0171")), "0")
        H0172.Text = IIf(Not IsDBNull(Rd("tb1_H0172")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0172")), "0")
        H0173.Text = IIf(Not IsDBNull(Rd("tb1_H0173")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0173")), "0")
        H0174.Text = IIf(Not IsDBNull(Rd("tb1_H0174")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0174")), "0")
        H0175.Text = IIf(Not IsDBNull(Rd("tb1_H0175")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0175")), "0")
        H0176.Text = IIf(Not IsDBNull(Rd("tb1_H0176")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0176")), "0")
        H0177.Text = IIf(Not IsDBNull(Rd("tb1_H0177")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0177")), "0")
        H0178.Text = IIf(Not IsDBNull(Rd("tb1_H0178")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0178")), "0")
        H0181.Text = IIf(Not IsDBNull(Rd("tb1_H0181")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0181")), "0")
        H0182.Text = IIf(Not IsDBNull(Rd("tb1_H0182")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0182")), "0")
        H0191.Text = IIf(Not IsDBNull(Rd("tb1_H0191")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0191")), "0")
        H0192.Text = IIf(Not IsDBNull(Rd("tb1_H0192")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0192")), "0")
        ' H0193 uses the same four-decimal format as H0001, so 0.5 gives "0.5000", unlike the
        ' integer columns around it.
        H0193.Text = IIf(Not IsDBNull(Rd("tb1_H0193")), String.Format("{0:##,###,##0.0000}", Rd("tb1_H0193")), "0")

        入力01.Checked = If(Not IsDBNull(Rd("tb1_入力フラグ01")), If(Rd("tb1_入力フラグ01") = 0, 0, 1), 0)
        ' The inner If yields 0 or 1, which is converted to Boolean, so any nonzero flag such as 2
        ' or -1 ticks the box and 0 or NULL leaves it unticked. This branch only ever unlocks.
        ' When the flag is 0, nothing here touches H0017/H0018, so they keep whatever ReadOnly
        ' state and style they already had.
        If 入力01.Checked = True Then
            H0017.ReadOnly = False
            ' The inline white background is the visual cue that the box is now editable.
            ' Style.Add writes a background-color entry into the control's style attribute.
            H0017.Style.Add("background-color", "#FFFFFF")
            H0018.ReadOnly = False
            H0018.Style.Add("background-color", "#FFFFFF")
        End If
        入力02.Checked = If(Not IsDBNull(Rd("tb1_入力フラグ02")), If(Rd("tb1_入力フラグ02") = 0, 0, 1), 0)
        ' Flag 02 follows the same rule and unlocks H0037/H0038.
        If 入力02.Checked = True Then
            H0037.ReadOnly = False
            H0037.Style.Add("background-color", "#FFFFFF")
            H0038.ReadOnly = False
            H0038.Style.Add("background-color", "#FFFFFF")
        End If
        入力03.Checked = If(Not IsDBNull(Rd("tb1_入力フラグ03")), If(Rd("tb1_入力フラグ03") = 0, 0, 1), 0)
        ' Flag 03 unlocks H0057/H0058.
        If 入力03.Checked = True Then
            H0057.ReadOnly = False
            H0057.Style.Add("background-color", "#FFFFFF")
            H0058.ReadOnly = False
            H0058.Style.Add("background-color", "#FFFFFF")
        End If
        入力04.Checked = If(Not IsDBNull(Rd("tb1_入力フラグ04")), If(Rd("tb1_入力フラグ04") = 0, 0, 1), 0)
        ' Flag 04 unlocks H0077/H0078.
        If 入力04.Checked = True Then
            H0077.ReadOnly = False
            H0077.Style.Add("background-color", "#FFFFFF")
            H0078.ReadOnly = False
            H0078.Style.Add("background-color", "#FFFFFF")
        End If
        入力05.Checked = If(Not IsDBNull(Rd("tb1_入力フラグ05")), If(Rd("tb1_入力フラグ05") = 0, 0, 1), 0)
        ' Flag 05 unlocks H0097/H0098.
        If 入力05.Checked = True Then
            H0097.ReadOnly = False
            H0097.Style.Add("background-color", "#FFFFFF")
            H0098.ReadOnly = False
            H0098.Style.Add("background-color", "#FFFFFF")
        End If
        入力06.Checked = If(Not IsDBNull(Rd("tb1_入力フラグ06")), If(Rd("tb1_入力フラグ06") = 0, 0, 1), 0)
        ' Flag 06 unlocks H0117/H0118.
        If 入力06.Checked = True Then
            H0117.ReadOnly = False
            H0117.Style.Add("background-color", "#FFFFFF")
            H0118.ReadOnly = False
            H0118.Style.Add("background-color", "#FFFFFF")
        End If
        入力07.Checked = If(Not IsDBNull(Rd("tb1_入力フラグ07")), If(Rd("tb1_入力フラグ07") = 0, 0, 1), 0)
        ' Flag 07 unlocks H0137/H0138.
        If 入力07.Checked = True Then
            H0137.ReadOnly = False
            H0137.Style.Add("background-color", "#FFFFFF")
            H0138.ReadOnly = False
            H0138.Style.Add("background-color", "#FFFFFF")
        End If
        入力08.Checked = If(Not IsDBNull(Rd("tb1_入力フラグ08")), If(Rd("tb1_入力フラグ08") = 0, 0, 1), 0)
        ' Flag 08 unlocks H0147/H0148, the last two columns of the H014x group.
        If 入力08.Checked = True Then
            H0147.ReadOnly = False
            H0147.Style.Add("background-color", "#FFFFFF")
            H0148.ReadOnly = False
            H0148.Style.Add("background-color", "#FFFFFF")
        End If
        入力09.Checked = If(Not IsDBNull(Rd("tb1_入力フラグ09")), If(Rd("tb1_入力フラグ09") = 0, 0, 1), 0)
        ' Flag 09 unlocks H0167/H0168.
        If 入力09.Checked = True Then
            H0167.ReadOnly = False
            H0167.Style.Add("background-color", "#FFFFFF")
            H0168.ReadOnly = False
            H0168.Style.Add("background-color", "#FFFFFF")
        End If
        入力10.Checked = If(Not IsDBNull(Rd("tb1_入力フラグ10")), If(Rd("tb1_入力フラグ10") = 0, 0, 1), 0)
        ' Flag 10 unlocks H0177/H0178. Because the flags are set and checked one by one, adding a
        ' new flag means adding both the Checked line and its own unlock block.
        If 入力10.Checked = True Then
            H0177.ReadOnly = False
            H0177.Style.Add("background-color", "#FFFFFF")
            H0178.ReadOnly = False
            H0178.Style.Add("background-color", "#FFFFFF")
        End If

        '相当年度(開始年度)が2019/01/01の時、(新規分/70歳以上現役並み所得者分)のテキスト変更
        If Date.Parse(NENDO.Text) = CDate("2019/01/01") Then
            ' Date.Parse throws FormatException if NENDO.Text is not a date, and the match is on
            ' the exact day: "2019/01/01" takes this branch, while "2019/04/01" goes to Else. Here
            ' the second cm.GetWareki call gets the date five months later, so it receives
            ' "20190601" while the first receives "20190101".
            Text001.Text = "(新規分/70歳以上現役並み所得者分)<" + cm.GetWareki(Date.Parse(NENDO.Text).ToString("yyyyMMdd")) _
                         + "年 3月から" + cm.GetWareki(DateAdd("M", 5, Date.Parse(NENDO.Text)).ToString("yyyyMMdd")) + "年10月までにかかる分>"
        Else
            ' In this branch both cm.GetWareki calls receive the same yyyyMMdd string. For
            ' example, NENDO "2020/01/01" passes "20200101" twice, so only the fixed text "年 3月から"
            ' and "年10月までにかかる分>" separates the two results.
            Text001.Text = "(新規分/70歳以上現役並み所得者分)<" + cm.GetWareki(Date.Parse(NENDO.Text).ToString("yyyyMMdd")) _
                         + "年 3月から" + cm.GetWareki(Date.Parse(NENDO.Text).ToString("yyyyMMdd")) + "年10月までにかかる分>"
        End If

        '更新チェック用
        gupdchk(0) = ""
        ' Slot 0 is cleared and slot 1 takes the UPDCHK value exactly as it was read with this
        ' row. That gives a later request the value that was current when the screen was shown.
        gupdchk(1) = Rd("tb1_UPDCHK")
        ' The array is stored under the session key "UpdChk", so anything that reads it back
        ' depends on this call having run for the current row first.
        Session("UpdChk") = gupdchk

        ' The function always returns True. A missing column, an unparsable NENDO.Text or a bad
        ' conversion surfaces as an exception rather than as False.
        Return True

    End Function

End Class
