Partial Public Class H0702画
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Fills every field on the page from one row and stores the row's two update-check values in
    ''' the session. Rd must already be positioned on a row. Every column is looked up by name, so
    ''' the query has to return each tb1_/tb2_ alias used here. A missing alias throws
    ''' IndexOutOfRangeException partway through, and the fields set before it stay filled. A NULL
    ''' amount or rate shows "0" and a NULL text column shows "".
    ''' </summary>
    Private Function Gamen_Set(ByVal Rd As System.Data.Odbc.OdbcDataReader) As Boolean

        ' IIf is an ordinary function, so both branches are evaluated before the choice is made.
        ' String.Format therefore still runs when the column is DBNull, and its result is thrown
        ' away. Each column is also read twice. The "##0" tail guarantees at least one digit, so a
        ' stored 0 shows as "0", the same as NULL. The commas are replaced by the current
        ' culture's group separator. Example: 1234567 shows as "1,234,567".
        H1021.Text = IIf(Not (IsDBNull(Rd("tb1_H1021"))), String.Format("{0:###,###,###,##0}", Rd("tb1_H1021")), "0")
        ' Rates always show exactly four decimals, so 1.23456 shows as "1.2346" and 12.5 shows as
        ' "12.5000". A NULL rate shows "0" rather than "0.0000". A stored zero and a missing value
        ' therefore look different in rate fields, but they look the same in amount fields.
        H1022.Text = IIf(Not (IsDBNull(Rd("tb1_H1022"))), String.Format("{0:##0.0000}", Rd("tb1_H1022")), "0")
        ' H1021, H1022 and H1023 form an amount, rate, amount triple, and H1031 to H1033 repeat
        ' it. Each field's format follows its position, so the middle field of a triple always
        ' gets the four-decimal rate format. Evaluating the discarded branch on a NULL column does
        ' not throw, because String.Format renders DBNull as an empty string.
        H1023.Text = IIf(Not (IsDBNull(Rd("tb1_H1023"))), String.Format("{0:###,###,###,##0}", Rd("tb1_H1023")), "0")
        ' This starts the second triple. Swapping the format strings between positions would show
        ' a rate such as 1.2346 as "1". It would also show an amount such as 1234567 as
        ' "1234567.0000", with no grouping.
        H1031.Text = IIf(Not (IsDBNull(Rd("tb1_H1031"))), String.Format("{0:###,###,###,##0}", Rd("tb1_H1031")), "0")
        H1032.Text = IIf(Not (IsDBNull(Rd("tb1_H1032"))), String.Format("{0:##0.0000}", Rd("tb1_H1032")), "0")
        ' A negative amount keeps the same grouping with a leading minus sign, so -1234567 shows
        ' as "-1,234,567". The format has only one section, so it has no separate pattern for
        ' negatives or for zero.
        H1033.Text = IIf(Not (IsDBNull(Rd("tb1_H1033"))), String.Format("{0:###,###,###,##0}", Rd("tb1_H1033")), "0")
        ' Text columns are assigned as returned, with no formatting. The Object returned by IIf is
        ' converted to String implicitly, which relies on Option Strict Off.
        H104001.Text = IIf(Not (IsDBNull(Rd("tb1_H104001"))), Rd("tb1_H104001"), "")
        ' Amount fields have no decimal places, so a fractional value is rounded for display. For
        ' example, 1234567.8 shows as "1,234,568". Digits beyond the twelve placeholders are still
        ' shown and grouped. The format only takes effect when the column comes back as a numeric
        ' type. A string-typed column is shown unchanged.
        H104101.Text = IIf(Not (IsDBNull(Rd("tb1_H104101"))), String.Format("{0:###,###,###,##0}", Rd("tb1_H104101")), "0")
        ' Rates use no group separator, so 12345.5 shows as "12345.5000" with no comma. The period
        ' stands for the current culture's decimal separator, so under a culture that uses a comma
        ' the same rate shows as "12345,5000".
        H104201.Text = IIf(Not (IsDBNull(Rd("tb1_H104201"))), String.Format("{0:##0.0000}", Rd("tb1_H104201")), "0")
        ' In section 1, each line nn fills six fields in a fixed order: text H1040nn, amount
        ' H1041nn, rate H1042nn, amount H1043nn, rate H1046nn, then amount H1047nn. No H1044nn or
        ' H1045nn field is filled here.
        H104301.Text = IIf(Not (IsDBNull(Rd("tb1_H104301"))), String.Format("{0:###,###,###,##0}", Rd("tb1_H104301")), "0")
        ' A rate that rounds to zero still shows four decimals, so 0.00004 shows as "0.0000". A
        ' NULL rate shows "0", so the two cases can be told apart on screen.
        H104601.Text = IIf(Not (IsDBNull(Rd("tb1_H104601"))), String.Format("{0:##0.0000}", Rd("tb1_H104601")), "0")
        ' H1047nn closes each line, and the next statement starts the following line with its text
        ' field. A new per-line column has to be added to all nine repetitions and to the query,
        ' with matching suffixes.
        H104701.Text = IIf(Not (IsDBNull(Rd("tb1_H104701"))), String.Format("{0:###,###,###,##0}", Rd("tb1_H104701")), "0")
        H104002.Text = IIf(Not (IsDBNull(Rd("tb1_H104002"))), Rd("tb1_H104002"), "")
        H104102.Text = IIf(Not (IsDBNull(Rd("tb1_H104102"))), String.Format("{0:###,###,###,##0}", Rd("tb1_H104102")), "0")
        ' Like every rate, H104202 shows exactly four decimals. Extra precision is rounded, so
        ' 0.123456 shows as "0.1235".
        H104202.Text = IIf(Not (IsDBNull(Rd("tb1_H104202"))), String.Format("{0:##0.0000}", Rd("tb1_H104202")), "0")
        H104302.Text = IIf(Not (IsDBNull(Rd("tb1_H104302"))), String.Format("{0:###,###,###,##0}", Rd("tb1_H104302")), "0")
        H104602.Text = IIf(Not (IsDBNull(Rd("tb1_H104602"))), String.Format("{0:##0.0000}", Rd("tb1_H104602")), "0")
        H104702.Text = IIf(Not (IsDBNull(Rd("tb1_H104702"))), String.Format("{0:###,###,###,##0}", Rd("tb1_H104702")), "0")
        H104003.Text = IIf(Not (IsDBNull(Rd("tb1_H104003"))), Rd("tb1_H104003"), "")
        H104103.Text = IIf(Not (IsDBNull(Rd("tb1_H104103"))), String.Format("{0:###,###,###,##0}", Rd("tb1_H104103")), "0")
        H104203.Text = IIf(Not (IsDBNull(Rd("tb1_H104203"))), String.Format("{0:##0.0000}", Rd("tb1_H104203")), "0")
        H104303.Text = IIf(Not (IsDBNull(Rd("tb1_H104303"))), String.Format("{0:###,###,###,##0}", Rd("tb1_H104303")), "0")
        H104603.Text = IIf(Not (IsDBNull(Rd("tb1_H104603"))), String.Format("{0:##0.0000}", Rd("tb1_H104603")), "0")
        H104703.Text = IIf(Not (IsDBNull(Rd("tb1_H104703"))), String.Format("{0:###,###,###,##0}", Rd("tb1_H104703")), "0")
        H104004.Text = IIf(Not (IsDBNull(Rd("tb1_H104004"))), Rd("tb1_H104004"), "")
        H104104.Text = IIf(Not (IsDBNull(Rd("tb1_H104104"))), String.Format("{0:###,###,###,##0}", Rd("tb1_H104104")), "0")
        H104204.Text = IIf(Not (IsDBNull(Rd("tb1_H104204"))), String.Format("{0:##0.0000}", Rd("tb1_H104204")), "0")
        H104304.Text = IIf(Not (IsDBNull(Rd("tb1_H104304"))), String.Format("{0:###,###,###,##0}", Rd("tb1_H104304")), "0")
        H104604.Text = IIf(Not (IsDBNull(Rd("tb1_H104604"))), String.Format("{0:##0.0000}", Rd("tb1_H104604")), "0")
        H104704.Text = IIf(Not (IsDBNull(Rd("tb1_H104704"))), String.Format("{0:###,###,###,##0}", Rd("tb1_H104704")), "0")
        H104005.Text = IIf(Not (IsDBNull(Rd("tb1_H104005"))), Rd("tb1_H104005"), "")
        H104105.Text = IIf(Not (IsDBNull(Rd("tb1_H104105"))), String.Format("{0:###,###,###,##0}", Rd("tb1_H104105")), "0")
        H104205.Text = IIf(Not (IsDBNull(Rd("tb1_H104205"))), String.Format("{0:##0.0000}", Rd("tb1_H104205")), "0")
        H104305.Text = IIf(Not (IsDBNull(Rd("tb1_H104305"))), String.Format("{0:###,###,###,##0}", Rd("tb1_H104305")), "0")
        H104605.Text = IIf(Not (IsDBNull(Rd("tb1_H104605"))), String.Format("{0:##0.0000}", Rd("tb1_H104605")), "0")
        H104705.Text = IIf(Not (IsDBNull(Rd("tb1_H104705"))), String.Format("{0:###,###,###,##0}", Rd("tb1_H104705")), "0")
        H104006.Text = IIf(Not (IsDBNull(Rd("tb1_H104006"))), Rd("tb1_H104006"), "")
        H104106.Text = IIf(Not (IsDBNull(Rd("tb1_H104106"))), String.Format("{0:###,###,###,##0}", Rd("tb1_H104106")), "0")
        H104206.Text = IIf(Not (IsDBNull(Rd("tb1_H104206"))), String.Format("{0:##0.0000}", Rd("tb1_H104206")), "0")
        H104306.Text = IIf(Not (IsDBNull(Rd("tb1_H104306"))), String.Format("{0:###,###,###,##0}", Rd("tb1_H104306")), "0")
        H104606.Text = IIf(Not (IsDBNull(Rd("tb1_H104606"))), String.Format("{0:##0.0000}", Rd("tb1_H104606")), "0")
        H104706.Text = IIf(Not (IsDBNull(Rd("tb1_H104706"))), String.Format("{0:###,###,###,##0}", Rd("tb1_H104706")), "0")
        H104007.Text = IIf(Not (IsDBNull(Rd("tb1_H104007"))), Rd("tb1_H104007"), "")
        H104107.Text = IIf(Not (IsDBNull(Rd("tb1_H104107"))), String.Format("{0:###,###,###,##0}", Rd("tb1_H104107")), "0")
        H104207.Text = IIf(Not (IsDBNull(Rd("tb1_H104207"))), String.Format("{0:##0.0000}", Rd("tb1_H104207")), "0")
        H104307.Text = IIf(Not (IsDBNull(Rd("tb1_H104307"))), String.Format("{0:###,###,###,##0}", Rd("tb1_H104307")), "0")
        H104607.Text = IIf(Not (IsDBNull(Rd("tb1_H104607"))), String.Format("{0:##0.0000}", Rd("tb1_H104607")), "0")
        H104707.Text = IIf(Not (IsDBNull(Rd("tb1_H104707"))), String.Format("{0:###,###,###,##0}", Rd("tb1_H104707")), "0")
        H104008.Text = IIf(Not (IsDBNull(Rd("tb1_H104008"))), Rd("tb1_H104008"), "")
        H104108.Text = IIf(Not (IsDBNull(Rd("tb1_H104108"))), String.Format("{0:###,###,###,##0}", Rd("tb1_H104108")), "0")
        H104208.Text = IIf(Not (IsDBNull(Rd("tb1_H104208"))), String.Format("{0:##0.0000}", Rd("tb1_H104208")), "0")
        H104308.Text = IIf(Not (IsDBNull(Rd("tb1_H104308"))), String.Format("{0:###,###,###,##0}", Rd("tb1_H104308")), "0")
        H104608.Text = IIf(Not (IsDBNull(Rd("tb1_H104608"))), String.Format("{0:##0.0000}", Rd("tb1_H104608")), "0")
        H104708.Text = IIf(Not (IsDBNull(Rd("tb1_H104708"))), String.Format("{0:###,###,###,##0}", Rd("tb1_H104708")), "0")
        H104009.Text = IIf(Not (IsDBNull(Rd("tb1_H104009"))), Rd("tb1_H104009"), "")
        H104109.Text = IIf(Not (IsDBNull(Rd("tb1_H104109"))), String.Format("{0:###,###,###,##0}", Rd("tb1_H104109")), "0")
        H104209.Text = IIf(Not (IsDBNull(Rd("tb1_H104209"))), String.Format("{0:##0.0000}", Rd("tb1_H104209")), "0")
        H104309.Text = IIf(Not (IsDBNull(Rd("tb1_H104309"))), String.Format("{0:###,###,###,##0}", Rd("tb1_H104309")), "0")
        H104609.Text = IIf(Not (IsDBNull(Rd("tb1_H104609"))), String.Format("{0:##0.0000}", Rd("tb1_H104609")), "0")
        H104709.Text = IIf(Not (IsDBNull(Rd("tb1_H104709"))), String.Format("{0:###,###,###,##0}", Rd("tb1_H104709")), "0")
        ' The six fields after the lines are all amounts, so each is rounded to a whole number. A
        ' stored 0.4 therefore shows as "0", the same as NULL.
        H1171.Text = IIf(Not (IsDBNull(Rd("tb1_H1171"))), String.Format("{0:###,###,###,##0}", Rd("tb1_H1171")), "0")
        H1173.Text = IIf(Not (IsDBNull(Rd("tb1_H1173"))), String.Format("{0:###,###,###,##0}", Rd("tb1_H1173")), "0")
        H1177.Text = IIf(Not (IsDBNull(Rd("tb1_H1177"))), String.Format("{0:###,###,###,##0}", Rd("tb1_H1177")), "0")
        ' Each suffix in this group is ten more than one in the first group: 71 pairs with 81, 73
        ' with 83 and 77 with 87. Sections 2 to 4 reuse the same six suffixes.
        H1181.Text = IIf(Not (IsDBNull(Rd("tb1_H1181"))), String.Format("{0:###,###,###,##0}", Rd("tb1_H1181")), "0")
        H1183.Text = IIf(Not (IsDBNull(Rd("tb1_H1183"))), String.Format("{0:###,###,###,##0}", Rd("tb1_H1183")), "0")
        ' H1187 is the last section 1 field read from tb1_. Section 1's H1191 is filled near the
        ' end of the method, from tb2_.
        H1187.Text = IIf(Not (IsDBNull(Rd("tb1_H1187"))), String.Format("{0:###,###,###,##0}", Rd("tb1_H1187")), "0")


        ' Section 2 has the same nine-line layout as section 1, read from tb1_. Each line also has
        ' a ratio category (割合区分01 to 09, from tb1_H200101 to tb1_H200109) placed before its text
        ' field. Those category lines use the short-circuit If operator, so cm.割合区分表示 is called
        ' only for non-null values. Rewriting them with IIf would call it with DBNull as well. A
        ' NULL category shows "", not "0".
        H2021.Text = IIf(Not (IsDBNull(Rd("tb1_H2021"))), String.Format("{0:###,###,###,##0}", Rd("tb1_H2021")), "0")
        ' H2022 is the rate of section 2's first triple and uses the same four-decimal format as
        ' H1022.
        H2022.Text = IIf(Not (IsDBNull(Rd("tb1_H2022"))), String.Format("{0:##0.0000}", Rd("tb1_H2022")), "0")
        H2023.Text = IIf(Not (IsDBNull(Rd("tb1_H2023"))), String.Format("{0:###,###,###,##0}", Rd("tb1_H2023")), "0")
        ' H2031 to H2033 repeat the amount, rate, amount triple for section 2.
        H2031.Text = IIf(Not (IsDBNull(Rd("tb1_H2031"))), String.Format("{0:###,###,###,##0}", Rd("tb1_H2031")), "0")
        H2032.Text = IIf(Not (IsDBNull(Rd("tb1_H2032"))), String.Format("{0:##0.0000}", Rd("tb1_H2032")), "0")
        H2033.Text = IIf(Not (IsDBNull(Rd("tb1_H2033"))), String.Format("{0:###,###,###,##0}", Rd("tb1_H2033")), "0")
        割合区分01.Text = If(Not (IsDBNull(Rd("tb1_H200101"))), cm.割合区分表示(Rd("tb1_H200101")), "")
        ' For section 2 line nn, the category comes from tb1_H2001nn and the six fields come from
        ' tb1_H2040nn to tb1_H2047nn. The fields follow section 1's order: text, amount, rate,
        ' amount, rate, amount.
        H204001.Text = IIf(Not (IsDBNull(Rd("tb1_H204001"))), Rd("tb1_H204001"), "")
        ' Section 2's amounts and rates use the same format strings as section 1, so the worked
        ' examples given for section 1 apply here unchanged.
        H204101.Text = IIf(Not (IsDBNull(Rd("tb1_H204101"))), String.Format("{0:###,###,###,##0}", Rd("tb1_H204101")), "0")
        H204201.Text = IIf(Not (IsDBNull(Rd("tb1_H204201"))), String.Format("{0:##0.0000}", Rd("tb1_H204201")), "0")
        H204301.Text = IIf(Not (IsDBNull(Rd("tb1_H204301"))), String.Format("{0:###,###,###,##0}", Rd("tb1_H204301")), "0")
        H204601.Text = IIf(Not (IsDBNull(Rd("tb1_H204601"))), String.Format("{0:##0.0000}", Rd("tb1_H204601")), "0")
        H204701.Text = IIf(Not (IsDBNull(Rd("tb1_H204701"))), String.Format("{0:###,###,###,##0}", Rd("tb1_H204701")), "0")
        割合区分02.Text = If(Not (IsDBNull(Rd("tb1_H200102"))), cm.割合区分表示(Rd("tb1_H200102")), "")
        H204002.Text = IIf(Not (IsDBNull(Rd("tb1_H204002"))), Rd("tb1_H204002"), "")
        H204102.Text = IIf(Not (IsDBNull(Rd("tb1_H204102"))), String.Format("{0:###,###,###,##0}", Rd("tb1_H204102")), "0")
        H204202.Text = IIf(Not (IsDBNull(Rd("tb1_H204202"))), String.Format("{0:##0.0000}", Rd("tb1_H204202")), "0")
        H204302.Text = IIf(Not (IsDBNull(Rd("tb1_H204302"))), String.Format("{0:###,###,###,##0}", Rd("tb1_H204302")), "0")
        H204602.Text = IIf(Not (IsDBNull(Rd("tb1_H204602"))), String.Format("{0:##0.0000}", Rd("tb1_H204602")), "0")
        H204702.Text = IIf(Not (IsDBNull(Rd("tb1_H204702"))), String.Format("{0:###,###,###,##0}", Rd("tb1_H204702")), "0")
        割合区分03.Text = If(Not (IsDBNull(Rd("tb1_H200103"))), cm.割合区分表示(Rd("tb1_H200103")), "")
        ' The number in 割合区分03 and the line suffix 03 have to stay equal. The code pairs them only
        ' by their position next to each other.
        H204003.Text = IIf(Not (IsDBNull(Rd("tb1_H204003"))), Rd("tb1_H204003"), "")
        H204103.Text = IIf(Not (IsDBNull(Rd("tb1_H204103"))), String.Format("{0:###,###,###,##0}", Rd("tb1_H204103")), "0")
        H204203.Text = IIf(Not (IsDBNull(Rd("tb1_H204203"))), String.Format("{0:##0.0000}", Rd("tb1_H204203")), "0")
        H204303.Text = IIf(Not (IsDBNull(Rd("tb1_H204303"))), String.Format("{0:###,###,###,##0}", Rd("tb1_H204303")), "0")
        H204603.Text = IIf(Not (IsDBNull(Rd("tb1_H204603"))), String.Format("{0:##0.0000}", Rd("tb1_H204603")), "0")
        H204703.Text = IIf(Not (IsDBNull(Rd("tb1_H204703"))), String.Format("{0:###,###,###,##0}", Rd("tb1_H204703")), "0")
        割合区分04.Text = If(Not (IsDBNull(Rd("tb1_H200104"))), cm.割合区分表示(Rd("tb1_H200104")), "")
        H204004.Text = IIf(Not (IsDBNull(Rd("tb1_H204004"))), Rd("tb1_H204004"), "")
        H204104.Text = IIf(Not (IsDBNull(Rd("tb1_H204104"))), String.Format("{0:###,###,###,##0}", Rd("tb1_H204104")), "0")
        H204204.Text = IIf(Not (IsDBNull(Rd("tb1_H204204"))), String.Format("{0:##0.0000}", Rd("tb1_H204204")), "0")
        H204304.Text = IIf(Not (IsDBNull(Rd("tb1_H204304"))), String.Format("{0:###,###,###,##0}", Rd("tb1_H204304")), "0")
        H204604.Text = IIf(Not (IsDBNull(Rd("tb1_H204604"))), String.Format("{0:##0.0000}", Rd("tb1_H204604")), "0")
        H204704.Text = IIf(Not (IsDBNull(Rd("tb1_H204704"))), String.Format("{0:###,###,###,##0}", Rd("tb1_H204704")), "0")
        割合区分05.Text = If(Not (IsDBNull(Rd("tb1_H200105"))), cm.割合区分表示(Rd("tb1_H200105")), "")
        H204005.Text = IIf(Not (IsDBNull(Rd("tb1_H204005"))), Rd("tb1_H204005"), "")
        H204105.Text = IIf(Not (IsDBNull(Rd("tb1_H204105"))), String.Format("{0:###,###,###,##0}", Rd("tb1_H204105")), "0")
        H204205.Text = IIf(Not (IsDBNull(Rd("tb1_H204205"))), String.Format("{0:##0.0000}", Rd("tb1_H204205")), "0")
        H204305.Text = IIf(Not (IsDBNull(Rd("tb1_H204305"))), String.Format("{0:###,###,###,##0}", Rd("tb1_H204305")), "0")
        H204605.Text = IIf(Not (IsDBNull(Rd("tb1_H204605"))), String.Format("{0:##0.0000}", Rd("tb1_H204605")), "0")
        H204705.Text = IIf(Not (IsDBNull(Rd("tb1_H204705"))), String.Format("{0:###,###,###,##0}", Rd("tb1_H204705")), "0")
        割合区分06.Text = If(Not (IsDBNull(Rd("tb1_H200106"))), cm.割合区分表示(Rd("tb1_H200106")), "")
        H204006.Text = IIf(Not (IsDBNull(Rd("tb1_H204006"))), Rd("tb1_H204006"), "")
        H204106.Text = IIf(Not (IsDBNull(Rd("tb1_H204106"))), String.Format("{0:###,###,###,##0}", Rd("tb1_H204106")), "0")
        H204206.Text = IIf(Not (IsDBNull(Rd("tb1_H204206"))), String.Format("{0:##0.0000}", Rd("tb1_H204206")), "0")
        H204306.Text = IIf(Not (IsDBNull(Rd("tb1_H204306"))), String.Format("{0:###,###,###,##0}", Rd("tb1_H204306")), "0")
        H204606.Text = IIf(Not (IsDBNull(Rd("tb1_H204606"))), String.Format("{0:##0.0000}", Rd("tb1_H204606")), "0")
        H204706.Text = IIf(Not (IsDBNull(Rd("tb1_H204706"))), String.Format("{0:###,###,###,##0}", Rd("tb1_H204706")), "0")
        割合区分07.Text = If(Not (IsDBNull(Rd("tb1_H200107"))), cm.割合区分表示(Rd("tb1_H200107")), "")
        H204007.Text = IIf(Not (IsDBNull(Rd("tb1_H204007"))), Rd("tb1_H204007"), "")
        H204107.Text = IIf(Not (IsDBNull(Rd("tb1_H204107"))), String.Format("{0:###,###,###,##0}", Rd("tb1_H204107")), "0")
        H204207.Text = IIf(Not (IsDBNull(Rd("tb1_H204207"))), String.Format("{0:##0.0000}", Rd("tb1_H204207")), "0")
        H204307.Text = IIf(Not (IsDBNull(Rd("tb1_H204307"))), String.Format("{0:###,###,###,##0}", Rd("tb1_H204307")), "0")
        H204607.Text = IIf(Not (IsDBNull(Rd("tb1_H204607"))), String.Format("{0:##0.0000}", Rd("tb1_H204607")), "0")
        H204707.Text = IIf(Not (IsDBNull(Rd("tb1_H204707"))), String.Format("{0:###,###,###,##0}", Rd("tb1_H204707")), "0")
        割合区分08.Text = If(Not (IsDBNull(Rd("tb1_H200108"))), cm.割合区分表示(Rd("tb1_H200108")), "")
        H204008.Text = IIf(Not (IsDBNull(Rd("tb1_H204008"))), Rd("tb1_H204008"), "")
        H204108.Text = IIf(Not (IsDBNull(Rd("tb1_H204108"))), String.Format("{0:###,###,###,##0}", Rd("tb1_H204108")), "0")
        H204208.Text = IIf(Not (IsDBNull(Rd("tb1_H204208"))), String.Format("{0:##0.0000}", Rd("tb1_H204208")), "0")
        H204308.Text = IIf(Not (IsDBNull(Rd("tb1_H204308"))), String.Format("{0:###,###,###,##0}", Rd("tb1_H204308")), "0")
        H204608.Text = IIf(Not (IsDBNull(Rd("tb1_H204608"))), String.Format("{0:##0.0000}", Rd("tb1_H204608")), "0")
        H204708.Text = IIf(Not (IsDBNull(Rd("tb1_H204708"))), String.Format("{0:###,###,###,##0}", Rd("tb1_H204708")), "0")
        割合区分09.Text = If(Not (IsDBNull(Rd("tb1_H200109"))), cm.割合区分表示(Rd("tb1_H200109")), "")
        H204009.Text = IIf(Not (IsDBNull(Rd("tb1_H204009"))), Rd("tb1_H204009"), "")
        H204109.Text = IIf(Not (IsDBNull(Rd("tb1_H204109"))), String.Format("{0:###,###,###,##0}", Rd("tb1_H204109")), "0")
        H204209.Text = IIf(Not (IsDBNull(Rd("tb1_H204209"))), String.Format("{0:##0.0000}", Rd("tb1_H204209")), "0")
        H204309.Text = IIf(Not (IsDBNull(Rd("tb1_H204309"))), String.Format("{0:###,###,###,##0}", Rd("tb1_H204309")), "0")
        H204609.Text = IIf(Not (IsDBNull(Rd("tb1_H204609"))), String.Format("{0:##0.0000}", Rd("tb1_H204609")), "0")
        H204709.Text = IIf(Not (IsDBNull(Rd("tb1_H204709"))), String.Format("{0:###,###,###,##0}", Rd("tb1_H204709")), "0")
        ' Section 2's six fields after the lines mirror H1171 to H1187.
        H2171.Text = IIf(Not (IsDBNull(Rd("tb1_H2171"))), String.Format("{0:###,###,###,##0}", Rd("tb1_H2171")), "0")
        H2173.Text = IIf(Not (IsDBNull(Rd("tb1_H2173"))), String.Format("{0:###,###,###,##0}", Rd("tb1_H2173")), "0")
        H2177.Text = IIf(Not (IsDBNull(Rd("tb1_H2177"))), String.Format("{0:###,###,###,##0}", Rd("tb1_H2177")), "0")
        H2181.Text = IIf(Not (IsDBNull(Rd("tb1_H2181"))), String.Format("{0:###,###,###,##0}", Rd("tb1_H2181")), "0")
        H2183.Text = IIf(Not (IsDBNull(Rd("tb1_H2183"))), String.Format("{0:###,###,###,##0}", Rd("tb1_H2183")), "0")
        ' After this statement every column but one is read with the tb2_ prefix. A query that
        ' returns no tb2_ columns throws at the next statement, when sections 1 and 2 are already
        ' filled.
        H2187.Text = IIf(Not (IsDBNull(Rd("tb1_H2187"))), String.Format("{0:###,###,###,##0}", Rd("tb1_H2187")), "0")

        ' Sections 3 and 4 read from tb2_ instead of tb1_. They have only seven lines (01 to 07),
        ' so no H3x408/H3x409 fields are filled here.
        H3021.Text = IIf(Not (IsDBNull(Rd("tb2_H3021"))), String.Format("{0:###,###,###,##0}", Rd("tb2_H3021")), "0")
        H3022.Text = IIf(Not (IsDBNull(Rd("tb2_H3022"))), String.Format("{0:##0.0000}", Rd("tb2_H3022")), "0")
        H3023.Text = IIf(Not (IsDBNull(Rd("tb2_H3023"))), String.Format("{0:###,###,###,##0}", Rd("tb2_H3023")), "0")
        H3031.Text = IIf(Not (IsDBNull(Rd("tb2_H3031"))), String.Format("{0:###,###,###,##0}", Rd("tb2_H3031")), "0")
        H3032.Text = IIf(Not (IsDBNull(Rd("tb2_H3032"))), String.Format("{0:##0.0000}", Rd("tb2_H3032")), "0")
        H3033.Text = IIf(Not (IsDBNull(Rd("tb2_H3033"))), String.Format("{0:###,###,###,##0}", Rd("tb2_H3033")), "0")
        H304001.Text = IIf(Not (IsDBNull(Rd("tb2_H304001"))), Rd("tb2_H304001"), "")
        H304101.Text = IIf(Not (IsDBNull(Rd("tb2_H304101"))), String.Format("{0:###,###,###,##0}", Rd("tb2_H304101")), "0")
        H304201.Text = IIf(Not (IsDBNull(Rd("tb2_H304201"))), String.Format("{0:##0.0000}", Rd("tb2_H304201")), "0")
        H304301.Text = IIf(Not (IsDBNull(Rd("tb2_H304301"))), String.Format("{0:###,###,###,##0}", Rd("tb2_H304301")), "0")
        H304601.Text = IIf(Not (IsDBNull(Rd("tb2_H304601"))), String.Format("{0:##0.0000}", Rd("tb2_H304601")), "0")
        H304701.Text = IIf(Not (IsDBNull(Rd("tb2_H304701"))), String.Format("{0:###,###,###,##0}", Rd("tb2_H304701")), "0")
        H304002.Text = IIf(Not (IsDBNull(Rd("tb2_H304002"))), Rd("tb2_H304002"), "")
        H304102.Text = IIf(Not (IsDBNull(Rd("tb2_H304102"))), String.Format("{0:###,###,###,##0}", Rd("tb2_H304102")), "0")
        H304202.Text = IIf(Not (IsDBNull(Rd("tb2_H304202"))), String.Format("{0:##0.0000}", Rd("tb2_H304202")), "0")
        H304302.Text = IIf(Not (IsDBNull(Rd("tb2_H304302"))), String.Format("{0:###,###,###,##0}", Rd("tb2_H304302")), "0")
        H304602.Text = IIf(Not (IsDBNull(Rd("tb2_H304602"))), String.Format("{0:##0.0000}", Rd("tb2_H304602")), "0")
        H304702.Text = IIf(Not (IsDBNull(Rd("tb2_H304702"))), String.Format("{0:###,###,###,##0}", Rd("tb2_H304702")), "0")
        ' Section 3's lines use suffixes H3040nn to H3047nn. This mirrors section 1, with the
        ' leading digit changed from 1 to 3.
        H304003.Text = IIf(Not (IsDBNull(Rd("tb2_H304003"))), Rd("tb2_H304003"), "")
        H304103.Text = IIf(Not (IsDBNull(Rd("tb2_H304103"))), String.Format("{0:###,###,###,##0}", Rd("tb2_H304103")), "0")
        H304203.Text = IIf(Not (IsDBNull(Rd("tb2_H304203"))), String.Format("{0:##0.0000}", Rd("tb2_H304203")), "0")
        H304303.Text = IIf(Not (IsDBNull(Rd("tb2_H304303"))), String.Format("{0:###,###,###,##0}", Rd("tb2_H304303")), "0")
        H304603.Text = IIf(Not (IsDBNull(Rd("tb2_H304603"))), String.Format("{0:##0.0000}", Rd("tb2_H304603")), "0")
        H304703.Text = IIf(Not (IsDBNull(Rd("tb2_H304703"))), String.Format("{0:###,###,###,##0}", Rd("tb2_H304703")), "0")
        H304004.Text = IIf(Not (IsDBNull(Rd("tb2_H304004"))), Rd("tb2_H304004"), "")
        H304104.Text = IIf(Not (IsDBNull(Rd("tb2_H304104"))), String.Format("{0:###,###,###,##0}", Rd("tb2_H304104")), "0")
        H304204.Text = IIf(Not (IsDBNull(Rd("tb2_H304204"))), String.Format("{0:##0.0000}", Rd("tb2_H304204")), "0")
        H304304.Text = IIf(Not (IsDBNull(Rd("tb2_H304304"))), String.Format("{0:###,###,###,##0}", Rd("tb2_H304304")), "0")
        H304604.Text = IIf(Not (IsDBNull(Rd("tb2_H304604"))), String.Format("{0:##0.0000}", Rd("tb2_H304604")), "0")
        H304704.Text = IIf(Not (IsDBNull(Rd("tb2_H304704"))), String.Format("{0:###,###,###,##0}", Rd("tb2_H304704")), "0")
        H304005.Text = IIf(Not (IsDBNull(Rd("tb2_H304005"))), Rd("tb2_H304005"), "")
        H304105.Text = IIf(Not (IsDBNull(Rd("tb2_H304105"))), String.Format("{0:###,###,###,##0}", Rd("tb2_H304105")), "0")
        H304205.Text = IIf(Not (IsDBNull(Rd("tb2_H304205"))), String.Format("{0:##0.0000}", Rd("tb2_H304205")), "0")
        H304305.Text = IIf(Not (IsDBNull(Rd("tb2_H304305"))), String.Format("{0:###,###,###,##0}", Rd("tb2_H304305")), "0")
        H304605.Text = IIf(Not (IsDBNull(Rd("tb2_H304605"))), String.Format("{0:##0.0000}", Rd("tb2_H304605")), "0")
        H304705.Text = IIf(Not (IsDBNull(Rd("tb2_H304705"))), String.Format("{0:###,###,###,##0}", Rd("tb2_H304705")), "0")
        H304006.Text = IIf(Not (IsDBNull(Rd("tb2_H304006"))), Rd("tb2_H304006"), "")
        H304106.Text = IIf(Not (IsDBNull(Rd("tb2_H304106"))), String.Format("{0:###,###,###,##0}", Rd("tb2_H304106")), "0")
        H304206.Text = IIf(Not (IsDBNull(Rd("tb2_H304206"))), String.Format("{0:##0.0000}", Rd("tb2_H304206")), "0")
        H304306.Text = IIf(Not (IsDBNull(Rd("tb2_H304306"))), String.Format("{0:###,###,###,##0}", Rd("tb2_H304306")), "0")
        H304606.Text = IIf(Not (IsDBNull(Rd("tb2_H304606"))), String.Format("{0:##0.0000}", Rd("tb2_H304606")), "0")
        H304706.Text = IIf(Not (IsDBNull(Rd("tb2_H304706"))), String.Format("{0:###,###,###,##0}", Rd("tb2_H304706")), "0")
        H304007.Text = IIf(Not (IsDBNull(Rd("tb2_H304007"))), Rd("tb2_H304007"), "")
        H304107.Text = IIf(Not (IsDBNull(Rd("tb2_H304107"))), String.Format("{0:###,###,###,##0}", Rd("tb2_H304107")), "0")
        H304207.Text = IIf(Not (IsDBNull(Rd("tb2_H304207"))), String.Format("{0:##0.0000}", Rd("tb2_H304207")), "0")
        H304307.Text = IIf(Not (IsDBNull(Rd("tb2_H304307"))), String.Format("{0:###,###,###,##0}", Rd("tb2_H304307")), "0")
        H304607.Text = IIf(Not (IsDBNull(Rd("tb2_H304607"))), String.Format("{0:##0.0000}", Rd("tb2_H304607")), "0")
        H304707.Text = IIf(Not (IsDBNull(Rd("tb2_H304707"))), String.Format("{0:###,###,###,##0}", Rd("tb2_H304707")), "0")
        ' Section 3's six fields after the lines mirror H1171 to H1187, read from tb2_.
        H3171.Text = IIf(Not (IsDBNull(Rd("tb2_H3171"))), String.Format("{0:###,###,###,##0}", Rd("tb2_H3171")), "0")
        H3173.Text = IIf(Not (IsDBNull(Rd("tb2_H3173"))), String.Format("{0:###,###,###,##0}", Rd("tb2_H3173")), "0")
        H3177.Text = IIf(Not (IsDBNull(Rd("tb2_H3177"))), String.Format("{0:###,###,###,##0}", Rd("tb2_H3177")), "0")
        H3181.Text = IIf(Not (IsDBNull(Rd("tb2_H3181"))), String.Format("{0:###,###,###,##0}", Rd("tb2_H3181")), "0")
        H3183.Text = IIf(Not (IsDBNull(Rd("tb2_H3183"))), String.Format("{0:###,###,###,##0}", Rd("tb2_H3183")), "0")
        ' H3187 ends section 3's block. Section 3's H3191 is filled later, together with the other
        ' 191 fields.
        H3187.Text = IIf(Not (IsDBNull(Rd("tb2_H3187"))), String.Format("{0:###,###,###,##0}", Rd("tb2_H3187")), "0")

        ' Section 4 follows section 3's seven-line layout. It is the only section that also fills
        ' H4201, H4203 and H4207, after its 71 to 87 fields.
        H4021.Text = IIf(Not (IsDBNull(Rd("tb2_H4021"))), String.Format("{0:###,###,###,##0}", Rd("tb2_H4021")), "0")
        H4022.Text = IIf(Not (IsDBNull(Rd("tb2_H4022"))), String.Format("{0:##0.0000}", Rd("tb2_H4022")), "0")
        H4023.Text = IIf(Not (IsDBNull(Rd("tb2_H4023"))), String.Format("{0:###,###,###,##0}", Rd("tb2_H4023")), "0")
        H4031.Text = IIf(Not (IsDBNull(Rd("tb2_H4031"))), String.Format("{0:###,###,###,##0}", Rd("tb2_H4031")), "0")
        H4032.Text = IIf(Not (IsDBNull(Rd("tb2_H4032"))), String.Format("{0:##0.0000}", Rd("tb2_H4032")), "0")
        H4033.Text = IIf(Not (IsDBNull(Rd("tb2_H4033"))), String.Format("{0:###,###,###,##0}", Rd("tb2_H4033")), "0")
        H404001.Text = IIf(Not (IsDBNull(Rd("tb2_H404001"))), Rd("tb2_H404001"), "")
        H404101.Text = IIf(Not (IsDBNull(Rd("tb2_H404101"))), String.Format("{0:###,###,###,##0}", Rd("tb2_H404101")), "0")
        H404201.Text = IIf(Not (IsDBNull(Rd("tb2_H404201"))), String.Format("{0:##0.0000}", Rd("tb2_H404201")), "0")
        H404301.Text = IIf(Not (IsDBNull(Rd("tb2_H404301"))), String.Format("{0:###,###,###,##0}", Rd("tb2_H404301")), "0")
        H404601.Text = IIf(Not (IsDBNull(Rd("tb2_H404601"))), String.Format("{0:##0.0000}", Rd("tb2_H404601")), "0")
        H404701.Text = IIf(Not (IsDBNull(Rd("tb2_H404701"))), String.Format("{0:###,###,###,##0}", Rd("tb2_H404701")), "0")
        H404002.Text = IIf(Not (IsDBNull(Rd("tb2_H404002"))), Rd("tb2_H404002"), "")
        H404102.Text = IIf(Not (IsDBNull(Rd("tb2_H404102"))), String.Format("{0:###,###,###,##0}", Rd("tb2_H404102")), "0")
        H404202.Text = IIf(Not (IsDBNull(Rd("tb2_H404202"))), String.Format("{0:##0.0000}", Rd("tb2_H404202")), "0")
        H404302.Text = IIf(Not (IsDBNull(Rd("tb2_H404302"))), String.Format("{0:###,###,###,##0}", Rd("tb2_H404302")), "0")
        H404602.Text = IIf(Not (IsDBNull(Rd("tb2_H404602"))), String.Format("{0:##0.0000}", Rd("tb2_H404602")), "0")
        H404702.Text = IIf(Not (IsDBNull(Rd("tb2_H404702"))), String.Format("{0:###,###,###,##0}", Rd("tb2_H404702")), "0")
        H404003.Text = IIf(Not (IsDBNull(Rd("tb2_H404003"))), Rd("tb2_H404003"), "")
        H404103.Text = IIf(Not (IsDBNull(Rd("tb2_H404103"))), String.Format("{0:###,###,###,##0}", Rd("tb2_H404103")), "0")
        H404203.Text = IIf(Not (IsDBNull(Rd("tb2_H404203"))), String.Format("{0:##0.0000}", Rd("tb2_H404203")), "0")
        H404303.Text = IIf(Not (IsDBNull(Rd("tb2_H404303"))), String.Format("{0:###,###,###,##0}", Rd("tb2_H404303")), "0")
        H404603.Text = IIf(Not (IsDBNull(Rd("tb2_H404603"))), String.Format("{0:##0.0000}", Rd("tb2_H404603")), "0")
        H404703.Text = IIf(Not (IsDBNull(Rd("tb2_H404703"))), String.Format("{0:###,###,###,##0}", Rd("tb2_H404703")), "0")
        H404004.Text = IIf(Not (IsDBNull(Rd("tb2_H404004"))), Rd("tb2_H404004"), "")
        H404104.Text = IIf(Not (IsDBNull(Rd("tb2_H404104"))), String.Format("{0:###,###,###,##0}", Rd("tb2_H404104")), "0")
        H404204.Text = IIf(Not (IsDBNull(Rd("tb2_H404204"))), String.Format("{0:##0.0000}", Rd("tb2_H404204")), "0")
        H404304.Text = IIf(Not (IsDBNull(Rd("tb2_H404304"))), String.Format("{0:###,###,###,##0}", Rd("tb2_H404304")), "0")
        H404604.Text = IIf(Not (IsDBNull(Rd("tb2_H404604"))), String.Format("{0:##0.0000}", Rd("tb2_H404604")), "0")
        H404704.Text = IIf(Not (IsDBNull(Rd("tb2_H404704"))), String.Format("{0:###,###,###,##0}", Rd("tb2_H404704")), "0")
        H404005.Text = IIf(Not (IsDBNull(Rd("tb2_H404005"))), Rd("tb2_H404005"), "")
        H404105.Text = IIf(Not (IsDBNull(Rd("tb2_H404105"))), String.Format("{0:###,###,###,##0}", Rd("tb2_H404105")), "0")
        H404205.Text = IIf(Not (IsDBNull(Rd("tb2_H404205"))), String.Format("{0:##0.0000}", Rd("tb2_H404205")), "0")
        H404305.Text = IIf(Not (IsDBNull(Rd("tb2_H404305"))), String.Format("{0:###,###,###,##0}", Rd("tb2_H404305")), "0")
        H404605.Text = IIf(Not (IsDBNull(Rd("tb2_H404605"))), String.Format("{0:##0.0000}", Rd("tb2_H404605")), "0")
        H404705.Text = IIf(Not (IsDBNull(Rd("tb2_H404705"))), String.Format("{0:###,###,###,##0}", Rd("tb2_H404705")), "0")
        H404006.Text = IIf(Not (IsDBNull(Rd("tb2_H404006"))), Rd("tb2_H404006"), "")
        H404106.Text = IIf(Not (IsDBNull(Rd("tb2_H404106"))), String.Format("{0:###,###,###,##0}", Rd("tb2_H404106")), "0")
        H404206.Text = IIf(Not (IsDBNull(Rd("tb2_H404206"))), String.Format("{0:##0.0000}", Rd("tb2_H404206")), "0")
        H404306.Text = IIf(Not (IsDBNull(Rd("tb2_H404306"))), String.Format("{0:###,###,###,##0}", Rd("tb2_H404306")), "0")
        H404606.Text = IIf(Not (IsDBNull(Rd("tb2_H404606"))), String.Format("{0:##0.0000}", Rd("tb2_H404606")), "0")
        H404706.Text = IIf(Not (IsDBNull(Rd("tb2_H404706"))), String.Format("{0:###,###,###,##0}", Rd("tb2_H404706")), "0")
        H404007.Text = IIf(Not (IsDBNull(Rd("tb2_H404007"))), Rd("tb2_H404007"), "")
        H404107.Text = IIf(Not (IsDBNull(Rd("tb2_H404107"))), String.Format("{0:###,###,###,##0}", Rd("tb2_H404107")), "0")
        H404207.Text = IIf(Not (IsDBNull(Rd("tb2_H404207"))), String.Format("{0:##0.0000}", Rd("tb2_H404207")), "0")
        H404307.Text = IIf(Not (IsDBNull(Rd("tb2_H404307"))), String.Format("{0:###,###,###,##0}", Rd("tb2_H404307")), "0")
        H404607.Text = IIf(Not (IsDBNull(Rd("tb2_H404607"))), String.Format("{0:##0.0000}", Rd("tb2_H404607")), "0")
        H404707.Text = IIf(Not (IsDBNull(Rd("tb2_H404707"))), String.Format("{0:###,###,###,##0}", Rd("tb2_H404707")), "0")
        ' Section 4's six trailing amounts use the same 71 to 87 suffixes as the other sections,
        ' and each is rounded to a whole number.
        H4171.Text = IIf(Not (IsDBNull(Rd("tb2_H4171"))), String.Format("{0:###,###,###,##0}", Rd("tb2_H4171")), "0")
        H4173.Text = IIf(Not (IsDBNull(Rd("tb2_H4173"))), String.Format("{0:###,###,###,##0}", Rd("tb2_H4173")), "0")
        H4177.Text = IIf(Not (IsDBNull(Rd("tb2_H4177"))), String.Format("{0:###,###,###,##0}", Rd("tb2_H4177")), "0")
        H4181.Text = IIf(Not (IsDBNull(Rd("tb2_H4181"))), String.Format("{0:###,###,###,##0}", Rd("tb2_H4181")), "0")
        H4183.Text = IIf(Not (IsDBNull(Rd("tb2_H4183"))), String.Format("{0:###,###,###,##0}", Rd("tb2_H4183")), "0")
        H4187.Text = IIf(Not (IsDBNull(Rd("tb2_H4187"))), String.Format("{0:###,###,###,##0}", Rd("tb2_H4187")), "0")
        ' These three fields exist only for section 4. No other section fills a matching
        ' 201/203/207 field.
        H4201.Text = IIf(Not (IsDBNull(Rd("tb2_H4201"))), String.Format("{0:###,###,###,##0}", Rd("tb2_H4201")), "0")
        H4203.Text = IIf(Not (IsDBNull(Rd("tb2_H4203"))), String.Format("{0:###,###,###,##0}", Rd("tb2_H4203")), "0")
        H4207.Text = IIf(Not (IsDBNull(Rd("tb2_H4207"))), String.Format("{0:###,###,###,##0}", Rd("tb2_H4207")), "0")

        ' These fields span five sections, including H5191, which has no line fields on this page.
        ' All of them are read from tb2_, including H1191 and H2191, even though the rest of
        ' sections 1 and 2 comes from tb1_.
        H1191.Text = IIf(Not (IsDBNull(Rd("tb2_H1191"))), String.Format("{0:###,###,###,##0}", Rd("tb2_H1191")), "0")
        H2191.Text = IIf(Not (IsDBNull(Rd("tb2_H2191"))), String.Format("{0:###,###,###,##0}", Rd("tb2_H2191")), "0")
        H3191.Text = IIf(Not (IsDBNull(Rd("tb2_H3191"))), String.Format("{0:###,###,###,##0}", Rd("tb2_H3191")), "0")
        H4191.Text = IIf(Not (IsDBNull(Rd("tb2_H4191"))), String.Format("{0:###,###,###,##0}", Rd("tb2_H4191")), "0")
        ' H5191 is the only section 5 field this method fills.
        H5191.Text = IIf(Not (IsDBNull(Rd("tb2_H5191"))), String.Format("{0:###,###,###,##0}", Rd("tb2_H5191")), "0")

        'ｸﾞﾛｰﾊﾞﾙ変数へデータベース値の格納
        gupdchk(0) = ""
        ' Slot 1 holds the tb1_ update-check value and slot 2 holds the tb2_ one. Slot 0 is set to
        ' "". Anything reading Session("UpdChk") depends on these positions, so the indices must
        ' stay aligned. Unlike every field above, UPDCHK is read without a DBNull check, so a NULL
        ' is stored in the slot as whatever the assignment produces.
        gupdchk(1) = Rd("tb1_UPDCHK")
        ' Both update-check values come from the same reader row as every field above, so they
        ' match the data just shown. They are read after all the fields, so an exception anywhere
        ' earlier leaves Session("UpdChk") holding whatever the previous call stored. gupdchk must
        ' already have room for index 2.
        gupdchk(2) = Rd("tb2_UPDCHK")
        ' The array is stored under "UpdChk" for the session. It is replaced each time this method
        ' runs, so only the most recently shown row's values are kept.
        Session("UpdChk") = gupdchk

        ' The function always returns True. Any failure surfaces as an exception from a column
        ' lookup or conversion above, not as a False result.
        Return True

    End Function

End Class
