' Copies one database row into the page's text boxes, turning nulls into "0" and numbers into
' grouped or whole-number text. After loading, it adjusts which boxes can be edited: H0160 depends
' on the loaded H0901 text, and four other boxes are locked and zeroed when a cm.Refer2 call
' returns 1. Last, it places the row's UPDCHK value in session state under "UpdChk", so that entry
' follows the row most recently shown.
Imports System.Data.Odbc

Partial Public Class H01画2
    Inherits System.Web.UI.Page
    ''' <summary>
    ''' Expects Rd to be positioned on a row already. Every column name read below must exist in the
    ''' result set, because the reader's indexer throws on an unknown name, so a new box needs its
    ''' column added there too.
    ''' </summary>
    Private Function Gamen_Set(ByVal Rd As OdbcDataReader) As Boolean
        ' IIf evaluates both branches, so String.Format also runs for null values, and the result
        ' for DBNull is thrown away. "{0:0}" rounds to a whole number, so 12.6 shows as "13".
        H0901.Text = IIf(Not IsDBNull(Rd("tb1_H0901")), String.Format("{0:0}", Rd("tb1_H0901")), "0")
        ' This pattern puts a comma every three digits and always keeps at least one digit:
        ' 1234567 shows as "1,234,567" and 0 as "0". Fractions are rounded to whole numbers.
        H0021.Text = IIf(Not IsDBNull(Rd("tb1_H0021")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0021")), "0")
        H0022.Text = IIf(Not IsDBNull(Rd("tb1_H0022")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0022")), "0")
        H0031.Text = IIf(Not IsDBNull(Rd("tb1_H0031")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0031")), "0")
        H0038.Text = IIf(Not IsDBNull(Rd("tb1_H0038")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0038")), "0")

        ' The IsNumeric test matters if the column holds text. A format string does not apply to
        ' strings, so a non-numeric value would pass through "{0:0}" unchanged; here it shows as
        ' "0" instead. Both conditions are evaluated, because And does not short-circuit.
        H0039.Text = IIf(Not IsDBNull(Rd("tb1_H0039")) And IsNumeric(Rd("tb1_H0039")), String.Format("{0:0}", Rd("tb1_H0039")), "0")

        H0040.Text = IIf(Not IsDBNull(Rd("tb1_H0040")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0040")), "0")
        ' Unlike H0039 and H0132, this uses "{0:0}" without the IsNumeric guard, so a text value
        ' here would be displayed as it is.
        H0042.Text = IIf(Not IsDBNull(Rd("tb1_H0042")), String.Format("{0:0}", Rd("tb1_H0042")), "0")
        H0043.Text = IIf(Not IsDBNull(Rd("tb1_H0043")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0043")), "0")
        H0044.Text = IIf(Not IsDBNull(Rd("tb1_H0044")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0044")), "0")
        H0101_A.Text = IIf(Not IsDBNull(Rd("tb1_H0101_A")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0101_A")), "0")
        H0111.Text = IIf(Not IsDBNull(Rd("tb1_H0111")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0111")), "0")
        H0131.Text = IIf(Not IsDBNull(Rd("tb1_H0131")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0131")), "0")
        H0134.Text = IIf(Not IsDBNull(Rd("tb1_H0134")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0134")), "0")
        ' Same numeric guard as H0039. This box, like H0039, H0042 and H0136, can be zeroed again
        ' further down.
        H0132.Text = IIf(Not IsDBNull(Rd("tb1_H0132")) And IsNumeric(Rd("tb1_H0132")), String.Format("{0:0}", Rd("tb1_H0132")), "0")

        H0133.Text = IIf(Not IsDBNull(Rd("tb1_H0133")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0133")), "0")
        H0136.Text = IIf(Not IsDBNull(Rd("tb1_H0136")), String.Format("{0:0}", Rd("tb1_H0136")), "0")
        H0137.Text = IIf(Not IsDBNull(Rd("tb1_H0137")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0137")), "0")
        H0138.Text = IIf(Not IsDBNull(Rd("tb1_H0138")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0138")), "0")
        H0139.Text = IIf(Not IsDBNull(Rd("tb1_H0139")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0139")), "0")

        H0051.Text = IIf(Not IsDBNull(Rd("tb1_H0051")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0051")), "0")
        H0052.Text = IIf(Not IsDBNull(Rd("tb1_H0052")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0052")), "0")
        H0053.Text = IIf(Not IsDBNull(Rd("tb1_H0053")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0053")), "0")
        ' "{0:##0}" gives a whole number without grouping, so 1500 shows as "1500" rather than
        ' "1,500".
        H0160.Text = IIf(Not IsDBNull(Rd("tb1_H0160")), String.Format("{0:##0}", Rd("tb1_H0160")), "0")
        H0061.Text = IIf(Not IsDBNull(Rd("tb1_H0061")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0061")), "0")
        H0062.Text = IIf(Not IsDBNull(Rd("tb1_H0062")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0062")), "0")
        H0063.Text = IIf(Not IsDBNull(Rd("tb1_H0063")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0063")), "0")
        H0064.Text = IIf(Not IsDBNull(Rd("tb1_H0064")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0064")), "0")
        H0065.Text = IIf(Not IsDBNull(Rd("tb1_H0065")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0065")), "0")
        H0071.Text = IIf(Not IsDBNull(Rd("tb1_H0071")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0071")), "0")
        H0073.Text = IIf(Not IsDBNull(Rd("tb1_H0073")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0073")), "0")
        H0074.Text = IIf(Not IsDBNull(Rd("tb1_H0074")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0074")), "0")
        H0075.Text = IIf(Not IsDBNull(Rd("tb1_H0075")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0075")), "0")
        H0066.Text = IIf(Not IsDBNull(Rd("tb1_H0066")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0066")), "0")
        H0081.Text = IIf(Not IsDBNull(Rd("tb1_H0081")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0081")), "0")
        H0082.Text = IIf(Not IsDBNull(Rd("tb1_H0082")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0082")), "0")
        H0083.Text = IIf(Not IsDBNull(Rd("tb1_H0083")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0083")), "0")
        H0084.Text = IIf(Not IsDBNull(Rd("tb1_H0084")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0084")), "0")
        H0085.Text = IIf(Not IsDBNull(Rd("tb1_H0085")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0085")), "0")
        H0091.Text = IIf(Not IsDBNull(Rd("tb1_H0091")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0091")), "0")
        H0092.Text = IIf(Not IsDBNull(Rd("tb1_H0092")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0092")), "0")
        H0093.Text = IIf(Not IsDBNull(Rd("tb1_H0093")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0093")), "0")
        H0094.Text = IIf(Not IsDBNull(Rd("tb1_H0094")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0094")), "0")
        H0095.Text = IIf(Not IsDBNull(Rd("tb1_H0095")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0095")), "0")
        H0141.Text = IIf(Not IsDBNull(Rd("tb1_H0141")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0141")), "0")
        H0142.Text = IIf(Not IsDBNull(Rd("tb1_H0142")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0142")), "0")
        H0143.Text = IIf(Not IsDBNull(Rd("tb1_H0143")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0143")), "0")
        H0144.Text = IIf(Not IsDBNull(Rd("tb1_H0144")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0144")), "0")

        H0145.Text = IIf(Not IsDBNull(Rd("tb1_H0145")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0145")), "0")
        H0121.Text = IIf(Not IsDBNull(Rd("tb1_H0121")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0121")), "0")
        H0122.Text = IIf(Not IsDBNull(Rd("tb1_H0122")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0122")), "0")
        H0123.Text = IIf(Not IsDBNull(Rd("tb1_H0123")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0123")), "0")
        H0124.Text = IIf(Not IsDBNull(Rd("tb1_H0124")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0124")), "0")
        H0125.Text = IIf(Not IsDBNull(Rd("tb1_H0125")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0125")), "0")
        H0171.Text = IIf(Not IsDBNull(Rd("tb1_H0171")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0171")), "0")
        H0172.Text = IIf(Not IsDBNull(Rd("tb1_H0172")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0172")), "0")
        H0173.Text = IIf(Not IsDBNull(Rd("tb1_H0173")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0173")), "0")
        H0174.Text = IIf(Not IsDBNull(Rd("tb1_H0174")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0174")), "0")
        H0175.Text = IIf(Not IsDBNull(Rd("tb1_H0175")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0175")), "0")

        ' H0309 is shown without formatting, and a null becomes an empty box rather than "0",
        ' unlike the other fields here.
        H0309.Text = IIf(Not IsDBNull(Rd("tb1_H0309")), Rd("tb1_H0309"), "")

        ' H0901 was rounded to a whole number above. A null, or a value such as 0.4, gives "0" and
        ' leaves H0160 in whatever ReadOnly state it already had, because nothing here locks it
        ' again.
        If H0901.Text <> "0" Then
            H0160.ReadOnly = False
            H0160.BackColor = Drawing.Color.White
        End If

        'UPD-----S
        If cm.Refer2("保険者マスタ", "ZKM", "TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ & " And HCD = " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, "") = 1 Then
            ' This runs after all boxes were filled, so the "0" set in this block overwrites
            ' whatever the row held for H0039, H0042, H0132 and H0136.
            H0039.ReadOnly = True
            ' FromArgb with three arguments takes red, green and blue, here 255, 255 and 192, a
            ' pale yellow that marks the box as locked. When the call does not return 1, these
            ' four boxes keep their current colour and ReadOnly state.
            H0039.BackColor = Drawing.Color.FromArgb(&HFF, &HFF, &HC0)
            H0039.Text = "0"

            H0042.ReadOnly = True
            H0042.BackColor = Drawing.Color.FromArgb(&HFF, &HFF, &HC0)
            H0042.Text = "0"

            H0132.ReadOnly = True
            H0132.BackColor = Drawing.Color.FromArgb(&HFF, &HFF, &HC0)
            H0132.Text = "0"

            H0136.ReadOnly = True
            H0136.BackColor = Drawing.Color.FromArgb(&HFF, &HFF, &HC0)
            H0136.Text = "0"
        End If
        'UPD-----E

        ''排他用の更新チェック用項目
        gupdchk(0) = ""
        ' Slot 0 is cleared and slot 1 takes the row's UPDCHK value. The array is stored in
        ' Session so it lasts across postbacks, since page fields do not survive between requests.
        gupdchk(1) = Rd("tb1_UPDCHK")
        Session("UpdChk") = gupdchk

        ' Every path returns True. A missing column or a reader not on a row shows up as an
        ' exception rather than as False.
        Return True
    End Function

End Class
