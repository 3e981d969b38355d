Imports System.Data.SqlClient
Imports System.Data.Odbc
Partial Public Class H0703画
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Fills every display control from the row Rd is currently on, then puts the two version
    ''' stamps in the session. Rd must already be on a row from a successful Read; this function
    ''' never calls Read. Columns are looked up by name, so every alias used here must be in the
    ''' query, or the lookup throws IndexOutOfRangeException. The shown code always returns True, so
    ''' any failure arrives as an exception.
    ''' </summary>
    Private Function Gamen_Set(ByVal Rd As OdbcDataReader) As Boolean

        ' If short-circuits, so Date.Parse only ever sees a non-null value. With IIf the parse
        ' would also run on DBNull and throw. A null date shows the fixed placeholder "  年  月  日"
        ' instead.
        Text002.Text = If(Not IsDBNull(Rd("tb1_H0013")), String.Format("{0}年{1}", cm.GetWareki(Date.Parse(Rd("tb1_H0013")).ToString("yyyMMdd")), Date.Parse(Rd("tb1_H0013")).ToString("MM月dd日")), "  年  月  日")
        ' tb1_H0020 is read three times here and again for H0020 below, and columns are read out
        ' of select order throughout. The reader must therefore allow repeated, out-of-order
        ' access; CommandBehavior.SequentialAccess would break this.
        Text010.Text = If(Not IsDBNull(Rd("tb1_H0020")), String.Format("{0}年{1}", cm.GetWareki(Date.Parse(Rd("tb1_H0020")).ToString("yyyMMdd")), Date.Parse(Rd("tb1_H0020")).ToString("MM月dd日")), "  年  月  日")

        ' IIf evaluates both branches before choosing, so String.Format runs even when the column
        ' is null. Formatting DBNull.Value gives an empty string, which is then discarded in
        ' favour of "0". A null amount and a stored zero therefore look the same on screen.
        H0012.Text = IIf(Not IsDBNull(Rd("tb1_H0012")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0012")), "0")
        ' The stored date goes here without formatting, next to the era text already built in
        ' Text002. A null leaves this field empty rather than "0".
        H0013.Text = IIf(Not IsDBNull(Rd("tb1_H0013")), Rd("tb1_H0013"), "")
        ' The grouped integer pattern rounds to whole units and inserts group separators. So
        ' 1234567 shows as "1,234,567", 12.4 as "12", and -1500 as "-1,500". Because the last
        ' placeholder is 0, a stored zero prints as "0" rather than an empty string.
        H0016.Text = IIf(Not IsDBNull(Rd("tb1_H0016")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0016")), "0")
        ' Same as H0013: this is the unformatted partner of the era text in Text010.
        H0020.Text = IIf(Not IsDBNull(Rd("tb1_H0020")), Rd("tb1_H0020"), "")
        ' Each line here indexes Rd by name twice: once for the null test and once for the value.
        ' Both lookups read the current row, so they agree. If the alias is renamed, both strings
        ' in the line must change, or the line throws on the one that was missed.
        H0023.Text = IIf(Not IsDBNull(Rd("tb1_H0023")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0023")), "0")
        ' IIf returns Object, and the assignment to Text relies on implicit conversion to String.
        ' Under Option Strict On, these lines would need an explicit CStr or ToString to compile.
        H1021.Text = IIf(Not IsDBNull(Rd("tb1_H1021")), String.Format("{0:###,###,###,##0}", Rd("tb1_H1021")), "0")
        ' No format provider is passed, so String.Format uses the current culture's group
        ' separator and group size. The same stored 1234567 can therefore print with a different
        ' separator if the request runs under another culture.
        H1023.Text = IIf(Not IsDBNull(Rd("tb1_H1023")), String.Format("{0:###,###,###,##0}", Rd("tb1_H1023")), "0")
        ' The pattern has a single section, so negatives and zero have no layout of their own. A
        ' negative amount keeps its minus sign in front of the grouped digits: -2500 shows as
        ' "-2,500".
        H1031.Text = IIf(Not IsDBNull(Rd("tb1_H1031")), String.Format("{0:###,###,###,##0}", Rd("tb1_H1031")), "0")
        ' A numeric pattern only affects values that accept a format string. If a value arrives as
        ' text, String.Format ignores the pattern and shows the text unchanged rather than
        ' regrouping it.
        H1033.Text = IIf(Not IsDBNull(Rd("tb1_H1033")), String.Format("{0:###,###,###,##0}", Rd("tb1_H1033")), "0")

        ' Row text fields are copied as stored, and a null becomes an empty string, not "0". Each
        ' row reads the 40xx to 49xx columns with the same two-digit row suffix; this section has
        ' rows 01 to 09.
        H104001.Text = IIf(Not IsDBNull(Rd("tb1_H104001")), Rd("tb1_H104001"), "")
        ' Within a row, the fields are filled in the order 41, 43, 44, 48, 49, 46, 47 of the
        ' middle digits, not in numeric order. No 42 or 45 column is read for any row in any
        ' section.
        H104101.Text = IIf(Not IsDBNull(Rd("tb1_H104101")), String.Format("{0:###,###,###,##0}", Rd("tb1_H104101")), "0")
        ' The alias is tb1_ followed by the control's ID, and that naming rule is kept by hand.
        ' Nothing ties the two together at run time, so a typo in the column string shows up as an
        ' exception, or as the wrong value if the misspelling matches another alias.
        H104301.Text = IIf(Not IsDBNull(Rd("tb1_H104301")), String.Format("{0:###,###,###,##0}", Rd("tb1_H104301")), "0")
        ' "###,###,##0" prints exactly what the longer pattern prints. Grouping repeats by the
        ' culture's group size, and extra integer digits are never cut off, so 1234567890 still
        ' shows as "1,234,567,890".
        H104401.Text = IIf(Not IsDBNull(Rd("tb1_H104401")), String.Format("{0:###,###,##0}", Rd("tb1_H104401")), "0")
        ' Like the 44 field above, the 48 field uses the shorter grouped pattern. 12345678 still
        ' prints as "12,345,678".
        H104801.Text = IIf(Not IsDBNull(Rd("tb1_H104801")), String.Format("{0:###,###,##0}", Rd("tb1_H104801")), "0")
        ' This pattern has no decimal part, so a fractional value is rounded to a whole number
        ' here as well: 7.6 shows as "8".
        H104901.Text = IIf(Not IsDBNull(Rd("tb1_H104901")), String.Format("{0:###,###,##0}", Rd("tb1_H104901")), "0")
        ' Four decimals with at least one integer digit: 0.1 shows as "0.1000" and 12.34567 as
        ' "12.3457". A stored zero shows as "0.0000", while a null shows as "0" with no decimals.
        H104601.Text = IIf(Not IsDBNull(Rd("tb1_H104601")), String.Format("{0:##0.0000}", Rd("tb1_H104601")), "0")
        ' The 47 field is read after the four-decimal ratio and goes back to the long grouped
        ' pattern, so 9876543 shows as "9,876,543".
        H104701.Text = IIf(Not IsDBNull(Rd("tb1_H104701")), String.Format("{0:###,###,###,##0}", Rd("tb1_H104701")), "0")

        ' Row 02 starts again with its text field. The value is converted straight to String with
        ' no pattern. A numeric value stored here would therefore appear without grouping, for
        ' instance 1234.5 as "1234.5" under a culture that uses a period as decimal point.
        H104002.Text = IIf(Not IsDBNull(Rd("tb1_H104002")), Rd("tb1_H104002"), "")
        ' Rows 02 to 09 copy row 01 field for field and change only the last two digits of each
        ' name. If a pattern is changed in one row alone, that row formats differently from the
        ' rest of the table.
        H104102.Text = IIf(Not IsDBNull(Rd("tb1_H104102")), String.Format("{0:###,###,###,##0}", Rd("tb1_H104102")), "0")
        H104302.Text = IIf(Not IsDBNull(Rd("tb1_H104302")), String.Format("{0:###,###,###,##0}", Rd("tb1_H104302")), "0")
        H104402.Text = IIf(Not IsDBNull(Rd("tb1_H104402")), String.Format("{0:###,###,##0}", Rd("tb1_H104402")), "0")
        H104802.Text = IIf(Not IsDBNull(Rd("tb1_H104802")), String.Format("{0:###,###,##0}", Rd("tb1_H104802")), "0")
        H104902.Text = IIf(Not IsDBNull(Rd("tb1_H104902")), String.Format("{0:###,###,##0}", Rd("tb1_H104902")), "0")
        ' The ratio is rounded to four places: 2.71828 shows as "2.7183". This pattern has no
        ' comma, so 1234.5 shows as "1234.5000" with no separators.
        H104602.Text = IIf(Not IsDBNull(Rd("tb1_H104602")), String.Format("{0:##0.0000}", Rd("tb1_H104602")), "0")
        H104702.Text = IIf(Not IsDBNull(Rd("tb1_H104702")), String.Format("{0:###,###,###,##0}", Rd("tb1_H104702")), "0")

        ' Row 03. A null text field leaves its control empty, while each amount below still falls
        ' back to "0" on its own test. A partly filled row therefore shows a mix of blanks and
        ' zeros.
        H104003.Text = IIf(Not IsDBNull(Rd("tb1_H104003")), Rd("tb1_H104003"), "")
        H104103.Text = IIf(Not IsDBNull(Rd("tb1_H104103")), String.Format("{0:###,###,###,##0}", Rd("tb1_H104103")), "0")
        H104303.Text = IIf(Not IsDBNull(Rd("tb1_H104303")), String.Format("{0:###,###,###,##0}", Rd("tb1_H104303")), "0")
        H104403.Text = IIf(Not IsDBNull(Rd("tb1_H104403")), String.Format("{0:###,###,##0}", Rd("tb1_H104403")), "0")
        H104803.Text = IIf(Not IsDBNull(Rd("tb1_H104803")), String.Format("{0:###,###,##0}", Rd("tb1_H104803")), "0")
        H104903.Text = IIf(Not IsDBNull(Rd("tb1_H104903")), String.Format("{0:###,###,##0}", Rd("tb1_H104903")), "0")
        ' The leading ## placeholders only matter for optional digits and never cap the size. A
        ' ratio above 999 is not cut: 12345.6 prints as "12345.6000".
        H104603.Text = IIf(Not IsDBNull(Rd("tb1_H104603")), String.Format("{0:##0.0000}", Rd("tb1_H104603")), "0")
        H104703.Text = IIf(Not IsDBNull(Rd("tb1_H104703")), String.Format("{0:###,###,###,##0}", Rd("tb1_H104703")), "0")

        ' Row 04. The text field also uses IIf, but its true branch is only a lookup with no
        ' formatting. Evaluating that branch on a null yields DBNull, which is then discarded, and
        ' no error is raised.
        H104004.Text = IIf(Not IsDBNull(Rd("tb1_H104004")), Rd("tb1_H104004"), "")
        H104104.Text = IIf(Not IsDBNull(Rd("tb1_H104104")), String.Format("{0:###,###,###,##0}", Rd("tb1_H104104")), "0")
        H104304.Text = IIf(Not IsDBNull(Rd("tb1_H104304")), String.Format("{0:###,###,###,##0}", Rd("tb1_H104304")), "0")
        H104404.Text = IIf(Not IsDBNull(Rd("tb1_H104404")), String.Format("{0:###,###,##0}", Rd("tb1_H104404")), "0")
        H104804.Text = IIf(Not IsDBNull(Rd("tb1_H104804")), String.Format("{0:###,###,##0}", Rd("tb1_H104804")), "0")
        H104904.Text = IIf(Not IsDBNull(Rd("tb1_H104904")), String.Format("{0:###,###,##0}", Rd("tb1_H104904")), "0")
        H104604.Text = IIf(Not IsDBNull(Rd("tb1_H104604")), String.Format("{0:##0.0000}", Rd("tb1_H104604")), "0")
        H104704.Text = IIf(Not IsDBNull(Rd("tb1_H104704")), String.Format("{0:###,###,###,##0}", Rd("tb1_H104704")), "0")

        ' Row 05. Every Rd call resolves the column name again. Each row line makes two lookups,
        ' so the nine rows of eight fields in section 1 make 144 name lookups on the same row
        ' before any totals are read.
        H104005.Text = IIf(Not IsDBNull(Rd("tb1_H104005")), Rd("tb1_H104005"), "")
        H104105.Text = IIf(Not IsDBNull(Rd("tb1_H104105")), String.Format("{0:###,###,###,##0}", Rd("tb1_H104105")), "0")
        H104305.Text = IIf(Not IsDBNull(Rd("tb1_H104305")), String.Format("{0:###,###,###,##0}", Rd("tb1_H104305")), "0")
        H104405.Text = IIf(Not IsDBNull(Rd("tb1_H104405")), String.Format("{0:###,###,##0}", Rd("tb1_H104405")), "0")
        H104805.Text = IIf(Not IsDBNull(Rd("tb1_H104805")), String.Format("{0:###,###,##0}", Rd("tb1_H104805")), "0")
        H104905.Text = IIf(Not IsDBNull(Rd("tb1_H104905")), String.Format("{0:###,###,##0}", Rd("tb1_H104905")), "0")
        H104605.Text = IIf(Not IsDBNull(Rd("tb1_H104605")), String.Format("{0:##0.0000}", Rd("tb1_H104605")), "0")
        H104705.Text = IIf(Not IsDBNull(Rd("tb1_H104705")), String.Format("{0:###,###,###,##0}", Rd("tb1_H104705")), "0")

        ' Row 06. Text and amounts use different fallbacks: the text field falls back to an empty
        ' string and the amounts fall back to "0". A blank cell in this table therefore points to
        ' a null text column.
        H104006.Text = IIf(Not IsDBNull(Rd("tb1_H104006")), Rd("tb1_H104006"), "")
        H104106.Text = IIf(Not IsDBNull(Rd("tb1_H104106")), String.Format("{0:###,###,###,##0}", Rd("tb1_H104106")), "0")
        H104306.Text = IIf(Not IsDBNull(Rd("tb1_H104306")), String.Format("{0:###,###,###,##0}", Rd("tb1_H104306")), "0")
        H104406.Text = IIf(Not IsDBNull(Rd("tb1_H104406")), String.Format("{0:###,###,##0}", Rd("tb1_H104406")), "0")
        H104806.Text = IIf(Not IsDBNull(Rd("tb1_H104806")), String.Format("{0:###,###,##0}", Rd("tb1_H104806")), "0")
        H104906.Text = IIf(Not IsDBNull(Rd("tb1_H104906")), String.Format("{0:###,###,##0}", Rd("tb1_H104906")), "0")
        ' Rounding happens only in the text shown at the fourth decimal, and the value in the row
        ' is left as it is. A ratio of 0.333333 shows as "0.3333".
        H104606.Text = IIf(Not IsDBNull(Rd("tb1_H104606")), String.Format("{0:##0.0000}", Rd("tb1_H104606")), "0")
        H104706.Text = IIf(Not IsDBNull(Rd("tb1_H104706")), String.Format("{0:###,###,###,##0}", Rd("tb1_H104706")), "0")

        ' Row 07. The grouped pattern keeps no decimals, so an amount below one, such as 0.4,
        ' shows as "0", the same as a stored zero.
        H104007.Text = IIf(Not IsDBNull(Rd("tb1_H104007")), Rd("tb1_H104007"), "")
        H104107.Text = IIf(Not IsDBNull(Rd("tb1_H104107")), String.Format("{0:###,###,###,##0}", Rd("tb1_H104107")), "0")
        H104307.Text = IIf(Not IsDBNull(Rd("tb1_H104307")), String.Format("{0:###,###,###,##0}", Rd("tb1_H104307")), "0")
        H104407.Text = IIf(Not IsDBNull(Rd("tb1_H104407")), String.Format("{0:###,###,##0}", Rd("tb1_H104407")), "0")
        H104807.Text = IIf(Not IsDBNull(Rd("tb1_H104807")), String.Format("{0:###,###,##0}", Rd("tb1_H104807")), "0")
        H104907.Text = IIf(Not IsDBNull(Rd("tb1_H104907")), String.Format("{0:###,###,##0}", Rd("tb1_H104907")), "0")
        H104607.Text = IIf(Not IsDBNull(Rd("tb1_H104607")), String.Format("{0:##0.0000}", Rd("tb1_H104607")), "0")
        H104707.Text = IIf(Not IsDBNull(Rd("tb1_H104707")), String.Format("{0:###,###,###,##0}", Rd("tb1_H104707")), "0")

        ' Row 08. Adding a row would take eight new assignments with the next suffix, and the
        ' query would need every matching tb1_ alias, because each missing name throws.
        H104008.Text = IIf(Not IsDBNull(Rd("tb1_H104008")), Rd("tb1_H104008"), "")
        H104108.Text = IIf(Not IsDBNull(Rd("tb1_H104108")), String.Format("{0:###,###,###,##0}", Rd("tb1_H104108")), "0")
        H104308.Text = IIf(Not IsDBNull(Rd("tb1_H104308")), String.Format("{0:###,###,###,##0}", Rd("tb1_H104308")), "0")
        H104408.Text = IIf(Not IsDBNull(Rd("tb1_H104408")), String.Format("{0:###,###,##0}", Rd("tb1_H104408")), "0")
        H104808.Text = IIf(Not IsDBNull(Rd("tb1_H104808")), String.Format("{0:###,###,##0}", Rd("tb1_H104808")), "0")
        H104908.Text = IIf(Not IsDBNull(Rd("tb1_H104908")), String.Format("{0:###,###,##0}", Rd("tb1_H104908")), "0")
        H104608.Text = IIf(Not IsDBNull(Rd("tb1_H104608")), String.Format("{0:##0.0000}", Rd("tb1_H104608")), "0")
        H104708.Text = IIf(Not IsDBNull(Rd("tb1_H104708")), String.Format("{0:###,###,###,##0}", Rd("tb1_H104708")), "0")

        ' Row 09 is the last row of section 1. The totals after it use names without a row suffix.
        H104009.Text = IIf(Not IsDBNull(Rd("tb1_H104009")), Rd("tb1_H104009"), "")
        H104109.Text = IIf(Not IsDBNull(Rd("tb1_H104109")), String.Format("{0:###,###,###,##0}", Rd("tb1_H104109")), "0")
        H104309.Text = IIf(Not IsDBNull(Rd("tb1_H104309")), String.Format("{0:###,###,###,##0}", Rd("tb1_H104309")), "0")
        H104409.Text = IIf(Not IsDBNull(Rd("tb1_H104409")), String.Format("{0:###,###,##0}", Rd("tb1_H104409")), "0")
        H104809.Text = IIf(Not IsDBNull(Rd("tb1_H104809")), String.Format("{0:###,###,##0}", Rd("tb1_H104809")), "0")
        H104909.Text = IIf(Not IsDBNull(Rd("tb1_H104909")), String.Format("{0:###,###,##0}", Rd("tb1_H104909")), "0")
        H104609.Text = IIf(Not IsDBNull(Rd("tb1_H104609")), String.Format("{0:##0.0000}", Rd("tb1_H104609")), "0")
        H104709.Text = IIf(Not IsDBNull(Rd("tb1_H104709")), String.Format("{0:###,###,###,##0}", Rd("tb1_H104709")), "0")

        ' The section totals follow the row blocks. Each assignment stands alone, so these lines
        ' can be reordered without changing what is shown. The same holds for all the blocks
        ' below, up to the session step at the end.
        H1171.Text = IIf(Not IsDBNull(Rd("tb1_H1171")), String.Format("{0:###,###,###,##0}", Rd("tb1_H1171")), "0")
        ' The totals are read from their own stored columns and are not summed from the rows
        ' above. The shown total and the shown rows can therefore disagree if the stored data
        ' disagree.
        H1173.Text = IIf(Not IsDBNull(Rd("tb1_H1173")), String.Format("{0:###,###,###,##0}", Rd("tb1_H1173")), "0")
        ' H1174 uses the shorter grouped pattern, which prints the same digits and separators as
        ' the longer one used for H1173.
        H1174.Text = IIf(Not IsDBNull(Rd("tb1_H1174")), String.Format("{0:###,###,##0}", Rd("tb1_H1174")), "0")
        H1178.Text = IIf(Not IsDBNull(Rd("tb1_H1178")), String.Format("{0:###,###,##0}", Rd("tb1_H1178")), "0")
        H1179.Text = IIf(Not IsDBNull(Rd("tb1_H1179")), String.Format("{0:###,###,##0}", Rd("tb1_H1179")), "0")
        ' H1177 is set after H1179, out of numeric order. The second group, from H1181 to H1187,
        ' repeats the same sequence of last digits 1, 3, 4, 8, 9, 7 with tens digit 8.
        H1177.Text = IIf(Not IsDBNull(Rd("tb1_H1177")), String.Format("{0:###,###,###,##0}", Rd("tb1_H1177")), "0")
        H1181.Text = IIf(Not IsDBNull(Rd("tb1_H1181")), String.Format("{0:###,###,###,##0}", Rd("tb1_H1181")), "0")
        H1183.Text = IIf(Not IsDBNull(Rd("tb1_H1183")), String.Format("{0:###,###,###,##0}", Rd("tb1_H1183")), "0")
        H1184.Text = IIf(Not IsDBNull(Rd("tb1_H1184")), String.Format("{0:###,###,##0}", Rd("tb1_H1184")), "0")
        H1188.Text = IIf(Not IsDBNull(Rd("tb1_H1188")), String.Format("{0:###,###,##0}", Rd("tb1_H1188")), "0")
        H1189.Text = IIf(Not IsDBNull(Rd("tb1_H1189")), String.Format("{0:###,###,##0}", Rd("tb1_H1189")), "0")
        H1187.Text = IIf(Not IsDBNull(Rd("tb1_H1187")), String.Format("{0:###,###,###,##0}", Rd("tb1_H1187")), "0")

        ' Section 2 repeats the layout of section 1: the same four heading amounts, nine rows and
        ' twelve totals, with the column numbers starting at 2 instead of 1.
        H2021.Text = IIf(Not IsDBNull(Rd("tb1_H2021")), String.Format("{0:###,###,###,##0}", Rd("tb1_H2021")), "0")
        ' The heading amounts of section 2 use the grouped integer pattern and the "0" fallback,
        ' exactly as H1021 to H1033 do.
        H2023.Text = IIf(Not IsDBNull(Rd("tb1_H2023")), String.Format("{0:###,###,###,##0}", Rd("tb1_H2023")), "0")
        H2031.Text = IIf(Not IsDBNull(Rd("tb1_H2031")), String.Format("{0:###,###,###,##0}", Rd("tb1_H2031")), "0")
        H2033.Text = IIf(Not IsDBNull(Rd("tb1_H2033")), String.Format("{0:###,###,###,##0}", Rd("tb1_H2033")), "0")

        割合区分01.Text = If(Not IsDBNull(Rd("tb1_H200101")), cm.割合区分表示(Rd("tb1_H200101")), "")
        ' The 割合区分01 line just above uses If rather than IIf, so cm.割合区分表示 is called only with a
        ' non-null value. With IIf it would also be called with DBNull. Every one of the nine rows
        ' in this section has its own 割合区分 column, H2001 followed by the row suffix, and a null
        ' one shows as empty.
        H204001.Text = IIf(Not IsDBNull(Rd("tb1_H204001")), Rd("tb1_H204001"), "")
        ' No line in this function has local error handling. If cm.割合区分表示 throws for some value,
        ' nothing after it runs, including the session step at the end.
        H204101.Text = IIf(Not IsDBNull(Rd("tb1_H204101")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204101")), "0")
        H204301.Text = IIf(Not IsDBNull(Rd("tb1_H204301")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204301")), "0")
        H204401.Text = IIf(Not IsDBNull(Rd("tb1_H204401")), String.Format("{0:###,###,##0}", Rd("tb1_H204401")), "0")
        H204801.Text = IIf(Not IsDBNull(Rd("tb1_H204801")), String.Format("{0:###,###,##0}", Rd("tb1_H204801")), "0")
        H204901.Text = IIf(Not IsDBNull(Rd("tb1_H204901")), String.Format("{0:###,###,##0}", Rd("tb1_H204901")), "0")
        ' Same four-decimal rule as in section 1: a null shows as "0", while a stored zero shows
        ' as "0.0000".
        H204601.Text = IIf(Not IsDBNull(Rd("tb1_H204601")), String.Format("{0:##0.0000}", Rd("tb1_H204601")), "0")
        H204701.Text = IIf(Not IsDBNull(Rd("tb1_H204701")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204701")), "0")

        割合区分02.Text = If(Not IsDBNull(Rd("tb1_H200102")), cm.割合区分表示(Rd("tb1_H200102")), "")
        ' Row 02 of section 2 takes its 割合区分 value from tb1_H200102 and its text from tb1_H204002.
        ' Both carry the row suffix 02, and that shared suffix is what ties them to one row.
        H204002.Text = IIf(Not IsDBNull(Rd("tb1_H204002")), Rd("tb1_H204002"), "")
        H204102.Text = IIf(Not IsDBNull(Rd("tb1_H204102")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204102")), "0")
        H204302.Text = IIf(Not IsDBNull(Rd("tb1_H204302")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204302")), "0")
        H204402.Text = IIf(Not IsDBNull(Rd("tb1_H204402")), String.Format("{0:###,###,##0}", Rd("tb1_H204402")), "0")
        H204802.Text = IIf(Not IsDBNull(Rd("tb1_H204802")), String.Format("{0:###,###,##0}", Rd("tb1_H204802")), "0")
        H204902.Text = IIf(Not IsDBNull(Rd("tb1_H204902")), String.Format("{0:###,###,##0}", Rd("tb1_H204902")), "0")
        ' Like the other ratios, H204602 always prints at least one integer digit: 0.05 shows as
        ' "0.0500".
        H204602.Text = IIf(Not IsDBNull(Rd("tb1_H204602")), String.Format("{0:##0.0000}", Rd("tb1_H204602")), "0")
        H204702.Text = IIf(Not IsDBNull(Rd("tb1_H204702")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204702")), "0")

        割合区分03.Text = If(Not IsDBNull(Rd("tb1_H200103")), cm.割合区分表示(Rd("tb1_H200103")), "")
        ' Row 03 of section 2. A null in tb1_H200103 blanks only 割合区分03; this row's text and
        ' amounts make their own null tests and are filled regardless.
        H204003.Text = IIf(Not IsDBNull(Rd("tb1_H204003")), Rd("tb1_H204003"), "")
        H204103.Text = IIf(Not IsDBNull(Rd("tb1_H204103")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204103")), "0")
        H204303.Text = IIf(Not IsDBNull(Rd("tb1_H204303")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204303")), "0")
        H204403.Text = IIf(Not IsDBNull(Rd("tb1_H204403")), String.Format("{0:###,###,##0}", Rd("tb1_H204403")), "0")
        H204803.Text = IIf(Not IsDBNull(Rd("tb1_H204803")), String.Format("{0:###,###,##0}", Rd("tb1_H204803")), "0")
        H204903.Text = IIf(Not IsDBNull(Rd("tb1_H204903")), String.Format("{0:###,###,##0}", Rd("tb1_H204903")), "0")
        H204603.Text = IIf(Not IsDBNull(Rd("tb1_H204603")), String.Format("{0:##0.0000}", Rd("tb1_H204603")), "0")
        H204703.Text = IIf(Not IsDBNull(Rd("tb1_H204703")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204703")), "0")

        割合区分04.Text = If(Not IsDBNull(Rd("tb1_H200104")), cm.割合区分表示(Rd("tb1_H200104")), "")
        ' Row 04 uses the same patterns, field by field, as row 04 of section 1. A value stored in
        ' both sections therefore prints identically in each.
        H204004.Text = IIf(Not IsDBNull(Rd("tb1_H204004")), Rd("tb1_H204004"), "")
        H204104.Text = IIf(Not IsDBNull(Rd("tb1_H204104")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204104")), "0")
        H204304.Text = IIf(Not IsDBNull(Rd("tb1_H204304")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204304")), "0")
        H204404.Text = IIf(Not IsDBNull(Rd("tb1_H204404")), String.Format("{0:###,###,##0}", Rd("tb1_H204404")), "0")
        H204804.Text = IIf(Not IsDBNull(Rd("tb1_H204804")), String.Format("{0:###,###,##0}", Rd("tb1_H204804")), "0")
        H204904.Text = IIf(Not IsDBNull(Rd("tb1_H204904")), String.Format("{0:###,###,##0}", Rd("tb1_H204904")), "0")
        H204604.Text = IIf(Not IsDBNull(Rd("tb1_H204604")), String.Format("{0:##0.0000}", Rd("tb1_H204604")), "0")
        H204704.Text = IIf(Not IsDBNull(Rd("tb1_H204704")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204704")), "0")

        割合区分05.Text = If(Not IsDBNull(Rd("tb1_H200105")), cm.割合区分表示(Rd("tb1_H200105")), "")
        ' Row 05. With its 割合区分 column, each row of section 2 reads nine columns instead of eight,
        ' so the nine rows read 81 columns in all.
        H204005.Text = IIf(Not IsDBNull(Rd("tb1_H204005")), Rd("tb1_H204005"), "")
        H204105.Text = IIf(Not IsDBNull(Rd("tb1_H204105")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204105")), "0")
        H204305.Text = IIf(Not IsDBNull(Rd("tb1_H204305")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204305")), "0")
        H204405.Text = IIf(Not IsDBNull(Rd("tb1_H204405")), String.Format("{0:###,###,##0}", Rd("tb1_H204405")), "0")
        H204805.Text = IIf(Not IsDBNull(Rd("tb1_H204805")), String.Format("{0:###,###,##0}", Rd("tb1_H204805")), "0")
        H204905.Text = IIf(Not IsDBNull(Rd("tb1_H204905")), String.Format("{0:###,###,##0}", Rd("tb1_H204905")), "0")
        H204605.Text = IIf(Not IsDBNull(Rd("tb1_H204605")), String.Format("{0:##0.0000}", Rd("tb1_H204605")), "0")
        H204705.Text = IIf(Not IsDBNull(Rd("tb1_H204705")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204705")), "0")

        割合区分06.Text = If(Not IsDBNull(Rd("tb1_H200106")), cm.割合区分表示(Rd("tb1_H200106")), "")
        H204006.Text = IIf(Not IsDBNull(Rd("tb1_H204006")), Rd("tb1_H204006"), "")
        H204106.Text = IIf(Not IsDBNull(Rd("tb1_H204106")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204106")), "0")
        H204306.Text = IIf(Not IsDBNull(Rd("tb1_H204306")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204306")), "0")
        H204406.Text = IIf(Not IsDBNull(Rd("tb1_H204406")), String.Format("{0:###,###,##0}", Rd("tb1_H204406")), "0")
        H204806.Text = IIf(Not IsDBNull(Rd("tb1_H204806")), String.Format("{0:###,###,##0}", Rd("tb1_H204806")), "0")
        H204906.Text = IIf(Not IsDBNull(Rd("tb1_H204906")), String.Format("{0:###,###,##0}", Rd("tb1_H204906")), "0")
        H204606.Text = IIf(Not IsDBNull(Rd("tb1_H204606")), String.Format("{0:##0.0000}", Rd("tb1_H204606")), "0")
        H204706.Text = IIf(Not IsDBNull(Rd("tb1_H204706")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204706")), "0")

        割合区分07.Text = If(Not IsDBNull(Rd("tb1_H200107")), cm.割合区分表示(Rd("tb1_H200107")), "")
        ' Row 07. The text field is shown as stored, with no Trim, so any leading or trailing
        ' spaces held in the column appear in the control.
        H204007.Text = IIf(Not IsDBNull(Rd("tb1_H204007")), Rd("tb1_H204007"), "")
        H204107.Text = IIf(Not IsDBNull(Rd("tb1_H204107")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204107")), "0")
        H204307.Text = IIf(Not IsDBNull(Rd("tb1_H204307")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204307")), "0")
        H204407.Text = IIf(Not IsDBNull(Rd("tb1_H204407")), String.Format("{0:###,###,##0}", Rd("tb1_H204407")), "0")
        H204807.Text = IIf(Not IsDBNull(Rd("tb1_H204807")), String.Format("{0:###,###,##0}", Rd("tb1_H204807")), "0")
        H204907.Text = IIf(Not IsDBNull(Rd("tb1_H204907")), String.Format("{0:###,###,##0}", Rd("tb1_H204907")), "0")
        H204607.Text = IIf(Not IsDBNull(Rd("tb1_H204607")), String.Format("{0:##0.0000}", Rd("tb1_H204607")), "0")
        H204707.Text = IIf(Not IsDBNull(Rd("tb1_H204707")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204707")), "0")

        割合区分08.Text = If(Not IsDBNull(Rd("tb1_H200108")), cm.割合区分表示(Rd("tb1_H200108")), "")
        H204008.Text = IIf(Not IsDBNull(Rd("tb1_H204008")), Rd("tb1_H204008"), "")
        H204108.Text = IIf(Not IsDBNull(Rd("tb1_H204108")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204108")), "0")
        H204308.Text = IIf(Not IsDBNull(Rd("tb1_H204308")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204308")), "0")
        H204408.Text = IIf(Not IsDBNull(Rd("tb1_H204408")), String.Format("{0:###,###,##0}", Rd("tb1_H204408")), "0")
        H204808.Text = IIf(Not IsDBNull(Rd("tb1_H204808")), String.Format("{0:###,###,##0}", Rd("tb1_H204808")), "0")
        H204908.Text = IIf(Not IsDBNull(Rd("tb1_H204908")), String.Format("{0:###,###,##0}", Rd("tb1_H204908")), "0")
        H204608.Text = IIf(Not IsDBNull(Rd("tb1_H204608")), String.Format("{0:##0.0000}", Rd("tb1_H204608")), "0")
        H204708.Text = IIf(Not IsDBNull(Rd("tb1_H204708")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204708")), "0")

        割合区分09.Text = If(Not IsDBNull(Rd("tb1_H200109")), cm.割合区分表示(Rd("tb1_H200109")), "")
        ' Row 09 closes section 2. Both sections 1 and 2 then end with twelve totals in the same
        ' last-digit order 1, 3, 4, 8, 9, 7.
        H204009.Text = IIf(Not IsDBNull(Rd("tb1_H204009")), Rd("tb1_H204009"), "")
        H204109.Text = IIf(Not IsDBNull(Rd("tb1_H204109")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204109")), "0")
        H204309.Text = IIf(Not IsDBNull(Rd("tb1_H204309")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204309")), "0")
        H204409.Text = IIf(Not IsDBNull(Rd("tb1_H204409")), String.Format("{0:###,###,##0}", Rd("tb1_H204409")), "0")
        H204809.Text = IIf(Not IsDBNull(Rd("tb1_H204809")), String.Format("{0:###,###,##0}", Rd("tb1_H204809")), "0")
        H204909.Text = IIf(Not IsDBNull(Rd("tb1_H204909")), String.Format("{0:###,###,##0}", Rd("tb1_H204909")), "0")
        H204609.Text = IIf(Not IsDBNull(Rd("tb1_H204609")), String.Format("{0:##0.0000}", Rd("tb1_H204609")), "0")
        H204709.Text = IIf(Not IsDBNull(Rd("tb1_H204709")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204709")), "0")

        ' Section 2 totals mirror H1171 to H1187 in pattern choice: the 4, 8 and 9 positions use
        ' the shorter pattern and the 1, 3 and 7 positions the longer one. Both patterns print
        ' identically.
        H2171.Text = IIf(Not IsDBNull(Rd("tb1_H2171")), String.Format("{0:###,###,###,##0}", Rd("tb1_H2171")), "0")
        H2173.Text = IIf(Not IsDBNull(Rd("tb1_H2173")), String.Format("{0:###,###,###,##0}", Rd("tb1_H2173")), "0")
        H2174.Text = IIf(Not IsDBNull(Rd("tb1_H2174")), String.Format("{0:###,###,##0}", Rd("tb1_H2174")), "0")
        H2178.Text = IIf(Not IsDBNull(Rd("tb1_H2178")), String.Format("{0:###,###,##0}", Rd("tb1_H2178")), "0")
        H2179.Text = IIf(Not IsDBNull(Rd("tb1_H2179")), String.Format("{0:###,###,##0}", Rd("tb1_H2179")), "0")
        H2177.Text = IIf(Not IsDBNull(Rd("tb1_H2177")), String.Format("{0:###,###,###,##0}", Rd("tb1_H2177")), "0")
        H2181.Text = IIf(Not IsDBNull(Rd("tb1_H2181")), String.Format("{0:###,###,###,##0}", Rd("tb1_H2181")), "0")
        H2183.Text = IIf(Not IsDBNull(Rd("tb1_H2183")), String.Format("{0:###,###,###,##0}", Rd("tb1_H2183")), "0")
        H2184.Text = IIf(Not IsDBNull(Rd("tb1_H2184")), String.Format("{0:###,###,##0}", Rd("tb1_H2184")), "0")
        H2188.Text = IIf(Not IsDBNull(Rd("tb1_H2188")), String.Format("{0:###,###,##0}", Rd("tb1_H2188")), "0")
        H2189.Text = IIf(Not IsDBNull(Rd("tb1_H2189")), String.Format("{0:###,###,##0}", Rd("tb1_H2189")), "0")
        H2187.Text = IIf(Not IsDBNull(Rd("tb1_H2187")), String.Format("{0:###,###,###,##0}", Rd("tb1_H2187")), "0")

        ' From here on every column carries the tb2_ prefix, so this section and all later ones
        ' are read from the second source in the same row. A mismatch between the prefix and the
        ' query's aliases fails the name lookup.
        H3021.Text = IIf(Not IsDBNull(Rd("tb2_H3021")), String.Format("{0:###,###,###,##0}", Rd("tb2_H3021")), "0")
        ' A tb2_ alias must exist in the query even when its value is null. IsDBNull runs only
        ' after the name lookup succeeds, so a missing column throws instead of falling back to
        ' "0".
        H3023.Text = IIf(Not IsDBNull(Rd("tb2_H3023")), String.Format("{0:###,###,###,##0}", Rd("tb2_H3023")), "0")
        H3031.Text = IIf(Not IsDBNull(Rd("tb2_H3031")), String.Format("{0:###,###,###,##0}", Rd("tb2_H3031")), "0")
        H3033.Text = IIf(Not IsDBNull(Rd("tb2_H3033")), String.Format("{0:###,###,###,##0}", Rd("tb2_H3033")), "0")

        ' Section 3 has seven rows, 01 to 07, and no 割合区分 column, unlike section 2.
        H304001.Text = IIf(Not IsDBNull(Rd("tb2_H304001")), Rd("tb2_H304001"), "")
        ' Section 3 rows keep the eight-field order of section 1; only the prefix and the leading
        ' section digit change. tb2_H304101 sits in the same position as tb1_H104101.
        H304101.Text = IIf(Not IsDBNull(Rd("tb2_H304101")), String.Format("{0:###,###,###,##0}", Rd("tb2_H304101")), "0")
        H304301.Text = IIf(Not IsDBNull(Rd("tb2_H304301")), String.Format("{0:###,###,###,##0}", Rd("tb2_H304301")), "0")
        H304401.Text = IIf(Not IsDBNull(Rd("tb2_H304401")), String.Format("{0:###,###,##0}", Rd("tb2_H304401")), "0")
        H304801.Text = IIf(Not IsDBNull(Rd("tb2_H304801")), String.Format("{0:###,###,##0}", Rd("tb2_H304801")), "0")
        H304901.Text = IIf(Not IsDBNull(Rd("tb2_H304901")), String.Format("{0:###,###,##0}", Rd("tb2_H304901")), "0")
        H304601.Text = IIf(Not IsDBNull(Rd("tb2_H304601")), String.Format("{0:##0.0000}", Rd("tb2_H304601")), "0")
        H304701.Text = IIf(Not IsDBNull(Rd("tb2_H304701")), String.Format("{0:###,###,###,##0}", Rd("tb2_H304701")), "0")

        ' Row 02 of section 3 follows in the same eight-field order as row 01.
        H304002.Text = IIf(Not IsDBNull(Rd("tb2_H304002")), Rd("tb2_H304002"), "")
        H304102.Text = IIf(Not IsDBNull(Rd("tb2_H304102")), String.Format("{0:###,###,###,##0}", Rd("tb2_H304102")), "0")
        H304302.Text = IIf(Not IsDBNull(Rd("tb2_H304302")), String.Format("{0:###,###,###,##0}", Rd("tb2_H304302")), "0")
        H304402.Text = IIf(Not IsDBNull(Rd("tb2_H304402")), String.Format("{0:###,###,##0}", Rd("tb2_H304402")), "0")
        H304802.Text = IIf(Not IsDBNull(Rd("tb2_H304802")), String.Format("{0:###,###,##0}", Rd("tb2_H304802")), "0")
        H304902.Text = IIf(Not IsDBNull(Rd("tb2_H304902")), String.Format("{0:###,###,##0}", Rd("tb2_H304902")), "0")
        H304602.Text = IIf(Not IsDBNull(Rd("tb2_H304602")), String.Format("{0:##0.0000}", Rd("tb2_H304602")), "0")
        H304702.Text = IIf(Not IsDBNull(Rd("tb2_H304702")), String.Format("{0:###,###,###,##0}", Rd("tb2_H304702")), "0")

        H304003.Text = IIf(Not IsDBNull(Rd("tb2_H304003")), Rd("tb2_H304003"), "")
        H304103.Text = IIf(Not IsDBNull(Rd("tb2_H304103")), String.Format("{0:###,###,###,##0}", Rd("tb2_H304103")), "0")
        H304303.Text = IIf(Not IsDBNull(Rd("tb2_H304303")), String.Format("{0:###,###,###,##0}", Rd("tb2_H304303")), "0")
        H304403.Text = IIf(Not IsDBNull(Rd("tb2_H304403")), String.Format("{0:###,###,##0}", Rd("tb2_H304403")), "0")
        H304803.Text = IIf(Not IsDBNull(Rd("tb2_H304803")), String.Format("{0:###,###,##0}", Rd("tb2_H304803")), "0")
        H304903.Text = IIf(Not IsDBNull(Rd("tb2_H304903")), String.Format("{0:###,###,##0}", Rd("tb2_H304903")), "0")
        H304603.Text = IIf(Not IsDBNull(Rd("tb2_H304603")), String.Format("{0:##0.0000}", Rd("tb2_H304603")), "0")
        H304703.Text = IIf(Not IsDBNull(Rd("tb2_H304703")), String.Format("{0:###,###,###,##0}", Rd("tb2_H304703")), "0")

        H304004.Text = IIf(Not IsDBNull(Rd("tb2_H304004")), Rd("tb2_H304004"), "")
        H304104.Text = IIf(Not IsDBNull(Rd("tb2_H304104")), String.Format("{0:###,###,###,##0}", Rd("tb2_H304104")), "0")
        H304304.Text = IIf(Not IsDBNull(Rd("tb2_H304304")), String.Format("{0:###,###,###,##0}", Rd("tb2_H304304")), "0")
        H304404.Text = IIf(Not IsDBNull(Rd("tb2_H304404")), String.Format("{0:###,###,##0}", Rd("tb2_H304404")), "0")
        H304804.Text = IIf(Not IsDBNull(Rd("tb2_H304804")), String.Format("{0:###,###,##0}", Rd("tb2_H304804")), "0")
        H304904.Text = IIf(Not IsDBNull(Rd("tb2_H304904")), String.Format("{0:###,###,##0}", Rd("tb2_H304904")), "0")
        H304604.Text = IIf(Not IsDBNull(Rd("tb2_H304604")), String.Format("{0:##0.0000}", Rd("tb2_H304604")), "0")
        H304704.Text = IIf(Not IsDBNull(Rd("tb2_H304704")), String.Format("{0:###,###,###,##0}", Rd("tb2_H304704")), "0")

        H304005.Text = IIf(Not IsDBNull(Rd("tb2_H304005")), Rd("tb2_H304005"), "")
        H304105.Text = IIf(Not IsDBNull(Rd("tb2_H304105")), String.Format("{0:###,###,###,##0}", Rd("tb2_H304105")), "0")
        H304305.Text = IIf(Not IsDBNull(Rd("tb2_H304305")), String.Format("{0:###,###,###,##0}", Rd("tb2_H304305")), "0")
        H304405.Text = IIf(Not IsDBNull(Rd("tb2_H304405")), String.Format("{0:###,###,##0}", Rd("tb2_H304405")), "0")
        H304805.Text = IIf(Not IsDBNull(Rd("tb2_H304805")), String.Format("{0:###,###,##0}", Rd("tb2_H304805")), "0")
        H304905.Text = IIf(Not IsDBNull(Rd("tb2_H304905")), String.Format("{0:###,###,##0}", Rd("tb2_H304905")), "0")
        H304605.Text = IIf(Not IsDBNull(Rd("tb2_H304605")), String.Format("{0:##0.0000}", Rd("tb2_H304605")), "0")
        H304705.Text = IIf(Not IsDBNull(Rd("tb2_H304705")), String.Format("{0:###,###,###,##0}", Rd("tb2_H304705")), "0")

        H304006.Text = IIf(Not IsDBNull(Rd("tb2_H304006")), Rd("tb2_H304006"), "")
        H304106.Text = IIf(Not IsDBNull(Rd("tb2_H304106")), String.Format("{0:###,###,###,##0}", Rd("tb2_H304106")), "0")
        H304306.Text = IIf(Not IsDBNull(Rd("tb2_H304306")), String.Format("{0:###,###,###,##0}", Rd("tb2_H304306")), "0")
        H304406.Text = IIf(Not IsDBNull(Rd("tb2_H304406")), String.Format("{0:###,###,##0}", Rd("tb2_H304406")), "0")
        H304806.Text = IIf(Not IsDBNull(Rd("tb2_H304806")), String.Format("{0:###,###,##0}", Rd("tb2_H304806")), "0")
        H304906.Text = IIf(Not IsDBNull(Rd("tb2_H304906")), String.Format("{0:###,###,##0}", Rd("tb2_H304906")), "0")
        H304606.Text = IIf(Not IsDBNull(Rd("tb2_H304606")), String.Format("{0:##0.0000}", Rd("tb2_H304606")), "0")
        H304706.Text = IIf(Not IsDBNull(Rd("tb2_H304706")), String.Format("{0:###,###,###,##0}", Rd("tb2_H304706")), "0")

        ' Row 07 is the last row of section 3. No H304008 or H304009 is read, so such columns
        ' would not reach the page even if the query returned them.
        H304007.Text = IIf(Not IsDBNull(Rd("tb2_H304007")), Rd("tb2_H304007"), "")
        H304107.Text = IIf(Not IsDBNull(Rd("tb2_H304107")), String.Format("{0:###,###,###,##0}", Rd("tb2_H304107")), "0")
        H304307.Text = IIf(Not IsDBNull(Rd("tb2_H304307")), String.Format("{0:###,###,###,##0}", Rd("tb2_H304307")), "0")
        H304407.Text = IIf(Not IsDBNull(Rd("tb2_H304407")), String.Format("{0:###,###,##0}", Rd("tb2_H304407")), "0")
        H304807.Text = IIf(Not IsDBNull(Rd("tb2_H304807")), String.Format("{0:###,###,##0}", Rd("tb2_H304807")), "0")
        H304907.Text = IIf(Not IsDBNull(Rd("tb2_H304907")), String.Format("{0:###,###,##0}", Rd("tb2_H304907")), "0")
        H304607.Text = IIf(Not IsDBNull(Rd("tb2_H304607")), String.Format("{0:##0.0000}", Rd("tb2_H304607")), "0")
        H304707.Text = IIf(Not IsDBNull(Rd("tb2_H304707")), String.Format("{0:###,###,###,##0}", Rd("tb2_H304707")), "0")

        ' The section 3 totals keep the twelve-field layout of sections 1 and 2, even though this
        ' section has only seven rows.
        H3171.Text = IIf(Not IsDBNull(Rd("tb2_H3171")), String.Format("{0:###,###,###,##0}", Rd("tb2_H3171")), "0")
        H3173.Text = IIf(Not IsDBNull(Rd("tb2_H3173")), String.Format("{0:###,###,###,##0}", Rd("tb2_H3173")), "0")
        H3174.Text = IIf(Not IsDBNull(Rd("tb2_H3174")), String.Format("{0:###,###,##0}", Rd("tb2_H3174")), "0")
        H3178.Text = IIf(Not IsDBNull(Rd("tb2_H3178")), String.Format("{0:###,###,##0}", Rd("tb2_H3178")), "0")
        H3179.Text = IIf(Not IsDBNull(Rd("tb2_H3179")), String.Format("{0:###,###,##0}", Rd("tb2_H3179")), "0")
        H3177.Text = IIf(Not IsDBNull(Rd("tb2_H3177")), String.Format("{0:###,###,###,##0}", Rd("tb2_H3177")), "0")
        H3181.Text = IIf(Not IsDBNull(Rd("tb2_H3181")), String.Format("{0:###,###,###,##0}", Rd("tb2_H3181")), "0")
        H3183.Text = IIf(Not IsDBNull(Rd("tb2_H3183")), String.Format("{0:###,###,###,##0}", Rd("tb2_H3183")), "0")
        H3184.Text = IIf(Not IsDBNull(Rd("tb2_H3184")), String.Format("{0:###,###,##0}", Rd("tb2_H3184")), "0")
        H3188.Text = IIf(Not IsDBNull(Rd("tb2_H3188")), String.Format("{0:###,###,##0}", Rd("tb2_H3188")), "0")
        H3189.Text = IIf(Not IsDBNull(Rd("tb2_H3189")), String.Format("{0:###,###,##0}", Rd("tb2_H3189")), "0")
        H3187.Text = IIf(Not IsDBNull(Rd("tb2_H3187")), String.Format("{0:###,###,###,##0}", Rd("tb2_H3187")), "0")

        ' Section 4 has the same seven-row layout as section 3, also read from tb2_ columns.
        H4021.Text = IIf(Not IsDBNull(Rd("tb2_H4021")), String.Format("{0:###,###,###,##0}", Rd("tb2_H4021")), "0")
        ' H4023 is read from tb2_ in the same way as H3023. Sections 3 and 4 share the prefix and
        ' differ only in the leading digit.
        H4023.Text = IIf(Not IsDBNull(Rd("tb2_H4023")), String.Format("{0:###,###,###,##0}", Rd("tb2_H4023")), "0")
        H4031.Text = IIf(Not IsDBNull(Rd("tb2_H4031")), String.Format("{0:###,###,###,##0}", Rd("tb2_H4031")), "0")
        H4033.Text = IIf(Not IsDBNull(Rd("tb2_H4033")), String.Format("{0:###,###,###,##0}", Rd("tb2_H4033")), "0")

        ' Section 4 rows 01 to 07 are read in the same eight-field order as section 3. No 割合区分
        ' display is set here.
        H404001.Text = IIf(Not IsDBNull(Rd("tb2_H404001")), Rd("tb2_H404001"), "")
        H404101.Text = IIf(Not IsDBNull(Rd("tb2_H404101")), String.Format("{0:###,###,###,##0}", Rd("tb2_H404101")), "0")
        H404301.Text = IIf(Not IsDBNull(Rd("tb2_H404301")), String.Format("{0:###,###,###,##0}", Rd("tb2_H404301")), "0")
        H404401.Text = IIf(Not IsDBNull(Rd("tb2_H404401")), String.Format("{0:###,###,##0}", Rd("tb2_H404401")), "0")
        H404801.Text = IIf(Not IsDBNull(Rd("tb2_H404801")), String.Format("{0:###,###,##0}", Rd("tb2_H404801")), "0")
        H404901.Text = IIf(Not IsDBNull(Rd("tb2_H404901")), String.Format("{0:###,###,##0}", Rd("tb2_H404901")), "0")
        H404601.Text = IIf(Not IsDBNull(Rd("tb2_H404601")), String.Format("{0:##0.0000}", Rd("tb2_H404601")), "0")
        H404701.Text = IIf(Not IsDBNull(Rd("tb2_H404701")), String.Format("{0:###,###,###,##0}", Rd("tb2_H404701")), "0")

        H404002.Text = IIf(Not IsDBNull(Rd("tb2_H404002")), Rd("tb2_H404002"), "")
        H404102.Text = IIf(Not IsDBNull(Rd("tb2_H404102")), String.Format("{0:###,###,###,##0}", Rd("tb2_H404102")), "0")
        H404302.Text = IIf(Not IsDBNull(Rd("tb2_H404302")), String.Format("{0:###,###,###,##0}", Rd("tb2_H404302")), "0")
        H404402.Text = IIf(Not IsDBNull(Rd("tb2_H404402")), String.Format("{0:###,###,##0}", Rd("tb2_H404402")), "0")
        H404802.Text = IIf(Not IsDBNull(Rd("tb2_H404802")), String.Format("{0:###,###,##0}", Rd("tb2_H404802")), "0")
        H404902.Text = IIf(Not IsDBNull(Rd("tb2_H404902")), String.Format("{0:###,###,##0}", Rd("tb2_H404902")), "0")
        H404602.Text = IIf(Not IsDBNull(Rd("tb2_H404602")), String.Format("{0:##0.0000}", Rd("tb2_H404602")), "0")
        H404702.Text = IIf(Not IsDBNull(Rd("tb2_H404702")), String.Format("{0:###,###,###,##0}", Rd("tb2_H404702")), "0")

        H404003.Text = IIf(Not IsDBNull(Rd("tb2_H404003")), Rd("tb2_H404003"), "")
        H404103.Text = IIf(Not IsDBNull(Rd("tb2_H404103")), String.Format("{0:###,###,###,##0}", Rd("tb2_H404103")), "0")
        H404303.Text = IIf(Not IsDBNull(Rd("tb2_H404303")), String.Format("{0:###,###,###,##0}", Rd("tb2_H404303")), "0")
        H404403.Text = IIf(Not IsDBNull(Rd("tb2_H404403")), String.Format("{0:###,###,##0}", Rd("tb2_H404403")), "0")
        H404803.Text = IIf(Not IsDBNull(Rd("tb2_H404803")), String.Format("{0:###,###,##0}", Rd("tb2_H404803")), "0")
        H404903.Text = IIf(Not IsDBNull(Rd("tb2_H404903")), String.Format("{0:###,###,##0}", Rd("tb2_H404903")), "0")
        H404603.Text = IIf(Not IsDBNull(Rd("tb2_H404603")), String.Format("{0:##0.0000}", Rd("tb2_H404603")), "0")
        H404703.Text = IIf(Not IsDBNull(Rd("tb2_H404703")), String.Format("{0:###,###,###,##0}", Rd("tb2_H404703")), "0")

        H404004.Text = IIf(Not IsDBNull(Rd("tb2_H404004")), Rd("tb2_H404004"), "")
        H404104.Text = IIf(Not IsDBNull(Rd("tb2_H404104")), String.Format("{0:###,###,###,##0}", Rd("tb2_H404104")), "0")
        H404304.Text = IIf(Not IsDBNull(Rd("tb2_H404304")), String.Format("{0:###,###,###,##0}", Rd("tb2_H404304")), "0")
        H404404.Text = IIf(Not IsDBNull(Rd("tb2_H404404")), String.Format("{0:###,###,##0}", Rd("tb2_H404404")), "0")
        H404804.Text = IIf(Not IsDBNull(Rd("tb2_H404804")), String.Format("{0:###,###,##0}", Rd("tb2_H404804")), "0")
        H404904.Text = IIf(Not IsDBNull(Rd("tb2_H404904")), String.Format("{0:###,###,##0}", Rd("tb2_H404904")), "0")
        H404604.Text = IIf(Not IsDBNull(Rd("tb2_H404604")), String.Format("{0:##0.0000}", Rd("tb2_H404604")), "0")
        H404704.Text = IIf(Not IsDBNull(Rd("tb2_H404704")), String.Format("{0:###,###,###,##0}", Rd("tb2_H404704")), "0")

        H404005.Text = IIf(Not IsDBNull(Rd("tb2_H404005")), Rd("tb2_H404005"), "")
        H404105.Text = IIf(Not IsDBNull(Rd("tb2_H404105")), String.Format("{0:###,###,###,##0}", Rd("tb2_H404105")), "0")
        H404305.Text = IIf(Not IsDBNull(Rd("tb2_H404305")), String.Format("{0:###,###,###,##0}", Rd("tb2_H404305")), "0")
        H404405.Text = IIf(Not IsDBNull(Rd("tb2_H404405")), String.Format("{0:###,###,##0}", Rd("tb2_H404405")), "0")
        H404805.Text = IIf(Not IsDBNull(Rd("tb2_H404805")), String.Format("{0:###,###,##0}", Rd("tb2_H404805")), "0")
        H404905.Text = IIf(Not IsDBNull(Rd("tb2_H404905")), String.Format("{0:###,###,##0}", Rd("tb2_H404905")), "0")
        H404605.Text = IIf(Not IsDBNull(Rd("tb2_H404605")), String.Format("{0:##0.0000}", Rd("tb2_H404605")), "0")
        H404705.Text = IIf(Not IsDBNull(Rd("tb2_H404705")), String.Format("{0:###,###,###,##0}", Rd("tb2_H404705")), "0")

        H404006.Text = IIf(Not IsDBNull(Rd("tb2_H404006")), Rd("tb2_H404006"), "")
        H404106.Text = IIf(Not IsDBNull(Rd("tb2_H404106")), String.Format("{0:###,###,###,##0}", Rd("tb2_H404106")), "0")
        H404306.Text = IIf(Not IsDBNull(Rd("tb2_H404306")), String.Format("{0:###,###,###,##0}", Rd("tb2_H404306")), "0")
        H404406.Text = IIf(Not IsDBNull(Rd("tb2_H404406")), String.Format("{0:###,###,##0}", Rd("tb2_H404406")), "0")
        H404806.Text = IIf(Not IsDBNull(Rd("tb2_H404806")), String.Format("{0:###,###,##0}", Rd("tb2_H404806")), "0")
        H404906.Text = IIf(Not IsDBNull(Rd("tb2_H404906")), String.Format("{0:###,###,##0}", Rd("tb2_H404906")), "0")
        H404606.Text = IIf(Not IsDBNull(Rd("tb2_H404606")), String.Format("{0:##0.0000}", Rd("tb2_H404606")), "0")
        H404706.Text = IIf(Not IsDBNull(Rd("tb2_H404706")), String.Format("{0:###,###,###,##0}", Rd("tb2_H404706")), "0")

        ' Row 07 ends the rows of section 4. Its totals and the extra H42xx block follow.
        H404007.Text = IIf(Not IsDBNull(Rd("tb2_H404007")), Rd("tb2_H404007"), "")
        H404107.Text = IIf(Not IsDBNull(Rd("tb2_H404107")), String.Format("{0:###,###,###,##0}", Rd("tb2_H404107")), "0")
        H404307.Text = IIf(Not IsDBNull(Rd("tb2_H404307")), String.Format("{0:###,###,###,##0}", Rd("tb2_H404307")), "0")
        H404407.Text = IIf(Not IsDBNull(Rd("tb2_H404407")), String.Format("{0:###,###,##0}", Rd("tb2_H404407")), "0")
        H404807.Text = IIf(Not IsDBNull(Rd("tb2_H404807")), String.Format("{0:###,###,##0}", Rd("tb2_H404807")), "0")
        H404907.Text = IIf(Not IsDBNull(Rd("tb2_H404907")), String.Format("{0:###,###,##0}", Rd("tb2_H404907")), "0")
        H404607.Text = IIf(Not IsDBNull(Rd("tb2_H404607")), String.Format("{0:##0.0000}", Rd("tb2_H404607")), "0")
        H404707.Text = IIf(Not IsDBNull(Rd("tb2_H404707")), String.Format("{0:###,###,###,##0}", Rd("tb2_H404707")), "0")

        ' The section 4 totals come from tb2_, and each position uses the same pattern as the
        ' matching total in the other sections.
        H4171.Text = IIf(Not IsDBNull(Rd("tb2_H4171")), String.Format("{0:###,###,###,##0}", Rd("tb2_H4171")), "0")
        H4173.Text = IIf(Not IsDBNull(Rd("tb2_H4173")), String.Format("{0:###,###,###,##0}", Rd("tb2_H4173")), "0")
        H4174.Text = IIf(Not IsDBNull(Rd("tb2_H4174")), String.Format("{0:###,###,##0}", Rd("tb2_H4174")), "0")
        H4178.Text = IIf(Not IsDBNull(Rd("tb2_H4178")), String.Format("{0:###,###,##0}", Rd("tb2_H4178")), "0")
        H4179.Text = IIf(Not IsDBNull(Rd("tb2_H4179")), String.Format("{0:###,###,##0}", Rd("tb2_H4179")), "0")
        H4177.Text = IIf(Not IsDBNull(Rd("tb2_H4177")), String.Format("{0:###,###,###,##0}", Rd("tb2_H4177")), "0")
        H4181.Text = IIf(Not IsDBNull(Rd("tb2_H4181")), String.Format("{0:###,###,###,##0}", Rd("tb2_H4181")), "0")
        H4183.Text = IIf(Not IsDBNull(Rd("tb2_H4183")), String.Format("{0:###,###,###,##0}", Rd("tb2_H4183")), "0")
        H4184.Text = IIf(Not IsDBNull(Rd("tb2_H4184")), String.Format("{0:###,###,##0}", Rd("tb2_H4184")), "0")
        H4188.Text = IIf(Not IsDBNull(Rd("tb2_H4188")), String.Format("{0:###,###,##0}", Rd("tb2_H4188")), "0")
        H4189.Text = IIf(Not IsDBNull(Rd("tb2_H4189")), String.Format("{0:###,###,##0}", Rd("tb2_H4189")), "0")
        H4187.Text = IIf(Not IsDBNull(Rd("tb2_H4187")), String.Format("{0:###,###,###,##0}", Rd("tb2_H4187")), "0")

        ' Only section 4 carries this extra block, H4201 to H4211, after its totals.
        H4201.Text = IIf(Not IsDBNull(Rd("tb2_H4201")), String.Format("{0:###,###,###,##0}", Rd("tb2_H4201")), "0")
        ' H4203 uses the long grouped pattern. In this extra block, the 4, 8 and 10 positions use
        ' the short one.
        H4203.Text = IIf(Not IsDBNull(Rd("tb2_H4203")), String.Format("{0:###,###,###,##0}", Rd("tb2_H4203")), "0")
        H4204.Text = IIf(Not IsDBNull(Rd("tb2_H4204")), String.Format("{0:###,###,##0}", Rd("tb2_H4204")), "0")
        H4208.Text = IIf(Not IsDBNull(Rd("tb2_H4208")), String.Format("{0:###,###,##0}", Rd("tb2_H4208")), "0")
        H4210.Text = IIf(Not IsDBNull(Rd("tb2_H4210")), String.Format("{0:###,###,##0}", Rd("tb2_H4210")), "0")
        ' H4207 is a grouped amount placed between the short-pattern amounts and the three
        ' three-decimal ratios.
        H4207.Text = IIf(Not IsDBNull(Rd("tb2_H4207")), String.Format("{0:###,###,###,##0}", Rd("tb2_H4207")), "0")

        ' Three decimals with at least one integer digit: 1.5 shows as "1.500". A null shows as
        ' "0" and a stored zero as "0.000".
        H4205.Text = IIf(Not IsDBNull(Rd("tb2_H4205")), String.Format("{0:##0.000}", Rd("tb2_H4205")), "0")
        ' H4209 rounds to three places: 0.1234 shows as "0.123".
        H4209.Text = IIf(Not IsDBNull(Rd("tb2_H4209")), String.Format("{0:##0.000}", Rd("tb2_H4209")), "0")
        ' H4211 is the last three-decimal field; no other field in this function uses three
        ' decimals.
        H4211.Text = IIf(Not IsDBNull(Rd("tb2_H4211")), String.Format("{0:##0.000}", Rd("tb2_H4211")), "0")

        ' All four of these totals are read from tb2_ columns, including H1191 and H2191, whose
        ' sections otherwise come from tb1_.
        H1191.Text = IIf(Not IsDBNull(Rd("tb2_H1191")), String.Format("{0:###,###,###,##0}", Rd("tb2_H1191")), "0")
        H2191.Text = IIf(Not IsDBNull(Rd("tb2_H2191")), String.Format("{0:###,###,###,##0}", Rd("tb2_H2191")), "0")
        H3191.Text = IIf(Not IsDBNull(Rd("tb2_H3191")), String.Format("{0:###,###,###,##0}", Rd("tb2_H3191")), "0")
        ' H4191 completes the four. Each of them goes through the same grouped pattern and "0"
        ' fallback as the section totals.
        H4191.Text = IIf(Not IsDBNull(Rd("tb2_H4191")), String.Format("{0:###,###,###,##0}", Rd("tb2_H4191")), "0")

        ' H5191 is read from tb2_, like the four totals just above. It starts the fields that have
        ' no counterpart in sections 1 to 4.
        H5191.Text = IIf(Not IsDBNull(Rd("tb2_H5191")), String.Format("{0:###,###,###,##0}", Rd("tb2_H5191")), "0")
        ' H5281 and H5282 are amounts in the grouped integer pattern. The ratio after them, H5283,
        ' uses an ungrouped twelve-decimal pattern instead.
        H5281.Text = IIf(Not IsDBNull(Rd("tb2_H5281")), String.Format("{0:###,###,###,##0}", Rd("tb2_H5281")), "0")
        H5282.Text = IIf(Not IsDBNull(Rd("tb2_H5282")), String.Format("{0:###,###,###,##0}", Rd("tb2_H5282")), "0")
        ' "0.000000000000" prints twelve decimals with no grouping: 0.5 shows as "0.500000000000"
        ' and 1234.5 as "1234.500000000000". Digits beyond the twelfth decimal are rounded away,
        ' and a null shows as a bare "0".
        H5283.Text = IIf(Not IsDBNull(Rd("tb2_H5283")), String.Format("{0:0.000000000000}", Rd("tb2_H5283")), "0")

        ' H5321 and H5322 print as grouped whole numbers, so 1000000 shows as "1,000,000".
        H5321.Text = IIf(Not IsDBNull(Rd("tb2_H5321")), String.Format("{0:###,###,###,##0}", Rd("tb2_H5321")), "0")
        H5322.Text = IIf(Not IsDBNull(Rd("tb2_H5322")), String.Format("{0:###,###,###,##0}", Rd("tb2_H5322")), "0")
        ' Same twelve-decimal ratio format as H5283. The two amount fields before it use the
        ' grouped integer pattern.
        H5323.Text = IIf(Not IsDBNull(Rd("tb2_H5323")), String.Format("{0:0.000000000000}", Rd("tb2_H5323")), "0")

        ' The H5431 group repeats the layout of the H5321 group: two grouped amounts, then a
        ' twelve-decimal ratio.
        H5431.Text = IIf(Not IsDBNull(Rd("tb2_H5431")), String.Format("{0:###,###,###,##0}", Rd("tb2_H5431")), "0")
        H5432.Text = IIf(Not IsDBNull(Rd("tb2_H5432")), String.Format("{0:###,###,###,##0}", Rd("tb2_H5432")), "0")
        ' The 0 before the point forces a leading zero, so 0.000000000001 shows as
        ' "0.000000000001". A small positive value below half of the twelfth place rounds to
        ' "0.000000000000", which still differs from the bare "0" shown for null.
        H5433.Text = IIf(Not IsDBNull(Rd("tb2_H5433")), String.Format("{0:0.000000000000}", Rd("tb2_H5433")), "0")

        ' The H529x group has three amounts and no ratio, and so do the H544x, H531x, H525x, H526x
        ' and H527x groups after it. In each, the third member ends in 4, not 3.
        H5291.Text = IIf(Not IsDBNull(Rd("tb2_H5291")), String.Format("{0:###,###,###,##0}", Rd("tb2_H5291")), "0")
        H5292.Text = IIf(Not IsDBNull(Rd("tb2_H5292")), String.Format("{0:###,###,###,##0}", Rd("tb2_H5292")), "0")
        H5294.Text = IIf(Not IsDBNull(Rd("tb2_H5294")), String.Format("{0:###,###,###,##0}", Rd("tb2_H5294")), "0")

        H5441.Text = IIf(Not IsDBNull(Rd("tb2_H5441")), String.Format("{0:###,###,###,##0}", Rd("tb2_H5441")), "0")
        H5442.Text = IIf(Not IsDBNull(Rd("tb2_H5442")), String.Format("{0:###,###,###,##0}", Rd("tb2_H5442")), "0")
        H5444.Text = IIf(Not IsDBNull(Rd("tb2_H5444")), String.Format("{0:###,###,###,##0}", Rd("tb2_H5444")), "0")

        H5311.Text = IIf(Not IsDBNull(Rd("tb2_H5311")), String.Format("{0:###,###,###,##0}", Rd("tb2_H5311")), "0")
        H5312.Text = IIf(Not IsDBNull(Rd("tb2_H5312")), String.Format("{0:###,###,###,##0}", Rd("tb2_H5312")), "0")
        H5314.Text = IIf(Not IsDBNull(Rd("tb2_H5314")), String.Format("{0:###,###,###,##0}", Rd("tb2_H5314")), "0")

        ' Every field from H5251 to H5274 is a grouped whole number, so a fractional value such as
        ' 2500.7 would show as "2,501".
        H5251.Text = IIf(Not IsDBNull(Rd("tb2_H5251")), String.Format("{0:###,###,###,##0}", Rd("tb2_H5251")), "0")
        H5252.Text = IIf(Not IsDBNull(Rd("tb2_H5252")), String.Format("{0:###,###,###,##0}", Rd("tb2_H5252")), "0")
        H5254.Text = IIf(Not IsDBNull(Rd("tb2_H5254")), String.Format("{0:###,###,###,##0}", Rd("tb2_H5254")), "0")

        H5261.Text = IIf(Not IsDBNull(Rd("tb2_H5261")), String.Format("{0:###,###,###,##0}", Rd("tb2_H5261")), "0")
        H5262.Text = IIf(Not IsDBNull(Rd("tb2_H5262")), String.Format("{0:###,###,###,##0}", Rd("tb2_H5262")), "0")
        H5264.Text = IIf(Not IsDBNull(Rd("tb2_H5264")), String.Format("{0:###,###,###,##0}", Rd("tb2_H5264")), "0")

        H5271.Text = IIf(Not IsDBNull(Rd("tb2_H5271")), String.Format("{0:###,###,###,##0}", Rd("tb2_H5271")), "0")
        H5272.Text = IIf(Not IsDBNull(Rd("tb2_H5272")), String.Format("{0:###,###,###,##0}", Rd("tb2_H5272")), "0")
        H5274.Text = IIf(Not IsDBNull(Rd("tb2_H5274")), String.Format("{0:###,###,###,##0}", Rd("tb2_H5274")), "0")

        ' From H5361 to H5413, each group has three amounts ending in 1, 2 and 3, all in the
        ' grouped integer pattern. Unlike H5323 and H5433, the third member here is not a ratio.
        H5361.Text = IIf(Not IsDBNull(Rd("tb2_H5361")), String.Format("{0:###,###,###,##0}", Rd("tb2_H5361")), "0")
        H5362.Text = IIf(Not IsDBNull(Rd("tb2_H5362")), String.Format("{0:###,###,###,##0}", Rd("tb2_H5362")), "0")
        H5363.Text = IIf(Not IsDBNull(Rd("tb2_H5363")), String.Format("{0:###,###,###,##0}", Rd("tb2_H5363")), "0")

        H5371.Text = IIf(Not IsDBNull(Rd("tb2_H5371")), String.Format("{0:###,###,###,##0}", Rd("tb2_H5371")), "0")
        H5372.Text = IIf(Not IsDBNull(Rd("tb2_H5372")), String.Format("{0:###,###,###,##0}", Rd("tb2_H5372")), "0")
        H5373.Text = IIf(Not IsDBNull(Rd("tb2_H5373")), String.Format("{0:###,###,###,##0}", Rd("tb2_H5373")), "0")

        H5381.Text = IIf(Not IsDBNull(Rd("tb2_H5381")), String.Format("{0:###,###,###,##0}", Rd("tb2_H5381")), "0")
        H5382.Text = IIf(Not IsDBNull(Rd("tb2_H5382")), String.Format("{0:###,###,###,##0}", Rd("tb2_H5382")), "0")
        H5383.Text = IIf(Not IsDBNull(Rd("tb2_H5383")), String.Format("{0:###,###,###,##0}", Rd("tb2_H5383")), "0")

        H5391.Text = IIf(Not IsDBNull(Rd("tb2_H5391")), String.Format("{0:###,###,###,##0}", Rd("tb2_H5391")), "0")
        H5392.Text = IIf(Not IsDBNull(Rd("tb2_H5392")), String.Format("{0:###,###,###,##0}", Rd("tb2_H5392")), "0")
        H5393.Text = IIf(Not IsDBNull(Rd("tb2_H5393")), String.Format("{0:###,###,###,##0}", Rd("tb2_H5393")), "0")


        ' H5401 to H5413 keep the same layout of three grouped amounts per group.
        H5401.Text = IIf(Not IsDBNull(Rd("tb2_H5401")), String.Format("{0:###,###,###,##0}", Rd("tb2_H5401")), "0")
        H5402.Text = IIf(Not IsDBNull(Rd("tb2_H5402")), String.Format("{0:###,###,###,##0}", Rd("tb2_H5402")), "0")
        H5403.Text = IIf(Not IsDBNull(Rd("tb2_H5403")), String.Format("{0:###,###,###,##0}", Rd("tb2_H5403")), "0")

        H5411.Text = IIf(Not IsDBNull(Rd("tb2_H5411")), String.Format("{0:###,###,###,##0}", Rd("tb2_H5411")), "0")
        H5412.Text = IIf(Not IsDBNull(Rd("tb2_H5412")), String.Format("{0:###,###,###,##0}", Rd("tb2_H5412")), "0")
        H5413.Text = IIf(Not IsDBNull(Rd("tb2_H5413")), String.Format("{0:###,###,###,##0}", Rd("tb2_H5413")), "0")

        H5421.Text = IIf(Not IsDBNull(Rd("tb2_H5421")), String.Format("{0:###,###,###,##0}", Rd("tb2_H5421")), "0")
        H5422.Text = IIf(Not IsDBNull(Rd("tb2_H5422")), String.Format("{0:###,###,###,##0}", Rd("tb2_H5422")), "0")
        ' Both H5423 and H5424 use the twelve-decimal ratio format. Amounts and ratios are mixed
        ' within the same group here, so the pattern must be checked line by line when adding a
        ' field.
        H5423.Text = IIf(Not IsDBNull(Rd("tb2_H5423")), String.Format("{0:0.000000000000}", Rd("tb2_H5423")), "0")
        ' H5424 is the only fourth member of a group in this part and uses the same format as
        ' H5423, so 0.25 shows as "0.250000000000".
        H5424.Text = IIf(Not IsDBNull(Rd("tb2_H5424")), String.Format("{0:0.000000000000}", Rd("tb2_H5424")), "0")

        ' H5471 to H5501 are single amounts, each with its own tens digit, rather than groups of
        ' three.
        H5471.Text = IIf(Not IsDBNull(Rd("tb2_H5471")), String.Format("{0:###,###,###,##0}", Rd("tb2_H5471")), "0")
        H5481.Text = IIf(Not IsDBNull(Rd("tb2_H5481")), String.Format("{0:###,###,###,##0}", Rd("tb2_H5481")), "0")
        H5491.Text = IIf(Not IsDBNull(Rd("tb2_H5491")), String.Format("{0:###,###,###,##0}", Rd("tb2_H5491")), "0")
        H5501.Text = IIf(Not IsDBNull(Rd("tb2_H5501")), String.Format("{0:###,###,###,##0}", Rd("tb2_H5501")), "0")
        H5502.Text = IIf(Not IsDBNull(Rd("tb2_H5502")), String.Format("{0:###,###,###,##0}", Rd("tb2_H5502")), "0")
        ' Five decimals with grouping: 1234.5 shows as "1,234.50000" and 0 as "0.00000". This
        ' pattern is used only here; the neighbouring ratio in H5504 uses twelve decimals without
        ' grouping.
        H5503.Text = IIf(Not IsDBNull(Rd("tb2_H5503")), String.Format("{0:#,###,##0.00000}", Rd("tb2_H5503")), "0")
        ' The twelve-decimal pattern has no grouping, so 1.5 shows as "1.500000000000" right
        ' beside H5503, which groups its digits.
        H5504.Text = IIf(Not IsDBNull(Rd("tb2_H5504")), String.Format("{0:0.000000000000}", Rd("tb2_H5504")), "0")

        ' H5511, H5521 and H5531 are the last display fields. Each is a grouped whole number with
        ' a "0" fallback.
        H5511.Text = IIf(Not IsDBNull(Rd("tb2_H5511")), String.Format("{0:###,###,###,##0}", Rd("tb2_H5511")), "0")
        H5521.Text = IIf(Not IsDBNull(Rd("tb2_H5521")), String.Format("{0:###,###,###,##0}", Rd("tb2_H5521")), "0")
        H5531.Text = IIf(Not IsDBNull(Rd("tb2_H5531")), String.Format("{0:###,###,###,##0}", Rd("tb2_H5531")), "0")

        ' Slot 0 is set to an empty string. Slots 1 and 2 take the version stamps of the tb1 and
        ' tb2 sides of this same row, so a later save can compare them with the current stamps and
        ' notice a change made after this load.
        gupdchk(0) = ""
        ' Unlike every display field above, the version stamps get no IsDBNull test. Whatever the
        ' row holds is assigned as it comes, and the lookup still throws if the alias is missing.
        gupdchk(1) = Rd("tb1_UPDCHK")
        ' Slot 2 takes the tb2 side's stamp from the same result row as slot 1. Both stamps
        ' therefore belong to the single read that filled the controls.
        gupdchk(2) = Rd("tb2_UPDCHK")
        ' This runs only after every display assignment above has succeeded. If any earlier line
        ' throws, the session keeps whatever UpdChk held before this call.
        Session("UpdChk") = gupdchk

        ' Reaching this line means every name lookup, date parse and cm call above has succeeded,
        ' and the session now holds the stamps from this row.
        Return True
    End Function

End Class
