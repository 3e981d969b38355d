' Fills one screen from a single database row. Gamen_Set reads the current record of an ODBC data
' reader and writes each numeric column into its matching text box as a comma-grouped string. It
' turns ten input flags into check boxes and unlocks a pair of boxes for each flag that is set. It
' then builds two heading labels from the date held in NENDO and keeps the row's update-check
' value in session state. The caller must have moved the reader onto a row, and every column named
' here must be in its result set, or the indexer throws. Option Strict Off lets the Object results
' of IIf, the Integer flags, the reader values and the Date-to-String comparison be assigned and
' compared without explicit casts.
Option Strict Off
Imports System
Imports System.Data.Odbc
Imports SELNETIX.MENU
Imports SELNETIX.CmnModule

Partial Public Class H0801画
    Inherits System.Web.UI.Page


    ''' <summary>
    ''' Copies one reader row onto the page controls and returns True when it finishes. A problem
    ''' such as a missing column or an unparsable NENDO surfaces as an exception, not as a False
    ''' result. Each statement writes a different control from a different column, so the order of
    ''' the assignments does not matter; H0019, for instance, sits between H0013 and H0014 with no
    ''' effect.
    ''' </summary>
    Private Function Gamen_Set(ByVal Rd As OdbcDataReader) As Boolean

        ' Only H0001 and H0193 use a four-decimal pattern, so 1234567.891 shows as
        ' "1,234,567.8910"; every other box gets a whole-number pattern. A DBNull column shows as
        ' plain "0" in both cases, not "0.0000". IIf is an ordinary function, so both branches are
        ' evaluated and the format call also runs on DBNull. DBNull is not formattable, so that
        ' call yields empty text, which IIf then discards in favour of "0".
        H0001.Text = IIf(IsDBNull(Rd("tb1_H0001")) = False, String.Format("{0:##,###,##0.0000}", Rd("tb1_H0001")), "0")
        ' The whole-number pattern rounds away any fraction and groups digits in threes, so
        ' 1234567.6 becomes "1,234,568". A zero value still shows as "0" because the pattern ends
        ' in a 0 placeholder, and a negative value keeps its sign, as in "-1,234".
        H0011.Text = IIf(IsDBNull(Rd("tb1_H0011")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0011")), "0")
        H0012.Text = IIf(IsDBNull(Rd("tb1_H0012")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0012")), "0")
        H0013.Text = IIf(IsDBNull(Rd("tb1_H0013")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0013")), "0")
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
        H0061.Text = IIf(IsDBNull(Rd("tb1_H0061")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0061")), "0")
        H0062.Text = IIf(IsDBNull(Rd("tb1_H0062")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0062")), "0")
        H0063.Text = IIf(IsDBNull(Rd("tb1_H0063")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0063")), "0")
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
        H0123.Text = IIf(IsDBNull(Rd("tb1_H0123")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0123")), "0")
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
        ' Uses the same four-decimal pattern as H0001, so anything reading these boxes back sees
        ' either "0" for a null column or a value such as "12.3400".
        H0193.Text = IIf(IsDBNull(Rd("tb1_H0193")) = False, String.Format("{0:##,###,##0.0000}", Rd("tb1_H0193")), "0")

        入力01.Checked = If(IsDBNull(Rd("tb1_入力フラグ01")) = False, If(Rd("tb1_入力フラグ01") = 0, 0, 1), 0)
        ' The flag reaches Checked in two steps. Any non-null value other than 0 (1, 2 or -1
        ' alike) gives the Integer 1, while null or 0 gives 0. Option Strict Off then converts
        ' that Integer to True or False. Each set flag opens exactly two boxes, here H0017 and
        ' H0018, and the other nine blocks below follow the same shape with their own pair.
        If 入力01.Checked = True Then
            Me.H0017.ReadOnly = False
            ' Only the unlock direction is coded. A clear flag leaves ReadOnly and the background
            ' as they were before this call, so those boxes keep whatever state and colour they
            ' already had. The white background is added together with editability, so the two
            ' always change as a pair.
            Me.H0017.Style.Add("background-color", "#FFFFFF")
            Me.H0018.ReadOnly = False
            Me.H0018.Style.Add("background-color", "#FFFFFF")
        End If

        入力02.Checked = If(IsDBNull(Rd("tb1_入力フラグ02")) = False, If(Rd("tb1_入力フラグ02") = 0, 0, 1), 0)
        ' A set 入力02 unlocks H0037 and H0038, again the boxes ending in 7 and 8, twenty columns
        ' after the first group's pair.
        If 入力02.Checked = True Then
            Me.H0037.ReadOnly = False
            Me.H0037.Style.Add("background-color", "#FFFFFF")
            Me.H0038.ReadOnly = False
            Me.H0038.Style.Add("background-color", "#FFFFFF")
        End If

        入力03.Checked = If(IsDBNull(Rd("tb1_入力フラグ03")) = False, If(Rd("tb1_入力フラグ03") = 0, 0, 1), 0)
        ' A set 入力03 unlocks H0057 and H0058, continuing the step of 20 from the previous pair.
        If 入力03.Checked = True Then
            Me.H0057.ReadOnly = False
            Me.H0057.Style.Add("background-color", "#FFFFFF")
            Me.H0058.ReadOnly = False
            Me.H0058.Style.Add("background-color", "#FFFFFF")
        End If

        入力04.Checked = If(IsDBNull(Rd("tb1_入力フラグ04")) = False, If(Rd("tb1_入力フラグ04") = 0, 0, 1), 0)
        ' A set 入力04 unlocks H0077 and H0078. These are the same two positions that the reads
        ' above fill from tb1_H0077 and tb1_H0078, so an unlocked box starts out holding the
        ' stored value.
        If 入力04.Checked = True Then
            Me.H0077.ReadOnly = False
            Me.H0077.Style.Add("background-color", "#FFFFFF")
            Me.H0078.ReadOnly = False
            Me.H0078.Style.Add("background-color", "#FFFFFF")
        End If

        入力05.Checked = If(IsDBNull(Rd("tb1_入力フラグ05")) = False, If(Rd("tb1_入力フラグ05") = 0, 0, 1), 0)
        ' A set 入力05 unlocks H0097 and H0098, the last pair that follows the 20-column step
        ' cleanly from the first group.
        If 入力05.Checked = True Then
            Me.H0097.ReadOnly = False
            Me.H0097.Style.Add("background-color", "#FFFFFF")
            Me.H0098.ReadOnly = False
            Me.H0098.Style.Add("background-color", "#FFFFFF")
        End If

        入力06.Checked = If(IsDBNull(Rd("tb1_入力フラグ06")) = False, If(Rd("tb1_入力フラグ06") = 0, 0, 1), 0)
        ' A set 入力06 unlocks H0117 and H0118, continuing the step of 20 from the previous pair.
        If 入力06.Checked = True Then
            Me.H0117.ReadOnly = False
            Me.H0117.Style.Add("background-color", "#FFFFFF")
            Me.H0118.ReadOnly = False
            Me.H0118.Style.Add("background-color", "#FFFFFF")
        End If

        入力07.Checked = If(IsDBNull(Rd("tb1_入力フラグ07")) = False, If(Rd("tb1_入力フラグ07") = 0, 0, 1), 0)
        ' A set 入力07 unlocks H0137 and H0138, the last pair before the step between pairs changes.
        If 入力07.Checked = True Then
            Me.H0137.ReadOnly = False
            Me.H0137.Style.Add("background-color", "#FFFFFF")
            Me.H0138.ReadOnly = False
            Me.H0138.Style.Add("background-color", "#FFFFFF")
        End If

        入力08.Checked = If(IsDBNull(Rd("tb1_入力フラグ08")) = False, If(Rd("tb1_入力フラグ08") = 0, 0, 1), 0)
        ' From here on the pairs are no longer 20 apart. 入力07 opens H0137/H0138 but 入力08 opens
        ' H0147/H0148, then 入力09 opens H0167/H0168 and 入力10 opens H0177/H0178. A flag's boxes
        ' therefore cannot be found by adding a fixed step; each pairing is written out by hand.
        If 入力08.Checked = True Then
            Me.H0147.ReadOnly = False
            Me.H0147.Style.Add("background-color", "#FFFFFF")
            Me.H0148.ReadOnly = False
            Me.H0148.Style.Add("background-color", "#FFFFFF")
        End If

        入力09.Checked = If(IsDBNull(Rd("tb1_入力フラグ09")) = False, If(Rd("tb1_入力フラグ09") = 0, 0, 1), 0)
        If 入力09.Checked = True Then
            Me.H0167.ReadOnly = False
            Me.H0167.Style.Add("background-color", "#FFFFFF")
            Me.H0168.ReadOnly = False
            Me.H0168.Style.Add("background-color", "#FFFFFF")
        End If

        入力10.Checked = If(IsDBNull(Rd("tb1_入力フラグ10")) = False, If(Rd("tb1_入力フラグ10") = 0, 0, 1), 0)
        ' Last flag block: a set 入力10 unlocks H0177 and H0178, the final pair; no flag controls
        ' any box after them.
        If 入力10.Checked = True Then
            Me.H0177.ReadOnly = False
            Me.H0177.Style.Add("background-color", "#FFFFFF")
            Me.H0178.ReadOnly = False
            Me.H0178.Style.Add("background-color", "#FFFFFF")
        End If


        ' NENDO.Text is parsed with the current culture. The literal is converted to a Date for
        ' the comparison, so the test is on the date value, not on how the text is spelled: any
        ' text that parses to the same day matches, while a time part other than midnight does
        ' not. An empty or unparsable NENDO makes Date.Parse throw before either heading is
        ' written.
        If Date.Parse(NENDO.Text) = "2019/01/01" Then
            ' Only for that one date is the title built from five months later. DateAdd with "M"
            ' and 5 turns 2019/01/01 into 2019/06/01, which reaches cm.GetWareki as the string
            ' "20190601".
            Me.Text002.Text = cm.GetWareki(DateAdd("M", 5, Date.Parse(NENDO.Text)).ToString("yyyyMMdd")) + "年度 療養給付費負担(補助)金対象給付費算出表"
        Else
            ' Any other date goes to cm.GetWareki unchanged as an eight-digit yyyyMMdd string; for
            ' example, 2020/04/01 is passed as "20200401".
            Me.Text002.Text = cm.GetWareki(Date.Parse(NENDO.Text).ToString("yyyyMMdd")) + "年度 療養給付費負担(補助)金対象給付費算出表"
        End If


        ' The date test is repeated here rather than shared with the title block. A change to the
        ' special date must therefore be made in both places, or the title and the subtitle will
        ' be built from different dates.
        If Date.Parse(NENDO.Text) = "2019/01/01" Then
            ' In this case the two placeholders differ. The first uses NENDO itself ("20190101")
            ' and the second uses the shifted date ("20190601"), so the subtitle combines two
            ' different GetWareki results.
            Me.Text001.Text = "(市町村･国保組合従来分/一般分)<" + cm.GetWareki(Date.Parse(NENDO.Text).ToString("yyyyMMdd")) + "年 3月から" + cm.GetWareki(DateAdd("M", 5, Date.Parse(NENDO.Text)).ToString("yyyyMMdd")) + "年10月までにかかる分>"
        Else
            ' For every other date both placeholders receive the same string, for example
            ' "20200401" twice. The start and end of the range then share one GetWareki result and
            ' differ only in the fixed month text.
            Me.Text001.Text = "(市町村･国保組合従来分/一般分)<" + cm.GetWareki(Date.Parse(NENDO.Text).ToString("yyyyMMdd")) + "年 3月から" + cm.GetWareki(Date.Parse(NENDO.Text).ToString("yyyyMMdd")) + "年10月までにかかる分>"
        End If

        ' gupdchk is a class-level array filled here. Slot 0 is cleared to an empty string and
        ' slot 1 takes the row's tb1_UPDCHK value as read, with no null check of its own.
        gupdchk(0) = ""
        gupdchk(1) = Rd("tb1_UPDCHK")
        ' The whole array is stored in session state under "UpdChk". The value read from this row
        ' therefore stays available on later requests in the same session after this page render
        ' has ended.
        Session("UpdChk") = gupdchk

        ' Assigning to the function name sets the return value. No other path sets it, so every
        ' call that ends without an exception returns True.
        Gamen_Set = True

    End Function


End Class
