' Copies one database row into the page's controls. Numeric columns are formatted into text boxes,
' with a null shown as "0". Ten flag columns tick the 入力 check boxes and make their paired text
' boxes editable. A heading is built from the date in NENDO, and the row's update-check value is
' stored in session state. Option Strict Off is needed here: it allows the late-bound Rd(...) = 0
' comparisons, assigning IIf's Object result to Text, assigning Integer values to Checked, and
' comparing a Date with a String literal.
Option Strict Off

Imports System.Data.Odbc

Partial Public Class H0901画
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Expects Rd to be positioned on a row, so Read has already returned True, and every tb1_
    ''' column named below to exist in the result; a missing column makes the indexer throw and
    ''' stops the fill partway through. NENDO.Text must be filled before the call and must parse as
    ''' a date in the current culture. The gupdchk array must already hold at least two elements.
    ''' Every assignment reads Rd by column name, so the column order in the query does not matter.
    ''' </summary>
    Private Function Gamen_Set(ByVal Rd As OdbcDataReader) As Boolean

        ' IIf is an ordinary function, so both branches are evaluated, including the String.Format
        ' call on a null value; only the chosen result is used. The four-decimal mask turns 1234.5
        ' into "1,234.5000" and a stored 0 into "0.0000". A null column shows a bare "0", so null
        ' and zero look different in this box.
        H0001.Text = IIf(IsDBNull(Rd("tb1_H0001")) = False, String.Format("{0:##,###,##0.0000}", Rd("tb1_H0001")), "0")
        ' The integer mask rounds away any fraction and adds group separators, so 1234567.6
        ' becomes "1,234,568" and -1500 becomes "-1,500". A stored 0 also formats to "0", so
        ' unlike H0001 these boxes show null and zero the same way.
        H0011.Text = IIf(IsDBNull(Rd("tb1_H0011")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0011")), "0")
        H0012.Text = IIf(IsDBNull(Rd("tb1_H0012")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0012")), "0")
        H0013.Text = IIf(IsDBNull(Rd("tb1_H0013")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0013")), "0")
        ' Each line is independent of the others, so the x9 column placed between x3 and x4
        ' changes nothing except the order in which controls are written. The same nine-column
        ' pattern (x1, x2, x3, x9, x4 to x8) repeats for the 000, 002, 003, 004, 005, 013 and 014
        ' groups.
        H0019.Text = IIf(IsDBNull(Rd("tb1_H0019")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0019")), "0")
        H0014.Text = IIf(IsDBNull(Rd("tb1_H0014")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0014")), "0")
        H0015.Text = IIf(IsDBNull(Rd("tb1_H0015")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0015")), "0")
        H0016.Text = IIf(IsDBNull(Rd("tb1_H0016")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0016")), "0")
        H0017.Text = IIf(IsDBNull(Rd("tb1_H0017")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0017")), "0")
        H0018.Text = IIf(IsDBNull(Rd("tb1_H0018")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0018")), "0")
        H0021.Text = IIf(IsDBNull(Rd("tb1_H0021")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0021")), "0")
        H0022.Text = IIf(IsDBNull(Rd("tb1_H0022")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0022")), "0")
        H0023.Text = IIf(IsDBNull(Rd("tb1_H0023")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0023")), "0")
        H0029.Text = IIf(IsDBNull(Rd("tb1_H0029")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0029")), "0")
        H0024.Text = IIf(IsDBNull(Rd("tb1_H0024")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0024")), "0")
        H0025.Text = IIf(IsDBNull(Rd("tb1_H0025")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0025")), "0")
        H0026.Text = IIf(IsDBNull(Rd("tb1_H0026")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0026")), "0")
        H0027.Text = IIf(IsDBNull(Rd("tb1_H0027")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0027")), "0")
        H0028.Text = IIf(IsDBNull(Rd("tb1_H0028")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0028")), "0")
        H0031.Text = IIf(IsDBNull(Rd("tb1_H0031")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0031")), "0")
        H0032.Text = IIf(IsDBNull(Rd("tb1_H0032")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0032")), "0")
        H0033.Text = IIf(IsDBNull(Rd("tb1_H0033")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0033")), "0")
        H0039.Text = IIf(IsDBNull(Rd("tb1_H0039")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0039")), "0")
        H0034.Text = IIf(IsDBNull(Rd("tb1_H0034")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0034")), "0")
        H0035.Text = IIf(IsDBNull(Rd("tb1_H0035")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0035")), "0")
        H0036.Text = IIf(IsDBNull(Rd("tb1_H0036")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0036")), "0")
        H0037.Text = IIf(IsDBNull(Rd("tb1_H0037")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0037")), "0")
        H0038.Text = IIf(IsDBNull(Rd("tb1_H0038")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0038")), "0")
        H0041.Text = IIf(IsDBNull(Rd("tb1_H0041")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0041")), "0")
        H0042.Text = IIf(IsDBNull(Rd("tb1_H0042")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0042")), "0")
        H0043.Text = IIf(IsDBNull(Rd("tb1_H0043")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0043")), "0")
        H0049.Text = IIf(IsDBNull(Rd("tb1_H0049")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0049")), "0")
        H0044.Text = IIf(IsDBNull(Rd("tb1_H0044")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0044")), "0")
        H0045.Text = IIf(IsDBNull(Rd("tb1_H0045")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0045")), "0")
        H0046.Text = IIf(IsDBNull(Rd("tb1_H0046")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0046")), "0")
        H0047.Text = IIf(IsDBNull(Rd("tb1_H0047")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0047")), "0")
        H0048.Text = IIf(IsDBNull(Rd("tb1_H0048")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0048")), "0")
        H0051.Text = IIf(IsDBNull(Rd("tb1_H0051")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0051")), "0")
        H0052.Text = IIf(IsDBNull(Rd("tb1_H0052")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0052")), "0")
        H0053.Text = IIf(IsDBNull(Rd("tb1_H0053")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0053")), "0")
        H0059.Text = IIf(IsDBNull(Rd("tb1_H0059")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0059")), "0")
        H0054.Text = IIf(IsDBNull(Rd("tb1_H0054")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0054")), "0")
        H0055.Text = IIf(IsDBNull(Rd("tb1_H0055")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0055")), "0")
        H0056.Text = IIf(IsDBNull(Rd("tb1_H0056")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0056")), "0")
        H0057.Text = IIf(IsDBNull(Rd("tb1_H0057")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0057")), "0")
        H0058.Text = IIf(IsDBNull(Rd("tb1_H0058")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0058")), "0")
        ' The 006, 012 and 018 groups carry only two columns each, x1 and x2; any control added to
        ' a group needs its own line here, because nothing loops over the columns.
        H0061.Text = IIf(IsDBNull(Rd("tb1_H0061")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0061")), "0")
        H0062.Text = IIf(IsDBNull(Rd("tb1_H0062")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0062")), "0")
        ' The 007 to 011 and 016 to 017 groups skip x6 and x9, filling x1 to x5, x7 and x8. Their
        ' x7 and x8 boxes are the ones that the input flags further down can unlock.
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
        H0139.Text = IIf(IsDBNull(Rd("tb1_H0139")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0139")), "0")
        H0134.Text = IIf(IsDBNull(Rd("tb1_H0134")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0134")), "0")
        H0135.Text = IIf(IsDBNull(Rd("tb1_H0135")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0135")), "0")
        H0136.Text = IIf(IsDBNull(Rd("tb1_H0136")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0136")), "0")
        H0137.Text = IIf(IsDBNull(Rd("tb1_H0137")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0137")), "0")
        H0138.Text = IIf(IsDBNull(Rd("tb1_H0138")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0138")), "0")
        H0141.Text = IIf(IsDBNull(Rd("tb1_H0141")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0141")), "0")
        H0142.Text = IIf(IsDBNull(Rd("tb1_H0142")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0142")), "0")
        H0143.Text = IIf(IsDBNull(Rd("tb1_H0143")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0143")), "0")
        H0149.Text = IIf(IsDBNull(Rd("tb1_H0149")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0149")), "0")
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
        ' H0193 uses the same four-decimal mask as H0001, so a value of 0.25 shows as "0.2500"
        ' while a null still shows as "0".
        H0193.Text = IIf(IsDBNull(Rd("tb1_H0193")) = False, String.Format("{0:##,###,##0.0000}", Rd("tb1_H0193")), "0")
        '//入力フラグが1の場合は制御を外す
        入力01.Checked = If(IsDBNull(Rd("tb1_入力フラグ01")) = False, If(Rd("tb1_入力フラグ01") = 0, 0, 1), 0)
        ' Unlocking only happens in this direction. When the flag is zero or null, H0017 and H0018
        ' keep whatever ReadOnly state and background they already had, so this method never locks
        ' a box again.
        If 入力01.Checked = True Then
            H0017.ReadOnly = False
            H0017.Style.Add("background-color", "#FFFFFF")
            H0018.ReadOnly = False
            H0018.Style.Add("background-color", "#FFFFFF")
        End If
        入力02.Checked = If(IsDBNull(Rd("tb1_入力フラグ02")) = False, If(Rd("tb1_入力フラグ02") = 0, 0, 1), 0)
        ' Each flag unlocks the x7 and x8 pair of a single group. Flag 02 maps to group 003, 03 to
        ' 005, 04 to 007, 05 to 009, 06 to 011, 07 to 013, 08 to 014, 09 to 016 and 10 to 017.
        ' Changing this mapping means editing both the flag line and its If block.
        If 入力02.Checked = True Then
            H0037.ReadOnly = False
            H0037.Style.Add("background-color", "#FFFFFF")
            H0038.ReadOnly = False
            H0038.Style.Add("background-color", "#FFFFFF")
        End If
        入力03.Checked = If(IsDBNull(Rd("tb1_入力フラグ03")) = False, If(Rd("tb1_入力フラグ03") = 0, 0, 1), 0)
        ' The checkbox is read back immediately after it is set, so the unlock decision always
        ' matches the value just loaded from the row rather than any earlier postback state.
        If 入力03.Checked = True Then
            H0057.ReadOnly = False
            H0057.Style.Add("background-color", "#FFFFFF")
            H0058.ReadOnly = False
            H0058.Style.Add("background-color", "#FFFFFF")
        End If
        入力04.Checked = If(IsDBNull(Rd("tb1_入力フラグ04")) = False, If(Rd("tb1_入力フラグ04") = 0, 0, 1), 0)
        If 入力04.Checked = True Then
            H0077.ReadOnly = False
            H0077.Style.Add("background-color", "#FFFFFF")
            H0078.ReadOnly = False
            H0078.Style.Add("background-color", "#FFFFFF")
        End If
        入力05.Checked = If(IsDBNull(Rd("tb1_入力フラグ05")) = False, If(Rd("tb1_入力フラグ05") = 0, 0, 1), 0)
        If 入力05.Checked = True Then
            H0097.ReadOnly = False
            H0097.Style.Add("background-color", "#FFFFFF")
            H0098.ReadOnly = False
            H0098.Style.Add("background-color", "#FFFFFF")
        End If
        入力06.Checked = If(IsDBNull(Rd("tb1_入力フラグ06")) = False, If(Rd("tb1_入力フラグ06") = 0, 0, 1), 0)
        If 入力06.Checked = True Then
            H0117.ReadOnly = False
            H0117.Style.Add("background-color", "#FFFFFF")
            H0118.ReadOnly = False
            H0118.Style.Add("background-color", "#FFFFFF")
        End If
        入力07.Checked = If(IsDBNull(Rd("tb1_入力フラグ07")) = False, If(Rd("tb1_入力フラグ07") = 0, 0, 1), 0)
        If 入力07.Checked = True Then
            H0137.ReadOnly = False
            H0137.Style.Add("background-color", "#FFFFFF")
            H0138.ReadOnly = False
            H0138.Style.Add("background-color", "#FFFFFF")
        End If
        入力08.Checked = If(IsDBNull(Rd("tb1_入力フラグ08")) = False, If(Rd("tb1_入力フラグ08") = 0, 0, 1), 0)
        ' Flag 08 moves to the next group up (014) after flag 07's group 013, instead of stepping
        ' by two as flags 02 to 07 do. The pairing here follows the columns as listed, not a
        ' formula.
        If 入力08.Checked = True Then
            H0147.ReadOnly = False
            H0147.Style.Add("background-color", "#FFFFFF")
            H0148.ReadOnly = False
            H0148.Style.Add("background-color", "#FFFFFF")
        End If
        入力09.Checked = If(IsDBNull(Rd("tb1_入力フラグ09")) = False, If(Rd("tb1_入力フラグ09") = 0, 0, 1), 0)
        ' Flags 09 and 10 unlock groups 016 and 017, which have the seven-column layout, so their
        ' x7 and x8 boxes exist even though those groups have no x9.
        If 入力09.Checked = True Then
            H0167.ReadOnly = False
            H0167.Style.Add("background-color", "#FFFFFF")
            H0168.ReadOnly = False
            H0168.Style.Add("background-color", "#FFFFFF")
        End If
        入力10.Checked = If(IsDBNull(Rd("tb1_入力フラグ10")) = False, If(Rd("tb1_入力フラグ10") = 0, 0, 1), 0)
        ' This is the last flag; any group whose x7 and x8 boxes are not listed in these ten
        ' blocks cannot be unlocked by this method.
        If 入力10.Checked = True Then
            H0177.ReadOnly = False
            H0177.Style.Add("background-color", "#FFFFFF")
            H0178.ReadOnly = False
            H0178.Style.Add("background-color", "#FFFFFF")
        End If

        ' With Option Strict Off, the literal is converted to a Date before comparing, so the
        ' branch is taken only when NENDO parses to exactly 2019-01-01 at midnight. A value such
        ' as "2019/04/01" takes the Else branch. Date.Parse uses the current culture, so the same
        ' text could parse differently under another culture setting.
        If Date.Parse(NENDO.Text) = "2019/01/01" Then
            ' For NENDO "2019/01/01", the first call receives "20190101". The second call receives
            ' the date five months later, 2019-06-01, as "20190601". So the start and end year
            ' texts come from different dates. The month labels 3 and 10 are fixed text; only the
            ' year parts come from cm.GetWareki.
            Text001.Text = "(新規分/一般分)<" & cm.GetWareki(Date.Parse(NENDO.Text).ToString("yyyyMMdd")) & "年 3月から" & cm.GetWareki(DateAdd("M", 5, Date.Parse(NENDO.Text)).ToString("yyyyMMdd")) & "年10月までにかかる分>"
        Else
            ' Both calls here receive the same yyyyMMdd string. For NENDO "2020/01/01" each gets
            ' "20200101", so the start and end year texts in the heading are identical.
            Text001.Text = "(新規分/一般分)<" & cm.GetWareki(Date.Parse(NENDO.Text).ToString("yyyyMMdd")) & "年 3月から" & cm.GetWareki(Date.Parse(NENDO.Text).ToString("yyyyMMdd")) & "年10月までにかかる分>"
        End If

        ' Slot 0 is cleared on every load, and slot 1 takes the row's tb1_UPDCHK value. Indexing
        ' assumes gupdchk was already allocated with at least two elements; otherwise these lines
        ' throw.
        gupdchk(0) = ""
        ' tb1_UPDCHK is read without the IsDBNull guard used elsewhere, so a null value is
        ' assigned to the slot exactly as the provider returns it.
        gupdchk(1) = Rd("tb1_UPDCHK")
        ' Storing the array in Session keeps the update-check value for later requests in the same
        ' session. It is written here as the last step, so a failure earlier in the method leaves
        ' the previous session value in place.
        Session("UpdChk") = gupdchk

        ' There is no path that returns False. Any failure, such as a missing column or an
        ' unparseable NENDO, surfaces as an exception, so callers testing the result only ever see
        ' True.
        Return True

    End Function

End Class
