Imports System.Data.Odbc

Partial Public Class H07Z画
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Fills every display control from the current row of Rd. Rd must already be positioned on a
    ''' row by Read, and the result set must contain every tb1_ and tb2_ column named here. An
    ''' absent column throws and leaves only the controls before it filled. Only display text and
    ''' the change-check stamps are written.
    ''' </summary>
    Private Function Gamen_Set(ByVal Rd As OdbcDataReader) As Boolean

        ' If evaluates only the branch it picks, so Date.Parse and GetWareki run only when the
        ' date is not null. With IIf, both branches would run, and Date.Parse would fail on
        ' DBNull. "yyyMMdd" gives at least three year digits, then a two-digit month and day, so a
        ' four-digit year gives GetWareki eight characters. "MM月dd日" zero-pads, so month 3, day 7
        ' shows as "03月07日". A value that Date.Parse cannot read in the current culture throws and
        ' stops the whole fill.
        Text005.Text = If(Not IsDBNull(Rd("tb1_H0013")), cm.GetWareki(Date.Parse(Rd("tb1_H0013")).ToString("yyyMMdd")) & "年" & Date.Parse(Rd("tb1_H0013")).ToString("MM月dd日"), "  年  月  日")
        ' Same rule as the date above. The placeholder keeps the 年, 月 and 日 layout when the date
        ' is null.
        Text006.Text = If(Not IsDBNull(Rd("tb1_H0020")), cm.GetWareki(Date.Parse(Rd("tb1_H0020")).ToString("yyyMMdd")) & "年" & Date.Parse(Rd("tb1_H0020")).ToString("MM月dd日"), "  年  月  日")
        ' IIf is a function, so both of its branches are evaluated before it picks one. Rd(...)
        ' and any formatting in the true branch run even when the column is DBNull. A call that
        ' throws on DBNull belongs in If, as the two date lines above use, not in IIf. The name
        ' text is shown unformatted, and null gives an empty box.
        H104001.Text = IIf(Not IsDBNull(Rd("tb2_H104001")), Rd("tb2_H104001"), "")
        ' "###,###,###,##0" groups thousands and rounds away the decimals. 1234567 shows as
        ' "1,234,567", 1234.6 as "1,235" and 0 as "0". Null also shows "0", so a missing amount
        ' cannot be told from a stored zero. The separators come from the current thread culture.
        H104101.Text = IIf(Not IsDBNull(Rd("tb2_H104101")), String.Format("{0:###,###,###,##0}", Rd("tb2_H104101")), "0")
        ' "##0.0000" always shows four decimals with no grouping: 0.5 gives "0.5000" and 12.34567
        ' gives "12.3457". Null shows "0", not "0.0000", so an empty rate looks different from a
        ' stored zero rate.
        H104201.Text = IIf(Not IsDBNull(Rd("tb2_H104201")), String.Format("{0:##0.0000}", Rd("tb2_H104201")), "0")
        ' Same pattern as H104101 above. With a single format section, a negative value keeps its
        ' sign in front of the grouped digits, so -2500000 shows as "-2,500,000".
        H104301.Text = IIf(Not IsDBNull(Rd("tb2_H104301")), String.Format("{0:###,###,###,##0}", Rd("tb2_H104301")), "0")
        ' The shorter "###,###,##0" does not cap the number of digits. Extra integer digits still
        ' print with grouping, so 1234567890 shows as "1,234,567,890", the same output as the
        ' longer pattern gives for whole numbers.
        H104401.Text = IIf(Not IsDBNull(Rd("tb2_H104401")), String.Format("{0:###,###,##0}", Rd("tb2_H104401")), "0")
        ' No H1045xx column is read anywhere in this method. The field digits in each row run 0 to
        ' 4, then 8, 9, 6 and 7. Under this short pattern 999.6 rounds up to "1,000", and 48000
        ' shows as "48,000".
        H104801.Text = IIf(Not IsDBNull(Rd("tb2_H104801")), String.Format("{0:###,###,##0}", Rd("tb2_H104801")), "0")
        ' A value below one, such as 0.3, prints as "0". The last placeholder is a zero digit and
        ' the pattern has no decimal part, so the fraction is rounded away.
        H104901.Text = IIf(Not IsDBNull(Rd("tb2_H104901")), String.Format("{0:###,###,##0}", Rd("tb2_H104901")), "0")
        ' This second four-decimal field is formatted like H104201. The integer part is neither
        ' padded nor grouped, so 1234.5 gives "1234.5000".
        H104601.Text = IIf(Not IsDBNull(Rd("tb2_H104601")), String.Format("{0:##0.0000}", Rd("tb2_H104601")), "0")
        ' The pattern takes effect only when the reader returns a numeric type. If the column came
        ' back as a string, String.Format would ignore the pattern and show the text as stored, so
        ' "1234567" would stay "1234567".
        H104701.Text = IIf(Not IsDBNull(Rd("tb2_H104701")), String.Format("{0:###,###,###,##0}", Rd("tb2_H104701")), "0")
        ' Rows 1 to 15 repeat the same nine fields in the same order with the same formats. The
        ' last two digits of each control and column name are the row number. A new field has to
        ' be added to every row here and in the tb1_ block.
        H104002.Text = IIf(Not IsDBNull(Rd("tb2_H104002")), Rd("tb2_H104002"), "")
        ' Each field's format follows its digit after H104. Digits 1, 3 and 7 take the long
        ' integer pattern, 4, 8 and 9 the short one, and 2 and 6 the four-decimal one. Digit 0 is
        ' shown as stored text. Keep that mapping when a row is edited so all fifteen rows stay
        ' alike.
        H104102.Text = IIf(Not IsDBNull(Rd("tb2_H104102")), String.Format("{0:###,###,###,##0}", Rd("tb2_H104102")), "0")
        H104202.Text = IIf(Not IsDBNull(Rd("tb2_H104202")), String.Format("{0:##0.0000}", Rd("tb2_H104202")), "0")
        H104302.Text = IIf(Not IsDBNull(Rd("tb2_H104302")), String.Format("{0:###,###,###,##0}", Rd("tb2_H104302")), "0")
        H104402.Text = IIf(Not IsDBNull(Rd("tb2_H104402")), String.Format("{0:###,###,##0}", Rd("tb2_H104402")), "0")
        H104802.Text = IIf(Not IsDBNull(Rd("tb2_H104802")), String.Format("{0:###,###,##0}", Rd("tb2_H104802")), "0")
        ' With three digits or fewer no separator appears, so 100 shows as "100" and 1000 as
        ' "1,000".
        H104902.Text = IIf(Not IsDBNull(Rd("tb2_H104902")), String.Format("{0:###,###,##0}", Rd("tb2_H104902")), "0")
        H104602.Text = IIf(Not IsDBNull(Rd("tb2_H104602")), String.Format("{0:##0.0000}", Rd("tb2_H104602")), "0")
        H104702.Text = IIf(Not IsDBNull(Rd("tb2_H104702")), String.Format("{0:###,###,###,##0}", Rd("tb2_H104702")), "0")
        ' Row 3 starts here and reads tb2_H104003 to tb2_H104703. The name box takes the column
        ' value as it is. If the driver returned a number there, Visual Basic's conversion would
        ' turn the Object from IIf into text with no grouping, so 12345 would show as "12345".
        H104003.Text = IIf(Not IsDBNull(Rd("tb2_H104003")), Rd("tb2_H104003"), "")
        H104103.Text = IIf(Not IsDBNull(Rd("tb2_H104103")), String.Format("{0:###,###,###,##0}", Rd("tb2_H104103")), "0")
        H104203.Text = IIf(Not IsDBNull(Rd("tb2_H104203")), String.Format("{0:##0.0000}", Rd("tb2_H104203")), "0")
        H104303.Text = IIf(Not IsDBNull(Rd("tb2_H104303")), String.Format("{0:###,###,###,##0}", Rd("tb2_H104303")), "0")
        H104403.Text = IIf(Not IsDBNull(Rd("tb2_H104403")), String.Format("{0:###,###,##0}", Rd("tb2_H104403")), "0")
        H104803.Text = IIf(Not IsDBNull(Rd("tb2_H104803")), String.Format("{0:###,###,##0}", Rd("tb2_H104803")), "0")
        H104903.Text = IIf(Not IsDBNull(Rd("tb2_H104903")), String.Format("{0:###,###,##0}", Rd("tb2_H104903")), "0")
        H104603.Text = IIf(Not IsDBNull(Rd("tb2_H104603")), String.Format("{0:##0.0000}", Rd("tb2_H104603")), "0")
        H104703.Text = IIf(Not IsDBNull(Rd("tb2_H104703")), String.Format("{0:###,###,###,##0}", Rd("tb2_H104703")), "0")
        ' Row 4. For the rate field H104204, a stored 0.08 becomes "0.0800" and 100 becomes
        ' "100.0000". "##0.0000" always prints at least one integer digit and exactly four
        ' decimals.
        H104004.Text = IIf(Not IsDBNull(Rd("tb2_H104004")), Rd("tb2_H104004"), "")
        H104104.Text = IIf(Not IsDBNull(Rd("tb2_H104104")), String.Format("{0:###,###,###,##0}", Rd("tb2_H104104")), "0")
        H104204.Text = IIf(Not IsDBNull(Rd("tb2_H104204")), String.Format("{0:##0.0000}", Rd("tb2_H104204")), "0")
        H104304.Text = IIf(Not IsDBNull(Rd("tb2_H104304")), String.Format("{0:###,###,###,##0}", Rd("tb2_H104304")), "0")
        H104404.Text = IIf(Not IsDBNull(Rd("tb2_H104404")), String.Format("{0:###,###,##0}", Rd("tb2_H104404")), "0")
        H104804.Text = IIf(Not IsDBNull(Rd("tb2_H104804")), String.Format("{0:###,###,##0}", Rd("tb2_H104804")), "0")
        H104904.Text = IIf(Not IsDBNull(Rd("tb2_H104904")), String.Format("{0:###,###,##0}", Rd("tb2_H104904")), "0")
        H104604.Text = IIf(Not IsDBNull(Rd("tb2_H104604")), String.Format("{0:##0.0000}", Rd("tb2_H104604")), "0")
        H104704.Text = IIf(Not IsDBNull(Rd("tb2_H104704")), String.Format("{0:###,###,###,##0}", Rd("tb2_H104704")), "0")
        ' Row 5. For the long-pattern field H104105, a stored 1000 becomes "1,000" and 999 stays
        ' "999". The comma appears only once there are more than three integer digits.
        H104005.Text = IIf(Not IsDBNull(Rd("tb2_H104005")), Rd("tb2_H104005"), "")
        H104105.Text = IIf(Not IsDBNull(Rd("tb2_H104105")), String.Format("{0:###,###,###,##0}", Rd("tb2_H104105")), "0")
        H104205.Text = IIf(Not IsDBNull(Rd("tb2_H104205")), String.Format("{0:##0.0000}", Rd("tb2_H104205")), "0")
        H104305.Text = IIf(Not IsDBNull(Rd("tb2_H104305")), String.Format("{0:###,###,###,##0}", Rd("tb2_H104305")), "0")
        H104405.Text = IIf(Not IsDBNull(Rd("tb2_H104405")), String.Format("{0:###,###,##0}", Rd("tb2_H104405")), "0")
        H104805.Text = IIf(Not IsDBNull(Rd("tb2_H104805")), String.Format("{0:###,###,##0}", Rd("tb2_H104805")), "0")
        H104905.Text = IIf(Not IsDBNull(Rd("tb2_H104905")), String.Format("{0:###,###,##0}", Rd("tb2_H104905")), "0")
        H104605.Text = IIf(Not IsDBNull(Rd("tb2_H104605")), String.Format("{0:##0.0000}", Rd("tb2_H104605")), "0")
        H104705.Text = IIf(Not IsDBNull(Rd("tb2_H104705")), String.Format("{0:###,###,###,##0}", Rd("tb2_H104705")), "0")
        ' Row 6. Each line looks its column up by name twice, once for IsDBNull and once for the
        ' value. A misspelt column name therefore throws inside the IsDBNull call, before the
        ' control is assigned.
        H104006.Text = IIf(Not IsDBNull(Rd("tb2_H104006")), Rd("tb2_H104006"), "")
        H104106.Text = IIf(Not IsDBNull(Rd("tb2_H104106")), String.Format("{0:###,###,###,##0}", Rd("tb2_H104106")), "0")
        H104206.Text = IIf(Not IsDBNull(Rd("tb2_H104206")), String.Format("{0:##0.0000}", Rd("tb2_H104206")), "0")
        H104306.Text = IIf(Not IsDBNull(Rd("tb2_H104306")), String.Format("{0:###,###,###,##0}", Rd("tb2_H104306")), "0")
        H104406.Text = IIf(Not IsDBNull(Rd("tb2_H104406")), String.Format("{0:###,###,##0}", Rd("tb2_H104406")), "0")
        H104806.Text = IIf(Not IsDBNull(Rd("tb2_H104806")), String.Format("{0:###,###,##0}", Rd("tb2_H104806")), "0")
        H104906.Text = IIf(Not IsDBNull(Rd("tb2_H104906")), String.Format("{0:###,###,##0}", Rd("tb2_H104906")), "0")
        H104606.Text = IIf(Not IsDBNull(Rd("tb2_H104606")), String.Format("{0:##0.0000}", Rd("tb2_H104606")), "0")
        H104706.Text = IIf(Not IsDBNull(Rd("tb2_H104706")), String.Format("{0:###,###,###,##0}", Rd("tb2_H104706")), "0")
        ' Row 7. The short-pattern field H104407 shows 12.7 as "13" and 12.2 as "12". Only the
        ' rounded whole number reaches the screen, not the stored fraction.
        H104007.Text = IIf(Not IsDBNull(Rd("tb2_H104007")), Rd("tb2_H104007"), "")
        H104107.Text = IIf(Not IsDBNull(Rd("tb2_H104107")), String.Format("{0:###,###,###,##0}", Rd("tb2_H104107")), "0")
        H104207.Text = IIf(Not IsDBNull(Rd("tb2_H104207")), String.Format("{0:##0.0000}", Rd("tb2_H104207")), "0")
        H104307.Text = IIf(Not IsDBNull(Rd("tb2_H104307")), String.Format("{0:###,###,###,##0}", Rd("tb2_H104307")), "0")
        H104407.Text = IIf(Not IsDBNull(Rd("tb2_H104407")), String.Format("{0:###,###,##0}", Rd("tb2_H104407")), "0")
        H104807.Text = IIf(Not IsDBNull(Rd("tb2_H104807")), String.Format("{0:###,###,##0}", Rd("tb2_H104807")), "0")
        H104907.Text = IIf(Not IsDBNull(Rd("tb2_H104907")), String.Format("{0:###,###,##0}", Rd("tb2_H104907")), "0")
        H104607.Text = IIf(Not IsDBNull(Rd("tb2_H104607")), String.Format("{0:##0.0000}", Rd("tb2_H104607")), "0")
        H104707.Text = IIf(Not IsDBNull(Rd("tb2_H104707")), String.Format("{0:###,###,###,##0}", Rd("tb2_H104707")), "0")
        ' Row 8. A null in one field of this row changes only that field's box. The other eight
        ' fields of the row are still read and filled on their own.
        H104008.Text = IIf(Not IsDBNull(Rd("tb2_H104008")), Rd("tb2_H104008"), "")
        H104108.Text = IIf(Not IsDBNull(Rd("tb2_H104108")), String.Format("{0:###,###,###,##0}", Rd("tb2_H104108")), "0")
        H104208.Text = IIf(Not IsDBNull(Rd("tb2_H104208")), String.Format("{0:##0.0000}", Rd("tb2_H104208")), "0")
        H104308.Text = IIf(Not IsDBNull(Rd("tb2_H104308")), String.Format("{0:###,###,###,##0}", Rd("tb2_H104308")), "0")
        H104408.Text = IIf(Not IsDBNull(Rd("tb2_H104408")), String.Format("{0:###,###,##0}", Rd("tb2_H104408")), "0")
        H104808.Text = IIf(Not IsDBNull(Rd("tb2_H104808")), String.Format("{0:###,###,##0}", Rd("tb2_H104808")), "0")
        H104908.Text = IIf(Not IsDBNull(Rd("tb2_H104908")), String.Format("{0:###,###,##0}", Rd("tb2_H104908")), "0")
        H104608.Text = IIf(Not IsDBNull(Rd("tb2_H104608")), String.Format("{0:##0.0000}", Rd("tb2_H104608")), "0")
        H104708.Text = IIf(Not IsDBNull(Rd("tb2_H104708")), String.Format("{0:###,###,###,##0}", Rd("tb2_H104708")), "0")
        ' Row 9. The second ratio field H104609 follows the same rule as H104209: a stored
        ' 0.123456 is rounded to four places and shows as "0.1235".
        H104009.Text = IIf(Not IsDBNull(Rd("tb2_H104009")), Rd("tb2_H104009"), "")
        H104109.Text = IIf(Not IsDBNull(Rd("tb2_H104109")), String.Format("{0:###,###,###,##0}", Rd("tb2_H104109")), "0")
        H104209.Text = IIf(Not IsDBNull(Rd("tb2_H104209")), String.Format("{0:##0.0000}", Rd("tb2_H104209")), "0")
        H104309.Text = IIf(Not IsDBNull(Rd("tb2_H104309")), String.Format("{0:###,###,###,##0}", Rd("tb2_H104309")), "0")
        H104409.Text = IIf(Not IsDBNull(Rd("tb2_H104409")), String.Format("{0:###,###,##0}", Rd("tb2_H104409")), "0")
        H104809.Text = IIf(Not IsDBNull(Rd("tb2_H104809")), String.Format("{0:###,###,##0}", Rd("tb2_H104809")), "0")
        H104909.Text = IIf(Not IsDBNull(Rd("tb2_H104909")), String.Format("{0:###,###,##0}", Rd("tb2_H104909")), "0")
        H104609.Text = IIf(Not IsDBNull(Rd("tb2_H104609")), String.Format("{0:##0.0000}", Rd("tb2_H104609")), "0")
        H104709.Text = IIf(Not IsDBNull(Rd("tb2_H104709")), String.Format("{0:###,###,###,##0}", Rd("tb2_H104709")), "0")
        ' Row 10. From row 10 onward both suffix digits carry the row number, so this row reads
        ' tb2_H104010 to tb2_H104710. Rows 1 to 9 use a leading zero, as in H104001.
        H104010.Text = IIf(Not IsDBNull(Rd("tb2_H104010")), Rd("tb2_H104010"), "")
        H104110.Text = IIf(Not IsDBNull(Rd("tb2_H104110")), String.Format("{0:###,###,###,##0}", Rd("tb2_H104110")), "0")
        H104210.Text = IIf(Not IsDBNull(Rd("tb2_H104210")), String.Format("{0:##0.0000}", Rd("tb2_H104210")), "0")
        H104310.Text = IIf(Not IsDBNull(Rd("tb2_H104310")), String.Format("{0:###,###,###,##0}", Rd("tb2_H104310")), "0")
        H104410.Text = IIf(Not IsDBNull(Rd("tb2_H104410")), String.Format("{0:###,###,##0}", Rd("tb2_H104410")), "0")
        H104810.Text = IIf(Not IsDBNull(Rd("tb2_H104810")), String.Format("{0:###,###,##0}", Rd("tb2_H104810")), "0")
        H104910.Text = IIf(Not IsDBNull(Rd("tb2_H104910")), String.Format("{0:###,###,##0}", Rd("tb2_H104910")), "0")
        H104610.Text = IIf(Not IsDBNull(Rd("tb2_H104610")), String.Format("{0:##0.0000}", Rd("tb2_H104610")), "0")
        H104710.Text = IIf(Not IsDBNull(Rd("tb2_H104710")), String.Format("{0:###,###,###,##0}", Rd("tb2_H104710")), "0")
        ' Row 11. Its long-pattern field H104711 shows 50000000 as "50,000,000", grouping every
        ' three digits from the right.
        H104011.Text = IIf(Not IsDBNull(Rd("tb2_H104011")), Rd("tb2_H104011"), "")
        H104111.Text = IIf(Not IsDBNull(Rd("tb2_H104111")), String.Format("{0:###,###,###,##0}", Rd("tb2_H104111")), "0")
        H104211.Text = IIf(Not IsDBNull(Rd("tb2_H104211")), String.Format("{0:##0.0000}", Rd("tb2_H104211")), "0")
        H104311.Text = IIf(Not IsDBNull(Rd("tb2_H104311")), String.Format("{0:###,###,###,##0}", Rd("tb2_H104311")), "0")
        H104411.Text = IIf(Not IsDBNull(Rd("tb2_H104411")), String.Format("{0:###,###,##0}", Rd("tb2_H104411")), "0")
        H104811.Text = IIf(Not IsDBNull(Rd("tb2_H104811")), String.Format("{0:###,###,##0}", Rd("tb2_H104811")), "0")
        H104911.Text = IIf(Not IsDBNull(Rd("tb2_H104911")), String.Format("{0:###,###,##0}", Rd("tb2_H104911")), "0")
        H104611.Text = IIf(Not IsDBNull(Rd("tb2_H104611")), String.Format("{0:##0.0000}", Rd("tb2_H104611")), "0")
        H104711.Text = IIf(Not IsDBNull(Rd("tb2_H104711")), String.Format("{0:###,###,###,##0}", Rd("tb2_H104711")), "0")
        ' Row 12. For H104812 a negative stored value such as -3000 shows as "-3,000" under the
        ' short pattern, just as it would under the long one.
        H104012.Text = IIf(Not IsDBNull(Rd("tb2_H104012")), Rd("tb2_H104012"), "")
        H104112.Text = IIf(Not IsDBNull(Rd("tb2_H104112")), String.Format("{0:###,###,###,##0}", Rd("tb2_H104112")), "0")
        H104212.Text = IIf(Not IsDBNull(Rd("tb2_H104212")), String.Format("{0:##0.0000}", Rd("tb2_H104212")), "0")
        H104312.Text = IIf(Not IsDBNull(Rd("tb2_H104312")), String.Format("{0:###,###,###,##0}", Rd("tb2_H104312")), "0")
        H104412.Text = IIf(Not IsDBNull(Rd("tb2_H104412")), String.Format("{0:###,###,##0}", Rd("tb2_H104412")), "0")
        H104812.Text = IIf(Not IsDBNull(Rd("tb2_H104812")), String.Format("{0:###,###,##0}", Rd("tb2_H104812")), "0")
        H104912.Text = IIf(Not IsDBNull(Rd("tb2_H104912")), String.Format("{0:###,###,##0}", Rd("tb2_H104912")), "0")
        H104612.Text = IIf(Not IsDBNull(Rd("tb2_H104612")), String.Format("{0:##0.0000}", Rd("tb2_H104612")), "0")
        H104712.Text = IIf(Not IsDBNull(Rd("tb2_H104712")), String.Format("{0:###,###,###,##0}", Rd("tb2_H104712")), "0")
        ' Row 13. A null name in tb2_H104013 gives an empty box, while every numeric field in the
        ' same row shows "0" when null. A row with nothing stored therefore appears as one empty
        ' box followed by zeros.
        H104013.Text = IIf(Not IsDBNull(Rd("tb2_H104013")), Rd("tb2_H104013"), "")
        H104113.Text = IIf(Not IsDBNull(Rd("tb2_H104113")), String.Format("{0:###,###,###,##0}", Rd("tb2_H104113")), "0")
        H104213.Text = IIf(Not IsDBNull(Rd("tb2_H104213")), String.Format("{0:##0.0000}", Rd("tb2_H104213")), "0")
        H104313.Text = IIf(Not IsDBNull(Rd("tb2_H104313")), String.Format("{0:###,###,###,##0}", Rd("tb2_H104313")), "0")
        H104413.Text = IIf(Not IsDBNull(Rd("tb2_H104413")), String.Format("{0:###,###,##0}", Rd("tb2_H104413")), "0")
        H104813.Text = IIf(Not IsDBNull(Rd("tb2_H104813")), String.Format("{0:###,###,##0}", Rd("tb2_H104813")), "0")
        H104913.Text = IIf(Not IsDBNull(Rd("tb2_H104913")), String.Format("{0:###,###,##0}", Rd("tb2_H104913")), "0")
        H104613.Text = IIf(Not IsDBNull(Rd("tb2_H104613")), String.Format("{0:##0.0000}", Rd("tb2_H104613")), "0")
        H104713.Text = IIf(Not IsDBNull(Rd("tb2_H104713")), String.Format("{0:###,###,###,##0}", Rd("tb2_H104713")), "0")
        ' Row 14. Its ratio field H104214 shows a stored 3 as "3.0000". A stored 0.00004 shows as
        ' "0.0000", because rounding to four places takes it to zero.
        H104014.Text = IIf(Not IsDBNull(Rd("tb2_H104014")), Rd("tb2_H104014"), "")
        H104114.Text = IIf(Not IsDBNull(Rd("tb2_H104114")), String.Format("{0:###,###,###,##0}", Rd("tb2_H104114")), "0")
        H104214.Text = IIf(Not IsDBNull(Rd("tb2_H104214")), String.Format("{0:##0.0000}", Rd("tb2_H104214")), "0")
        H104314.Text = IIf(Not IsDBNull(Rd("tb2_H104314")), String.Format("{0:###,###,###,##0}", Rd("tb2_H104314")), "0")
        H104414.Text = IIf(Not IsDBNull(Rd("tb2_H104414")), String.Format("{0:###,###,##0}", Rd("tb2_H104414")), "0")
        H104814.Text = IIf(Not IsDBNull(Rd("tb2_H104814")), String.Format("{0:###,###,##0}", Rd("tb2_H104814")), "0")
        H104914.Text = IIf(Not IsDBNull(Rd("tb2_H104914")), String.Format("{0:###,###,##0}", Rd("tb2_H104914")), "0")
        H104614.Text = IIf(Not IsDBNull(Rd("tb2_H104614")), String.Format("{0:##0.0000}", Rd("tb2_H104614")), "0")
        H104714.Text = IIf(Not IsDBNull(Rd("tb2_H104714")), String.Format("{0:###,###,###,##0}", Rd("tb2_H104714")), "0")
        ' Row 15 is the last one. There is no loop, so a sixteenth row would need its own
        ' controls, its own columns and its own lines here and in the tb1_ block.
        H104015.Text = IIf(Not IsDBNull(Rd("tb2_H104015")), Rd("tb2_H104015"), "")
        H104115.Text = IIf(Not IsDBNull(Rd("tb2_H104115")), String.Format("{0:###,###,###,##0}", Rd("tb2_H104115")), "0")
        H104215.Text = IIf(Not IsDBNull(Rd("tb2_H104215")), String.Format("{0:##0.0000}", Rd("tb2_H104215")), "0")
        H104315.Text = IIf(Not IsDBNull(Rd("tb2_H104315")), String.Format("{0:###,###,###,##0}", Rd("tb2_H104315")), "0")
        H104415.Text = IIf(Not IsDBNull(Rd("tb2_H104415")), String.Format("{0:###,###,##0}", Rd("tb2_H104415")), "0")
        H104815.Text = IIf(Not IsDBNull(Rd("tb2_H104815")), String.Format("{0:###,###,##0}", Rd("tb2_H104815")), "0")
        H104915.Text = IIf(Not IsDBNull(Rd("tb2_H104915")), String.Format("{0:###,###,##0}", Rd("tb2_H104915")), "0")
        H104615.Text = IIf(Not IsDBNull(Rd("tb2_H104615")), String.Format("{0:##0.0000}", Rd("tb2_H104615")), "0")
        ' Last line of the tb2_ rows. All fifteen rows are filled before any total is read, so a
        ' missing total column leaves every row filled but none of the totals.
        H104715.Text = IIf(Not IsDBNull(Rd("tb2_H104715")), String.Format("{0:###,###,###,##0}", Rd("tb2_H104715")), "0")
        ' The totals are read from stored columns and are not added up from the rows above. The
        ' screen therefore shows what was saved, even if the rows do not sum to it. Each total
        ' uses the same format as its matching row field: H1201 with H1041xx, H1203 with H1043xx,
        ' H1204 with H1044xx, and H1208, H1209 and H1207 likewise.
        H1201.Text = IIf(Not IsDBNull(Rd("tb2_H1201")), String.Format("{0:###,###,###,##0}", Rd("tb2_H1201")), "0")
        ' Unlike the rows, the totals have no entry for digits 0, 2 or 6. Neither the name field
        ' nor the two four-decimal fields has a total here.
        H1203.Text = IIf(Not IsDBNull(Rd("tb2_H1203")), String.Format("{0:###,###,###,##0}", Rd("tb2_H1203")), "0")
        ' H1204 uses the short pattern, like H1044xx, so a stored 12345678 shows as "12,345,678".
        H1204.Text = IIf(Not IsDBNull(Rd("tb2_H1204")), String.Format("{0:###,###,##0}", Rd("tb2_H1204")), "0")
        ' H1208 pairs with H1048xx and takes the short pattern. A null total shows "0", just like
        ' a null row field.
        H1208.Text = IIf(Not IsDBNull(Rd("tb2_H1208")), String.Format("{0:###,###,##0}", Rd("tb2_H1208")), "0")
        ' H1209 pairs with H1049xx, so 40000 shows as "40,000".
        H1209.Text = IIf(Not IsDBNull(Rd("tb2_H1209")), String.Format("{0:###,###,##0}", Rd("tb2_H1209")), "0")
        ' H1207 is read after H1208 and H1209, in the same 8, 9, then 7 order as the row fields.
        H1207.Text = IIf(Not IsDBNull(Rd("tb2_H1207")), String.Format("{0:###,###,###,##0}", Rd("tb2_H1207")), "0")


        '割合区分1() 
        '　　最初から名称が登録されていることに起因しているかもしれないが、名称表示する必要がある。        
        割合区分01.Text = If(Not IsDBNull(Rd("tb1_H200101")), cm.割合区分表示(Rd("tb1_H200101")), "")
