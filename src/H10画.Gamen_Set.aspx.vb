' Copies one database row onto the page: every numeric column from the reader is turned into
' display text for the page control that carries the same name without the "tb1_" prefix, and the
' row's update-check value is then put into session state. The caller must open the reader and
' move it onto a row before calling, since each lookup reads the current row by column name. Data
' flows one way only, from reader to controls and session, and nothing is written back to the
' database.
Imports System.Data.Odbc
Imports iTextSharp.text
Imports iTextSharp.text.html
Imports iTextSharp.text.pdf


Partial Public Class H10画
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Precondition: Rd is positioned on a row. Asking for a column name the result set lacks
    ''' throws from the reader, and the exception leaves this method before the later fields and the
    ''' session value are set. The only return path gives True, so the result tells a caller nothing
    ''' beyond the fact that no exception occurred.
    ''' </summary>
    Private Function Gamen_Set(Rd As OdbcDataReader) As Boolean


        ' IIf is an ordinary function, so both branches are evaluated before the test is applied
        ' and the column is formatted even when it holds DBNull; that text is discarded and "0" is
        ' shown. The pattern adds group separators and no decimals, so 1234567 becomes
        ' "1,234,567", -1500 becomes "-1,500" and 1234.4 becomes "1,234". The trailing 0 makes a
        ' stored zero show as "0" rather than an empty string.
        H0111.Text = IIf(Not IsDBNull(Rd("tb1_H0111")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0111")), "0")
        H0112.Text = IIf(Not IsDBNull(Rd("tb1_H0112")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0112")), "0")
        H0113.Text = IIf(Not IsDBNull(Rd("tb1_H0113")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0113")), "0")
        H0121.Text = IIf(Not IsDBNull(Rd("tb1_H0121")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0121")), "0")
        H0122.Text = IIf(Not IsDBNull(Rd("tb1_H0122")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0122")), "0")
        H0123.Text = IIf(Not IsDBNull(Rd("tb1_H0123")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0123")), "0")
        H0131.Text = IIf(Not IsDBNull(Rd("tb1_H0131")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0131")), "0")
        H0132.Text = IIf(Not IsDBNull(Rd("tb1_H0132")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0132")), "0")
        H0133.Text = IIf(Not IsDBNull(Rd("tb1_H0133")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0133")), "0")
        ' Fields ending in 34 in each block use four fixed decimals: 12.5 becomes "12.5000" and
        ' 1234.56789 rounds to "1,234.5679". A null still shows the plain "0" from the else
        ' branch, not "0.0000", so these two cases give text of different length.
        H0134.Text = IIf(Not IsDBNull(Rd("tb1_H0134")), String.Format("{0:##,###,##0.0000}", Rd("tb1_H0134")), "0")
        H0135.Text = IIf(Not IsDBNull(Rd("tb1_H0135")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0135")), "0")
        H0161.Text = IIf(Not IsDBNull(Rd("tb1_H0161")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0161")), "0")
        H0162.Text = IIf(Not IsDBNull(Rd("tb1_H0162")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0162")), "0")

        ' The second block repeats the first block's layout, with integer columns and a
        ' four-decimal field at 34. Renaming a control or a column breaks only that single line,
        ' because each name pair is written out by hand.
        H0211.Text = IIf(Not IsDBNull(Rd("tb1_H0211")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0211")), "0")
        H0212.Text = IIf(Not IsDBNull(Rd("tb1_H0212")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0212")), "0")
        H0213.Text = IIf(Not IsDBNull(Rd("tb1_H0213")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0213")), "0")
        H0221.Text = IIf(Not IsDBNull(Rd("tb1_H0221")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0221")), "0")
        H0222.Text = IIf(Not IsDBNull(Rd("tb1_H0222")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0222")), "0")
        H0223.Text = IIf(Not IsDBNull(Rd("tb1_H0223")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0223")), "0")
        H0231.Text = IIf(Not IsDBNull(Rd("tb1_H0231")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0231")), "0")
        H0232.Text = IIf(Not IsDBNull(Rd("tb1_H0232")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0232")), "0")
        H0233.Text = IIf(Not IsDBNull(Rd("tb1_H0233")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0233")), "0")
        H0234.Text = IIf(Not IsDBNull(Rd("tb1_H0234")), String.Format("{0:##,###,##0.0000}", Rd("tb1_H0234")), "0")
        H0235.Text = IIf(Not IsDBNull(Rd("tb1_H0235")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0235")), "0")
        H0261.Text = IIf(Not IsDBNull(Rd("tb1_H0261")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0261")), "0")
        H0262.Text = IIf(Not IsDBNull(Rd("tb1_H0262")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0262")), "0")

        ' The third block has the same layout. Its integer fields and the four-decimal field at 34
        ' follow the same null rule as the first block.
        H0311.Text = IIf(Not IsDBNull(Rd("tb1_H0311")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0311")), "0")
        H0312.Text = IIf(Not IsDBNull(Rd("tb1_H0312")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0312")), "0")
        H0313.Text = IIf(Not IsDBNull(Rd("tb1_H0313")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0313")), "0")
        H0321.Text = IIf(Not IsDBNull(Rd("tb1_H0321")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0321")), "0")
        H0322.Text = IIf(Not IsDBNull(Rd("tb1_H0322")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0322")), "0")
        H0323.Text = IIf(Not IsDBNull(Rd("tb1_H0323")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0323")), "0")
        H0331.Text = IIf(Not IsDBNull(Rd("tb1_H0331")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0331")), "0")
        H0332.Text = IIf(Not IsDBNull(Rd("tb1_H0332")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0332")), "0")
        H0333.Text = IIf(Not IsDBNull(Rd("tb1_H0333")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0333")), "0")
        H0334.Text = IIf(Not IsDBNull(Rd("tb1_H0334")), String.Format("{0:##,###,##0.0000}", Rd("tb1_H0334")), "0")
        H0335.Text = IIf(Not IsDBNull(Rd("tb1_H0335")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0335")), "0")

 
        ' The 61 and 62 fields of the third block follow the same null rule as the other blocks.
        H0361.Text = IIf(Not IsDBNull(Rd("tb1_H0361")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0361")), "0")
        H0362.Text = IIf(Not IsDBNull(Rd("tb1_H0362")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0362")), "0")

        ' The fourth block mirrors the first three, column for column, and the four-decimal field
        ' at 34 again differs from the rest only in its format string.
        H0411.Text = IIf(Not IsDBNull(Rd("tb1_H0411")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0411")), "0")
        H0412.Text = IIf(Not IsDBNull(Rd("tb1_H0412")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0412")), "0")
        H0413.Text = IIf(Not IsDBNull(Rd("tb1_H0413")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0413")), "0")
        H0421.Text = IIf(Not IsDBNull(Rd("tb1_H0421")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0421")), "0")
        H0422.Text = IIf(Not IsDBNull(Rd("tb1_H0422")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0422")), "0")
        H0423.Text = IIf(Not IsDBNull(Rd("tb1_H0423")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0423")), "0")
        H0431.Text = IIf(Not IsDBNull(Rd("tb1_H0431")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0431")), "0")
        H0432.Text = IIf(Not IsDBNull(Rd("tb1_H0432")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0432")), "0")
        H0433.Text = IIf(Not IsDBNull(Rd("tb1_H0433")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0433")), "0")
        H0434.Text = IIf(Not IsDBNull(Rd("tb1_H0434")), String.Format("{0:##,###,##0.0000}", Rd("tb1_H0434")), "0")
        H0435.Text = IIf(Not IsDBNull(Rd("tb1_H0435")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0435")), "0")
        H0461.Text = IIf(Not IsDBNull(Rd("tb1_H0461")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0461")), "0")
        H0462.Text = IIf(Not IsDBNull(Rd("tb1_H0462")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0462")), "0")


        ' The fifth block ends the repeated pattern. Adding a sixth would need new page controls
        ' and new reader columns named to match.
        H0511.Text = IIf(Not IsDBNull(Rd("tb1_H0511")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0511")), "0")
        H0512.Text = IIf(Not IsDBNull(Rd("tb1_H0512")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0512")), "0")
        H0513.Text = IIf(Not IsDBNull(Rd("tb1_H0513")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0513")), "0")
        H0521.Text = IIf(Not IsDBNull(Rd("tb1_H0521")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0521")), "0")
        H0522.Text = IIf(Not IsDBNull(Rd("tb1_H0522")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0522")), "0")
        H0523.Text = IIf(Not IsDBNull(Rd("tb1_H0523")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0523")), "0")
        H0531.Text = IIf(Not IsDBNull(Rd("tb1_H0531")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0531")), "0")
        H0532.Text = IIf(Not IsDBNull(Rd("tb1_H0532")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0532")), "0")
        H0533.Text = IIf(Not IsDBNull(Rd("tb1_H0533")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0533")), "0")
        H0534.Text = IIf(Not IsDBNull(Rd("tb1_H0534")), String.Format("{0:##,###,##0.0000}", Rd("tb1_H0534")), "0")
        H0535.Text = IIf(Not IsDBNull(Rd("tb1_H0535")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0535")), "0")
        H0561.Text = IIf(Not IsDBNull(Rd("tb1_H0561")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0561")), "0")
        H0562.Text = IIf(Not IsDBNull(Rd("tb1_H0562")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0562")), "0")

        ' The fields from here down sit outside the numbered blocks but use the same integer
        ' pattern and the same "0" fallback for nulls.
        H0051.Text = IIf(Not IsDBNull(Rd("tb1_H0051")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0051")), "0")
        H0052.Text = IIf(Not IsDBNull(Rd("tb1_H0052")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0052")), "0")
        H0053.Text = IIf(Not IsDBNull(Rd("tb1_H0053")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0053")), "0")

        H0061.Text = IIf(Not IsDBNull(Rd("tb1_H0061")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0061")), "0")
        H0062.Text = IIf(Not IsDBNull(Rd("tb1_H0062")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0062")), "0")
        H0063.Text = IIf(Not IsDBNull(Rd("tb1_H0063")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0063")), "0")
        H0071.Text = IIf(Not IsDBNull(Rd("tb1_H0071")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0071")), "0")
        H0072.Text = IIf(Not IsDBNull(Rd("tb1_H0072")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0072")), "0")
        H0073.Text = IIf(Not IsDBNull(Rd("tb1_H0073")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0073")), "0")

        ' These are the last displayed fields. Any new display field should be added before the
        ' update-check step so the session value is still written last.
        H0081.Text = IIf(Not IsDBNull(Rd("tb1_H0081")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0081")), "0")
        H0082.Text = IIf(Not IsDBNull(Rd("tb1_H0082")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0082")), "0")

        '更新チェック用
        gupdchk(0) = ""
        ' The update-check value is read with no DBNull test, unlike the display fields, so
        ' whatever the reader returns goes straight into the array. gupdchk is a class-level array
        ' shared with other members of the page. Index 0 is cleared so that any value left from
        ' earlier use does not travel with the new row.
        gupdchk(1) = Rd("tb1_UPDCHK")
        ' Session state keeps the array after this request ends, under the key "UpdChk". Any code
        ' that reads that key sees the value from the most recent call of this method in the same
        ' session.
        Session("UpdChk") = gupdchk

        Return True
    End Function

End Class
