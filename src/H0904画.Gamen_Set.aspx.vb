' Gamen_Set copies one database row into the page's controls. The caller passes an OdbcDataReader
' already positioned on a row. Each tb1_H column becomes grouped-number text in the matching text
' box. Each of the ten tb1_入力フラグ columns sets a check box, and a checked box unlocks two text
' boxes in its block. The method then builds the Text001 caption from NENDO.Text. Last, it stores
' the row's tb1_UPDCHK value in the session through gupdchk, so later requests in the same session
' can read the value that was loaded.
Imports System
Imports System.ComponentModel
Imports System.Data.Odbc
Imports System.Drawing
Imports System.Web
Imports System.Web.SessionState
Imports System.Web.UI
Imports System.Web.UI.WebControls

Partial Public Class H0904画
    Inherits System.Web.UI.Page

    '2019/04/04 ADD 標準版改修 -------------------- START

    Private Function Gamen_Set(ByVal Rd As Odbc.OdbcDataReader) As Boolean

        ' H0001 uses four fixed decimals (12.5 shows as "12.5000", 1234.25 as "1,234.2500"), while
        ' a NULL column shows as the bare "0" rather than "0.0000". IIf evaluates both arms before
        ' choosing, so String.Format also runs on a NULL value and its result is thrown away. The
        ' chosen Object is converted implicitly to the String Text expects.
        H0001.Text = IIf(IsDBNull(Rd("tb1_H0001")) = False, String.Format("{0:##,###,##0.0000}", Rd("tb1_H0001")), "0")
        ' This line and those after it, through H0192, use a whole-number format with thousands
        ' separators and no decimals: 1234567.4 shows as "1,234,567", and 0 shows as "0" because
        ' the last placeholder is a forced digit. Each text box reads the column with the same
        ' number after the tb1_ prefix, so adding a field means a matching column must exist in
        ' the query, or the reader raises an exception on the name lookup.
        H0011.Text = IIf(IsDBNull(Rd("tb1_H0011")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0011")), "0")
        H0012.Text = IIf(IsDBNull(Rd("tb1_H0012")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0012")), "0")
        H0013.Text = IIf(IsDBNull(Rd("tb1_H0013")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0013")), "0")
        H0014.Text = IIf(IsDBNull(Rd("tb1_H0014")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0014")), "0")
        H0015.Text = IIf(IsDBNull(Rd("tb1_H0015")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0015")), "0")
        H0016.Text = IIf(IsDBNull(Rd("tb1_H0016")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0016")), "0")
        H0017.Text = IIf(IsDBNull(Rd("tb1_H0017")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0017")), "0")
        H0018.Text = IIf(IsDBNull(Rd("tb1_H0018")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0018")), "0")
        H0021.Text = IIf(IsDBNull(Rd("tb1_H0021")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0021")), "0")
        H0022.Text = IIf(IsDBNull(Rd("tb1_H0022")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0022")), "0")
        H0023.Text = IIf(IsDBNull(Rd("tb1_H0023")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0023")), "0")
        H0024.Text = IIf(IsDBNull(Rd("tb1_H0024")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0024")), "0")
        H0025.Text = IIf(IsDBNull(Rd("tb1_H0025")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0025")), "0")
        H0026.Text = IIf(IsDBNull(Rd("tb1_H0026")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0026")), "0")
        H0027.Text = IIf(IsDBNull(Rd("tb1_H0027")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0027")), "0")
        H0028.Text = IIf(IsDBNull(Rd("tb1_H0028")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0028")), "0")
        H0031.Text = IIf(IsDBNull(Rd("tb1_H0031")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0031")), "0")
        H0032.Text = IIf(IsDBNull(Rd("tb1_H0032")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0032")), "0")
        H0033.Text = IIf(IsDBNull(Rd("tb1_H0033")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0033")), "0")
        H0034.Text = IIf(IsDBNull(Rd("tb1_H0034")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0034")), "0")
        H0035.Text = IIf(IsDBNull(Rd("tb1_H0035")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0035")), "0")
        H0036.Text = IIf(IsDBNull(Rd("tb1_H0036")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0036")), "0")
        H0037.Text = IIf(IsDBNull(Rd("tb1_H0037")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0037")), "0")
        H0038.Text = IIf(IsDBNull(Rd("tb1_H0038")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0038")), "0")
        H0041.Text = IIf(IsDBNull(Rd("tb1_H0041")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0041")), "0")
        H0042.Text = IIf(IsDBNull(Rd("tb1_H0042")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0042")), "0")
        H0043.Text = IIf(IsDBNull(Rd("tb1_H0043")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0043")), "0")
        H0044.Text = IIf(IsDBNull(Rd("tb1_H0044")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0044")), "0")
        H0045.Text = IIf(IsDBNull(Rd("tb1_H0045")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0045")), "0")
        H0046.Text = IIf(IsDBNull(Rd("tb1_H0046")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0046")), "0")
        H0047.Text = IIf(IsDBNull(Rd("tb1_H0047")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0047")), "0")
        H0048.Text = IIf(IsDBNull(Rd("tb1_H0048")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0048")), "0")
        H0051.Text = IIf(IsDBNull(Rd("tb1_H0051")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0051")), "0")
        H0052.Text = IIf(IsDBNull(Rd("tb1_H0052")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0052")), "0")
        H0053.Text = IIf(IsDBNull(Rd("tb1_H0053")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0053")), "0")
        H0054.Text = IIf(IsDBNull(Rd("tb1_H0054")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0054")), "0")
        H0055.Text = IIf(IsDBNull(Rd("tb1_H0055")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0055")), "0")
        H0056.Text = IIf(IsDBNull(Rd("tb1_H0056")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0056")), "0")
        H0057.Text = IIf(IsDBNull(Rd("tb1_H0057")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0057")), "0")
        H0058.Text = IIf(IsDBNull(Rd("tb1_H0058")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0058")), "0")
        H0061.Text = IIf(IsDBNull(Rd("tb1_H0061")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0061")), "0")
        H0062.Text = IIf(IsDBNull(Rd("tb1_H0062")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0062")), "0")
        H0071.Text = IIf(IsDBNull(Rd("tb1_H0071")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0071")), "0")
        H0072.Text = IIf(IsDBNull(Rd("tb1_H0072")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0072")), "0")
        H0073.Text = IIf(IsDBNull(Rd("tb1_H0073")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0073")), "0")
        H0074.Text = IIf(IsDBNull(Rd("tb1_H0074")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0074")), "0")
        H0075.Text = IIf(IsDBNull(Rd("tb1_H0075")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0075")), "0")
        H0077.Text = IIf(IsDBNull(Rd("tb1_H0077")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0077")), "0")
        H0078.Text = IIf(IsDBNull(Rd("tb1_H0078")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0078")), "0")
        H0081.Text = IIf(IsDBNull(Rd("tb1_H0081")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0081")), "0")
        H0082.Text = IIf(IsDBNull(Rd("tb1_H0082")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0082")), "0")
        H0083.Text = IIf(IsDBNull(Rd("tb1_H0083")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0083")), "0")
        H0084.Text = IIf(IsDBNull(Rd("tb1_H0084")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0084")), "0")
        H0085.Text = IIf(IsDBNull(Rd("tb1_H0085")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0085")), "0")
        H0087.Text = IIf(IsDBNull(Rd("tb1_H0087")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0087")), "0")
        H0088.Text = IIf(IsDBNull(Rd("tb1_H0088")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0088")), "0")
        H0091.Text = IIf(IsDBNull(Rd("tb1_H0091")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0091")), "0")
        H0092.Text = IIf(IsDBNull(Rd("tb1_H0092")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0092")), "0")
        H0093.Text = IIf(IsDBNull(Rd("tb1_H0093")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0093")), "0")
        H0094.Text = IIf(IsDBNull(Rd("tb1_H0094")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0094")), "0")
        H0095.Text = IIf(IsDBNull(Rd("tb1_H0095")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0095")), "0")
        H0097.Text = IIf(IsDBNull(Rd("tb1_H0097")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0097")), "0")
        H0098.Text = IIf(IsDBNull(Rd("tb1_H0098")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0098")), "0")
        H0101.Text = IIf(IsDBNull(Rd("tb1_H0101")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0101")), "0")
        H0102.Text = IIf(IsDBNull(Rd("tb1_H0102")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0102")), "0")
        H0103.Text = IIf(IsDBNull(Rd("tb1_H0103")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0103")), "0")
        H0104.Text = IIf(IsDBNull(Rd("tb1_H0104")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0104")), "0")
        H0105.Text = IIf(IsDBNull(Rd("tb1_H0105")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0105")), "0")
        H0107.Text = IIf(IsDBNull(Rd("tb1_H0107")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0107")), "0")
        H0108.Text = IIf(IsDBNull(Rd("tb1_H0108")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0108")), "0")
        H0111.Text = IIf(IsDBNull(Rd("tb1_H0111")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0111")), "0")
        H0112.Text = IIf(IsDBNull(Rd("tb1_H0112")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0112")), "0")
        H0113.Text = IIf(IsDBNull(Rd("tb1_H0113")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0113")), "0")
        H0114.Text = IIf(IsDBNull(Rd("tb1_H0114")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0114")), "0")
        H0115.Text = IIf(IsDBNull(Rd("tb1_H0115")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0115")), "0")
        H0117.Text = IIf(IsDBNull(Rd("tb1_H0117")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0117")), "0")
        H0118.Text = IIf(IsDBNull(Rd("tb1_H0118")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0118")), "0")
        H0121.Text = IIf(IsDBNull(Rd("tb1_H0121")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0121")), "0")
        H0122.Text = IIf(IsDBNull(Rd("tb1_H0122")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0122")), "0")
        H0131.Text = IIf(IsDBNull(Rd("tb1_H0131")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0131")), "0")
        H0132.Text = IIf(IsDBNull(Rd("tb1_H0132")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0132")), "0")
        H0133.Text = IIf(IsDBNull(Rd("tb1_H0133")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0133")), "0")
        H0134.Text = IIf(IsDBNull(Rd("tb1_H0134")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0134")), "0")
        H0135.Text = IIf(IsDBNull(Rd("tb1_H0135")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0135")), "0")
        H0136.Text = IIf(IsDBNull(Rd("tb1_H0136")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0136")), "0")
        H0137.Text = IIf(IsDBNull(Rd("tb1_H0137")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0137")), "0")
        H0138.Text = IIf(IsDBNull(Rd("tb1_H0138")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0138")), "0")
        H0141.Text = IIf(IsDBNull(Rd("tb1_H0141")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0141")), "0")
        H0142.Text = IIf(IsDBNull(Rd("tb1_H0142")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0142")), "0")
        H0143.Text = IIf(IsDBNull(Rd("tb1_H0143")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0143")), "0")
        H0144.Text = IIf(IsDBNull(Rd("tb1_H0144")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0144")), "0")
        H0145.Text = IIf(IsDBNull(Rd("tb1_H0145")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0145")), "0")
        H0146.Text = IIf(IsDBNull(Rd("tb1_H0146")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0146")), "0")
        H0147.Text = IIf(IsDBNull(Rd("tb1_H0147")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0147")), "0")
        H0148.Text = IIf(IsDBNull(Rd("tb1_H0148")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0148")), "0")
        H0151.Text = IIf(IsDBNull(Rd("tb1_H0151")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0151")), "0")
        H0152.Text = IIf(IsDBNull(Rd("tb1_H0152")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0152")), "0")
        H0161.Text = IIf(IsDBNull(Rd("tb1_H0161")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0161")), "0")
        H0162.Text = IIf(IsDBNull(Rd("tb1_H0162")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0162")), "0")
        H0163.Text = IIf(IsDBNull(Rd("tb1_H0163")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0163")), "0")
        H0164.Text = IIf(IsDBNull(Rd("tb1_H0164")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0164")), "0")
        H0165.Text = IIf(IsDBNull(Rd("tb1_H0165")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0165")), "0")
        H0166.Text = IIf(IsDBNull(Rd("tb1_H0166")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0166")), "0")
        H0167.Text = IIf(IsDBNull(Rd("tb1_H0167")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0167")), "0")
        H0168.Text = IIf(IsDBNull(Rd("tb1_H0168")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0168")), "0")
        H0171.Text = IIf(IsDBNull(Rd("tb1_H0171")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0171")), "0")
        H0172.Text = IIf(IsDBNull(Rd("tb1_H0172")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0172")), "0")
        H0173.Text = IIf(IsDBNull(Rd("tb1_H0173")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0173")), "0")
        H0174.Text = IIf(IsDBNull(Rd("tb1_H0174")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0174")), "0")
        H0175.Text = IIf(IsDBNull(Rd("tb1_H0175")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0175")), "0")
        H0176.Text = IIf(IsDBNull(Rd("tb1_H0176")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0176")), "0")
        H0177.Text = IIf(IsDBNull(Rd("tb1_H0177")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0177")), "0")
        H0178.Text = IIf(IsDBNull(Rd("tb1_H0178")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0178")), "0")
        H0181.Text = IIf(IsDBNull(Rd("tb1_H0181")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0181")), "0")
        H0182.Text = IIf(IsDBNull(Rd("tb1_H0182")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0182")), "0")
        H0191.Text = IIf(IsDBNull(Rd("tb1_H0191")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0191")), "0")
        H0192.Text = IIf(IsDBNull(Rd("tb1_H0192")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0192")), "0")
        ' H0193 is formatted like H0001, with four decimal places, unlike the whole-number fields
        ' between them, and it falls back to "0" on NULL in the same way.
        H0193.Text = IIf(IsDBNull(Rd("tb1_H0193")) = False, String.Format("{0:##,###,##0.0000}", Rd("tb1_H0193")), "0")

        入力01.Checked = If(IsDBNull(Rd("tb1_入力フラグ01")) = False, If(Rd("tb1_入力フラグ01") = 0, 0, 1), 0)
        ' The flag column maps to the check box in two steps: NULL or 0 gives 0 (unchecked), and
        ' any other value, such as 1 or 2, gives 1 (checked) once converted to Boolean. Only the
        ' checked case changes anything here. There is no Else branch, so an unchecked flag leaves
        ' H0017 and H0018 with whatever ReadOnly state and background they already had.
        If 入力01.Checked = True Then
            'ロック解除
            H0017.ReadOnly = False
            ' Once ReadOnly is lifted, the background is set to white so the box looks editable.
            ' Dropping this style keeps the box editable but leaves its earlier look in place.
            H0017.Style.Add("background-color", "#FFFFFF")
            ' The second field of each unlocked pair is the one ending in 8, directly after the
            ' one ending in 7 in the same block of ten column numbers.
            H0018.ReadOnly = False
            H0018.Style.Add("background-color", "#FFFFFF")
        End If

        入力02.Checked = If(IsDBNull(Rd("tb1_入力フラグ02")) = False, If(Rd("tb1_入力フラグ02") = 0, 0, 1), 0)
        ' The same unlock pattern repeats for each flag. Flag 02 opens H0037 and H0038, the 7/8
        ' pair of the block numbered in the 30s, in the same way flag 01 opens H0017 and H0018.
        If 入力02.Checked = True Then
            'ロック解除
            H0037.ReadOnly = False
            H0037.Style.Add("background-color", "#FFFFFF")
            H0038.ReadOnly = False
            H0038.Style.Add("background-color", "#FFFFFF")
        End If

        入力03.Checked = If(IsDBNull(Rd("tb1_入力フラグ03")) = False, If(Rd("tb1_入力フラグ03") = 0, 0, 1), 0)
        ' Flag 03 unlocks H0057 and H0058. A NULL flag leaves them as they were, just as a zero
        ' does.
        If 入力03.Checked = True Then
            'ロック解除
            H0057.ReadOnly = False
            H0057.Style.Add("background-color", "#FFFFFF")
            H0058.ReadOnly = False
            H0058.Style.Add("background-color", "#FFFFFF")
        End If

        入力04.Checked = If(IsDBNull(Rd("tb1_入力フラグ04")) = False, If(Rd("tb1_入力フラグ04") = 0, 0, 1), 0)
        ' Flag 04 unlocks H0077 and H0078. The row has no H0076 column, so the pair still ends in
        ' 7 and 8, straight after H0075.
        If 入力04.Checked = True Then
            'ロック解除
            H0077.ReadOnly = False
            H0077.Style.Add("background-color", "#FFFFFF")
            H0078.ReadOnly = False
            H0078.Style.Add("background-color", "#FFFFFF")
        End If

        入力05.Checked = If(IsDBNull(Rd("tb1_入力フラグ05")) = False, If(Rd("tb1_入力フラグ05") = 0, 0, 1), 0)
        ' Flag 05 unlocks H0097 and H0098, again the 7/8 pair after H0095, with no 6 column in
        ' that block.
        If 入力05.Checked = True Then
            'ロック解除
            H0097.ReadOnly = False
            H0097.Style.Add("background-color", "#FFFFFF")
            H0098.ReadOnly = False
            H0098.Style.Add("background-color", "#FFFFFF")
        End If

        入力06.Checked = If(IsDBNull(Rd("tb1_入力フラグ06")) = False, If(Rd("tb1_入力フラグ06") = 0, 0, 1), 0)
        ' Flag 06 unlocks H0117 and H0118. The mapping runs by block of column numbers, not by
        ' flag number, so the pairs do not step by a fixed amount from here on.
        If 入力06.Checked = True Then
            'ロック解除
            H0117.ReadOnly = False
            H0117.Style.Add("background-color", "#FFFFFF")
            H0118.ReadOnly = False
            H0118.Style.Add("background-color", "#FFFFFF")
        End If

        入力07.Checked = If(IsDBNull(Rd("tb1_入力フラグ07")) = False, If(Rd("tb1_入力フラグ07") = 0, 0, 1), 0)
        ' Flag 07 unlocks H0137 and H0138. The block numbered in the 120s has only H0121 and
        ' H0122, so it has no unlockable pair, and flag 07 skips to the 130s.
        If 入力07.Checked = True Then
            'ロック解除
            H0137.ReadOnly = False
            H0137.Style.Add("background-color", "#FFFFFF")
            H0138.ReadOnly = False
            H0138.Style.Add("background-color", "#FFFFFF")
        End If

        入力08.Checked = If(IsDBNull(Rd("tb1_入力フラグ08")) = False, If(Rd("tb1_入力フラグ08") = 0, 0, 1), 0)
        ' Flag 08 unlocks H0147 and H0148, the pair in the block numbered in the 140s that sits
        ' right after flag 07's block.
        If 入力08.Checked = True Then
            'ロック解除
            H0147.ReadOnly = False
            H0147.Style.Add("background-color", "#FFFFFF")
            H0148.ReadOnly = False
            H0148.Style.Add("background-color", "#FFFFFF")
        End If

        入力09.Checked = If(IsDBNull(Rd("tb1_入力フラグ09")) = False, If(Rd("tb1_入力フラグ09") = 0, 0, 1), 0)
        ' Flag 09 unlocks H0167 and H0168. The 150s block has only H0151 and H0152, so it is
        ' skipped.
        If 入力09.Checked = True Then
            'ロック解除
            H0167.ReadOnly = False
            H0167.Style.Add("background-color", "#FFFFFF")
            H0168.ReadOnly = False
            H0168.Style.Add("background-color", "#FFFFFF")
        End If

        入力10.Checked = If(IsDBNull(Rd("tb1_入力フラグ10")) = False, If(Rd("tb1_入力フラグ10") = 0, 0, 1), 0)
        ' Flag 10 unlocks H0177 and H0178, the last pair. The 180s and 190s blocks have no flag,
        ' so none of their fields is ever unlocked by this method.
        If 入力10.Checked = True Then
            'ロック解除
            H0177.ReadOnly = False
            H0177.Style.Add("background-color", "#FFFFFF")
            H0178.ReadOnly = False
            H0178.Style.Add("background-color", "#FFFFFF")
        End If

        ' 計算項目設定
        If (DateTime.Parse(NENDO.Text) = "2019/01/01") Then
            ' NENDO.Text is parsed as a date, so text that does not parse raises a FormatException
            ' and the page never reaches the session write below. The comparison with the literal
            ' converts that literal to a date too. When NENDO is 2019/01/01, the start part gets
            ' "20190101" and the end part gets the date five months later: DateAdd gives
            ' 2019/06/01, passed as "20190601". Each cm.GetWareki result is placed before the
            ' fixed 年 text.
            Text001.Text = "(新規分/未就学児分)<" & cm.GetWareki(DateTime.Parse(NENDO.Text).ToString("yyyyMMdd")) & "年 3月から" & cm.GetWareki(DateAdd("M", 5, DateTime.Parse(NENDO.Text)).ToString("yyyyMMdd")) & "年10月までにかかる分>"
        Else
            ' For any other NENDO value, the start and end parts both get the same yyyyMMdd
            ' string: for example, 2020/01/01 sends "20200101" twice. So this caption only differs
            ' from the 2019 branch when the five-month shift would change what GetWareki returns.
            Text001.Text = "(新規分/未就学児分)<" & cm.GetWareki(DateTime.Parse(NENDO.Text).ToString("yyyyMMdd")) & "年 3月から" & cm.GetWareki(DateTime.Parse(NENDO.Text).ToString("yyyyMMdd")) & "年10月までにかかる分>"
        End If

        ' gupdchk is a field of the page, so it has to be created before this call, or these index
        ' writes fail. Slot 0 is cleared to an empty string here, and slot 1 holds the row's
        ' value.
        gupdchk(0) = ""
        ' tb1_UPDCHK is copied without a NULL check, unlike the display fields, so whatever the
        ' reader returns for this column goes straight into the array.
        gupdchk(1) = Rd("tb1_UPDCHK")
        ' Storing gupdchk under the "UpdChk" key makes the loaded check value available to later
        ' requests in the same session. Each call replaces the entry, so only the most recently
        ' loaded row's value is kept.
        Session("UpdChk") = gupdchk

        ' Every path that gets this far returns True. A missing column, a bad NENDO date or an
        ' unset gupdchk throws an exception instead of returning, so a caller cannot get False
        ' from this method.
        Return True
    End Function

    '2019/04/04 ADD 標準版改修 -------------------- END

End Class
