Imports System.Data.Odbc
Imports iTextSharp.text
Imports iTextSharp.text.pdf

Partial Public Class H0701画
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Copies one row of the reader onto the page controls. The reader must already be positioned
    ''' on a row. Its columns must carry the tb1_ and tb2_ aliases used below. A missing alias
    ''' throws at the lookup rather than leaving the field blank. Nothing is written to the database
    ''' here.
    ''' </summary>
    Private Function Gamen_Set(ByVal Rd As OdbcDataReader) As Boolean
        ' Whole-number format with group separators. No format provider is passed, so it renders
        ' in the current thread culture. 1234567 shows "1,234,567", and 0 shows "0" because the
        ' final 0 forces one digit. Any fraction is rounded off, so 12.6 shows "13". A null column
        ' also shows "0", so null and zero look the same here.
        H1021.Text = IIf(Not IsDBNull(Rd("tb1_H1021")), String.Format("{0:###,###,###,##0}", Rd("tb1_H1021")), "0")
        ' Four-decimal format: 0.5 shows as "0.5000" and 1234.5 as "1234.5000", since this pattern
        ' has no group separator. 0.33333 is cut to four places as "0.3333". A null shows "0", not
        ' "0.0000", so on screen a missing value and a stored zero look different.
        H1022.Text = IIf(Not IsDBNull(Rd("tb1_H1022")), String.Format("{0:##0.0000}", Rd("tb1_H1022")), "0")
        ' H1023 uses the same whole-number pattern as H1021, so a negative value keeps its sign in
        ' front of the grouped digits: -1234567 shows "-1,234,567". A value wider than the
        ' pattern's twelve digit places is not cut off. 1234567890123 still shows
        ' "1,234,567,890,123", with the separator repeated for each extra group of three.
        H1023.Text = IIf(Not IsDBNull(Rd("tb1_H1023")), String.Format("{0:###,###,###,##0}", Rd("tb1_H1023")), "0")
        ' As in the 021 to 023 triple above, only the middle column of the 031 to 033 triple takes
        ' four decimals.
        H1031.Text = IIf(Not IsDBNull(Rd("tb1_H1031")), String.Format("{0:###,###,###,##0}", Rd("tb1_H1031")), "0")
        ' The decimal mark in the four-decimal pattern also comes from the thread culture. Under a
        ' culture that writes decimals with a comma, 0.5 shows as "0,5000". Anything that parses
        ' these boxes back into numbers has to use the same culture, or it will misread them.
        H1032.Text = IIf(Not IsDBNull(Rd("tb1_H1032")), String.Format("{0:##0.0000}", Rd("tb1_H1032")), "0")
        ' Each line tests its column and then reads it again through Rd(name), a lookup by name.
        ' The same column is fetched twice, and columns are visited in this method's order rather
        ' than the reader's. That relies on the reader allowing random access by name. A reader
        ' opened with CommandBehavior.SequentialAccess only moves forward through its columns, and
        ' would not allow this.
        H1033.Text = IIf(Not IsDBNull(Rd("tb1_H1033")), String.Format("{0:###,###,###,##0}", Rd("tb1_H1033")), "0")
        ' Each numbered row group, 01 to 09, reads six columns: 040, 041, 042, 043, 046 and 047,
        ' with no 044 or 045. The 040 column goes on screen as stored, without formatting, and a
        ' null leaves it blank rather than "0". The IIf result is an Object, so this assignment
        ' relies on implicit conversion to String.
        H104001.Text = IIf(Not IsDBNull(Rd("tb1_H104001")), Rd("tb1_H104001"), "")
        ' Within a row group, 041, 043 and 047 use the grouped whole-number format, and 042 and
        ' 046 use the four-decimal one. A column added to a group needs its format picked the same
        ' way, or its text will not line up with its neighbours.
        H104101.Text = IIf(Not IsDBNull(Rd("tb1_H104101")), String.Format("{0:###,###,###,##0}", Rd("tb1_H104101")), "0")
        ' String.Format applies a numeric pattern only when the value is a number. If the driver
        ' returns a column as text, such as "12345", the text is shown as it is, without
        ' separators or added decimals. These patterns therefore depend on the query returning the
        ' columns with numeric types.
        H104201.Text = IIf(Not IsDBNull(Rd("tb1_H104201")), String.Format("{0:##0.0000}", Rd("tb1_H104201")), "0")
        ' The 043 column gets the same grouped whole-number format as 041. A null here shows "0",
        ' unlike the 040 text at the head of the group, which shows nothing.
        H104301.Text = IIf(Not IsDBNull(Rd("tb1_H104301")), String.Format("{0:###,###,###,##0}", Rd("tb1_H104301")), "0")
        ' In the four-decimal pattern, the "0" before the point keeps a leading zero for values
        ' below one. So 0.0125 shows "0.0125", not ".0125".
        H104601.Text = IIf(Not IsDBNull(Rd("tb1_H104601")), String.Format("{0:##0.0000}", Rd("tb1_H104601")), "0")
        ' Like 041 and 043, the 047 column shows whole numbers only. A stored 0.4 rounds to "0"
        ' and cannot be told apart from a null on screen.
        H104701.Text = IIf(Not IsDBNull(Rd("tb1_H104701")), String.Format("{0:###,###,###,##0}", Rd("tb1_H104701")), "0")
        ' Each line names its control and its alias separately. The digits before the last two
        ' name the column, and the last two name the row group, so H104002 is column 040 of group
        ' 02. A copied line must have both suffixes changed together, or one group's value lands
        ' in another group's box.
        H104002.Text = IIf(Not IsDBNull(Rd("tb1_H104002")), Rd("tb1_H104002"), "")
        H104102.Text = IIf(Not IsDBNull(Rd("tb1_H104102")), String.Format("{0:###,###,###,##0}", Rd("tb1_H104102")), "0")
        H104202.Text = IIf(Not IsDBNull(Rd("tb1_H104202")), String.Format("{0:##0.0000}", Rd("tb1_H104202")), "0")
        H104302.Text = IIf(Not IsDBNull(Rd("tb1_H104302")), String.Format("{0:###,###,###,##0}", Rd("tb1_H104302")), "0")
        H104602.Text = IIf(Not IsDBNull(Rd("tb1_H104602")), String.Format("{0:##0.0000}", Rd("tb1_H104602")), "0")
        H104702.Text = IIf(Not IsDBNull(Rd("tb1_H104702")), String.Format("{0:###,###,###,##0}", Rd("tb1_H104702")), "0")
        ' If the 040 column comes back as a number, the implicit conversion writes it without
        ' grouping or padding. 1234 shows "1234" here, while a 041 box holding the same value
        ' shows "1,234".
        H104003.Text = IIf(Not IsDBNull(Rd("tb1_H104003")), Rd("tb1_H104003"), "")
        H104103.Text = IIf(Not IsDBNull(Rd("tb1_H104103")), String.Format("{0:###,###,###,##0}", Rd("tb1_H104103")), "0")
        H104203.Text = IIf(Not IsDBNull(Rd("tb1_H104203")), String.Format("{0:##0.0000}", Rd("tb1_H104203")), "0")
        H104303.Text = IIf(Not IsDBNull(Rd("tb1_H104303")), String.Format("{0:###,###,###,##0}", Rd("tb1_H104303")), "0")
        H104603.Text = IIf(Not IsDBNull(Rd("tb1_H104603")), String.Format("{0:##0.0000}", Rd("tb1_H104603")), "0")
        H104703.Text = IIf(Not IsDBNull(Rd("tb1_H104703")), String.Format("{0:###,###,###,##0}", Rd("tb1_H104703")), "0")
        ' The groups are written in numeric order, but no line depends on another. Each assignment
        ' reads only its own column and sets only its own control, so groups can be reordered
        ' without changing the result.
        H104004.Text = IIf(Not IsDBNull(Rd("tb1_H104004")), Rd("tb1_H104004"), "")
        H104104.Text = IIf(Not IsDBNull(Rd("tb1_H104104")), String.Format("{0:###,###,###,##0}", Rd("tb1_H104104")), "0")
        H104204.Text = IIf(Not IsDBNull(Rd("tb1_H104204")), String.Format("{0:##0.0000}", Rd("tb1_H104204")), "0")
        H104304.Text = IIf(Not IsDBNull(Rd("tb1_H104304")), String.Format("{0:###,###,###,##0}", Rd("tb1_H104304")), "0")
        ' A non-zero 046 value smaller than 0.00005, such as 0.00004, rounds to "0.0000". It then
        ' looks like a stored zero, but it still differs from the "0" shown for a null.
        H104604.Text = IIf(Not IsDBNull(Rd("tb1_H104604")), String.Format("{0:##0.0000}", Rd("tb1_H104604")), "0")
        H104704.Text = IIf(Not IsDBNull(Rd("tb1_H104704")), String.Format("{0:###,###,###,##0}", Rd("tb1_H104704")), "0")
        ' A group whose columns are all null still renders. Its 040 box is empty and each of its
        ' five numeric boxes shows "0", so an empty group cannot be told apart from a group of
        ' zeros except by the 040 text.
        H104005.Text = IIf(Not IsDBNull(Rd("tb1_H104005")), Rd("tb1_H104005"), "")
        H104105.Text = IIf(Not IsDBNull(Rd("tb1_H104105")), String.Format("{0:###,###,###,##0}", Rd("tb1_H104105")), "0")
        H104205.Text = IIf(Not IsDBNull(Rd("tb1_H104205")), String.Format("{0:##0.0000}", Rd("tb1_H104205")), "0")
        H104305.Text = IIf(Not IsDBNull(Rd("tb1_H104305")), String.Format("{0:###,###,###,##0}", Rd("tb1_H104305")), "0")
        H104605.Text = IIf(Not IsDBNull(Rd("tb1_H104605")), String.Format("{0:##0.0000}", Rd("tb1_H104605")), "0")
        H104705.Text = IIf(Not IsDBNull(Rd("tb1_H104705")), String.Format("{0:###,###,###,##0}", Rd("tb1_H104705")), "0")
        H104006.Text = IIf(Not IsDBNull(Rd("tb1_H104006")), Rd("tb1_H104006"), "")
        H104106.Text = IIf(Not IsDBNull(Rd("tb1_H104106")), String.Format("{0:###,###,###,##0}", Rd("tb1_H104106")), "0")
        H104206.Text = IIf(Not IsDBNull(Rd("tb1_H104206")), String.Format("{0:##0.0000}", Rd("tb1_H104206")), "0")
        H104306.Text = IIf(Not IsDBNull(Rd("tb1_H104306")), String.Format("{0:###,###,###,##0}", Rd("tb1_H104306")), "0")
        H104606.Text = IIf(Not IsDBNull(Rd("tb1_H104606")), String.Format("{0:##0.0000}", Rd("tb1_H104606")), "0")
        H104706.Text = IIf(Not IsDBNull(Rd("tb1_H104706")), String.Format("{0:###,###,###,##0}", Rd("tb1_H104706")), "0")
        H104007.Text = IIf(Not IsDBNull(Rd("tb1_H104007")), Rd("tb1_H104007"), "")
        H104107.Text = IIf(Not IsDBNull(Rd("tb1_H104107")), String.Format("{0:###,###,###,##0}", Rd("tb1_H104107")), "0")
        H104207.Text = IIf(Not IsDBNull(Rd("tb1_H104207")), String.Format("{0:##0.0000}", Rd("tb1_H104207")), "0")
        H104307.Text = IIf(Not IsDBNull(Rd("tb1_H104307")), String.Format("{0:###,###,###,##0}", Rd("tb1_H104307")), "0")
        H104607.Text = IIf(Not IsDBNull(Rd("tb1_H104607")), String.Format("{0:##0.0000}", Rd("tb1_H104607")), "0")
        H104707.Text = IIf(Not IsDBNull(Rd("tb1_H104707")), String.Format("{0:###,###,###,##0}", Rd("tb1_H104707")), "0")
        H104008.Text = IIf(Not IsDBNull(Rd("tb1_H104008")), Rd("tb1_H104008"), "")
        H104108.Text = IIf(Not IsDBNull(Rd("tb1_H104108")), String.Format("{0:###,###,###,##0}", Rd("tb1_H104108")), "0")
        H104208.Text = IIf(Not IsDBNull(Rd("tb1_H104208")), String.Format("{0:##0.0000}", Rd("tb1_H104208")), "0")
        H104308.Text = IIf(Not IsDBNull(Rd("tb1_H104308")), String.Format("{0:###,###,###,##0}", Rd("tb1_H104308")), "0")
        H104608.Text = IIf(Not IsDBNull(Rd("tb1_H104608")), String.Format("{0:##0.0000}", Rd("tb1_H104608")), "0")
        H104708.Text = IIf(Not IsDBNull(Rd("tb1_H104708")), String.Format("{0:###,###,###,##0}", Rd("tb1_H104708")), "0")
        ' Group 09 is the last H1 row group read here. No alias ending in 10 is requested, so the
        ' query does not need to supply one for H1.
        H104009.Text = IIf(Not IsDBNull(Rd("tb1_H104009")), Rd("tb1_H104009"), "")
        H104109.Text = IIf(Not IsDBNull(Rd("tb1_H104109")), String.Format("{0:###,###,###,##0}", Rd("tb1_H104109")), "0")
        H104209.Text = IIf(Not IsDBNull(Rd("tb1_H104209")), String.Format("{0:##0.0000}", Rd("tb1_H104209")), "0")
        H104309.Text = IIf(Not IsDBNull(Rd("tb1_H104309")), String.Format("{0:###,###,###,##0}", Rd("tb1_H104309")), "0")
        H104609.Text = IIf(Not IsDBNull(Rd("tb1_H104609")), String.Format("{0:##0.0000}", Rd("tb1_H104609")), "0")
        H104709.Text = IIf(Not IsDBNull(Rd("tb1_H104709")), String.Format("{0:###,###,###,##0}", Rd("tb1_H104709")), "0")

        ' The six fields 71, 73, 77, 81, 83 and 87 repeat in the same shape for every section. All
        ' use the whole-number format, and a null shows "0" as in the detail rows.
        H1171.Text = IIf(Not IsDBNull(Rd("tb1_H1171")), String.Format("{0:###,###,###,##0}", Rd("tb1_H1171")), "0")
        H1173.Text = IIf(Not IsDBNull(Rd("tb1_H1173")), String.Format("{0:###,###,###,##0}", Rd("tb1_H1173")), "0")
        H1177.Text = IIf(Not IsDBNull(Rd("tb1_H1177")), String.Format("{0:###,###,###,##0}", Rd("tb1_H1177")), "0")
        ' None of these six values is computed from the detail rows. Each is read ready-made from
        ' its own column, so the page shows whatever the query returns, even if it does not match
        ' the details above it.
        H1181.Text = IIf(Not IsDBNull(Rd("tb1_H1181")), String.Format("{0:###,###,###,##0}", Rd("tb1_H1181")), "0")
        H1183.Text = IIf(Not IsDBNull(Rd("tb1_H1183")), String.Format("{0:###,###,###,##0}", Rd("tb1_H1183")), "0")
        H1187.Text = IIf(Not IsDBNull(Rd("tb1_H1187")), String.Format("{0:###,###,###,##0}", Rd("tb1_H1187")), "0")


        ' This block mixes IIf and If. IIf always evaluates both arguments, so on the IIf lines
        ' String.Format runs even for DBNull, which formats as an empty string that is then
        ' discarded. The 割合区分 labels use If, which short-circuits, so cm.割合区分表示 is only ever
        ' called with a non-null value. Switching those lines to IIf would pass it DBNull as well.
        H2021.Text = IIf(Not IsDBNull(Rd("tb1_H2021")), String.Format("{0:###,###,###,##0}", Rd("tb1_H2021")), "0")
        ' As in H1, only the middle column of each header triple, here H2022 and H2032, takes four
        ' decimals. The outer ones, H2021, H2023, H2031 and H2033, are whole numbers.
        H2022.Text = IIf(Not IsDBNull(Rd("tb1_H2022")), String.Format("{0:##0.0000}", Rd("tb1_H2022")), "0")
        H2023.Text = IIf(Not IsDBNull(Rd("tb1_H2023")), String.Format("{0:###,###,###,##0}", Rd("tb1_H2023")), "0")
        H2031.Text = IIf(Not IsDBNull(Rd("tb1_H2031")), String.Format("{0:###,###,###,##0}", Rd("tb1_H2031")), "0")
        H2032.Text = IIf(Not IsDBNull(Rd("tb1_H2032")), String.Format("{0:##0.0000}", Rd("tb1_H2032")), "0")
        H2033.Text = IIf(Not IsDBNull(Rd("tb1_H2033")), String.Format("{0:###,###,###,##0}", Rd("tb1_H2033")), "0")

        割合区分01.Text = If(Not IsDBNull(Rd("tb1_H200101")), cm.割合区分表示(Rd("tb1_H200101")), "")
        ' In H2, each row group is preceded by its 割合区分 label. That label is blank when null, like
        ' the 040 column here.
        H204001.Text = IIf(Not IsDBNull(Rd("tb1_H204001")), Rd("tb1_H204001"), "")
        ' Within each H2 group, 041 to 047 keep the same format split as in H1. The group's label,
        ' its 040 text and its numbers all come from tb1_ columns of the same row.
        H204101.Text = IIf(Not IsDBNull(Rd("tb1_H204101")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204101")), "0")
        H204201.Text = IIf(Not IsDBNull(Rd("tb1_H204201")), String.Format("{0:##0.0000}", Rd("tb1_H204201")), "0")
        H204301.Text = IIf(Not IsDBNull(Rd("tb1_H204301")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204301")), "0")
        H204601.Text = IIf(Not IsDBNull(Rd("tb1_H204601")), String.Format("{0:##0.0000}", Rd("tb1_H204601")), "0")
        H204701.Text = IIf(Not IsDBNull(Rd("tb1_H204701")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204701")), "0")

        割合区分02.Text = If(Not IsDBNull(Rd("tb1_H200102")), cm.割合区分表示(Rd("tb1_H200102")), "")
        ' The label set just before this line reads H200102, and its last two digits match this
        ' group's suffix 02. When groups are added or removed, the label line and the six field
        ' lines must move together to stay paired.
        H204002.Text = IIf(Not IsDBNull(Rd("tb1_H204002")), Rd("tb1_H204002"), "")
        H204102.Text = IIf(Not IsDBNull(Rd("tb1_H204102")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204102")), "0")
        H204202.Text = IIf(Not IsDBNull(Rd("tb1_H204202")), String.Format("{0:##0.0000}", Rd("tb1_H204202")), "0")
        H204302.Text = IIf(Not IsDBNull(Rd("tb1_H204302")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204302")), "0")
        H204602.Text = IIf(Not IsDBNull(Rd("tb1_H204602")), String.Format("{0:##0.0000}", Rd("tb1_H204602")), "0")
        H204702.Text = IIf(Not IsDBNull(Rd("tb1_H204702")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204702")), "0")

        割合区分03.Text = If(Not IsDBNull(Rd("tb1_H200103")), cm.割合区分表示(Rd("tb1_H200103")), "")
        ' The label test and the field tests are independent. A null H2001 column blanks only its
        ' label, and the group's numbers still show. Numbers that are all null still leave a
        ' non-null label in place.
        H204003.Text = IIf(Not IsDBNull(Rd("tb1_H204003")), Rd("tb1_H204003"), "")
        H204103.Text = IIf(Not IsDBNull(Rd("tb1_H204103")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204103")), "0")
        H204203.Text = IIf(Not IsDBNull(Rd("tb1_H204203")), String.Format("{0:##0.0000}", Rd("tb1_H204203")), "0")
        H204303.Text = IIf(Not IsDBNull(Rd("tb1_H204303")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204303")), "0")
        H204603.Text = IIf(Not IsDBNull(Rd("tb1_H204603")), String.Format("{0:##0.0000}", Rd("tb1_H204603")), "0")
        H204703.Text = IIf(Not IsDBNull(Rd("tb1_H204703")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204703")), "0")

        割合区分04.Text = If(Not IsDBNull(Rd("tb1_H200104")), cm.割合区分表示(Rd("tb1_H200104")), "")
        H204004.Text = IIf(Not IsDBNull(Rd("tb1_H204004")), Rd("tb1_H204004"), "")
        H204104.Text = IIf(Not IsDBNull(Rd("tb1_H204104")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204104")), "0")
        H204204.Text = IIf(Not IsDBNull(Rd("tb1_H204204")), String.Format("{0:##0.0000}", Rd("tb1_H204204")), "0")
        H204304.Text = IIf(Not IsDBNull(Rd("tb1_H204304")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204304")), "0")
        H204604.Text = IIf(Not IsDBNull(Rd("tb1_H204604")), String.Format("{0:##0.0000}", Rd("tb1_H204604")), "0")
        H204704.Text = IIf(Not IsDBNull(Rd("tb1_H204704")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204704")), "0")

        割合区分05.Text = If(Not IsDBNull(Rd("tb1_H200105")), cm.割合区分表示(Rd("tb1_H200105")), "")
        ' The label's value goes to cm.割合区分表示 as the Object returned by the reader, not as text.
        ' Whatever type the query gives the H2001 columns is the type that call receives.
        H204005.Text = IIf(Not IsDBNull(Rd("tb1_H204005")), Rd("tb1_H204005"), "")
        H204105.Text = IIf(Not IsDBNull(Rd("tb1_H204105")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204105")), "0")
        H204205.Text = IIf(Not IsDBNull(Rd("tb1_H204205")), String.Format("{0:##0.0000}", Rd("tb1_H204205")), "0")
        H204305.Text = IIf(Not IsDBNull(Rd("tb1_H204305")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204305")), "0")
        H204605.Text = IIf(Not IsDBNull(Rd("tb1_H204605")), String.Format("{0:##0.0000}", Rd("tb1_H204605")), "0")
        H204705.Text = IIf(Not IsDBNull(Rd("tb1_H204705")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204705")), "0")

        割合区分06.Text = If(Not IsDBNull(Rd("tb1_H200106")), cm.割合区分表示(Rd("tb1_H200106")), "")
        H204006.Text = IIf(Not IsDBNull(Rd("tb1_H204006")), Rd("tb1_H204006"), "")
        H204106.Text = IIf(Not IsDBNull(Rd("tb1_H204106")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204106")), "0")
        H204206.Text = IIf(Not IsDBNull(Rd("tb1_H204206")), String.Format("{0:##0.0000}", Rd("tb1_H204206")), "0")
        H204306.Text = IIf(Not IsDBNull(Rd("tb1_H204306")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204306")), "0")
        H204606.Text = IIf(Not IsDBNull(Rd("tb1_H204606")), String.Format("{0:##0.0000}", Rd("tb1_H204606")), "0")
        H204706.Text = IIf(Not IsDBNull(Rd("tb1_H204706")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204706")), "0")

        割合区分07.Text = If(Not IsDBNull(Rd("tb1_H200107")), cm.割合区分表示(Rd("tb1_H200107")), "")
        ' Because If short-circuits, a row where every H2001 column is null calls cm.割合区分表示 zero
        ' times. A row with all nine present calls it nine times, once per label.
        H204007.Text = IIf(Not IsDBNull(Rd("tb1_H204007")), Rd("tb1_H204007"), "")
        H204107.Text = IIf(Not IsDBNull(Rd("tb1_H204107")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204107")), "0")
        H204207.Text = IIf(Not IsDBNull(Rd("tb1_H204207")), String.Format("{0:##0.0000}", Rd("tb1_H204207")), "0")
        H204307.Text = IIf(Not IsDBNull(Rd("tb1_H204307")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204307")), "0")
        H204607.Text = IIf(Not IsDBNull(Rd("tb1_H204607")), String.Format("{0:##0.0000}", Rd("tb1_H204607")), "0")
        H204707.Text = IIf(Not IsDBNull(Rd("tb1_H204707")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204707")), "0")

        割合区分08.Text = If(Not IsDBNull(Rd("tb1_H200108")), cm.割合区分表示(Rd("tb1_H200108")), "")
        H204008.Text = IIf(Not IsDBNull(Rd("tb1_H204008")), Rd("tb1_H204008"), "")
        H204108.Text = IIf(Not IsDBNull(Rd("tb1_H204108")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204108")), "0")
        H204208.Text = IIf(Not IsDBNull(Rd("tb1_H204208")), String.Format("{0:##0.0000}", Rd("tb1_H204208")), "0")
        H204308.Text = IIf(Not IsDBNull(Rd("tb1_H204308")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204308")), "0")
        H204608.Text = IIf(Not IsDBNull(Rd("tb1_H204608")), String.Format("{0:##0.0000}", Rd("tb1_H204608")), "0")
        H204708.Text = IIf(Not IsDBNull(Rd("tb1_H204708")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204708")), "0")

        割合区分09.Text = If(Not IsDBNull(Rd("tb1_H200109")), cm.割合区分表示(Rd("tb1_H200109")), "")
        ' Group 09 closes the H2 details as it does for H1. The labels 割合区分01 to 09 exist only for
        ' H2. H1, H3 and H4 have no label lines in this method.
        H204009.Text = IIf(Not IsDBNull(Rd("tb1_H204009")), Rd("tb1_H204009"), "")
        H204109.Text = IIf(Not IsDBNull(Rd("tb1_H204109")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204109")), "0")
        H204209.Text = IIf(Not IsDBNull(Rd("tb1_H204209")), String.Format("{0:##0.0000}", Rd("tb1_H204209")), "0")
        H204309.Text = IIf(Not IsDBNull(Rd("tb1_H204309")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204309")), "0")
        H204609.Text = IIf(Not IsDBNull(Rd("tb1_H204609")), String.Format("{0:##0.0000}", Rd("tb1_H204609")), "0")
        H204709.Text = IIf(Not IsDBNull(Rd("tb1_H204709")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204709")), "0")

        ' Same six-field set as in H1, with the same format and null handling.
        H2171.Text = IIf(Not IsDBNull(Rd("tb1_H2171")), String.Format("{0:###,###,###,##0}", Rd("tb1_H2171")), "0")
        ' H2's six-field set still reads tb1_ columns. The switch to the tb2_ prefix comes only
        ' after the last of these six.
        H2173.Text = IIf(Not IsDBNull(Rd("tb1_H2173")), String.Format("{0:###,###,###,##0}", Rd("tb1_H2173")), "0")
        H2177.Text = IIf(Not IsDBNull(Rd("tb1_H2177")), String.Format("{0:###,###,###,##0}", Rd("tb1_H2177")), "0")
        H2181.Text = IIf(Not IsDBNull(Rd("tb1_H2181")), String.Format("{0:###,###,###,##0}", Rd("tb1_H2181")), "0")
        H2183.Text = IIf(Not IsDBNull(Rd("tb1_H2183")), String.Format("{0:###,###,###,##0}", Rd("tb1_H2183")), "0")
        H2187.Text = IIf(Not IsDBNull(Rd("tb1_H2187")), String.Format("{0:###,###,###,##0}", Rd("tb1_H2187")), "0")

        ' From here on, every column comes from the tb2_ side of the row. The query must therefore
        ' return both sets of columns in one row, or every lookup below fails.
        H3021.Text = IIf(Not IsDBNull(Rd("tb2_H3021")), String.Format("{0:###,###,###,##0}", Rd("tb2_H3021")), "0")
        ' H3 opens with the same 021 to 033 header as H1 and H2. Here too, only H3022 and H3032
        ' take four decimals.
        H3022.Text = IIf(Not IsDBNull(Rd("tb2_H3022")), String.Format("{0:##0.0000}", Rd("tb2_H3022")), "0")
        H3023.Text = IIf(Not IsDBNull(Rd("tb2_H3023")), String.Format("{0:###,###,###,##0}", Rd("tb2_H3023")), "0")
        H3031.Text = IIf(Not IsDBNull(Rd("tb2_H3031")), String.Format("{0:###,###,###,##0}", Rd("tb2_H3031")), "0")
        H3032.Text = IIf(Not IsDBNull(Rd("tb2_H3032")), String.Format("{0:##0.0000}", Rd("tb2_H3032")), "0")
        H3033.Text = IIf(Not IsDBNull(Rd("tb2_H3033")), String.Format("{0:###,###,###,##0}", Rd("tb2_H3033")), "0")
        ' Sections H3 and H4 have row groups 01 to 07 only, while H1 and H2 run to 09. Code that
        ' walks the groups by number must stop at 07 for these two.
        H304001.Text = IIf(Not IsDBNull(Rd("tb2_H304001")), Rd("tb2_H304001"), "")
        ' Unlike H2, the H3 groups have no 割合区分 label. Each group starts directly with its 040
        ' text and is followed by the five numeric columns.
        H304101.Text = IIf(Not IsDBNull(Rd("tb2_H304101")), String.Format("{0:###,###,###,##0}", Rd("tb2_H304101")), "0")
        H304201.Text = IIf(Not IsDBNull(Rd("tb2_H304201")), String.Format("{0:##0.0000}", Rd("tb2_H304201")), "0")
        H304301.Text = IIf(Not IsDBNull(Rd("tb2_H304301")), String.Format("{0:###,###,###,##0}", Rd("tb2_H304301")), "0")
        H304601.Text = IIf(Not IsDBNull(Rd("tb2_H304601")), String.Format("{0:##0.0000}", Rd("tb2_H304601")), "0")
        H304701.Text = IIf(Not IsDBNull(Rd("tb2_H304701")), String.Format("{0:###,###,###,##0}", Rd("tb2_H304701")), "0")
        H304002.Text = IIf(Not IsDBNull(Rd("tb2_H304002")), Rd("tb2_H304002"), "")
        H304102.Text = IIf(Not IsDBNull(Rd("tb2_H304102")), String.Format("{0:###,###,###,##0}", Rd("tb2_H304102")), "0")
        H304202.Text = IIf(Not IsDBNull(Rd("tb2_H304202")), String.Format("{0:##0.0000}", Rd("tb2_H304202")), "0")
        H304302.Text = IIf(Not IsDBNull(Rd("tb2_H304302")), String.Format("{0:###,###,###,##0}", Rd("tb2_H304302")), "0")
        H304602.Text = IIf(Not IsDBNull(Rd("tb2_H304602")), String.Format("{0:##0.0000}", Rd("tb2_H304602")), "0")
        H304702.Text = IIf(Not IsDBNull(Rd("tb2_H304702")), String.Format("{0:###,###,###,##0}", Rd("tb2_H304702")), "0")
        H304003.Text = IIf(Not IsDBNull(Rd("tb2_H304003")), Rd("tb2_H304003"), "")
        H304103.Text = IIf(Not IsDBNull(Rd("tb2_H304103")), String.Format("{0:###,###,###,##0}", Rd("tb2_H304103")), "0")
        H304203.Text = IIf(Not IsDBNull(Rd("tb2_H304203")), String.Format("{0:##0.0000}", Rd("tb2_H304203")), "0")
        H304303.Text = IIf(Not IsDBNull(Rd("tb2_H304303")), String.Format("{0:###,###,###,##0}", Rd("tb2_H304303")), "0")
        H304603.Text = IIf(Not IsDBNull(Rd("tb2_H304603")), String.Format("{0:##0.0000}", Rd("tb2_H304603")), "0")
        H304703.Text = IIf(Not IsDBNull(Rd("tb2_H304703")), String.Format("{0:###,###,###,##0}", Rd("tb2_H304703")), "0")
        H304004.Text = IIf(Not IsDBNull(Rd("tb2_H304004")), Rd("tb2_H304004"), "")
        ' When every tb2_ column in the row is null, H3 and H4 show blank 040 boxes and "0"
        ' everywhere else, without failing. Only the tb2_UPDCHK read at the end takes the column
        ' without a null test.
        H304104.Text = IIf(Not IsDBNull(Rd("tb2_H304104")), String.Format("{0:###,###,###,##0}", Rd("tb2_H304104")), "0")
        H304204.Text = IIf(Not IsDBNull(Rd("tb2_H304204")), String.Format("{0:##0.0000}", Rd("tb2_H304204")), "0")
        H304304.Text = IIf(Not IsDBNull(Rd("tb2_H304304")), String.Format("{0:###,###,###,##0}", Rd("tb2_H304304")), "0")
        H304604.Text = IIf(Not IsDBNull(Rd("tb2_H304604")), String.Format("{0:##0.0000}", Rd("tb2_H304604")), "0")
        H304704.Text = IIf(Not IsDBNull(Rd("tb2_H304704")), String.Format("{0:###,###,###,##0}", Rd("tb2_H304704")), "0")
        H304005.Text = IIf(Not IsDBNull(Rd("tb2_H304005")), Rd("tb2_H304005"), "")
        H304105.Text = IIf(Not IsDBNull(Rd("tb2_H304105")), String.Format("{0:###,###,###,##0}", Rd("tb2_H304105")), "0")
        H304205.Text = IIf(Not IsDBNull(Rd("tb2_H304205")), String.Format("{0:##0.0000}", Rd("tb2_H304205")), "0")
        H304305.Text = IIf(Not IsDBNull(Rd("tb2_H304305")), String.Format("{0:###,###,###,##0}", Rd("tb2_H304305")), "0")
        H304605.Text = IIf(Not IsDBNull(Rd("tb2_H304605")), String.Format("{0:##0.0000}", Rd("tb2_H304605")), "0")
        H304705.Text = IIf(Not IsDBNull(Rd("tb2_H304705")), String.Format("{0:###,###,###,##0}", Rd("tb2_H304705")), "0")
        H304006.Text = IIf(Not IsDBNull(Rd("tb2_H304006")), Rd("tb2_H304006"), "")
        H304106.Text = IIf(Not IsDBNull(Rd("tb2_H304106")), String.Format("{0:###,###,###,##0}", Rd("tb2_H304106")), "0")
        H304206.Text = IIf(Not IsDBNull(Rd("tb2_H304206")), String.Format("{0:##0.0000}", Rd("tb2_H304206")), "0")
        H304306.Text = IIf(Not IsDBNull(Rd("tb2_H304306")), String.Format("{0:###,###,###,##0}", Rd("tb2_H304306")), "0")
        H304606.Text = IIf(Not IsDBNull(Rd("tb2_H304606")), String.Format("{0:##0.0000}", Rd("tb2_H304606")), "0")
        H304706.Text = IIf(Not IsDBNull(Rd("tb2_H304706")), String.Format("{0:###,###,###,##0}", Rd("tb2_H304706")), "0")
        ' Group 07 is the last H3 group. An alias such as tb2_H304008 is never requested here.
        H304007.Text = IIf(Not IsDBNull(Rd("tb2_H304007")), Rd("tb2_H304007"), "")
        H304107.Text = IIf(Not IsDBNull(Rd("tb2_H304107")), String.Format("{0:###,###,###,##0}", Rd("tb2_H304107")), "0")
        H304207.Text = IIf(Not IsDBNull(Rd("tb2_H304207")), String.Format("{0:##0.0000}", Rd("tb2_H304207")), "0")
        H304307.Text = IIf(Not IsDBNull(Rd("tb2_H304307")), String.Format("{0:###,###,###,##0}", Rd("tb2_H304307")), "0")
        H304607.Text = IIf(Not IsDBNull(Rd("tb2_H304607")), String.Format("{0:##0.0000}", Rd("tb2_H304607")), "0")
        H304707.Text = IIf(Not IsDBNull(Rd("tb2_H304707")), String.Format("{0:###,###,###,##0}", Rd("tb2_H304707")), "0")

        ' H3's six-field set follows H1 and H2 in format and null handling, but reads tb2_
        ' columns. A query that moves these fields to the tb1_ side would need the aliases here
        ' changed to match.
        H3171.Text = IIf(Not IsDBNull(Rd("tb2_H3171")), String.Format("{0:###,###,###,##0}", Rd("tb2_H3171")), "0")
        H3173.Text = IIf(Not IsDBNull(Rd("tb2_H3173")), String.Format("{0:###,###,###,##0}", Rd("tb2_H3173")), "0")
        H3177.Text = IIf(Not IsDBNull(Rd("tb2_H3177")), String.Format("{0:###,###,###,##0}", Rd("tb2_H3177")), "0")
        H3181.Text = IIf(Not IsDBNull(Rd("tb2_H3181")), String.Format("{0:###,###,###,##0}", Rd("tb2_H3181")), "0")
        H3183.Text = IIf(Not IsDBNull(Rd("tb2_H3183")), String.Format("{0:###,###,###,##0}", Rd("tb2_H3183")), "0")
        H3187.Text = IIf(Not IsDBNull(Rd("tb2_H3187")), String.Format("{0:###,###,###,##0}", Rd("tb2_H3187")), "0")

        ' H4 repeats H3's layout: the 021 to 033 header with four decimals in 4022 and 4032, seven
        ' row groups, and the six-field set. After those come three fields of its own.
        H4021.Text = IIf(Not IsDBNull(Rd("tb2_H4021")), String.Format("{0:###,###,###,##0}", Rd("tb2_H4021")), "0")
        H4022.Text = IIf(Not IsDBNull(Rd("tb2_H4022")), String.Format("{0:##0.0000}", Rd("tb2_H4022")), "0")
        H4023.Text = IIf(Not IsDBNull(Rd("tb2_H4023")), String.Format("{0:###,###,###,##0}", Rd("tb2_H4023")), "0")
        H4031.Text = IIf(Not IsDBNull(Rd("tb2_H4031")), String.Format("{0:###,###,###,##0}", Rd("tb2_H4031")), "0")
        H4032.Text = IIf(Not IsDBNull(Rd("tb2_H4032")), String.Format("{0:##0.0000}", Rd("tb2_H4032")), "0")
        H4033.Text = IIf(Not IsDBNull(Rd("tb2_H4033")), String.Format("{0:###,###,###,##0}", Rd("tb2_H4033")), "0")
        ' H4's 040 text follows the same rule as the other sections. A null leaves it blank, while
        ' the numeric boxes beside it fall back to "0".
        H404001.Text = IIf(Not IsDBNull(Rd("tb2_H404001")), Rd("tb2_H404001"), "")
        H404101.Text = IIf(Not IsDBNull(Rd("tb2_H404101")), String.Format("{0:###,###,###,##0}", Rd("tb2_H404101")), "0")
        H404201.Text = IIf(Not IsDBNull(Rd("tb2_H404201")), String.Format("{0:##0.0000}", Rd("tb2_H404201")), "0")
        H404301.Text = IIf(Not IsDBNull(Rd("tb2_H404301")), String.Format("{0:###,###,###,##0}", Rd("tb2_H404301")), "0")
        H404601.Text = IIf(Not IsDBNull(Rd("tb2_H404601")), String.Format("{0:##0.0000}", Rd("tb2_H404601")), "0")
        H404701.Text = IIf(Not IsDBNull(Rd("tb2_H404701")), String.Format("{0:###,###,###,##0}", Rd("tb2_H404701")), "0")
        H404002.Text = IIf(Not IsDBNull(Rd("tb2_H404002")), Rd("tb2_H404002"), "")
        H404102.Text = IIf(Not IsDBNull(Rd("tb2_H404102")), String.Format("{0:###,###,###,##0}", Rd("tb2_H404102")), "0")
        H404202.Text = IIf(Not IsDBNull(Rd("tb2_H404202")), String.Format("{0:##0.0000}", Rd("tb2_H404202")), "0")
        H404302.Text = IIf(Not IsDBNull(Rd("tb2_H404302")), String.Format("{0:###,###,###,##0}", Rd("tb2_H404302")), "0")
        H404602.Text = IIf(Not IsDBNull(Rd("tb2_H404602")), String.Format("{0:##0.0000}", Rd("tb2_H404602")), "0")
        H404702.Text = IIf(Not IsDBNull(Rd("tb2_H404702")), String.Format("{0:###,###,###,##0}", Rd("tb2_H404702")), "0")
        H404003.Text = IIf(Not IsDBNull(Rd("tb2_H404003")), Rd("tb2_H404003"), "")
        H404103.Text = IIf(Not IsDBNull(Rd("tb2_H404103")), String.Format("{0:###,###,###,##0}", Rd("tb2_H404103")), "0")
        H404203.Text = IIf(Not IsDBNull(Rd("tb2_H404203")), String.Format("{0:##0.0000}", Rd("tb2_H404203")), "0")
        H404303.Text = IIf(Not IsDBNull(Rd("tb2_H404303")), String.Format("{0:###,###,###,##0}", Rd("tb2_H404303")), "0")
        H404603.Text = IIf(Not IsDBNull(Rd("tb2_H404603")), String.Format("{0:##0.0000}", Rd("tb2_H404603")), "0")
        H404703.Text = IIf(Not IsDBNull(Rd("tb2_H404703")), String.Format("{0:###,###,###,##0}", Rd("tb2_H404703")), "0")
        ' The middle H4 groups follow the same six-column shape with no exceptions. 042 and 046
        ' take four decimals, and 041, 043 and 047 are whole numbers.
        H404004.Text = IIf(Not IsDBNull(Rd("tb2_H404004")), Rd("tb2_H404004"), "")
        H404104.Text = IIf(Not IsDBNull(Rd("tb2_H404104")), String.Format("{0:###,###,###,##0}", Rd("tb2_H404104")), "0")
        H404204.Text = IIf(Not IsDBNull(Rd("tb2_H404204")), String.Format("{0:##0.0000}", Rd("tb2_H404204")), "0")
        H404304.Text = IIf(Not IsDBNull(Rd("tb2_H404304")), String.Format("{0:###,###,###,##0}", Rd("tb2_H404304")), "0")
        H404604.Text = IIf(Not IsDBNull(Rd("tb2_H404604")), String.Format("{0:##0.0000}", Rd("tb2_H404604")), "0")
        H404704.Text = IIf(Not IsDBNull(Rd("tb2_H404704")), String.Format("{0:###,###,###,##0}", Rd("tb2_H404704")), "0")
        H404005.Text = IIf(Not IsDBNull(Rd("tb2_H404005")), Rd("tb2_H404005"), "")
        H404105.Text = IIf(Not IsDBNull(Rd("tb2_H404105")), String.Format("{0:###,###,###,##0}", Rd("tb2_H404105")), "0")
        H404205.Text = IIf(Not IsDBNull(Rd("tb2_H404205")), String.Format("{0:##0.0000}", Rd("tb2_H404205")), "0")
        H404305.Text = IIf(Not IsDBNull(Rd("tb2_H404305")), String.Format("{0:###,###,###,##0}", Rd("tb2_H404305")), "0")
        H404605.Text = IIf(Not IsDBNull(Rd("tb2_H404605")), String.Format("{0:##0.0000}", Rd("tb2_H404605")), "0")
        H404705.Text = IIf(Not IsDBNull(Rd("tb2_H404705")), String.Format("{0:###,###,###,##0}", Rd("tb2_H404705")), "0")
        H404006.Text = IIf(Not IsDBNull(Rd("tb2_H404006")), Rd("tb2_H404006"), "")
        H404106.Text = IIf(Not IsDBNull(Rd("tb2_H404106")), String.Format("{0:###,###,###,##0}", Rd("tb2_H404106")), "0")
        H404206.Text = IIf(Not IsDBNull(Rd("tb2_H404206")), String.Format("{0:##0.0000}", Rd("tb2_H404206")), "0")
        H404306.Text = IIf(Not IsDBNull(Rd("tb2_H404306")), String.Format("{0:###,###,###,##0}", Rd("tb2_H404306")), "0")
        H404606.Text = IIf(Not IsDBNull(Rd("tb2_H404606")), String.Format("{0:##0.0000}", Rd("tb2_H404606")), "0")
        H404706.Text = IIf(Not IsDBNull(Rd("tb2_H404706")), String.Format("{0:###,###,###,##0}", Rd("tb2_H404706")), "0")
        ' Group 07 closes H4 as it does H3. A group 08 or 09 control for H4 would need its own
        ' lines here, and its own columns in the query.
        H404007.Text = IIf(Not IsDBNull(Rd("tb2_H404007")), Rd("tb2_H404007"), "")
        H404107.Text = IIf(Not IsDBNull(Rd("tb2_H404107")), String.Format("{0:###,###,###,##0}", Rd("tb2_H404107")), "0")
        H404207.Text = IIf(Not IsDBNull(Rd("tb2_H404207")), String.Format("{0:##0.0000}", Rd("tb2_H404207")), "0")
        H404307.Text = IIf(Not IsDBNull(Rd("tb2_H404307")), String.Format("{0:###,###,###,##0}", Rd("tb2_H404307")), "0")
        H404607.Text = IIf(Not IsDBNull(Rd("tb2_H404607")), String.Format("{0:##0.0000}", Rd("tb2_H404607")), "0")
        H404707.Text = IIf(Not IsDBNull(Rd("tb2_H404707")), String.Format("{0:###,###,###,##0}", Rd("tb2_H404707")), "0")

        ' H4's six-field set uses the whole-number format only. A fractional value such as 12.6
        ' shows "13", as it does for the H1, H2 and H3 sets.
        H4171.Text = IIf(Not IsDBNull(Rd("tb2_H4171")), String.Format("{0:###,###,###,##0}", Rd("tb2_H4171")), "0")
        H4173.Text = IIf(Not IsDBNull(Rd("tb2_H4173")), String.Format("{0:###,###,###,##0}", Rd("tb2_H4173")), "0")
        H4177.Text = IIf(Not IsDBNull(Rd("tb2_H4177")), String.Format("{0:###,###,###,##0}", Rd("tb2_H4177")), "0")
        H4181.Text = IIf(Not IsDBNull(Rd("tb2_H4181")), String.Format("{0:###,###,###,##0}", Rd("tb2_H4181")), "0")
        H4183.Text = IIf(Not IsDBNull(Rd("tb2_H4183")), String.Format("{0:###,###,###,##0}", Rd("tb2_H4183")), "0")
        H4187.Text = IIf(Not IsDBNull(Rd("tb2_H4187")), String.Format("{0:###,###,###,##0}", Rd("tb2_H4187")), "0")

        ' Only section H4 has the 4201, 4203 and 4207 fields; the other sections have no
        ' counterpart.
        H4201.Text = IIf(Not IsDBNull(Rd("tb2_H4201")), String.Format("{0:###,###,###,##0}", Rd("tb2_H4201")), "0")
        ' Like the six-field sets, these three H4-only fields use the whole-number format. A null
        ' shows "0".
        H4203.Text = IIf(Not IsDBNull(Rd("tb2_H4203")), String.Format("{0:###,###,###,##0}", Rd("tb2_H4203")), "0")
        H4207.Text = IIf(Not IsDBNull(Rd("tb2_H4207")), String.Format("{0:###,###,###,##0}", Rd("tb2_H4207")), "0")

        ' All five 191 totals, H1191 and H2191 included, are read from tb2_ columns. They do not
        ' come from the tb1_ side, where the H1 and H2 details were read.
        H1191.Text = IIf(Not IsDBNull(Rd("tb2_H1191")), String.Format("{0:###,###,###,##0}", Rd("tb2_H1191")), "0")
        ' H2191 is read from tb2_H2191. A null on that side shows "0" even when the H2 details on
        ' the tb1_ side hold values.
        H2191.Text = IIf(Not IsDBNull(Rd("tb2_H2191")), String.Format("{0:###,###,###,##0}", Rd("tb2_H2191")), "0")
        H3191.Text = IIf(Not IsDBNull(Rd("tb2_H3191")), String.Format("{0:###,###,###,##0}", Rd("tb2_H3191")), "0")
        H4191.Text = IIf(Not IsDBNull(Rd("tb2_H4191")), String.Format("{0:###,###,###,##0}", Rd("tb2_H4191")), "0")
        ' H5191 is the only H5 value on this page. No H5 header, groups or six-field set are read
        ' in this method.
        H5191.Text = IIf(Not IsDBNull(Rd("tb2_H5191")), String.Format("{0:###,###,###,##0}", Rd("tb2_H5191")), "0")


        ' Slot 0 is left blank. Slot 1 holds the tb1 row marker and slot 2 the tb2 row marker,
        ' matching the two prefixes the display fields are split across. A save needs both markers
        ' from this same read to tell whether either row changed since it was shown.
        gupdchk(0) = ""
        ' Unlike every display field, the two markers are read with no DBNull test. A null marker
        ' therefore does not turn into "" or "0" the way the display values do; the raw reader
        ' value is what goes into the slot.
        gupdchk(1) = Rd("tb1_UPDCHK")
        ' Both markers are taken from the same reader row in one call. Slots 1 and 2 therefore
        ' always describe one read, and a later call to this method overwrites slots 0 to 2
        ' together.
        gupdchk(2) = Rd("tb2_UPDCHK")

        ' This store happens only after every field above has been read. If any column lookup
        ' throws, the session keeps the markers from the previous load. There is one "UpdChk" key
        ' per session, so loading a second ledger in the same session, for example in another
        ' browser tab, replaces the markers kept for the first.
        Session("UpdChk") = gupdchk

        ' When this line is reached, the result is always True. A failure above surfaces as an
        ' exception, never as False.
        Return True

    End Function


End Class
