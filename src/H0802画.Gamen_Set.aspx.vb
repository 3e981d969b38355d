' Fills the screen from one database row. A fixed list of numeric columns from an ODBC reader is
' written into read-only text boxes as culture-formatted strings. Ten flag columns set check
' boxes, and each set flag unlocks the pair of text boxes tied to it. A period caption is built
' from the date in NENDO, and the row's update-check value is kept in session state. The caller
' must have advanced the reader to a row and filled NENDO.Text first, because both are read here
' without being set.
Imports System.Data.Odbc
Imports System.Math

Partial Public Class H0802画
    Inherits System.Web.UI.Page

    ''' <summary> 画面表示 </summary>
    Private Function Gamen_Set(Rd As OdbcDataReader) As Boolean
        ' Null becomes the literal "0"; any other value gets four decimals with group separators,
        ' e.g. 1234.5 shows as "1,234.5000" and 0.25 as "0.2500". IIf evaluates both of its
        ' arguments, so the String.Format call runs even when the column is DBNull; only the
        ' chosen result is used. Separators and the decimal mark follow the current culture,
        ' because String.Format is called without a format provider.
        H0001.Text = IIf(IsDBNull(Rd.Item("tb1_H0001")) = False, String.Format("{0:##,###,##0.0000}", Rd.Item("tb1_H0001")), "0")
        ' The integer pattern rounds away any fraction and groups digits by three, e.g. 1234567
        ' shows as "1,234,567" and 1234.6 as "1,235". The last placeholder is a 0, so a stored
        ' zero prints "0", the same text a null column gets. The screen therefore cannot tell null
        ' from zero.
        H0011.Text = IIf(IsDBNull(Rd.Item("tb1_H0011")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0011")), "0")
        H0012.Text = IIf(IsDBNull(Rd.Item("tb1_H0012")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0012")), "0")
        H0013.Text = IIf(IsDBNull(Rd.Item("tb1_H0013")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0013")), "0")
        H0014.Text = IIf(IsDBNull(Rd.Item("tb1_H0014")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0014")), "0")
        H0015.Text = IIf(IsDBNull(Rd.Item("tb1_H0015")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0015")), "0")
        H0016.Text = IIf(IsDBNull(Rd.Item("tb1_H0016")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0016")), "0")
        ' H0017 and H0018 are the boxes that the 入力01 flag unlocks below. In most groups the
        ' columns ending in 7 and 8 are the pair a flag controls.
        H0017.Text = IIf(IsDBNull(Rd.Item("tb1_H0017")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0017")), "0")
        H0018.Text = IIf(IsDBNull(Rd.Item("tb1_H0018")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0018")), "0")
        H0021.Text = IIf(IsDBNull(Rd.Item("tb1_H0021")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0021")), "0")
        H0022.Text = IIf(IsDBNull(Rd.Item("tb1_H0022")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0022")), "0")
        H0023.Text = IIf(IsDBNull(Rd.Item("tb1_H0023")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0023")), "0")
        H0024.Text = IIf(IsDBNull(Rd.Item("tb1_H0024")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0024")), "0")
        H0025.Text = IIf(IsDBNull(Rd.Item("tb1_H0025")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0025")), "0")
        H0026.Text = IIf(IsDBNull(Rd.Item("tb1_H0026")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0026")), "0")
        H0027.Text = IIf(IsDBNull(Rd.Item("tb1_H0027")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0027")), "0")
        H0028.Text = IIf(IsDBNull(Rd.Item("tb1_H0028")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0028")), "0")
        ' Each block of the list follows the same shape: a tens digit picks the group and the
        ' units digit picks the field. Each line reads its column by name, so a listed column
        ' missing from the reader's result set makes Item throw IndexOutOfRangeException and stops
        ' the whole fill.
        H0031.Text = IIf(IsDBNull(Rd.Item("tb1_H0031")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0031")), "0")
        H0032.Text = IIf(IsDBNull(Rd.Item("tb1_H0032")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0032")), "0")
        H0033.Text = IIf(IsDBNull(Rd.Item("tb1_H0033")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0033")), "0")
        H0034.Text = IIf(IsDBNull(Rd.Item("tb1_H0034")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0034")), "0")
        H0035.Text = IIf(IsDBNull(Rd.Item("tb1_H0035")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0035")), "0")
        H0036.Text = IIf(IsDBNull(Rd.Item("tb1_H0036")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0036")), "0")
        H0037.Text = IIf(IsDBNull(Rd.Item("tb1_H0037")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0037")), "0")
        H0038.Text = IIf(IsDBNull(Rd.Item("tb1_H0038")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0038")), "0")
        H0041.Text = IIf(IsDBNull(Rd.Item("tb1_H0041")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0041")), "0")
        H0042.Text = IIf(IsDBNull(Rd.Item("tb1_H0042")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0042")), "0")
        H0043.Text = IIf(IsDBNull(Rd.Item("tb1_H0043")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0043")), "0")
        H0044.Text = IIf(IsDBNull(Rd.Item("tb1_H0044")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0044")), "0")
        H0045.Text = IIf(IsDBNull(Rd.Item("tb1_H0045")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0045")), "0")
        H0046.Text = IIf(IsDBNull(Rd.Item("tb1_H0046")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0046")), "0")
        H0047.Text = IIf(IsDBNull(Rd.Item("tb1_H0047")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0047")), "0")
        H0048.Text = IIf(IsDBNull(Rd.Item("tb1_H0048")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0048")), "0")
        H0051.Text = IIf(IsDBNull(Rd.Item("tb1_H0051")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0051")), "0")
        H0052.Text = IIf(IsDBNull(Rd.Item("tb1_H0052")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0052")), "0")
        H0053.Text = IIf(IsDBNull(Rd.Item("tb1_H0053")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0053")), "0")
        H0054.Text = IIf(IsDBNull(Rd.Item("tb1_H0054")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0054")), "0")
        H0055.Text = IIf(IsDBNull(Rd.Item("tb1_H0055")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0055")), "0")
        H0056.Text = IIf(IsDBNull(Rd.Item("tb1_H0056")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0056")), "0")
        H0057.Text = IIf(IsDBNull(Rd.Item("tb1_H0057")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0057")), "0")
        H0058.Text = IIf(IsDBNull(Rd.Item("tb1_H0058")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0058")), "0")
        H0061.Text = IIf(IsDBNull(Rd.Item("tb1_H0061")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0061")), "0")
        H0062.Text = IIf(IsDBNull(Rd.Item("tb1_H0062")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0062")), "0")
        H0063.Text = IIf(IsDBNull(Rd.Item("tb1_H0063")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0063")), "0")
        ' From this group on, the list goes straight from the 5 column to the 7 column. Only the
        ' names written here are read; any other column in the row is ignored.
        H0071.Text = IIf(IsDBNull(Rd.Item("tb1_H0071")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0071")), "0")
        H0072.Text = IIf(IsDBNull(Rd.Item("tb1_H0072")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0072")), "0")
        H0073.Text = IIf(IsDBNull(Rd.Item("tb1_H0073")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0073")), "0")
        H0074.Text = IIf(IsDBNull(Rd.Item("tb1_H0074")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0074")), "0")
        H0075.Text = IIf(IsDBNull(Rd.Item("tb1_H0075")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0075")), "0")
        H0077.Text = IIf(IsDBNull(Rd.Item("tb1_H0077")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0077")), "0")
        H0078.Text = IIf(IsDBNull(Rd.Item("tb1_H0078")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0078")), "0")
        H0081.Text = IIf(IsDBNull(Rd.Item("tb1_H0081")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0081")), "0")
        H0082.Text = IIf(IsDBNull(Rd.Item("tb1_H0082")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0082")), "0")
        H0083.Text = IIf(IsDBNull(Rd.Item("tb1_H0083")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0083")), "0")
        H0084.Text = IIf(IsDBNull(Rd.Item("tb1_H0084")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0084")), "0")
        H0085.Text = IIf(IsDBNull(Rd.Item("tb1_H0085")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0085")), "0")
        H0087.Text = IIf(IsDBNull(Rd.Item("tb1_H0087")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0087")), "0")
        H0088.Text = IIf(IsDBNull(Rd.Item("tb1_H0088")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0088")), "0")
        H0091.Text = IIf(IsDBNull(Rd.Item("tb1_H0091")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0091")), "0")
        H0092.Text = IIf(IsDBNull(Rd.Item("tb1_H0092")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0092")), "0")
        H0093.Text = IIf(IsDBNull(Rd.Item("tb1_H0093")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0093")), "0")
        H0094.Text = IIf(IsDBNull(Rd.Item("tb1_H0094")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0094")), "0")
        H0095.Text = IIf(IsDBNull(Rd.Item("tb1_H0095")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0095")), "0")
        H0097.Text = IIf(IsDBNull(Rd.Item("tb1_H0097")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0097")), "0")
        H0098.Text = IIf(IsDBNull(Rd.Item("tb1_H0098")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0098")), "0")
        H0101.Text = IIf(IsDBNull(Rd.Item("tb1_H0101")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0101")), "0")
        H0102.Text = IIf(IsDBNull(Rd.Item("tb1_H0102")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0102")), "0")
        H0103.Text = IIf(IsDBNull(Rd.Item("tb1_H0103")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0103")), "0")
        H0104.Text = IIf(IsDBNull(Rd.Item("tb1_H0104")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0104")), "0")
        H0105.Text = IIf(IsDBNull(Rd.Item("tb1_H0105")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0105")), "0")
        H0107.Text = IIf(IsDBNull(Rd.Item("tb1_H0107")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0107")), "0")
        H0108.Text = IIf(IsDBNull(Rd.Item("tb1_H0108")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0108")), "0")
        H0111.Text = IIf(IsDBNull(Rd.Item("tb1_H0111")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0111")), "0")
        H0112.Text = IIf(IsDBNull(Rd.Item("tb1_H0112")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0112")), "0")
        H0113.Text = IIf(IsDBNull(Rd.Item("tb1_H0113")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0113")), "0")
        H0114.Text = IIf(IsDBNull(Rd.Item("tb1_H0114")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0114")), "0")
        H0115.Text = IIf(IsDBNull(Rd.Item("tb1_H0115")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0115")), "0")
        H0117.Text = IIf(IsDBNull(Rd.Item("tb1_H0117")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0117")), "0")
        H0118.Text = IIf(IsDBNull(Rd.Item("tb1_H0118")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0118")), "0")
        H0121.Text = IIf(IsDBNull(Rd.Item("tb1_H0121")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0121")), "0")
        H0122.Text = IIf(IsDBNull(Rd.Item("tb1_H0122")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0122")), "0")
        H0123.Text = IIf(IsDBNull(Rd.Item("tb1_H0123")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0123")), "0")
        H0131.Text = IIf(IsDBNull(Rd.Item("tb1_H0131")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0131")), "0")
        H0132.Text = IIf(IsDBNull(Rd.Item("tb1_H0132")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0132")), "0")
        H0133.Text = IIf(IsDBNull(Rd.Item("tb1_H0133")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0133")), "0")
        H0134.Text = IIf(IsDBNull(Rd.Item("tb1_H0134")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0134")), "0")
        H0135.Text = IIf(IsDBNull(Rd.Item("tb1_H0135")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0135")), "0")
        H0136.Text = IIf(IsDBNull(Rd.Item("tb1_H0136")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0136")), "0")
        H0137.Text = IIf(IsDBNull(Rd.Item("tb1_H0137")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0137")), "0")
        H0138.Text = IIf(IsDBNull(Rd.Item("tb1_H0138")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0138")), "0")
        H0141.Text = IIf(IsDBNull(Rd.Item("tb1_H0141")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0141")), "0")
        H0142.Text = IIf(IsDBNull(Rd.Item("tb1_H0142")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0142")), "0")
        H0143.Text = IIf(IsDBNull(Rd.Item("tb1_H0143")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0143")), "0")
        H0144.Text = IIf(IsDBNull(Rd.Item("tb1_H0144")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0144")), "0")
        H0145.Text = IIf(IsDBNull(Rd.Item("tb1_H0145")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0145")), "0")
        H0146.Text = IIf(IsDBNull(Rd.Item("tb1_H0146")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0146")), "0")
        H0147.Text = IIf(IsDBNull(Rd.Item("tb1_H0147")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0147")), "0")
        H0148.Text = IIf(IsDBNull(Rd.Item("tb1_H0148")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0148")), "0")
        ' Group 15 has only two fields and no flag-controlled pair, so nothing below changes H0151
        ' or H0152.
        H0151.Text = IIf(IsDBNull(Rd.Item("tb1_H0151")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0151")), "0")
        H0152.Text = IIf(IsDBNull(Rd.Item("tb1_H0152")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0152")), "0")
        H0161.Text = IIf(IsDBNull(Rd.Item("tb1_H0161")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0161")), "0")
        H0162.Text = IIf(IsDBNull(Rd.Item("tb1_H0162")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0162")), "0")
        H0163.Text = IIf(IsDBNull(Rd.Item("tb1_H0163")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0163")), "0")
        H0164.Text = IIf(IsDBNull(Rd.Item("tb1_H0164")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0164")), "0")
        H0165.Text = IIf(IsDBNull(Rd.Item("tb1_H0165")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0165")), "0")
        H0166.Text = IIf(IsDBNull(Rd.Item("tb1_H0166")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0166")), "0")
        H0167.Text = IIf(IsDBNull(Rd.Item("tb1_H0167")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0167")), "0")
        H0168.Text = IIf(IsDBNull(Rd.Item("tb1_H0168")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0168")), "0")
        H0171.Text = IIf(IsDBNull(Rd.Item("tb1_H0171")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0171")), "0")
        H0172.Text = IIf(IsDBNull(Rd.Item("tb1_H0172")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0172")), "0")
        H0173.Text = IIf(IsDBNull(Rd.Item("tb1_H0173")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0173")), "0")
        H0174.Text = IIf(IsDBNull(Rd.Item("tb1_H0174")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0174")), "0")
        H0175.Text = IIf(IsDBNull(Rd.Item("tb1_H0175")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0175")), "0")
        H0176.Text = IIf(IsDBNull(Rd.Item("tb1_H0176")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0176")), "0")
        H0177.Text = IIf(IsDBNull(Rd.Item("tb1_H0177")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0177")), "0")
        H0178.Text = IIf(IsDBNull(Rd.Item("tb1_H0178")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0178")), "0")
        ' Groups 18 and 19 are not touched by any of the ten flags. They keep whatever ReadOnly
        ' state and style they had before this call.
        H0181.Text = IIf(IsDBNull(Rd.Item("tb1_H0181")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0181")), "0")
        H0182.Text = IIf(IsDBNull(Rd.Item("tb1_H0182")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0182")), "0")
        H0191.Text = IIf(IsDBNull(Rd.Item("tb1_H0191")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0191")), "0")
        H0192.Text = IIf(IsDBNull(Rd.Item("tb1_H0192")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0192")), "0")
        ' The last field goes back to the four-decimal pattern used for H0001, e.g. 0.5 shows as
        ' "0.5000". The other fields in between are whole numbers.
        H0193.Text = IIf(IsDBNull(Rd.Item("tb1_H0193")) = False, String.Format("{0:##,###,##0.0000}", Rd.Item("tb1_H0193")), "0")

        入力01.Checked = If(IsDBNull(Rd.Item("tb1_入力フラグ01")) = False, If(Rd.Item("tb1_入力フラグ01") = 0, 0, 1), 0)
        ' The flag assignment above gives 1 for any non-null, non-zero value and 0 for zero or
        ' null. The Integer then converts to the Boolean Checked value, so 1 is True and 0 is
        ' False. The comparison with 0 is done on the Object from the reader, so any numeric
        ' column type works. A checked flag makes H0017/H0018 editable and white. An unchecked
        ' flag has no Else branch, so the method can unlock boxes but never locks them again.
        If 入力01.Checked = True Then
            H0017.ReadOnly = False
            H0017.Style.Add("background-color", "#FFFFFF")
            H0018.ReadOnly = False
            H0018.Style.Add("background-color", "#FFFFFF")
        End If
        入力02.Checked = If(IsDBNull(Rd.Item("tb1_入力フラグ02")) = False, If(Rd.Item("tb1_入力フラグ02") = 0, 0, 1), 0)
        ' Second flag, same rule: a non-zero 入力フラグ02 unlocks H0037 and H0038 and paints them
        ' white.
        If 入力02.Checked = True Then
            H0037.ReadOnly = False
            H0037.Style.Add("background-color", "#FFFFFF")
            H0038.ReadOnly = False
            H0038.Style.Add("background-color", "#FFFFFF")
        End If
        入力03.Checked = If(IsDBNull(Rd.Item("tb1_入力フラグ03")) = False, If(Rd.Item("tb1_入力フラグ03") = 0, 0, 1), 0)
        ' Third flag unlocks the group-5 pair H0057/H0058; a null or zero flag leaves them as they
        ' were.
        If 入力03.Checked = True Then
            H0057.ReadOnly = False
            H0057.Style.Add("background-color", "#FFFFFF")
            H0058.ReadOnly = False
            H0058.Style.Add("background-color", "#FFFFFF")
        End If
        入力04.Checked = If(IsDBNull(Rd.Item("tb1_入力フラグ04")) = False, If(Rd.Item("tb1_入力フラグ04") = 0, 0, 1), 0)
        ' Fourth flag unlocks H0077/H0078, the 7 and 8 columns of group 7.
        If 入力04.Checked = True Then
            H0077.ReadOnly = False
            H0077.Style.Add("background-color", "#FFFFFF")
            H0078.ReadOnly = False
            H0078.Style.Add("background-color", "#FFFFFF")
        End If
        入力05.Checked = If(IsDBNull(Rd.Item("tb1_入力フラグ05")) = False, If(Rd.Item("tb1_入力フラグ05") = 0, 0, 1), 0)
        ' Fifth flag unlocks H0097/H0098 in group 9.
        If 入力05.Checked = True Then
            H0097.ReadOnly = False
            H0097.Style.Add("background-color", "#FFFFFF")
            H0098.ReadOnly = False
            H0098.Style.Add("background-color", "#FFFFFF")
        End If
        入力06.Checked = If(IsDBNull(Rd.Item("tb1_入力フラグ06")) = False, If(Rd.Item("tb1_入力フラグ06") = 0, 0, 1), 0)
        ' Sixth flag unlocks H0117/H0118 in group 11.
        If 入力06.Checked = True Then
            H0117.ReadOnly = False
            H0117.Style.Add("background-color", "#FFFFFF")
            H0118.ReadOnly = False
            H0118.Style.Add("background-color", "#FFFFFF")
        End If
        入力07.Checked = If(IsDBNull(Rd.Item("tb1_入力フラグ07")) = False, If(Rd.Item("tb1_入力フラグ07") = 0, 0, 1), 0)
        ' Seventh flag unlocks H0137/H0138 in group 13.
        If 入力07.Checked = True Then
            H0137.ReadOnly = False
            H0137.Style.Add("background-color", "#FFFFFF")
            H0138.ReadOnly = False
            H0138.Style.Add("background-color", "#FFFFFF")
        End If
        入力08.Checked = If(IsDBNull(Rd.Item("tb1_入力フラグ08")) = False, If(Rd.Item("tb1_入力フラグ08") = 0, 0, 1), 0)
        ' From here the flags no longer step two groups at a time: the eighth flag unlocks
        ' H0147/H0148 in group 14, right after group 13.
        If 入力08.Checked = True Then
            H0147.ReadOnly = False
            H0147.Style.Add("background-color", "#FFFFFF")
            H0148.ReadOnly = False
            H0148.Style.Add("background-color", "#FFFFFF")
        End If
        入力09.Checked = If(IsDBNull(Rd.Item("tb1_入力フラグ09")) = False, If(Rd.Item("tb1_入力フラグ09") = 0, 0, 1), 0)
        ' Ninth flag unlocks H0167/H0168 in group 16, skipping the two-field group 15.
        If 入力09.Checked = True Then
            H0167.ReadOnly = False
            H0167.Style.Add("background-color", "#FFFFFF")
            H0168.ReadOnly = False
            H0168.Style.Add("background-color", "#FFFFFF")
        End If
        入力10.Checked = If(IsDBNull(Rd.Item("tb1_入力フラグ10")) = False, If(Rd.Item("tb1_入力フラグ10") = 0, 0, 1), 0)
        ' Tenth and last flag unlocks H0177/H0178 in group 17. The same inline "background-color"
        ' key is written for every unlocked box, so its white background overrides the colour a
        ' locked box shows.
        If 入力10.Checked = True Then
            H0177.ReadOnly = False
            H0177.Style.Add("background-color", "#FFFFFF")
            H0178.ReadOnly = False
            H0178.Style.Add("background-color", "#FFFFFF")
        End If

        ' Date.Parse uses the current culture and throws FormatException if NENDO.Text is not a
        ' date, so the caption cannot be built from an empty field. The string literal is
        ' converted to a Date for the comparison, so only that exact day at midnight matches. For
        ' example, "2019/01/01" takes this branch and "2020/01/01" takes the Else branch.
        If Date.Parse(NENDO.Text) = "2019/01/01" Then
            ' Traced for NENDO 2019/01/01: the first GetWareki call receives "20190101". The
            ' second receives DateAdd of 5 months, 2019/06/01, as "20190601". Each result is
            ' followed by a fixed month text, " 3月から" after the first and "10月までにかかる分>" after the
            ' second, inside the fixed prefix "(市町村･国保組合従来分/70歳以上一般分)<".
            Text001.Text = "(市町村･国保組合従来分/70歳以上一般分)<" & cm.GetWareki(Date.Parse(NENDO.Text).ToString("yyyyMMdd")) & "年 3月から" & cm.GetWareki(DateAdd("M", 5, Date.Parse(NENDO.Text)).ToString("yyyyMMdd")) & "年10月までにかかる分>"
        Else
            ' In every other year both GetWareki calls receive the same yyyyMMdd string, e.g.
            ' "20200101" twice for 2020/01/01. Both year parts of the caption therefore come from
            ' one date, and only the fixed month texts differ.
            Text001.Text = "(市町村･国保組合従来分/70歳以上一般分)<" & cm.GetWareki(Date.Parse(NENDO.Text).ToString("yyyyMMdd")) & "年 3月から" & cm.GetWareki(Date.Parse(NENDO.Text).ToString("yyyyMMdd")) & "年10月までにかかる分>"
        End If
        ' Slot 0 is cleared and slot 1 takes the row's tb1_UPDCHK value. Unlike the numeric fields
        ' above, this column is read without an IsDBNull test, so whatever the reader returns is
        ' stored as is.
        gupdchk(0) = ""
        gupdchk(1) = Rd.Item("tb1_UPDCHK")
        ' The array is put into session state under "UpdChk", so the value read for this row stays
        ' with the user's session after this request ends. Code elsewhere has to read it back from
        ' that key.
        Session("UpdChk") = gupdchk

        ' This is the only assignment to the result, so the method returns True whenever it
        ' finishes. A missing column, a reader not on a row, or an unparseable NENDO date throws
        ' an exception rather than returning False.
        Gamen_Set = True
    End Function

End Class
