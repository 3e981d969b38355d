Imports System.Data.OleDb
Imports System.Data.Odbc

Partial Public Class H05画
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Copies one record into the seventeen rows of screen fields, then keeps its update-check
    ''' stamp in the session. The reader must already be on a row, and every tb1_ column named below
    ''' must be in its result set. A missing column makes the indexer throw, and the fields before
    ''' it are left filled.
    ''' </summary>
    Private Function Gamen_Set(ByVal Rd As OdbcDataReader) As Boolean
        ' IIf is a function, so both branches are evaluated even when the column is DBNull. A true
        ' branch that throws on DBNull, such as CInt, would fail on every null row.
        H001101.Text = IIf(Not IsDBNull(Rd("tb1_H001101")), String.Format("{0:#0}", (Rd("tb1_H001101"))), "0")
        ' Text columns go in as stored, and a null shows blank rather than "0". A non-string value
        ' is converted implicitly when it is assigned to Text.
        H001201.Text = IIf(Not IsDBNull(Rd("tb1_H001201")), Rd("tb1_H001201"), "")
        ' Like the field above, a null here shows blank, so a cleared text field and an empty
        ' stored value look the same on screen. Surrounding spaces are kept, because nothing trims
        ' the stored text.
        H001301.Text = IIf(Not IsDBNull(Rd("tb1_H001301")), Rd("tb1_H001301"), "")
        ' The fourth field of each row is another text column. It is copied with the same
        ' null-to-blank rule, so a stored value such as "0012" keeps its leading zeros.
        H001401.Text = IIf(Not IsDBNull(Rd("tb1_H001401")), Rd("tb1_H001401"), "")
        ' "#,##0" adds group separators and drops decimals, so 1234567 shows "1,234,567". The
        ' separator comes from the current culture.
        H001501.Text = IIf(Not IsDBNull(Rd("tb1_H001501")), String.Format("{0:#,##0}", (Rd("tb1_H001501"))), "0")
        ' The sixth field is text placed between two numeric fields. It gets no pattern, so any
        ' spacing or number style in the stored value shows as it is.
        H001601.Text = IIf(Not IsDBNull(Rd("tb1_H001601")), Rd("tb1_H001601"), "")
        ' "#0.0" keeps one decimal, so 3.14 shows "3.1". A null shows "0", not "0.0", so null and
        ' zero look different here.
        H001701.Text = IIf(Not IsDBNull(Rd("tb1_H001701")), String.Format("{0:#0.0}", (Rd("tb1_H001701"))), "0")
        ' Money columns get two decimals with grouping, so 1234567.891 shows "1,234,567.89".
        ' Grouping repeats past the pattern's length for larger amounts. A null shows "0", not
        ' "0.00".
        H001801.Text = IIf(Not IsDBNull(Rd("tb1_H001801")), String.Format("{0:#,###,###,##0.00}", (Rd("tb1_H001801"))), "0")

        ' Row 02 repeats row 01's eight patterns column for column. Each control reads only the
        ' tb1_ column that has the same suffix, so a new row needs a matching control and column
        ' pair.
        H001102.Text = IIf(Not IsDBNull(Rd("tb1_H001102")), String.Format("{0:#0}", (Rd("tb1_H001102"))), "0")
        ' Each line reads its column by name two or three times, once for the null test and again
        ' for the value. The order of the lines therefore matters only for how far the fields get
        ' filled before a failure.
        H001202.Text = IIf(Not IsDBNull(Rd("tb1_H001202")), Rd("tb1_H001202"), "")
        H001302.Text = IIf(Not IsDBNull(Rd("tb1_H001302")), Rd("tb1_H001302"), "")
        H001402.Text = IIf(Not IsDBNull(Rd("tb1_H001402")), Rd("tb1_H001402"), "")
        ' With "#,##0", 999 shows "999" and 1000 shows "1,000". Here a null shows "0", which is
        ' the same as a stored zero, so in this column the screen cannot tell the two apart.
        H001502.Text = IIf(Not IsDBNull(Rd("tb1_H001502")), String.Format("{0:#,##0}", (Rd("tb1_H001502"))), "0")
        H001602.Text = IIf(Not IsDBNull(Rd("tb1_H001602")), Rd("tb1_H001602"), "")
        ' A stored 0 shows "0.0", but a null shows "0". Code that reads this text back has to
        ' accept both forms for what may be the same amount.
        H001702.Text = IIf(Not IsDBNull(Rd("tb1_H001702")), String.Format("{0:#0.0}", (Rd("tb1_H001702"))), "0")
        ' A negative amount keeps its sign in front, so -1234.5 shows "-1,234.50". A stored 0
        ' shows "0.00", while a null falls to the bare "0".
        H001802.Text = IIf(Not IsDBNull(Rd("tb1_H001802")), String.Format("{0:#,###,###,##0.00}", (Rd("tb1_H001802"))), "0")

        ' The first field of each row uses "#0", which drops decimals by rounding, so 7.6 shows
        ' "8". The pattern acts only when the value comes back as a number, because a string value
        ' ignores numeric patterns and is shown as stored.
        H001103.Text = IIf(Not IsDBNull(Rd("tb1_H001103")), String.Format("{0:#0}", (Rd("tb1_H001103"))), "0")
        H001203.Text = IIf(Not IsDBNull(Rd("tb1_H001203")), Rd("tb1_H001203"), "")
        H001303.Text = IIf(Not IsDBNull(Rd("tb1_H001303")), Rd("tb1_H001303"), "")
        H001403.Text = IIf(Not IsDBNull(Rd("tb1_H001403")), Rd("tb1_H001403"), "")
        ' Only the thousands digits gain a separator here. A value of 1234.6 shows "1,235" because
        ' "#,##0" rounds to a whole number before grouping.
        H001503.Text = IIf(Not IsDBNull(Rd("tb1_H001503")), String.Format("{0:#,##0}", (Rd("tb1_H001503"))), "0")
        H001603.Text = IIf(Not IsDBNull(Rd("tb1_H001603")), Rd("tb1_H001603"), "")
        H001703.Text = IIf(Not IsDBNull(Rd("tb1_H001703")), String.Format("{0:#0.0}", (Rd("tb1_H001703"))), "0")
        H001803.Text = IIf(Not IsDBNull(Rd("tb1_H001803")), String.Format("{0:#,###,###,##0.00}", (Rd("tb1_H001803"))), "0")

        ' Row 04 follows the same eight-field layout. Changing one row's pattern leaves the other
        ' rows on the old one, so the same column can look different from row to row.
        H001104.Text = IIf(Not IsDBNull(Rd("tb1_H001104")), String.Format("{0:#0}", (Rd("tb1_H001104"))), "0")
        H001204.Text = IIf(Not IsDBNull(Rd("tb1_H001204")), Rd("tb1_H001204"), "")
        H001304.Text = IIf(Not IsDBNull(Rd("tb1_H001304")), Rd("tb1_H001304"), "")
        H001404.Text = IIf(Not IsDBNull(Rd("tb1_H001404")), Rd("tb1_H001404"), "")
        ' The result is text for display only. Any later arithmetic on it has to strip the group
        ' separators that the current culture inserted.
        H001504.Text = IIf(Not IsDBNull(Rd("tb1_H001504")), String.Format("{0:#,##0}", (Rd("tb1_H001504"))), "0")
        H001604.Text = IIf(Not IsDBNull(Rd("tb1_H001604")), Rd("tb1_H001604"), "")
        H001704.Text = IIf(Not IsDBNull(Rd("tb1_H001704")), String.Format("{0:#0.0}", (Rd("tb1_H001704"))), "0")
        H001804.Text = IIf(Not IsDBNull(Rd("tb1_H001804")), String.Format("{0:#,###,###,##0.00}", (Rd("tb1_H001804"))), "0")

        ' Row 05 uses the same mapping. If the reader returns tb1_H001105 as text, the "#0"
        ' pattern is skipped and the stored text shows unchanged.
        H001105.Text = IIf(Not IsDBNull(Rd("tb1_H001105")), String.Format("{0:#0}", (Rd("tb1_H001105"))), "0")
        H001205.Text = IIf(Not IsDBNull(Rd("tb1_H001205")), Rd("tb1_H001205"), "")
        H001305.Text = IIf(Not IsDBNull(Rd("tb1_H001305")), Rd("tb1_H001305"), "")
        H001405.Text = IIf(Not IsDBNull(Rd("tb1_H001405")), Rd("tb1_H001405"), "")
        H001505.Text = IIf(Not IsDBNull(Rd("tb1_H001505")), String.Format("{0:#,##0}", (Rd("tb1_H001505"))), "0")
        H001605.Text = IIf(Not IsDBNull(Rd("tb1_H001605")), Rd("tb1_H001605"), "")
        H001705.Text = IIf(Not IsDBNull(Rd("tb1_H001705")), String.Format("{0:#0.0}", (Rd("tb1_H001705"))), "0")
        H001805.Text = IIf(Not IsDBNull(Rd("tb1_H001805")), String.Format("{0:#,###,###,##0.00}", (Rd("tb1_H001805"))), "0")

        ' Row 06 keeps the layout. Negative whole numbers keep their minus sign under "#0", so -3
        ' shows "-3".
        H001106.Text = IIf(Not IsDBNull(Rd("tb1_H001106")), String.Format("{0:#0}", (Rd("tb1_H001106"))), "0")
        H001206.Text = IIf(Not IsDBNull(Rd("tb1_H001206")), Rd("tb1_H001206"), "")
        H001306.Text = IIf(Not IsDBNull(Rd("tb1_H001306")), Rd("tb1_H001306"), "")
        H001406.Text = IIf(Not IsDBNull(Rd("tb1_H001406")), Rd("tb1_H001406"), "")
        H001506.Text = IIf(Not IsDBNull(Rd("tb1_H001506")), String.Format("{0:#,##0}", (Rd("tb1_H001506"))), "0")
        H001606.Text = IIf(Not IsDBNull(Rd("tb1_H001606")), Rd("tb1_H001606"), "")
        H001706.Text = IIf(Not IsDBNull(Rd("tb1_H001706")), String.Format("{0:#0.0}", (Rd("tb1_H001706"))), "0")
        H001806.Text = IIf(Not IsDBNull(Rd("tb1_H001806")), String.Format("{0:#,###,###,##0.00}", (Rd("tb1_H001806"))), "0")

        ' Row 07 follows the same layout. A missing column from here onward leaves rows 01 to 06
        ' filled and the rest holding whatever they showed before.
        H001107.Text = IIf(Not IsDBNull(Rd("tb1_H001107")), String.Format("{0:#0}", (Rd("tb1_H001107"))), "0")
        H001207.Text = IIf(Not IsDBNull(Rd("tb1_H001207")), Rd("tb1_H001207"), "")
        H001307.Text = IIf(Not IsDBNull(Rd("tb1_H001307")), Rd("tb1_H001307"), "")
        H001407.Text = IIf(Not IsDBNull(Rd("tb1_H001407")), Rd("tb1_H001407"), "")
        H001507.Text = IIf(Not IsDBNull(Rd("tb1_H001507")), String.Format("{0:#,##0}", (Rd("tb1_H001507"))), "0")
        H001607.Text = IIf(Not IsDBNull(Rd("tb1_H001607")), Rd("tb1_H001607"), "")
        H001707.Text = IIf(Not IsDBNull(Rd("tb1_H001707")), String.Format("{0:#0.0}", (Rd("tb1_H001707"))), "0")
        H001807.Text = IIf(Not IsDBNull(Rd("tb1_H001807")), String.Format("{0:#,###,###,##0.00}", (Rd("tb1_H001807"))), "0")

        ' The row 08 fields follow the same rules: text columns fall back to blank, and numeric
        ' columns fall back to "0" whatever their decimal pattern is.
        H001108.Text = IIf(Not IsDBNull(Rd("tb1_H001108")), String.Format("{0:#0}", (Rd("tb1_H001108"))), "0")
        H001208.Text = IIf(Not IsDBNull(Rd("tb1_H001208")), Rd("tb1_H001208"), "")
        H001308.Text = IIf(Not IsDBNull(Rd("tb1_H001308")), Rd("tb1_H001308"), "")
        H001408.Text = IIf(Not IsDBNull(Rd("tb1_H001408")), Rd("tb1_H001408"), "")
        H001508.Text = IIf(Not IsDBNull(Rd("tb1_H001508")), String.Format("{0:#,##0}", (Rd("tb1_H001508"))), "0")
        H001608.Text = IIf(Not IsDBNull(Rd("tb1_H001608")), Rd("tb1_H001608"), "")
        H001708.Text = IIf(Not IsDBNull(Rd("tb1_H001708")), String.Format("{0:#0.0}", (Rd("tb1_H001708"))), "0")
        H001808.Text = IIf(Not IsDBNull(Rd("tb1_H001808")), String.Format("{0:#,###,###,##0.00}", (Rd("tb1_H001808"))), "0")

        ' Row 09 reads its own tb1_ columns. No value is carried over from earlier rows, so each
        ' field depends only on its own column in the current reader row.
        H001109.Text = IIf(Not IsDBNull(Rd("tb1_H001109")), String.Format("{0:#0}", (Rd("tb1_H001109"))), "0")
        H001209.Text = IIf(Not IsDBNull(Rd("tb1_H001209")), Rd("tb1_H001209"), "")
        H001309.Text = IIf(Not IsDBNull(Rd("tb1_H001309")), Rd("tb1_H001309"), "")
        H001409.Text = IIf(Not IsDBNull(Rd("tb1_H001409")), Rd("tb1_H001409"), "")
        H001509.Text = IIf(Not IsDBNull(Rd("tb1_H001509")), String.Format("{0:#,##0}", (Rd("tb1_H001509"))), "0")
        H001609.Text = IIf(Not IsDBNull(Rd("tb1_H001609")), Rd("tb1_H001609"), "")
        H001709.Text = IIf(Not IsDBNull(Rd("tb1_H001709")), String.Format("{0:#0.0}", (Rd("tb1_H001709"))), "0")
        H001809.Text = IIf(Not IsDBNull(Rd("tb1_H001809")), String.Format("{0:#,###,###,##0.00}", (Rd("tb1_H001809"))), "0")

        ' Row 10 uses the same eight patterns. With "#0.0", 12.26 shows "12.3", because only one
        ' decimal is kept after rounding.
        H001110.Text = IIf(Not IsDBNull(Rd("tb1_H001110")), String.Format("{0:#0}", (Rd("tb1_H001110"))), "0")
        H001210.Text = IIf(Not IsDBNull(Rd("tb1_H001210")), Rd("tb1_H001210"), "")
        H001310.Text = IIf(Not IsDBNull(Rd("tb1_H001310")), Rd("tb1_H001310"), "")
        H001410.Text = IIf(Not IsDBNull(Rd("tb1_H001410")), Rd("tb1_H001410"), "")
        H001510.Text = IIf(Not IsDBNull(Rd("tb1_H001510")), String.Format("{0:#,##0}", (Rd("tb1_H001510"))), "0")
        H001610.Text = IIf(Not IsDBNull(Rd("tb1_H001610")), Rd("tb1_H001610"), "")
        H001710.Text = IIf(Not IsDBNull(Rd("tb1_H001710")), String.Format("{0:#0.0}", (Rd("tb1_H001710"))), "0")
        H001810.Text = IIf(Not IsDBNull(Rd("tb1_H001810")), String.Format("{0:#,###,###,##0.00}", (Rd("tb1_H001810"))), "0")

        ' Row 11 uses the same mapping. The money pattern for this row also rounds, so 0.456 shows
        ' "0.46".
        H001111.Text = IIf(Not IsDBNull(Rd("tb1_H001111")), String.Format("{0:#0}", (Rd("tb1_H001111"))), "0")
        H001211.Text = IIf(Not IsDBNull(Rd("tb1_H001211")), Rd("tb1_H001211"), "")
        H001311.Text = IIf(Not IsDBNull(Rd("tb1_H001311")), Rd("tb1_H001311"), "")
        H001411.Text = IIf(Not IsDBNull(Rd("tb1_H001411")), Rd("tb1_H001411"), "")
        H001511.Text = IIf(Not IsDBNull(Rd("tb1_H001511")), String.Format("{0:#,##0}", (Rd("tb1_H001511"))), "0")
        H001611.Text = IIf(Not IsDBNull(Rd("tb1_H001611")), Rd("tb1_H001611"), "")
        H001711.Text = IIf(Not IsDBNull(Rd("tb1_H001711")), String.Format("{0:#0.0}", (Rd("tb1_H001711"))), "0")
        H001811.Text = IIf(Not IsDBNull(Rd("tb1_H001811")), String.Format("{0:#,###,###,##0.00}", (Rd("tb1_H001811"))), "0")

        ' Row 12 continues the layout. Adding a ninth field to the rows would mean adding one line
        ' in each of the seventeen blocks and a column for each in the reader's result set.
        H001112.Text = IIf(Not IsDBNull(Rd("tb1_H001112")), String.Format("{0:#0}", (Rd("tb1_H001112"))), "0")
        H001212.Text = IIf(Not IsDBNull(Rd("tb1_H001212")), Rd("tb1_H001212"), "")
        H001312.Text = IIf(Not IsDBNull(Rd("tb1_H001312")), Rd("tb1_H001312"), "")
        H001412.Text = IIf(Not IsDBNull(Rd("tb1_H001412")), Rd("tb1_H001412"), "")
        H001512.Text = IIf(Not IsDBNull(Rd("tb1_H001512")), String.Format("{0:#,##0}", (Rd("tb1_H001512"))), "0")
        H001612.Text = IIf(Not IsDBNull(Rd("tb1_H001612")), Rd("tb1_H001612"), "")
        H001712.Text = IIf(Not IsDBNull(Rd("tb1_H001712")), String.Format("{0:#0.0}", (Rd("tb1_H001712"))), "0")
        H001812.Text = IIf(Not IsDBNull(Rd("tb1_H001812")), String.Format("{0:#,###,###,##0.00}", (Rd("tb1_H001812"))), "0")

        ' Row 13 keeps the rule that numeric nulls show "0". A page that reads these fields back
        ' as numbers sees zero for a null.
        H001113.Text = IIf(Not IsDBNull(Rd("tb1_H001113")), String.Format("{0:#0}", (Rd("tb1_H001113"))), "0")
        H001213.Text = IIf(Not IsDBNull(Rd("tb1_H001213")), Rd("tb1_H001213"), "")
        H001313.Text = IIf(Not IsDBNull(Rd("tb1_H001313")), Rd("tb1_H001313"), "")
        H001413.Text = IIf(Not IsDBNull(Rd("tb1_H001413")), Rd("tb1_H001413"), "")
        H001513.Text = IIf(Not IsDBNull(Rd("tb1_H001513")), String.Format("{0:#,##0}", (Rd("tb1_H001513"))), "0")
        H001613.Text = IIf(Not IsDBNull(Rd("tb1_H001613")), Rd("tb1_H001613"), "")
        H001713.Text = IIf(Not IsDBNull(Rd("tb1_H001713")), String.Format("{0:#0.0}", (Rd("tb1_H001713"))), "0")
        H001813.Text = IIf(Not IsDBNull(Rd("tb1_H001813")), String.Format("{0:#,###,###,##0.00}", (Rd("tb1_H001813"))), "0")

        ' Row 14 continues unchanged. The integer pattern "#0" always prints at least one digit,
        ' so 0.3 shows "0" rather than blank.
        H001114.Text = IIf(Not IsDBNull(Rd("tb1_H001114")), String.Format("{0:#0}", (Rd("tb1_H001114"))), "0")
        H001214.Text = IIf(Not IsDBNull(Rd("tb1_H001214")), Rd("tb1_H001214"), "")
        H001314.Text = IIf(Not IsDBNull(Rd("tb1_H001314")), Rd("tb1_H001314"), "")
        H001414.Text = IIf(Not IsDBNull(Rd("tb1_H001414")), Rd("tb1_H001414"), "")
        H001514.Text = IIf(Not IsDBNull(Rd("tb1_H001514")), String.Format("{0:#,##0}", (Rd("tb1_H001514"))), "0")
        H001614.Text = IIf(Not IsDBNull(Rd("tb1_H001614")), Rd("tb1_H001614"), "")
        H001714.Text = IIf(Not IsDBNull(Rd("tb1_H001714")), String.Format("{0:#0.0}", (Rd("tb1_H001714"))), "0")
        H001814.Text = IIf(Not IsDBNull(Rd("tb1_H001814")), String.Format("{0:#,###,###,##0.00}", (Rd("tb1_H001814"))), "0")

        ' Row 15 uses the same mapping. Its text fields use blank for null, which differs from the
        ' "0" used by the numeric fields beside them.
        H001115.Text = IIf(Not IsDBNull(Rd("tb1_H001115")), String.Format("{0:#0}", (Rd("tb1_H001115"))), "0")
        H001215.Text = IIf(Not IsDBNull(Rd("tb1_H001215")), Rd("tb1_H001215"), "")
        H001315.Text = IIf(Not IsDBNull(Rd("tb1_H001315")), Rd("tb1_H001315"), "")
        H001415.Text = IIf(Not IsDBNull(Rd("tb1_H001415")), Rd("tb1_H001415"), "")
        H001515.Text = IIf(Not IsDBNull(Rd("tb1_H001515")), String.Format("{0:#,##0}", (Rd("tb1_H001515"))), "0")
        H001615.Text = IIf(Not IsDBNull(Rd("tb1_H001615")), Rd("tb1_H001615"), "")
        H001715.Text = IIf(Not IsDBNull(Rd("tb1_H001715")), String.Format("{0:#0.0}", (Rd("tb1_H001715"))), "0")
        H001815.Text = IIf(Not IsDBNull(Rd("tb1_H001815")), String.Format("{0:#,###,###,##0.00}", (Rd("tb1_H001815"))), "0")

        ' Row 16 continues the same layout. Every field is overwritten on each call, so values
        ' left from a previously shown record do not survive a successful call.
        H001116.Text = IIf(Not IsDBNull(Rd("tb1_H001116")), String.Format("{0:#0}", (Rd("tb1_H001116"))), "0")
        H001216.Text = IIf(Not IsDBNull(Rd("tb1_H001216")), Rd("tb1_H001216"), "")
        H001316.Text = IIf(Not IsDBNull(Rd("tb1_H001316")), Rd("tb1_H001316"), "")
        H001416.Text = IIf(Not IsDBNull(Rd("tb1_H001416")), Rd("tb1_H001416"), "")
        H001516.Text = IIf(Not IsDBNull(Rd("tb1_H001516")), String.Format("{0:#,##0}", (Rd("tb1_H001516"))), "0")
        H001616.Text = IIf(Not IsDBNull(Rd("tb1_H001616")), Rd("tb1_H001616"), "")
        H001716.Text = IIf(Not IsDBNull(Rd("tb1_H001716")), String.Format("{0:#0.0}", (Rd("tb1_H001716"))), "0")
        H001816.Text = IIf(Not IsDBNull(Rd("tb1_H001816")), String.Format("{0:#,###,###,##0.00}", (Rd("tb1_H001816"))), "0")

        ' Row 17 is the last row read. After it, only the grand total and the update stamp remain,
        ' and both come from this same reader row.
        H001117.Text = IIf(Not IsDBNull(Rd("tb1_H001117")), String.Format("{0:#0}", (Rd("tb1_H001117"))), "0")
        H001217.Text = IIf(Not IsDBNull(Rd("tb1_H001217")), Rd("tb1_H001217"), "")
        H001317.Text = IIf(Not IsDBNull(Rd("tb1_H001317")), Rd("tb1_H001317"), "")
        H001417.Text = IIf(Not IsDBNull(Rd("tb1_H001417")), Rd("tb1_H001417"), "")
        H001517.Text = IIf(Not IsDBNull(Rd("tb1_H001517")), String.Format("{0:#,##0}", (Rd("tb1_H001517"))), "0")
        H001617.Text = IIf(Not IsDBNull(Rd("tb1_H001617")), Rd("tb1_H001617"), "")
        H001717.Text = IIf(Not IsDBNull(Rd("tb1_H001717")), String.Format("{0:#0.0}", (Rd("tb1_H001717"))), "0")
        ' This is the last row's money field. Amounts beyond ten digits still group correctly, so
        ' 12345678901.234 shows "12,345,678,901.23".
        H001817.Text = IIf(Not IsDBNull(Rd("tb1_H001817")), String.Format("{0:#,###,###,##0.00}", (Rd("tb1_H001817"))), "0")

        ' The grand total is shown as stored and uses the money format. It is not recomputed from
        ' the seventeen rows here, so it can differ from their sum if the record does.
        H0188.Text = IIf(Not IsDBNull(Rd("tb1_H0188")), String.Format("{0:#,###,###,##0.00}", (Rd("tb1_H0188"))), "0")

        ' Slot 0 is cleared and only slot 1 takes the stamp. Later saves depend on that layout.
        gupdchk(0) = ""
        ' The stamp is read last from the same row as the fields, so it matches the values on
        ' screen. It has no DBNull check.
        gupdchk(1) = Rd("tb1_UPDCHK")
        ' This runs only after every field read succeeds. If an earlier line throws, the session
        ' keeps any earlier stamp.
        Session("UpdChk") = gupdchk

        ' Always returns True. Failures surface as exceptions, never as False.
        Return True

    End Function

End Class