#Region " tb1_0406入力行　ON="
        ' The tb1_ rows mirror the tb2_ rows field for field, with H204 in place of H104. Each
        ' row's ratio label is set just before the row from tb1_H2001xx. That label uses If, so
        ' cm.割合区分表示 receives only non-null values.
        H204001.Text = IIf(Not IsDBNull(Rd("tb1_H204001")), Rd("tb1_H204001"), "")
        ' The numeric and ratio fields in the tb1_ rows use the same three patterns as their tb2_
        ' counterparts. H204101 and H104101 therefore display a given number the same way.
        H204101.Text = IIf(Not IsDBNull(Rd("tb1_H204101")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204101")), "0")
        H204201.Text = IIf(Not IsDBNull(Rd("tb1_H204201")), String.Format("{0:##0.0000}", Rd("tb1_H204201")), "0")
        H204301.Text = IIf(Not IsDBNull(Rd("tb1_H204301")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204301")), "0")
        ' A stored 0 shows "0", the same text as a null, because the last placeholder is a zero
        ' digit.
        H204401.Text = IIf(Not IsDBNull(Rd("tb1_H204401")), String.Format("{0:###,###,##0}", Rd("tb1_H204401")), "0")
        H204801.Text = IIf(Not IsDBNull(Rd("tb1_H204801")), String.Format("{0:###,###,##0}", Rd("tb1_H204801")), "0")
        H204901.Text = IIf(Not IsDBNull(Rd("tb1_H204901")), String.Format("{0:###,###,##0}", Rd("tb1_H204901")), "0")
        ' This four-decimal ratio works as in tb2_: a stored 2.5 becomes "2.5000".
        H204601.Text = IIf(Not IsDBNull(Rd("tb1_H204601")), String.Format("{0:##0.0000}", Rd("tb1_H204601")), "0")
        H204701.Text = IIf(Not IsDBNull(Rd("tb1_H204701")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204701")), "0")
#End Region
#Region " tb1_0506入力行　ON="
        '割合区分2() 
        割合区分02.Text = If(Not IsDBNull(Rd("tb1_H200102")), cm.割合区分表示(Rd("tb1_H200102")), "")
        ' The #Region lines only fold code in the editor and have no runtime effect. Their titles
        ' repeat across the rows and do not name the row.
        H204002.Text = IIf(Not IsDBNull(Rd("tb1_H204002")), Rd("tb1_H204002"), "")
        ' Row 2 of the tb1_ block. Its ratio label was set just above from tb1_H200102, so the
        ' label and the row's fields come from the same reader row.
        H204102.Text = IIf(Not IsDBNull(Rd("tb1_H204102")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204102")), "0")
        H204202.Text = IIf(Not IsDBNull(Rd("tb1_H204202")), String.Format("{0:##0.0000}", Rd("tb1_H204202")), "0")
        H204302.Text = IIf(Not IsDBNull(Rd("tb1_H204302")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204302")), "0")
        H204402.Text = IIf(Not IsDBNull(Rd("tb1_H204402")), String.Format("{0:###,###,##0}", Rd("tb1_H204402")), "0")
        H204802.Text = IIf(Not IsDBNull(Rd("tb1_H204802")), String.Format("{0:###,###,##0}", Rd("tb1_H204802")), "0")
        H204902.Text = IIf(Not IsDBNull(Rd("tb1_H204902")), String.Format("{0:###,###,##0}", Rd("tb1_H204902")), "0")
        H204602.Text = IIf(Not IsDBNull(Rd("tb1_H204602")), String.Format("{0:##0.0000}", Rd("tb1_H204602")), "0")
        H204702.Text = IIf(Not IsDBNull(Rd("tb1_H204702")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204702")), "0")
#End Region
        '割合区分3() 
#Region " tb1_0506入力行　ON="
        割合区分03.Text = If(Not IsDBNull(Rd("tb1_H200103")), cm.割合区分表示(Rd("tb1_H200103")), "")
        ' Row 3 of the tb1_ block starts here, after its ratio label. That label line runs first,
        ' so an exception from it leaves this whole row unfilled.
        H204003.Text = IIf(Not IsDBNull(Rd("tb1_H204003")), Rd("tb1_H204003"), "")
        H204103.Text = IIf(Not IsDBNull(Rd("tb1_H204103")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204103")), "0")
        H204203.Text = IIf(Not IsDBNull(Rd("tb1_H204203")), String.Format("{0:##0.0000}", Rd("tb1_H204203")), "0")
        H204303.Text = IIf(Not IsDBNull(Rd("tb1_H204303")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204303")), "0")
        H204403.Text = IIf(Not IsDBNull(Rd("tb1_H204403")), String.Format("{0:###,###,##0}", Rd("tb1_H204403")), "0")
        H204803.Text = IIf(Not IsDBNull(Rd("tb1_H204803")), String.Format("{0:###,###,##0}", Rd("tb1_H204803")), "0")
        H204903.Text = IIf(Not IsDBNull(Rd("tb1_H204903")), String.Format("{0:###,###,##0}", Rd("tb1_H204903")), "0")
        H204603.Text = IIf(Not IsDBNull(Rd("tb1_H204603")), String.Format("{0:##0.0000}", Rd("tb1_H204603")), "0")
        H204703.Text = IIf(Not IsDBNull(Rd("tb1_H204703")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204703")), "0")
#End Region
        割合区分04.Text = If(Not IsDBNull(Rd("tb1_H200104")), cm.割合区分表示(Rd("tb1_H200104")), "")
        ' This row has no #Region wrapper, but it fills the same fields in the same way as the
        ' other rows.
        H204004.Text = IIf(Not IsDBNull(Rd("tb1_H204004")), Rd("tb1_H204004"), "")
        ' Row 4. Its fields follow the label 割合区分04 in the same order as tb2_ row 4, from H204004
        ' through H204704.
        H204104.Text = IIf(Not IsDBNull(Rd("tb1_H204104")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204104")), "0")
        H204204.Text = IIf(Not IsDBNull(Rd("tb1_H204204")), String.Format("{0:##0.0000}", Rd("tb1_H204204")), "0")
        H204304.Text = IIf(Not IsDBNull(Rd("tb1_H204304")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204304")), "0")
        H204404.Text = IIf(Not IsDBNull(Rd("tb1_H204404")), String.Format("{0:###,###,##0}", Rd("tb1_H204404")), "0")
        H204804.Text = IIf(Not IsDBNull(Rd("tb1_H204804")), String.Format("{0:###,###,##0}", Rd("tb1_H204804")), "0")
        H204904.Text = IIf(Not IsDBNull(Rd("tb1_H204904")), String.Format("{0:###,###,##0}", Rd("tb1_H204904")), "0")
        H204604.Text = IIf(Not IsDBNull(Rd("tb1_H204604")), String.Format("{0:##0.0000}", Rd("tb1_H204604")), "0")
        H204704.Text = IIf(Not IsDBNull(Rd("tb1_H204704")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204704")), "0")

        '割合区分5() 
#Region " tb1_0506入力行　ON="
        割合区分05.Text = If(Not IsDBNull(Rd("tb1_H200105")), cm.割合区分表示(Rd("tb1_H200105")), "")
        ' Row 5. The long-pattern field H204305 shows 1234.9 as "1,235", rounded to a whole
        ' number.
        H204005.Text = IIf(Not IsDBNull(Rd("tb1_H204005")), Rd("tb1_H204005"), "")
        H204105.Text = IIf(Not IsDBNull(Rd("tb1_H204105")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204105")), "0")
        H204205.Text = IIf(Not IsDBNull(Rd("tb1_H204205")), String.Format("{0:##0.0000}", Rd("tb1_H204205")), "0")
        H204305.Text = IIf(Not IsDBNull(Rd("tb1_H204305")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204305")), "0")
        H204405.Text = IIf(Not IsDBNull(Rd("tb1_H204405")), String.Format("{0:###,###,##0}", Rd("tb1_H204405")), "0")
        H204805.Text = IIf(Not IsDBNull(Rd("tb1_H204805")), String.Format("{0:###,###,##0}", Rd("tb1_H204805")), "0")
        H204905.Text = IIf(Not IsDBNull(Rd("tb1_H204905")), String.Format("{0:###,###,##0}", Rd("tb1_H204905")), "0")
        H204605.Text = IIf(Not IsDBNull(Rd("tb1_H204605")), String.Format("{0:##0.0000}", Rd("tb1_H204605")), "0")
        H204705.Text = IIf(Not IsDBNull(Rd("tb1_H204705")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204705")), "0")
#End Region
        '割合区分6() 
#Region " tb1_0506入力行　ON="
        割合区分06.Text = If(Not IsDBNull(Rd("tb1_H200106")), cm.割合区分表示(Rd("tb1_H200106")), "")
        ' Row 6. The name field H204006 shows an empty box for null, and the ratio label above it
        ' is empty when tb1_H200106 is null.
        H204006.Text = IIf(Not IsDBNull(Rd("tb1_H204006")), Rd("tb1_H204006"), "")
        H204106.Text = IIf(Not IsDBNull(Rd("tb1_H204106")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204106")), "0")
        H204206.Text = IIf(Not IsDBNull(Rd("tb1_H204206")), String.Format("{0:##0.0000}", Rd("tb1_H204206")), "0")
        H204306.Text = IIf(Not IsDBNull(Rd("tb1_H204306")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204306")), "0")
        H204406.Text = IIf(Not IsDBNull(Rd("tb1_H204406")), String.Format("{0:###,###,##0}", Rd("tb1_H204406")), "0")
        H204806.Text = IIf(Not IsDBNull(Rd("tb1_H204806")), String.Format("{0:###,###,##0}", Rd("tb1_H204806")), "0")
        H204906.Text = IIf(Not IsDBNull(Rd("tb1_H204906")), String.Format("{0:###,###,##0}", Rd("tb1_H204906")), "0")
        H204606.Text = IIf(Not IsDBNull(Rd("tb1_H204606")), String.Format("{0:##0.0000}", Rd("tb1_H204606")), "0")
        H204706.Text = IIf(Not IsDBNull(Rd("tb1_H204706")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204706")), "0")
#End Region
        '割合区分7() 
#Region " tb1_0506入力行　ON="
        割合区分07.Text = If(Not IsDBNull(Rd("tb1_H200107")), cm.割合区分表示(Rd("tb1_H200107")), "")
        ' Row 7. For the rate field H204207, a stored 45.6 gives "45.6000". Values of 1000 or more
        ' keep all their integer digits ungrouped, so 1000 gives "1000.0000".
        H204007.Text = IIf(Not IsDBNull(Rd("tb1_H204007")), Rd("tb1_H204007"), "")
        H204107.Text = IIf(Not IsDBNull(Rd("tb1_H204107")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204107")), "0")
        H204207.Text = IIf(Not IsDBNull(Rd("tb1_H204207")), String.Format("{0:##0.0000}", Rd("tb1_H204207")), "0")
        H204307.Text = IIf(Not IsDBNull(Rd("tb1_H204307")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204307")), "0")
        H204407.Text = IIf(Not IsDBNull(Rd("tb1_H204407")), String.Format("{0:###,###,##0}", Rd("tb1_H204407")), "0")
        H204807.Text = IIf(Not IsDBNull(Rd("tb1_H204807")), String.Format("{0:###,###,##0}", Rd("tb1_H204807")), "0")
        H204907.Text = IIf(Not IsDBNull(Rd("tb1_H204907")), String.Format("{0:###,###,##0}", Rd("tb1_H204907")), "0")
        H204607.Text = IIf(Not IsDBNull(Rd("tb1_H204607")), String.Format("{0:##0.0000}", Rd("tb1_H204607")), "0")
        H204707.Text = IIf(Not IsDBNull(Rd("tb1_H204707")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204707")), "0")
#End Region
        '割合区分8() 
#Region " tb1_0506入力行　ON="
        割合区分08.Text = If(Not IsDBNull(Rd("tb1_H200108")), cm.割合区分表示(Rd("tb1_H200108")), "")
        ' Row 8. Each numeric box in this row shows "0" for its own null, so a partly filled row
        ' can mix real figures and zeros.
        H204008.Text = IIf(Not IsDBNull(Rd("tb1_H204008")), Rd("tb1_H204008"), "")
        H204108.Text = IIf(Not IsDBNull(Rd("tb1_H204108")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204108")), "0")
        H204208.Text = IIf(Not IsDBNull(Rd("tb1_H204208")), String.Format("{0:##0.0000}", Rd("tb1_H204208")), "0")
        H204308.Text = IIf(Not IsDBNull(Rd("tb1_H204308")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204308")), "0")
        H204408.Text = IIf(Not IsDBNull(Rd("tb1_H204408")), String.Format("{0:###,###,##0}", Rd("tb1_H204408")), "0")
        H204808.Text = IIf(Not IsDBNull(Rd("tb1_H204808")), String.Format("{0:###,###,##0}", Rd("tb1_H204808")), "0")
        H204908.Text = IIf(Not IsDBNull(Rd("tb1_H204908")), String.Format("{0:###,###,##0}", Rd("tb1_H204908")), "0")
        H204608.Text = IIf(Not IsDBNull(Rd("tb1_H204608")), String.Format("{0:##0.0000}", Rd("tb1_H204608")), "0")
        H204708.Text = IIf(Not IsDBNull(Rd("tb1_H204708")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204708")), "0")
#End Region
        '割合区分9() 
#Region " tb1_0506入力行　ON="
        割合区分09.Text = If(Not IsDBNull(Rd("tb1_H200109")), cm.割合区分表示(Rd("tb1_H200109")), "")
        ' Row 9. H204109 shows a stored 0.00 as "0" and 0.49 also as "0", so small fractional
        ' amounts do not appear on this screen.
        H204009.Text = IIf(Not IsDBNull(Rd("tb1_H204009")), Rd("tb1_H204009"), "")
        H204109.Text = IIf(Not IsDBNull(Rd("tb1_H204109")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204109")), "0")
        H204209.Text = IIf(Not IsDBNull(Rd("tb1_H204209")), String.Format("{0:##0.0000}", Rd("tb1_H204209")), "0")
        H204309.Text = IIf(Not IsDBNull(Rd("tb1_H204309")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204309")), "0")
        H204409.Text = IIf(Not IsDBNull(Rd("tb1_H204409")), String.Format("{0:###,###,##0}", Rd("tb1_H204409")), "0")
        H204809.Text = IIf(Not IsDBNull(Rd("tb1_H204809")), String.Format("{0:###,###,##0}", Rd("tb1_H204809")), "0")
        H204909.Text = IIf(Not IsDBNull(Rd("tb1_H204909")), String.Format("{0:###,###,##0}", Rd("tb1_H204909")), "0")
        H204609.Text = IIf(Not IsDBNull(Rd("tb1_H204609")), String.Format("{0:##0.0000}", Rd("tb1_H204609")), "0")
        H204709.Text = IIf(Not IsDBNull(Rd("tb1_H204709")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204709")), "0")
#End Region
        '割合区分10() 
#Region " tb1_0506入力行　ON="
        割合区分10.Text = If(Not IsDBNull(Rd("tb1_H200110")), cm.割合区分表示(Rd("tb1_H200110")), "")
        ' Row 10. Every control and column name in this row carries the two-digit row number, from
        ' H204010 through H204710, and the label is 割合区分10.
        H204010.Text = IIf(Not IsDBNull(Rd("tb1_H204010")), Rd("tb1_H204010"), "")
        H204110.Text = IIf(Not IsDBNull(Rd("tb1_H204110")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204110")), "0")
        H204210.Text = IIf(Not IsDBNull(Rd("tb1_H204210")), String.Format("{0:##0.0000}", Rd("tb1_H204210")), "0")
        H204310.Text = IIf(Not IsDBNull(Rd("tb1_H204310")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204310")), "0")
        H204410.Text = IIf(Not IsDBNull(Rd("tb1_H204410")), String.Format("{0:###,###,##0}", Rd("tb1_H204410")), "0")
        H204810.Text = IIf(Not IsDBNull(Rd("tb1_H204810")), String.Format("{0:###,###,##0}", Rd("tb1_H204810")), "0")
        H204910.Text = IIf(Not IsDBNull(Rd("tb1_H204910")), String.Format("{0:###,###,##0}", Rd("tb1_H204910")), "0")
        H204610.Text = IIf(Not IsDBNull(Rd("tb1_H204610")), String.Format("{0:##0.0000}", Rd("tb1_H204610")), "0")
        H204710.Text = IIf(Not IsDBNull(Rd("tb1_H204710")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204710")), "0")
#End Region
        '割合区分11() 
#Region " tb1_0506入力行　ON="
        割合区分11.Text = If(Not IsDBNull(Rd("tb1_H200111")), cm.割合区分表示(Rd("tb1_H200111")), "")
        ' Row 11. H204611, the second ratio field, shows 0.00006 as "0.0001" after rounding to
        ' four decimals.
        H204011.Text = IIf(Not IsDBNull(Rd("tb1_H204011")), Rd("tb1_H204011"), "")
        H204111.Text = IIf(Not IsDBNull(Rd("tb1_H204111")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204111")), "0")
        H204211.Text = IIf(Not IsDBNull(Rd("tb1_H204211")), String.Format("{0:##0.0000}", Rd("tb1_H204211")), "0")
        H204311.Text = IIf(Not IsDBNull(Rd("tb1_H204311")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204311")), "0")
        H204411.Text = IIf(Not IsDBNull(Rd("tb1_H204411")), String.Format("{0:###,###,##0}", Rd("tb1_H204411")), "0")
        H204811.Text = IIf(Not IsDBNull(Rd("tb1_H204811")), String.Format("{0:###,###,##0}", Rd("tb1_H204811")), "0")
        H204911.Text = IIf(Not IsDBNull(Rd("tb1_H204911")), String.Format("{0:###,###,##0}", Rd("tb1_H204911")), "0")
        H204611.Text = IIf(Not IsDBNull(Rd("tb1_H204611")), String.Format("{0:##0.0000}", Rd("tb1_H204611")), "0")
        H204711.Text = IIf(Not IsDBNull(Rd("tb1_H204711")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204711")), "0")
#End Region
        '割合区分12() 
#Region " tb1_0506入力行　ON="
        割合区分12.Text = If(Not IsDBNull(Rd("tb1_H200112")), cm.割合区分表示(Rd("tb1_H200112")), "")
        ' Row 12. The long-pattern field H204712 shows 1000000 as "1,000,000".
        H204012.Text = IIf(Not IsDBNull(Rd("tb1_H204012")), Rd("tb1_H204012"), "")
        H204112.Text = IIf(Not IsDBNull(Rd("tb1_H204112")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204112")), "0")
        H204212.Text = IIf(Not IsDBNull(Rd("tb1_H204212")), String.Format("{0:##0.0000}", Rd("tb1_H204212")), "0")
        H204312.Text = IIf(Not IsDBNull(Rd("tb1_H204312")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204312")), "0")
        H204412.Text = IIf(Not IsDBNull(Rd("tb1_H204412")), String.Format("{0:###,###,##0}", Rd("tb1_H204412")), "0")
        H204812.Text = IIf(Not IsDBNull(Rd("tb1_H204812")), String.Format("{0:###,###,##0}", Rd("tb1_H204812")), "0")
        H204912.Text = IIf(Not IsDBNull(Rd("tb1_H204912")), String.Format("{0:###,###,##0}", Rd("tb1_H204912")), "0")
        H204612.Text = IIf(Not IsDBNull(Rd("tb1_H204612")), String.Format("{0:##0.0000}", Rd("tb1_H204612")), "0")
        H204712.Text = IIf(Not IsDBNull(Rd("tb1_H204712")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204712")), "0")
#End Region
        '割合区分13() 
#Region " tb1_0506入力行　ON="
        割合区分13.Text = If(Not IsDBNull(Rd("tb1_H200113")), cm.割合区分表示(Rd("tb1_H200113")), "")
        ' Row 13. When every column of the row is null, its label and name both show empty and
        ' each of the eight numeric boxes shows "0".
        H204013.Text = IIf(Not IsDBNull(Rd("tb1_H204013")), Rd("tb1_H204013"), "")
        H204113.Text = IIf(Not IsDBNull(Rd("tb1_H204113")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204113")), "0")
        H204213.Text = IIf(Not IsDBNull(Rd("tb1_H204213")), String.Format("{0:##0.0000}", Rd("tb1_H204213")), "0")
        H204313.Text = IIf(Not IsDBNull(Rd("tb1_H204313")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204313")), "0")
        H204413.Text = IIf(Not IsDBNull(Rd("tb1_H204413")), String.Format("{0:###,###,##0}", Rd("tb1_H204413")), "0")
        H204813.Text = IIf(Not IsDBNull(Rd("tb1_H204813")), String.Format("{0:###,###,##0}", Rd("tb1_H204813")), "0")
        H204913.Text = IIf(Not IsDBNull(Rd("tb1_H204913")), String.Format("{0:###,###,##0}", Rd("tb1_H204913")), "0")
        H204613.Text = IIf(Not IsDBNull(Rd("tb1_H204613")), String.Format("{0:##0.0000}", Rd("tb1_H204613")), "0")
        H204713.Text = IIf(Not IsDBNull(Rd("tb1_H204713")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204713")), "0")
#End Region
        '割合区分14() 
#Region " tb1_0506入力行　ON="
        割合区分14.Text = If(Not IsDBNull(Rd("tb1_H200114")), cm.割合区分表示(Rd("tb1_H200114")), "")
        ' Row 14. H204214 shows a stored 9.99999 as "10.0000", because the rounding carries into
        ' the integer digits.
        H204014.Text = IIf(Not IsDBNull(Rd("tb1_H204014")), Rd("tb1_H204014"), "")
        H204114.Text = IIf(Not IsDBNull(Rd("tb1_H204114")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204114")), "0")
        H204214.Text = IIf(Not IsDBNull(Rd("tb1_H204214")), String.Format("{0:##0.0000}", Rd("tb1_H204214")), "0")
        H204314.Text = IIf(Not IsDBNull(Rd("tb1_H204314")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204314")), "0")
        H204414.Text = IIf(Not IsDBNull(Rd("tb1_H204414")), String.Format("{0:###,###,##0}", Rd("tb1_H204414")), "0")
        H204814.Text = IIf(Not IsDBNull(Rd("tb1_H204814")), String.Format("{0:###,###,##0}", Rd("tb1_H204814")), "0")
        H204914.Text = IIf(Not IsDBNull(Rd("tb1_H204914")), String.Format("{0:###,###,##0}", Rd("tb1_H204914")), "0")
        H204614.Text = IIf(Not IsDBNull(Rd("tb1_H204614")), String.Format("{0:##0.0000}", Rd("tb1_H204614")), "0")
        H204714.Text = IIf(Not IsDBNull(Rd("tb1_H204714")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204714")), "0")
#End Region

        '割合区分15() 
#Region " tb1_0506入力行　ON="
        割合区分15.Text = If(Not IsDBNull(Rd("tb1_H200115")), cm.割合区分表示(Rd("tb1_H200115")), "")
        ' Row 15, the last tb1_ row. Its label and fields end the per-row work before the tb1_
        ' totals.
        H204015.Text = IIf(Not IsDBNull(Rd("tb1_H204015")), Rd("tb1_H204015"), "")
        H204115.Text = IIf(Not IsDBNull(Rd("tb1_H204115")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204115")), "0")
        H204215.Text = IIf(Not IsDBNull(Rd("tb1_H204215")), String.Format("{0:##0.0000}", Rd("tb1_H204215")), "0")
        H204315.Text = IIf(Not IsDBNull(Rd("tb1_H204315")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204315")), "0")
        H204415.Text = IIf(Not IsDBNull(Rd("tb1_H204415")), String.Format("{0:###,###,##0}", Rd("tb1_H204415")), "0")
        H204815.Text = IIf(Not IsDBNull(Rd("tb1_H204815")), String.Format("{0:###,###,##0}", Rd("tb1_H204815")), "0")
        H204915.Text = IIf(Not IsDBNull(Rd("tb1_H204915")), String.Format("{0:###,###,##0}", Rd("tb1_H204915")), "0")
        H204615.Text = IIf(Not IsDBNull(Rd("tb1_H204615")), String.Format("{0:##0.0000}", Rd("tb1_H204615")), "0")
        ' After this line every row control has been set. Only the tb1_ totals and the
        ' change-check stamps remain.
        H204715.Text = IIf(Not IsDBNull(Rd("tb1_H204715")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204715")), "0")
#End Region
        '合計
        H2201.Text = IIf(Not IsDBNull(Rd("tb1_H2201")), String.Format("{0:###,###,###,##0}", Rd("tb1_H2201")), "0")
        ' Like the tb2_ totals, these are stored values shown as saved. Each pairs with the H204
        ' row field of the same digit and uses that field's format.
        H2203.Text = IIf(Not IsDBNull(Rd("tb1_H2203")), String.Format("{0:###,###,###,##0}", Rd("tb1_H2203")), "0")
        ' H2203 matches H2043xx and uses the long pattern, and H2201 just above matches H2041xx.
        H2204.Text = IIf(Not IsDBNull(Rd("tb1_H2204")), String.Format("{0:###,###,##0}", Rd("tb1_H2204")), "0")
        ' As with the tb2_ totals, there is no total here for digits 0, 2 or 6.
        H2208.Text = IIf(Not IsDBNull(Rd("tb1_H2208")), String.Format("{0:###,###,##0}", Rd("tb1_H2208")), "0")
        H2209.Text = IIf(Not IsDBNull(Rd("tb1_H2209")), String.Format("{0:###,###,##0}", Rd("tb1_H2209")), "0")
        ' The tb1_ totals are the last display fields. The stamps and the Session entry are
        ' written only after this line, so an exception anywhere above leaves the session's
        ' earlier UpdChk value in place.
        H2207.Text = IIf(Not IsDBNull(Rd("tb1_H2207")), String.Format("{0:###,###,###,##0}", Rd("tb1_H2207")), "0")

        'データ更新チェック用
        gupdchk(0) = ""
        ' The slots are positional. Slot 0 is blank, 1 holds the tb1 stamp and 2 holds the tb2
        ' stamp. Anything reading "UpdChk" must use the same indexes, so swapping or shifting them
        ' changes which table's stamp gets compared. Both stamps are taken with no IsDBNull check,
        ' unlike every display field above.
        gupdchk(1) = Rd("tb1_UPDCHK")
        ' Kept beside the tb1 stamp because the fields above come from both the tb1_ and tb2_
        ' columns of this one row.
        gupdchk(2) = Rd("tb2_UPDCHK")


        ' The stamps come from the same reader row as the displayed values, so a later comparison
        ' is made against exactly what this screen showed. Session state belongs to the user's
        ' session, so loading another record in the same session replaces this entry.
        Session.Item("UpdChk") = gupdchk

        ' Always returns True. A missing column, a row not yet read or an unparseable date throws
        ' an exception rather than returning False.
        Return True

    End Function
End Class
