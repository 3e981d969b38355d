' Copies one database row into the page's display controls and records a row-check value in
' session state. Gamen_Set is handed an OdbcDataReader that the caller has already advanced onto a
' row. It reads each "tb1_" column into the control whose name matches the column suffix, showing
' "0" for database nulls. It then stores the row's tb1_UPDCHK value in the gupdchk array and puts
' that array into Session("UpdChk"), where other code on the page can read it back.
Imports System.Data.Odbc

Partial Public Class H1001画
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Needs Rd positioned on a current row; otherwise the reader throws when a column is read. If
    ''' any column name below is absent from the result set, the indexer throws
    ''' IndexOutOfRangeException, which propagates to the caller. The only path that completes
    ''' returns True, so the Boolean result never reports a failure.
    ''' </summary>
    Private Function Gamen_Set(ByVal Rd As OdbcDataReader) As Boolean

        ' The "###,###,###,##0" pattern shows whole numbers with group separators and keeps at
        ' least one digit. For example, 1234567 becomes "1,234,567" and 0 becomes "0". A
        ' fractional value is rounded, so 1234.56 becomes "1,235". Separators follow the current
        ' thread culture. IIf evaluates both branches, so String.Format also runs for a null
        ' column, but the "0" branch is the one that gets assigned.
        H0111.Text = IIf(IsDBNull(Rd("tb1_H0111")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0111")), "0")
        H0112.Text = IIf(IsDBNull(Rd("tb1_H0112")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0112")), "0")
        H0113.Text = IIf(IsDBNull(Rd("tb1_H0113")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0113")), "0")
        H0121.Text = IIf(IsDBNull(Rd("tb1_H0121")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0121")), "0")
        H0122.Text = IIf(IsDBNull(Rd("tb1_H0122")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0122")), "0")
        H0123.Text = IIf(IsDBNull(Rd("tb1_H0123")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0123")), "0")
        H0131.Text = IIf(IsDBNull(Rd("tb1_H0131")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0131")), "0")
        H0132.Text = IIf(IsDBNull(Rd("tb1_H0132")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0132")), "0")
        H0133.Text = IIf(IsDBNull(Rd("tb1_H0133")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0133")), "0")
        ' The fourth item in each group uses "##,###,##0.0000", which always shows four decimals.
        ' For example, 1234.5 becomes "1,234.5000" and 0.12345 rounds to "0.1235". A null still
        ' shows plain "0", not "0.0000".
        H0134.Text = IIf(IsDBNull(Rd("tb1_H0134")) = False, String.Format("{0:##,###,##0.0000}", Rd("tb1_H0134")), "0")
        H0135.Text = IIf(IsDBNull(Rd("tb1_H0135")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0135")), "0")

        ' This block follows the same pattern as the one above for the 02 series: eleven controls,
        ' with the "4" suffix (H0234) using the four-decimal format.
        H0211.Text = IIf(IsDBNull(Rd("tb1_H0211")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0211")), "0")
        H0212.Text = IIf(IsDBNull(Rd("tb1_H0212")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0212")), "0")
        H0213.Text = IIf(IsDBNull(Rd("tb1_H0213")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0213")), "0")
        H0221.Text = IIf(IsDBNull(Rd("tb1_H0221")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0221")), "0")
        H0222.Text = IIf(IsDBNull(Rd("tb1_H0222")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0222")), "0")
        H0223.Text = IIf(IsDBNull(Rd("tb1_H0223")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0223")), "0")
        H0231.Text = IIf(IsDBNull(Rd("tb1_H0231")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0231")), "0")
        H0232.Text = IIf(IsDBNull(Rd("tb1_H0232")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0232")), "0")
        H0233.Text = IIf(IsDBNull(Rd("tb1_H0233")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0233")), "0")
        H0234.Text = IIf(IsDBNull(Rd("tb1_H0234")) = False, String.Format("{0:##,###,##0.0000}", Rd("tb1_H0234")), "0")
        H0235.Text = IIf(IsDBNull(Rd("tb1_H0235")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0235")), "0")
        ' The 03 series follows directly, again with the four-decimal format only on H0334.
        H0311.Text = IIf(IsDBNull(Rd("tb1_H0311")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0311")), "0")
        H0312.Text = IIf(IsDBNull(Rd("tb1_H0312")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0312")), "0")
        H0313.Text = IIf(IsDBNull(Rd("tb1_H0313")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0313")), "0")
        H0321.Text = IIf(IsDBNull(Rd("tb1_H0321")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0321")), "0")
        H0322.Text = IIf(IsDBNull(Rd("tb1_H0322")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0322")), "0")
        H0323.Text = IIf(IsDBNull(Rd("tb1_H0323")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0323")), "0")
        H0331.Text = IIf(IsDBNull(Rd("tb1_H0331")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0331")), "0")
        H0332.Text = IIf(IsDBNull(Rd("tb1_H0332")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0332")), "0")
        H0333.Text = IIf(IsDBNull(Rd("tb1_H0333")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0333")), "0")
        H0334.Text = IIf(IsDBNull(Rd("tb1_H0334")) = False, String.Format("{0:##,###,##0.0000}", Rd("tb1_H0334")), "0")
        H0335.Text = IIf(IsDBNull(Rd("tb1_H0335")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0335")), "0")

        ' The 04 series repeats the eleven-field layout, and H0434 carries the four decimals.
        H0411.Text = IIf(IsDBNull(Rd("tb1_H0411")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0411")), "0")
        H0412.Text = IIf(IsDBNull(Rd("tb1_H0412")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0412")), "0")
        H0413.Text = IIf(IsDBNull(Rd("tb1_H0413")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0413")), "0")
        H0421.Text = IIf(IsDBNull(Rd("tb1_H0421")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0421")), "0")
        H0422.Text = IIf(IsDBNull(Rd("tb1_H0422")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0422")), "0")
        H0423.Text = IIf(IsDBNull(Rd("tb1_H0423")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0423")), "0")
        H0431.Text = IIf(IsDBNull(Rd("tb1_H0431")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0431")), "0")
        H0432.Text = IIf(IsDBNull(Rd("tb1_H0432")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0432")), "0")
        H0433.Text = IIf(IsDBNull(Rd("tb1_H0433")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0433")), "0")
        H0434.Text = IIf(IsDBNull(Rd("tb1_H0434")) = False, String.Format("{0:##,###,##0.0000}", Rd("tb1_H0434")), "0")
        H0435.Text = IIf(IsDBNull(Rd("tb1_H0435")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0435")), "0")

        ' The 05 series uses the same layout, with H0534 as the four-decimal field.
        H0511.Text = IIf(IsDBNull(Rd("tb1_H0511")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0511")), "0")
        H0512.Text = IIf(IsDBNull(Rd("tb1_H0512")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0512")), "0")
        H0513.Text = IIf(IsDBNull(Rd("tb1_H0513")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0513")), "0")
        H0521.Text = IIf(IsDBNull(Rd("tb1_H0521")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0521")), "0")
        H0522.Text = IIf(IsDBNull(Rd("tb1_H0522")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0522")), "0")
        H0523.Text = IIf(IsDBNull(Rd("tb1_H0523")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0523")), "0")
        H0531.Text = IIf(IsDBNull(Rd("tb1_H0531")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0531")), "0")
        H0532.Text = IIf(IsDBNull(Rd("tb1_H0532")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0532")), "0")
        H0533.Text = IIf(IsDBNull(Rd("tb1_H0533")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0533")), "0")
        H0534.Text = IIf(IsDBNull(Rd("tb1_H0534")) = False, String.Format("{0:##,###,##0.0000}", Rd("tb1_H0534")), "0")
        H0535.Text = IIf(IsDBNull(Rd("tb1_H0535")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0535")), "0")
        ' The H005x, H006x and H007x controls are three groups of three. All of them use the
        ' integer pattern, so none shows decimals.
        H0051.Text = IIf(IsDBNull(Rd("tb1_H0051")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0051")), "0")
        H0052.Text = IIf(IsDBNull(Rd("tb1_H0052")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0052")), "0")
        H0053.Text = IIf(IsDBNull(Rd("tb1_H0053")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0053")), "0")
        H0061.Text = IIf(IsDBNull(Rd("tb1_H0061")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0061")), "0")
        H0062.Text = IIf(IsDBNull(Rd("tb1_H0062")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0062")), "0")
        H0063.Text = IIf(IsDBNull(Rd("tb1_H0063")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0063")), "0")
        H0071.Text = IIf(IsDBNull(Rd("tb1_H0071")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0071")), "0")
        H0072.Text = IIf(IsDBNull(Rd("tb1_H0072")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0072")), "0")
        H0073.Text = IIf(IsDBNull(Rd("tb1_H0073")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0073")), "0")

        ' Slot 0 of gupdchk is cleared to an empty string. Only slot 1 takes a value from this
        ' row.
        gupdchk(0) = ""
        ' Slot 1 takes the raw tb1_UPDCHK value with no null check and no formatting, unlike the
        ' display fields above.
        gupdchk(1) = Rd("tb1_UPDCHK")
        ' Session("UpdChk") is given the gupdchk array itself. Later code that reads this session
        ' key receives the values set on the two lines above.
        Session("UpdChk") = gupdchk

        Return True
    End Function

End Class
