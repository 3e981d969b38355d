Imports System.Data.Odbc

Partial Public Class H081FZ画
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' 画面セット処理
    ''' Fills one row of the screen from the reader's current row (called once per row inside
    ''' While Rd.Read). tb1_DIV picks the row; the control suffix per DIV is the one
    ''' Sql_Update_Set_01 writes back from, so a value shown here is saved to the same DIV.
    ''' The tb2 totals and the UPDCHK stamps are taken from the DIV 1 row.
    ''' </summary>
    Private Function Gamen_Set(ByVal Rd As OdbcDataReader) As Boolean

        ' Each DIV value from 1 to 60 has its own If rather than an ElseIf chain, so every row is
        ' tested against all sixty values, and at most one block runs because a row carries one
        ' DIV. A DIV outside 1 to 60, such as 0 or 61, matches none of them. It leaves every
        ' control as it was and still reaches the Session store and the True return at the end.
        ' Two rows with the same DIV overwrite each other, and the later row's values stay on
        ' screen.
        If Rd("tb1_DIV") = 1 Then
            ' This block is entered only when tb1_DIV equalled 1, so the column cannot be DBNull
            ' here and the "0" fallback is never chosen. The 00 format pads single digits, so 1
            ' shows as "01". IIf evaluates both of its value arguments before choosing one, so
            ' String.Format runs even when a column is DBNull. IsDBNull only decides which of the
            ' two results is kept.
            DIV01.Text = IIf(Not IsDBNull(Rd("tb1_DIV")), String.Format("{0:00}", Rd("tb1_DIV")), "0")
            ' The pattern ###,###,###,##0 gives thousands grouping with at least one digit: 0
            ' shows as "0", 999 as "999" and 1234567 as "1,234,567". The grouping and sign symbols
            ' come from the thread's current culture. Any fractional part is rounded away rather
            ' than shown, so 1499.6 displays as "1,500".
            H001101.Text = IIf(Not IsDBNull(Rd("tb1_H0011")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0011")), "0")
            ' A DBNull column displays as "0", the same text as a stored zero, so the screen alone
            ' cannot tell an empty value from a real 0.
            H001201.Text = IIf(Not IsDBNull(Rd("tb1_H0012")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0012")), "0")
            ' A value with more digits than the pattern has placeholders is still printed in full,
            ' and the grouping continues: 12345678901 shows as "12,345,678,901".
            H001401.Text = IIf(Not IsDBNull(Rd("tb1_H0014")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0014")), "0")
            ' A negative value keeps its minus sign under this pattern: -2500 shows as "-2,500".
            H001501.Text = IIf(Not IsDBNull(Rd("tb1_H0015")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0015")), "0")
            H001601.Text = IIf(Not IsDBNull(Rd("tb1_H0016")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0016")), "0")
            ' The column is tb1_H0161, while the control is H0161 followed by the two-digit DIV,
            ' so this box is H016101. For DIV 12 the same column lands in H016112.
            H016101.Text = IIf(Not IsDBNull(Rd("tb1_H0161")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0161")), "0")
            ' H0001 and H0010 are copied without a format string and fall back to an empty string
            ' instead of "0". The Object returned by IIf is converted to text by the late-bound
            ' Text assignment, so a numeric value would appear without grouping, for example
            ' 1234.5 as "1234.5".
            H000101.Text = IIf(Not IsDBNull(Rd("tb1_H0001")), Rd("tb1_H0001"), "")
            ' Like H0001, this box is blank both for DBNull and for a stored empty text, so a
            ' blank box does not say which of the two was stored.
            H001001.Text = IIf(Not IsDBNull(Rd("tb1_H0010")), Rd("tb1_H0010"), "")
            ' H0013 uses the same grouped integer format as H0011: 8000000 shows as "8,000,000".
            H001301.Text = IIf(Not IsDBNull(Rd("tb1_H0013")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0013")), "0")
            ' Unlike the integer columns, H0017 uses ##0.0000, which gives four decimals and no
            ' thousands grouping. 3 shows as "3.0000", 0.25 as "0.2500" and 1234.5 as "1234.5000",
            ' and 1.23456 rounds to "1.2346". A DBNull shows a bare "0" without decimals.
            H001701.Text = IIf(Not IsDBNull(Rd("tb1_H0017")), String.Format("{0:##0.0000}", Rd("tb1_H0017")), "0")
            H001801.Text = IIf(Not IsDBNull(Rd("tb1_H0018")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0018")), "0")
            H001901.Text = IIf(Not IsDBNull(Rd("tb1_H0019")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0019")), "0")
            ' The tb2 columns go to controls without a DIV suffix, and tb2 values carried on rows
            ' with any other DIV are never read. tb2_H0151 uses 0.0000, which keeps one integer
            ' digit and four decimals like ##0.0000 above, so 0.5 shows as "0.5000".
            H0151.Text = IIf(Not IsDBNull(Rd("tb2_H0151")), String.Format("{0:0.0000}", Rd("tb2_H0151")), "0")
            ' The remaining tb2 amounts share the grouped integer pattern, so 250000 shows as
            ' "250,000". Each tb2 control reads the tb2 column that carries its own name, for
            ' example H1501 from tb2_H1501, so renaming either side breaks the pairing.
            H1501.Text = IIf(Not IsDBNull(Rd("tb2_H1501")), String.Format("{0:###,###,###,##0}", Rd("tb2_H1501")), "0")
            H1502.Text = IIf(Not IsDBNull(Rd("tb2_H1502")), String.Format("{0:###,###,###,##0}", Rd("tb2_H1502")), "0")
            H1503.Text = IIf(Not IsDBNull(Rd("tb2_H1503")), String.Format("{0:###,###,###,##0}", Rd("tb2_H1503")), "0")
            H1311.Text = IIf(Not IsDBNull(Rd("tb2_H1311")), String.Format("{0:###,###,###,##0}", Rd("tb2_H1311")), "0")
            H1504.Text = IIf(Not IsDBNull(Rd("tb2_H1504")), String.Format("{0:###,###,###,##0}", Rd("tb2_H1504")), "0")
            H1505.Text = IIf(Not IsDBNull(Rd("tb2_H1505")), String.Format("{0:###,###,###,##0}", Rd("tb2_H1505")), "0")
            H1506.Text = IIf(Not IsDBNull(Rd("tb2_H1506")), String.Format("{0:###,###,###,##0}", Rd("tb2_H1506")), "0")
            H1508.Text = IIf(Not IsDBNull(Rd("tb2_H1508")), String.Format("{0:###,###,###,##0}", Rd("tb2_H1508")), "0")
            H1509.Text = IIf(Not IsDBNull(Rd("tb2_H1509")), String.Format("{0:###,###,###,##0}", Rd("tb2_H1509")), "0")
            ' The H2 group reads the same set of column endings as the H1 group (01 to 06, 08, 09
            ' and 311) under a 2 prefix, each from the tb2 column of identical name.
            H2501.Text = IIf(Not IsDBNull(Rd("tb2_H2501")), String.Format("{0:###,###,###,##0}", Rd("tb2_H2501")), "0")
            H2502.Text = IIf(Not IsDBNull(Rd("tb2_H2502")), String.Format("{0:###,###,###,##0}", Rd("tb2_H2502")), "0")
            H2503.Text = IIf(Not IsDBNull(Rd("tb2_H2503")), String.Format("{0:###,###,###,##0}", Rd("tb2_H2503")), "0")
            H2311.Text = IIf(Not IsDBNull(Rd("tb2_H2311")), String.Format("{0:###,###,###,##0}", Rd("tb2_H2311")), "0")
            H2504.Text = IIf(Not IsDBNull(Rd("tb2_H2504")), String.Format("{0:###,###,###,##0}", Rd("tb2_H2504")), "0")
            H2505.Text = IIf(Not IsDBNull(Rd("tb2_H2505")), String.Format("{0:###,###,###,##0}", Rd("tb2_H2505")), "0")
            H2506.Text = IIf(Not IsDBNull(Rd("tb2_H2506")), String.Format("{0:###,###,###,##0}", Rd("tb2_H2506")), "0")
            H2508.Text = IIf(Not IsDBNull(Rd("tb2_H2508")), String.Format("{0:###,###,###,##0}", Rd("tb2_H2508")), "0")
            H2509.Text = IIf(Not IsDBNull(Rd("tb2_H2509")), String.Format("{0:###,###,###,##0}", Rd("tb2_H2509")), "0")
            ' The H3 and H4 groups have no x311 or x506 entries, so they fill seven boxes each,
            ' while the H1 and H2 groups fill nine.
            H3501.Text = IIf(Not IsDBNull(Rd("tb2_H3501")), String.Format("{0:###,###,###,##0}", Rd("tb2_H3501")), "0")
            H3502.Text = IIf(Not IsDBNull(Rd("tb2_H3502")), String.Format("{0:###,###,###,##0}", Rd("tb2_H3502")), "0")
            H3503.Text = IIf(Not IsDBNull(Rd("tb2_H3503")), String.Format("{0:###,###,###,##0}", Rd("tb2_H3503")), "0")
            H3504.Text = IIf(Not IsDBNull(Rd("tb2_H3504")), String.Format("{0:###,###,###,##0}", Rd("tb2_H3504")), "0")
            H3505.Text = IIf(Not IsDBNull(Rd("tb2_H3505")), String.Format("{0:###,###,###,##0}", Rd("tb2_H3505")), "0")
            H3508.Text = IIf(Not IsDBNull(Rd("tb2_H3508")), String.Format("{0:###,###,###,##0}", Rd("tb2_H3508")), "0")
            H3509.Text = IIf(Not IsDBNull(Rd("tb2_H3509")), String.Format("{0:###,###,###,##0}", Rd("tb2_H3509")), "0")
            H4501.Text = IIf(Not IsDBNull(Rd("tb2_H4501")), String.Format("{0:###,###,###,##0}", Rd("tb2_H4501")), "0")
            H4502.Text = IIf(Not IsDBNull(Rd("tb2_H4502")), String.Format("{0:###,###,###,##0}", Rd("tb2_H4502")), "0")
            H4503.Text = IIf(Not IsDBNull(Rd("tb2_H4503")), String.Format("{0:###,###,###,##0}", Rd("tb2_H4503")), "0")
            H4504.Text = IIf(Not IsDBNull(Rd("tb2_H4504")), String.Format("{0:###,###,###,##0}", Rd("tb2_H4504")), "0")
            H4505.Text = IIf(Not IsDBNull(Rd("tb2_H4505")), String.Format("{0:###,###,###,##0}", Rd("tb2_H4505")), "0")
            H4508.Text = IIf(Not IsDBNull(Rd("tb2_H4508")), String.Format("{0:###,###,###,##0}", Rd("tb2_H4508")), "0")
            H4509.Text = IIf(Not IsDBNull(Rd("tb2_H4509")), String.Format("{0:###,###,###,##0}", Rd("tb2_H4509")), "0")

            'データ更新チェック用
            gupdchk(0) = ""
            ' gupdchk is written only inside this block. If the result holds no DIV 1 row, the
            ' array keeps whatever it held before the call. Element 0 is reset to an empty string
            ' each time this block runs. The UPDCHK values are stored as read, without formatting,
            ' so any later comparison sees the raw column values.
            gupdchk(1) = Rd("tb1_UPDCHK")
            ' Index 1 holds the tb1 stamp and index 2 the tb2 stamp. A second DIV 1 row would
            ' replace both with that later row's values.
            gupdchk(2) = Rd("tb2_UPDCHK")
        End If

        ' DIV 2 fills the controls ending in 02. Unlike the DIV 1 block, it sets no tb2 controls
        ' and leaves gupdchk untouched, so a DIV 2 row changes only its own thirteen boxes.
        If Rd("tb1_DIV") = 2 Then
            ' Format 00 turns 2 into "02". The comparison above has already ruled out DBNull, so
            ' the fallback never applies.
            DIV02.Text = IIf(Not IsDBNull(Rd("tb1_DIV")), String.Format("{0:00}", Rd("tb1_DIV")), "0")
            H001102.Text = IIf(Not IsDBNull(Rd("tb1_H0011")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0011")), "0")
            H001202.Text = IIf(Not IsDBNull(Rd("tb1_H0012")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0012")), "0")
            H001402.Text = IIf(Not IsDBNull(Rd("tb1_H0014")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0014")), "0")
            H001502.Text = IIf(Not IsDBNull(Rd("tb1_H0015")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0015")), "0")
            H001602.Text = IIf(Not IsDBNull(Rd("tb1_H0016")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0016")), "0")
            H016102.Text = IIf(Not IsDBNull(Rd("tb1_H0161")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0161")), "0")
            H000102.Text = IIf(Not IsDBNull(Rd("tb1_H0001")), Rd("tb1_H0001"), "")
            H001002.Text = IIf(Not IsDBNull(Rd("tb1_H0010")), Rd("tb1_H0010"), "")
            H001302.Text = IIf(Not IsDBNull(Rd("tb1_H0013")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0013")), "0")
            H001702.Text = IIf(Not IsDBNull(Rd("tb1_H0017")), String.Format("{0:##0.0000}", Rd("tb1_H0017")), "0")
            H001802.Text = IIf(Not IsDBNull(Rd("tb1_H0018")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0018")), "0")
            H001902.Text = IIf(Not IsDBNull(Rd("tb1_H0019")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0019")), "0")
        End If

        ' DIV 3 follows the same mapping with suffix 03. This If is evaluated even after an
        ' earlier block has matched, because there is no ElseIf. The only extra cost is one more
        ' column lookup per test, never a second assignment.
        If Rd("tb1_DIV") = 3 Then
            DIV03.Text = IIf(Not IsDBNull(Rd("tb1_DIV")), String.Format("{0:00}", Rd("tb1_DIV")), "0")
            H001103.Text = IIf(Not IsDBNull(Rd("tb1_H0011")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0011")), "0")
            H001203.Text = IIf(Not IsDBNull(Rd("tb1_H0012")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0012")), "0")
            H001403.Text = IIf(Not IsDBNull(Rd("tb1_H0014")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0014")), "0")
            H001503.Text = IIf(Not IsDBNull(Rd("tb1_H0015")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0015")), "0")
            H001603.Text = IIf(Not IsDBNull(Rd("tb1_H0016")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0016")), "0")
            H016103.Text = IIf(Not IsDBNull(Rd("tb1_H0161")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0161")), "0")
            H000103.Text = IIf(Not IsDBNull(Rd("tb1_H0001")), Rd("tb1_H0001"), "")
            H001003.Text = IIf(Not IsDBNull(Rd("tb1_H0010")), Rd("tb1_H0010"), "")
            H001303.Text = IIf(Not IsDBNull(Rd("tb1_H0013")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0013")), "0")
            ' For this DIV, a stored 12.5 in H0017 appears as "12.5000". The value is rounded to
            ' four places, so 0.00004 shows as "0.0000".
            H001703.Text = IIf(Not IsDBNull(Rd("tb1_H0017")), String.Format("{0:##0.0000}", Rd("tb1_H0017")), "0")
            H001803.Text = IIf(Not IsDBNull(Rd("tb1_H0018")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0018")), "0")
            H001903.Text = IIf(Not IsDBNull(Rd("tb1_H0019")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0019")), "0")
        End If

        ' Suffix 04 receives the DIV 4 row. Each block writes only its own controls, so rows can
        ' arrive in any order: a DIV 4 row read before the DIV 1 row still lands in the same
        ' boxes.
        If Rd("tb1_DIV") = 4 Then
            DIV04.Text = IIf(Not IsDBNull(Rd("tb1_DIV")), String.Format("{0:00}", Rd("tb1_DIV")), "0")
            H001104.Text = IIf(Not IsDBNull(Rd("tb1_H0011")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0011")), "0")
            H001204.Text = IIf(Not IsDBNull(Rd("tb1_H0012")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0012")), "0")
            H001404.Text = IIf(Not IsDBNull(Rd("tb1_H0014")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0014")), "0")
            H001504.Text = IIf(Not IsDBNull(Rd("tb1_H0015")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0015")), "0")
            H001604.Text = IIf(Not IsDBNull(Rd("tb1_H0016")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0016")), "0")
            H016104.Text = IIf(Not IsDBNull(Rd("tb1_H0161")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0161")), "0")
            ' The H0001 text for DIV 4 goes into H000104 as it is, with no trimming or padding
            ' applied.
            H000104.Text = IIf(Not IsDBNull(Rd("tb1_H0001")), Rd("tb1_H0001"), "")
            H001004.Text = IIf(Not IsDBNull(Rd("tb1_H0010")), Rd("tb1_H0010"), "")
            H001304.Text = IIf(Not IsDBNull(Rd("tb1_H0013")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0013")), "0")
            H001704.Text = IIf(Not IsDBNull(Rd("tb1_H0017")), String.Format("{0:##0.0000}", Rd("tb1_H0017")), "0")
            H001804.Text = IIf(Not IsDBNull(Rd("tb1_H0018")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0018")), "0")
            H001904.Text = IIf(Not IsDBNull(Rd("tb1_H0019")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0019")), "0")
        End If

        ' DIV 5 maps to suffix 05. The late-bound equality compares numerically, so a stored 5.0
        ' still equals 5 and lands here. A fractional DIV such as 5.5 matches no block at all.
        If Rd("tb1_DIV") = 5 Then
            DIV05.Text = IIf(Not IsDBNull(Rd("tb1_DIV")), String.Format("{0:00}", Rd("tb1_DIV")), "0")
            H001105.Text = IIf(Not IsDBNull(Rd("tb1_H0011")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0011")), "0")
            H001205.Text = IIf(Not IsDBNull(Rd("tb1_H0012")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0012")), "0")
            H001405.Text = IIf(Not IsDBNull(Rd("tb1_H0014")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0014")), "0")
            H001505.Text = IIf(Not IsDBNull(Rd("tb1_H0015")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0015")), "0")
            ' Grouping example: 45000 becomes "45,000". A value of exactly 0 still prints one
            ' digit because of the trailing 0 placeholder.
            H001605.Text = IIf(Not IsDBNull(Rd("tb1_H0016")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0016")), "0")
            H016105.Text = IIf(Not IsDBNull(Rd("tb1_H0161")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0161")), "0")
            H000105.Text = IIf(Not IsDBNull(Rd("tb1_H0001")), Rd("tb1_H0001"), "")
            H001005.Text = IIf(Not IsDBNull(Rd("tb1_H0010")), Rd("tb1_H0010"), "")
            H001305.Text = IIf(Not IsDBNull(Rd("tb1_H0013")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0013")), "0")
            H001705.Text = IIf(Not IsDBNull(Rd("tb1_H0017")), String.Format("{0:##0.0000}", Rd("tb1_H0017")), "0")
            H001805.Text = IIf(Not IsDBNull(Rd("tb1_H0018")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0018")), "0")
            H001905.Text = IIf(Not IsDBNull(Rd("tb1_H0019")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0019")), "0")
        End If

        ' Row DIV 6 goes to the 06 controls. Nothing here clears a box first, so if the result has
        ' no DIV 6 row, these boxes keep their previous text.
        If Rd("tb1_DIV") = 6 Then
            DIV06.Text = IIf(Not IsDBNull(Rd("tb1_DIV")), String.Format("{0:00}", Rd("tb1_DIV")), "0")
            H001106.Text = IIf(Not IsDBNull(Rd("tb1_H0011")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0011")), "0")
            H001206.Text = IIf(Not IsDBNull(Rd("tb1_H0012")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0012")), "0")
            H001406.Text = IIf(Not IsDBNull(Rd("tb1_H0014")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0014")), "0")
            H001506.Text = IIf(Not IsDBNull(Rd("tb1_H0015")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0015")), "0")
            H001606.Text = IIf(Not IsDBNull(Rd("tb1_H0016")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0016")), "0")
            H016106.Text = IIf(Not IsDBNull(Rd("tb1_H0161")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0161")), "0")
            H000106.Text = IIf(Not IsDBNull(Rd("tb1_H0001")), Rd("tb1_H0001"), "")
            H001006.Text = IIf(Not IsDBNull(Rd("tb1_H0010")), Rd("tb1_H0010"), "")
            H001306.Text = IIf(Not IsDBNull(Rd("tb1_H0013")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0013")), "0")
            ' A negative H0017 keeps its sign: -0.5 becomes "-0.5000".
            H001706.Text = IIf(Not IsDBNull(Rd("tb1_H0017")), String.Format("{0:##0.0000}", Rd("tb1_H0017")), "0")
            H001806.Text = IIf(Not IsDBNull(Rd("tb1_H0018")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0018")), "0")
            H001906.Text = IIf(Not IsDBNull(Rd("tb1_H0019")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0019")), "0")
        End If

        ' Suffix 07 is written from the DIV 7 row. The two-digit suffix matches the 00 format used
        ' for the DIV box, so DIV07 shows "07".
        If Rd("tb1_DIV") = 7 Then
            DIV07.Text = IIf(Not IsDBNull(Rd("tb1_DIV")), String.Format("{0:00}", Rd("tb1_DIV")), "0")
            H001107.Text = IIf(Not IsDBNull(Rd("tb1_H0011")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0011")), "0")
            H001207.Text = IIf(Not IsDBNull(Rd("tb1_H0012")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0012")), "0")
            H001407.Text = IIf(Not IsDBNull(Rd("tb1_H0014")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0014")), "0")
            H001507.Text = IIf(Not IsDBNull(Rd("tb1_H0015")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0015")), "0")
            H001607.Text = IIf(Not IsDBNull(Rd("tb1_H0016")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0016")), "0")
            H016107.Text = IIf(Not IsDBNull(Rd("tb1_H0161")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0161")), "0")
            ' The raw object is copied. DBNull gives "" rather than the "0" used for numeric
            ' columns, so this box can legitimately be blank.
            H000107.Text = IIf(Not IsDBNull(Rd("tb1_H0001")), Rd("tb1_H0001"), "")
            H001007.Text = IIf(Not IsDBNull(Rd("tb1_H0010")), Rd("tb1_H0010"), "")
            H001307.Text = IIf(Not IsDBNull(Rd("tb1_H0013")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0013")), "0")
            H001707.Text = IIf(Not IsDBNull(Rd("tb1_H0017")), String.Format("{0:##0.0000}", Rd("tb1_H0017")), "0")
            H001807.Text = IIf(Not IsDBNull(Rd("tb1_H0018")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0018")), "0")
            H001907.Text = IIf(Not IsDBNull(Rd("tb1_H0019")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0019")), "0")
        End If

        ' DIV 8 uses suffix 08. The reader is indexed by column name on every line, so each
        ' assignment looks the column up again. Renaming a column in the query breaks every block
        ' that reads it.
        If Rd("tb1_DIV") = 8 Then
            DIV08.Text = IIf(Not IsDBNull(Rd("tb1_DIV")), String.Format("{0:00}", Rd("tb1_DIV")), "0")
            H001108.Text = IIf(Not IsDBNull(Rd("tb1_H0011")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0011")), "0")
            H001208.Text = IIf(Not IsDBNull(Rd("tb1_H0012")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0012")), "0")
            H001408.Text = IIf(Not IsDBNull(Rd("tb1_H0014")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0014")), "0")
            H001508.Text = IIf(Not IsDBNull(Rd("tb1_H0015")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0015")), "0")
            H001608.Text = IIf(Not IsDBNull(Rd("tb1_H0016")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0016")), "0")
            H016108.Text = IIf(Not IsDBNull(Rd("tb1_H0161")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0161")), "0")
            H000108.Text = IIf(Not IsDBNull(Rd("tb1_H0001")), Rd("tb1_H0001"), "")
            H001008.Text = IIf(Not IsDBNull(Rd("tb1_H0010")), Rd("tb1_H0010"), "")
            ' A fractional H0013 is rounded for display: 2500.4 shows as "2,500".
            H001308.Text = IIf(Not IsDBNull(Rd("tb1_H0013")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0013")), "0")
            H001708.Text = IIf(Not IsDBNull(Rd("tb1_H0017")), String.Format("{0:##0.0000}", Rd("tb1_H0017")), "0")
            H001808.Text = IIf(Not IsDBNull(Rd("tb1_H0018")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0018")), "0")
            H001908.Text = IIf(Not IsDBNull(Rd("tb1_H0019")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0019")), "0")
        End If

        ' DIV 9 fills the 09 controls. Of the thirteen assignments, eleven show "0" on DBNull and
        ' two show an empty string, namely the H0001 and H0010 boxes.
        If Rd("tb1_DIV") = 9 Then
            DIV09.Text = IIf(Not IsDBNull(Rd("tb1_DIV")), String.Format("{0:00}", Rd("tb1_DIV")), "0")
            H001109.Text = IIf(Not IsDBNull(Rd("tb1_H0011")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0011")), "0")
            H001209.Text = IIf(Not IsDBNull(Rd("tb1_H0012")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0012")), "0")
            H001409.Text = IIf(Not IsDBNull(Rd("tb1_H0014")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0014")), "0")
            H001509.Text = IIf(Not IsDBNull(Rd("tb1_H0015")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0015")), "0")
            H001609.Text = IIf(Not IsDBNull(Rd("tb1_H0016")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0016")), "0")
            H016109.Text = IIf(Not IsDBNull(Rd("tb1_H0161")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0161")), "0")
            H000109.Text = IIf(Not IsDBNull(Rd("tb1_H0001")), Rd("tb1_H0001"), "")
            H001009.Text = IIf(Not IsDBNull(Rd("tb1_H0010")), Rd("tb1_H0010"), "")
            H001309.Text = IIf(Not IsDBNull(Rd("tb1_H0013")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0013")), "0")
            ' With the ##0 integer part, 100.25 prints as "100.2500" and 7 as "7.0000". Leading
            ' hashes add no padding.
            H001709.Text = IIf(Not IsDBNull(Rd("tb1_H0017")), String.Format("{0:##0.0000}", Rd("tb1_H0017")), "0")
            H001809.Text = IIf(Not IsDBNull(Rd("tb1_H0018")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0018")), "0")
            H001909.Text = IIf(Not IsDBNull(Rd("tb1_H0019")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0019")), "0")
        End If

        ' DIV 10 is the first two-digit DIV, so the 00 format adds no padding and DIV10 shows
        ' "10". Its controls end in 10, for example H001110 for column H0011.
        If Rd("tb1_DIV") = 10 Then
            DIV10.Text = IIf(Not IsDBNull(Rd("tb1_DIV")), String.Format("{0:00}", Rd("tb1_DIV")), "0")
            H001110.Text = IIf(Not IsDBNull(Rd("tb1_H0011")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0011")), "0")
            H001210.Text = IIf(Not IsDBNull(Rd("tb1_H0012")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0012")), "0")
            H001410.Text = IIf(Not IsDBNull(Rd("tb1_H0014")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0014")), "0")
            H001510.Text = IIf(Not IsDBNull(Rd("tb1_H0015")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0015")), "0")
            H001610.Text = IIf(Not IsDBNull(Rd("tb1_H0016")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0016")), "0")
            ' Like the other numeric boxes, H016110 shows "0" when the column is DBNull, the same
            ' text as a stored zero.
            H016110.Text = IIf(Not IsDBNull(Rd("tb1_H0161")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0161")), "0")
            H000110.Text = IIf(Not IsDBNull(Rd("tb1_H0001")), Rd("tb1_H0001"), "")
            H001010.Text = IIf(Not IsDBNull(Rd("tb1_H0010")), Rd("tb1_H0010"), "")
            H001310.Text = IIf(Not IsDBNull(Rd("tb1_H0013")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0013")), "0")
            H001710.Text = IIf(Not IsDBNull(Rd("tb1_H0017")), String.Format("{0:##0.0000}", Rd("tb1_H0017")), "0")
            H001810.Text = IIf(Not IsDBNull(Rd("tb1_H0018")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0018")), "0")
            H001910.Text = IIf(Not IsDBNull(Rd("tb1_H0019")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0019")), "0")
        End If

        ' DIV 11 fills suffix 11. A second row with DIV 11 would run this block again and replace
        ' all thirteen values.
        If Rd("tb1_DIV") = 11 Then
            DIV11.Text = IIf(Not IsDBNull(Rd("tb1_DIV")), String.Format("{0:00}", Rd("tb1_DIV")), "0")
            H001111.Text = IIf(Not IsDBNull(Rd("tb1_H0011")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0011")), "0")
            H001211.Text = IIf(Not IsDBNull(Rd("tb1_H0012")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0012")), "0")
            H001411.Text = IIf(Not IsDBNull(Rd("tb1_H0014")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0014")), "0")
            H001511.Text = IIf(Not IsDBNull(Rd("tb1_H0015")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0015")), "0")
            H001611.Text = IIf(Not IsDBNull(Rd("tb1_H0016")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0016")), "0")
            H016111.Text = IIf(Not IsDBNull(Rd("tb1_H0161")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0161")), "0")
            H000111.Text = IIf(Not IsDBNull(Rd("tb1_H0001")), Rd("tb1_H0001"), "")
            H001011.Text = IIf(Not IsDBNull(Rd("tb1_H0010")), Rd("tb1_H0010"), "")
            ' H0013 uses integer grouping even when the column holds decimals: 75.75 displays as
            ' "76".
            H001311.Text = IIf(Not IsDBNull(Rd("tb1_H0013")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0013")), "0")
            H001711.Text = IIf(Not IsDBNull(Rd("tb1_H0017")), String.Format("{0:##0.0000}", Rd("tb1_H0017")), "0")
            H001811.Text = IIf(Not IsDBNull(Rd("tb1_H0018")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0018")), "0")
            H001911.Text = IIf(Not IsDBNull(Rd("tb1_H0019")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0019")), "0")
        End If

        ' Suffix 12 gets the DIV 12 row. Rows whose DIV is 12 do no tb2 or gupdchk work, because
        ' that work sits only in the DIV 1 block.
        If Rd("tb1_DIV") = 12 Then
            DIV12.Text = IIf(Not IsDBNull(Rd("tb1_DIV")), String.Format("{0:00}", Rd("tb1_DIV")), "0")
            H001112.Text = IIf(Not IsDBNull(Rd("tb1_H0011")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0011")), "0")
            H001212.Text = IIf(Not IsDBNull(Rd("tb1_H0012")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0012")), "0")
            H001412.Text = IIf(Not IsDBNull(Rd("tb1_H0014")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0014")), "0")
            H001512.Text = IIf(Not IsDBNull(Rd("tb1_H0015")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0015")), "0")
            H001612.Text = IIf(Not IsDBNull(Rd("tb1_H0016")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0016")), "0")
            H016112.Text = IIf(Not IsDBNull(Rd("tb1_H0161")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0161")), "0")
            H000112.Text = IIf(Not IsDBNull(Rd("tb1_H0001")), Rd("tb1_H0001"), "")
            H001012.Text = IIf(Not IsDBNull(Rd("tb1_H0010")), Rd("tb1_H0010"), "")
            H001312.Text = IIf(Not IsDBNull(Rd("tb1_H0013")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0013")), "0")
            ' No grouping applies to H0017: 5000.125 prints as "5000.1250", while the neighbouring
            ' integer boxes would print 5000 as "5,000".
            H001712.Text = IIf(Not IsDBNull(Rd("tb1_H0017")), String.Format("{0:##0.0000}", Rd("tb1_H0017")), "0")
            H001812.Text = IIf(Not IsDBNull(Rd("tb1_H0018")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0018")), "0")
            H001912.Text = IIf(Not IsDBNull(Rd("tb1_H0019")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0019")), "0")
        End If

        ' DIV 13 writes suffix 13. The comparison reads tb1_DIV afresh for each of the sixty
        ' tests, so a DIV 13 row has already failed twelve tests before reaching this one.
        If Rd("tb1_DIV") = 13 Then
            DIV13.Text = IIf(Not IsDBNull(Rd("tb1_DIV")), String.Format("{0:00}", Rd("tb1_DIV")), "0")
            H001113.Text = IIf(Not IsDBNull(Rd("tb1_H0011")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0011")), "0")
            H001213.Text = IIf(Not IsDBNull(Rd("tb1_H0012")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0012")), "0")
            H001413.Text = IIf(Not IsDBNull(Rd("tb1_H0014")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0014")), "0")
            H001513.Text = IIf(Not IsDBNull(Rd("tb1_H0015")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0015")), "0")
            H001613.Text = IIf(Not IsDBNull(Rd("tb1_H0016")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0016")), "0")
            H016113.Text = IIf(Not IsDBNull(Rd("tb1_H0161")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0161")), "0")
            ' For H000113, DBNull gives an empty box, and a stored value is shown as converted by
            ' the Text assignment, with no grouping or decimal padding.
            H000113.Text = IIf(Not IsDBNull(Rd("tb1_H0001")), Rd("tb1_H0001"), "")
            H001013.Text = IIf(Not IsDBNull(Rd("tb1_H0010")), Rd("tb1_H0010"), "")
            H001313.Text = IIf(Not IsDBNull(Rd("tb1_H0013")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0013")), "0")
            H001713.Text = IIf(Not IsDBNull(Rd("tb1_H0017")), String.Format("{0:##0.0000}", Rd("tb1_H0017")), "0")
            H001813.Text = IIf(Not IsDBNull(Rd("tb1_H0018")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0018")), "0")
            H001913.Text = IIf(Not IsDBNull(Rd("tb1_H0019")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0019")), "0")
        End If

        ' The DIV 14 row fills the 14 controls. The order of the assignments inside the block has
        ' no effect on the result, since each reads a different column and writes a different box.
        If Rd("tb1_DIV") = 14 Then
            DIV14.Text = IIf(Not IsDBNull(Rd("tb1_DIV")), String.Format("{0:00}", Rd("tb1_DIV")), "0")
            H001114.Text = IIf(Not IsDBNull(Rd("tb1_H0011")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0011")), "0")
            H001214.Text = IIf(Not IsDBNull(Rd("tb1_H0012")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0012")), "0")
            H001414.Text = IIf(Not IsDBNull(Rd("tb1_H0014")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0014")), "0")
            ' Example: 30500 in H0015 shows as "30,500", while 305 shows as "305" with no
            ' separator.
            H001514.Text = IIf(Not IsDBNull(Rd("tb1_H0015")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0015")), "0")
            H001614.Text = IIf(Not IsDBNull(Rd("tb1_H0016")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0016")), "0")
            H016114.Text = IIf(Not IsDBNull(Rd("tb1_H0161")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0161")), "0")
            H000114.Text = IIf(Not IsDBNull(Rd("tb1_H0001")), Rd("tb1_H0001"), "")
            H001014.Text = IIf(Not IsDBNull(Rd("tb1_H0010")), Rd("tb1_H0010"), "")
            H001314.Text = IIf(Not IsDBNull(Rd("tb1_H0013")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0013")), "0")
            H001714.Text = IIf(Not IsDBNull(Rd("tb1_H0017")), String.Format("{0:##0.0000}", Rd("tb1_H0017")), "0")
            H001814.Text = IIf(Not IsDBNull(Rd("tb1_H0018")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0018")), "0")
            H001914.Text = IIf(Not IsDBNull(Rd("tb1_H0019")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0019")), "0")
        End If

        ' DIV 15 maps to suffix 15. If the query returns no row with DIV 15, this block never runs
        ' and the 15 controls are left as they were.
        If Rd("tb1_DIV") = 15 Then
            DIV15.Text = IIf(Not IsDBNull(Rd("tb1_DIV")), String.Format("{0:00}", Rd("tb1_DIV")), "0")
            H001115.Text = IIf(Not IsDBNull(Rd("tb1_H0011")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0011")), "0")
            H001215.Text = IIf(Not IsDBNull(Rd("tb1_H0012")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0012")), "0")
            H001415.Text = IIf(Not IsDBNull(Rd("tb1_H0014")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0014")), "0")
            H001515.Text = IIf(Not IsDBNull(Rd("tb1_H0015")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0015")), "0")
            H001615.Text = IIf(Not IsDBNull(Rd("tb1_H0016")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0016")), "0")
            H016115.Text = IIf(Not IsDBNull(Rd("tb1_H0161")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0161")), "0")
            H000115.Text = IIf(Not IsDBNull(Rd("tb1_H0001")), Rd("tb1_H0001"), "")
            H001015.Text = IIf(Not IsDBNull(Rd("tb1_H0010")), Rd("tb1_H0010"), "")
            H001315.Text = IIf(Not IsDBNull(Rd("tb1_H0013")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0013")), "0")
            ' Rounding to four decimals: 0.33333 prints as "0.3333" and 0.66666 as "0.6667".
            H001715.Text = IIf(Not IsDBNull(Rd("tb1_H0017")), String.Format("{0:##0.0000}", Rd("tb1_H0017")), "0")
            H001815.Text = IIf(Not IsDBNull(Rd("tb1_H0018")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0018")), "0")
            H001915.Text = IIf(Not IsDBNull(Rd("tb1_H0019")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0019")), "0")
        End If

        ' Suffix 16 takes the DIV 16 row, and DIV16 displays "16". Like every block after the
        ' first, it reads only tb1 columns.
        If Rd("tb1_DIV") = 16 Then
            DIV16.Text = IIf(Not IsDBNull(Rd("tb1_DIV")), String.Format("{0:00}", Rd("tb1_DIV")), "0")
            H001116.Text = IIf(Not IsDBNull(Rd("tb1_H0011")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0011")), "0")
            H001216.Text = IIf(Not IsDBNull(Rd("tb1_H0012")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0012")), "0")
            H001416.Text = IIf(Not IsDBNull(Rd("tb1_H0014")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0014")), "0")
            H001516.Text = IIf(Not IsDBNull(Rd("tb1_H0015")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0015")), "0")
            H001616.Text = IIf(Not IsDBNull(Rd("tb1_H0016")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0016")), "0")
            ' An H0161 of 1000000 displays as "1,000,000". The pattern's hash places set no upper
            ' limit on the number shown.
            H016116.Text = IIf(Not IsDBNull(Rd("tb1_H0161")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0161")), "0")
            H000116.Text = IIf(Not IsDBNull(Rd("tb1_H0001")), Rd("tb1_H0001"), "")
            H001016.Text = IIf(Not IsDBNull(Rd("tb1_H0010")), Rd("tb1_H0010"), "")
            H001316.Text = IIf(Not IsDBNull(Rd("tb1_H0013")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0013")), "0")
            H001716.Text = IIf(Not IsDBNull(Rd("tb1_H0017")), String.Format("{0:##0.0000}", Rd("tb1_H0017")), "0")
            H001816.Text = IIf(Not IsDBNull(Rd("tb1_H0018")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0018")), "0")
            H001916.Text = IIf(Not IsDBNull(Rd("tb1_H0019")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0019")), "0")
        End If

        ' DIV 17 fills suffix 17. Each value shown here comes straight from the current row; this
        ' method sums nothing and carries nothing between rows.
        If Rd("tb1_DIV") = 17 Then
            DIV17.Text = IIf(Not IsDBNull(Rd("tb1_DIV")), String.Format("{0:00}", Rd("tb1_DIV")), "0")
            H001117.Text = IIf(Not IsDBNull(Rd("tb1_H0011")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0011")), "0")
            H001217.Text = IIf(Not IsDBNull(Rd("tb1_H0012")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0012")), "0")
            H001417.Text = IIf(Not IsDBNull(Rd("tb1_H0014")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0014")), "0")
            H001517.Text = IIf(Not IsDBNull(Rd("tb1_H0015")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0015")), "0")
            H001617.Text = IIf(Not IsDBNull(Rd("tb1_H0016")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0016")), "0")
            H016117.Text = IIf(Not IsDBNull(Rd("tb1_H0161")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0161")), "0")
            H000117.Text = IIf(Not IsDBNull(Rd("tb1_H0001")), Rd("tb1_H0001"), "")
            H001017.Text = IIf(Not IsDBNull(Rd("tb1_H0010")), Rd("tb1_H0010"), "")
            ' For an empty column, DBNull gives "0". IIf has already formatted the DBNull as well,
            ' but that result is discarded.
            H001317.Text = IIf(Not IsDBNull(Rd("tb1_H0013")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0013")), "0")
            H001717.Text = IIf(Not IsDBNull(Rd("tb1_H0017")), String.Format("{0:##0.0000}", Rd("tb1_H0017")), "0")
            H001817.Text = IIf(Not IsDBNull(Rd("tb1_H0018")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0018")), "0")
            H001917.Text = IIf(Not IsDBNull(Rd("tb1_H0019")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0019")), "0")
        End If

        ' DIV 18 writes the 18 controls. Any DIV value between 1 and 60 selects exactly one block,
        ' because the sixty tests use sixty distinct constants.
        If Rd("tb1_DIV") = 18 Then
            DIV18.Text = IIf(Not IsDBNull(Rd("tb1_DIV")), String.Format("{0:00}", Rd("tb1_DIV")), "0")
            H001118.Text = IIf(Not IsDBNull(Rd("tb1_H0011")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0011")), "0")
            H001218.Text = IIf(Not IsDBNull(Rd("tb1_H0012")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0012")), "0")
            H001418.Text = IIf(Not IsDBNull(Rd("tb1_H0014")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0014")), "0")
            H001518.Text = IIf(Not IsDBNull(Rd("tb1_H0015")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0015")), "0")
            H001618.Text = IIf(Not IsDBNull(Rd("tb1_H0016")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0016")), "0")
            H016118.Text = IIf(Not IsDBNull(Rd("tb1_H0161")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0161")), "0")
            H000118.Text = IIf(Not IsDBNull(Rd("tb1_H0001")), Rd("tb1_H0001"), "")
            H001018.Text = IIf(Not IsDBNull(Rd("tb1_H0010")), Rd("tb1_H0010"), "")
            H001318.Text = IIf(Not IsDBNull(Rd("tb1_H0013")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0013")), "0")
            ' A whole number such as 18 becomes "18.0000", so a non-null H0017 always shows four
            ' decimals.
            H001718.Text = IIf(Not IsDBNull(Rd("tb1_H0017")), String.Format("{0:##0.0000}", Rd("tb1_H0017")), "0")
            H001818.Text = IIf(Not IsDBNull(Rd("tb1_H0018")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0018")), "0")
            H001918.Text = IIf(Not IsDBNull(Rd("tb1_H0019")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0019")), "0")
        End If

        ' Suffix 19 receives DIV 19. If this row also carries tb2 columns, they are ignored,
        ' because only the DIV 1 test reads tb2.
        If Rd("tb1_DIV") = 19 Then
            DIV19.Text = IIf(Not IsDBNull(Rd("tb1_DIV")), String.Format("{0:00}", Rd("tb1_DIV")), "0")
            H001119.Text = IIf(Not IsDBNull(Rd("tb1_H0011")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0011")), "0")
            H001219.Text = IIf(Not IsDBNull(Rd("tb1_H0012")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0012")), "0")
            H001419.Text = IIf(Not IsDBNull(Rd("tb1_H0014")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0014")), "0")
            H001519.Text = IIf(Not IsDBNull(Rd("tb1_H0015")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0015")), "0")
            H001619.Text = IIf(Not IsDBNull(Rd("tb1_H0016")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0016")), "0")
            H016119.Text = IIf(Not IsDBNull(Rd("tb1_H0161")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0161")), "0")
            ' A numeric H0001 would show in its default text form, so 1234.5 would appear as
            ' "1234.5", without the grouping that the other boxes get.
            H000119.Text = IIf(Not IsDBNull(Rd("tb1_H0001")), Rd("tb1_H0001"), "")
            H001019.Text = IIf(Not IsDBNull(Rd("tb1_H0010")), Rd("tb1_H0010"), "")
            H001319.Text = IIf(Not IsDBNull(Rd("tb1_H0013")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0013")), "0")
            H001719.Text = IIf(Not IsDBNull(Rd("tb1_H0017")), String.Format("{0:##0.0000}", Rd("tb1_H0017")), "0")
            H001819.Text = IIf(Not IsDBNull(Rd("tb1_H0018")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0018")), "0")
            H001919.Text = IIf(Not IsDBNull(Rd("tb1_H0019")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0019")), "0")
        End If

        ' DIV 20 fills suffix 20. The numeric pattern and DBNull fallback match the DIV 1 block,
        ' so boxes in the same column position look alike across rows.
        If Rd("tb1_DIV") = 20 Then
            DIV20.Text = IIf(Not IsDBNull(Rd("tb1_DIV")), String.Format("{0:00}", Rd("tb1_DIV")), "0")
            H001120.Text = IIf(Not IsDBNull(Rd("tb1_H0011")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0011")), "0")
            H001220.Text = IIf(Not IsDBNull(Rd("tb1_H0012")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0012")), "0")
            ' H0014 example: 987654 shows as "987,654".
            H001420.Text = IIf(Not IsDBNull(Rd("tb1_H0014")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0014")), "0")
            H001520.Text = IIf(Not IsDBNull(Rd("tb1_H0015")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0015")), "0")
            H001620.Text = IIf(Not IsDBNull(Rd("tb1_H0016")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0016")), "0")
            H016120.Text = IIf(Not IsDBNull(Rd("tb1_H0161")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0161")), "0")
            H000120.Text = IIf(Not IsDBNull(Rd("tb1_H0001")), Rd("tb1_H0001"), "")
            H001020.Text = IIf(Not IsDBNull(Rd("tb1_H0010")), Rd("tb1_H0010"), "")
            H001320.Text = IIf(Not IsDBNull(Rd("tb1_H0013")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0013")), "0")
            H001720.Text = IIf(Not IsDBNull(Rd("tb1_H0017")), String.Format("{0:##0.0000}", Rd("tb1_H0017")), "0")
            H001820.Text = IIf(Not IsDBNull(Rd("tb1_H0018")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0018")), "0")
            H001920.Text = IIf(Not IsDBNull(Rd("tb1_H0019")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0019")), "0")
        End If

        ' DIV 21 uses suffix 21, and DIV21 shows "21". The row matches only when tb1_DIV equals 21
        ' numerically, so 21.0 matches while 21.5 matches nothing.
        If Rd("tb1_DIV") = 21 Then
            DIV21.Text = IIf(Not IsDBNull(Rd("tb1_DIV")), String.Format("{0:00}", Rd("tb1_DIV")), "0")
            H001121.Text = IIf(Not IsDBNull(Rd("tb1_H0011")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0011")), "0")
            H001221.Text = IIf(Not IsDBNull(Rd("tb1_H0012")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0012")), "0")
            H001421.Text = IIf(Not IsDBNull(Rd("tb1_H0014")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0014")), "0")
            H001521.Text = IIf(Not IsDBNull(Rd("tb1_H0015")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0015")), "0")
            H001621.Text = IIf(Not IsDBNull(Rd("tb1_H0016")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0016")), "0")
            H016121.Text = IIf(Not IsDBNull(Rd("tb1_H0161")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0161")), "0")
            H000121.Text = IIf(Not IsDBNull(Rd("tb1_H0001")), Rd("tb1_H0001"), "")
            H001021.Text = IIf(Not IsDBNull(Rd("tb1_H0010")), Rd("tb1_H0010"), "")
            H001321.Text = IIf(Not IsDBNull(Rd("tb1_H0013")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0013")), "0")
            ' For H0017, DBNull shows a plain "0", whereas a stored zero shows "0.0000". This is
            ' the one box in the row where the two cases can be told apart.
            H001721.Text = IIf(Not IsDBNull(Rd("tb1_H0017")), String.Format("{0:##0.0000}", Rd("tb1_H0017")), "0")
            H001821.Text = IIf(Not IsDBNull(Rd("tb1_H0018")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0018")), "0")
            H001921.Text = IIf(Not IsDBNull(Rd("tb1_H0019")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0019")), "0")
        End If

        ' Suffix 22 takes the DIV 22 row. This block sets no Session data, so a DIV 22 row leaves
        ' the update-check array as the DIV 1 row left it.
        If Rd("tb1_DIV") = 22 Then
            DIV22.Text = IIf(Not IsDBNull(Rd("tb1_DIV")), String.Format("{0:00}", Rd("tb1_DIV")), "0")
            H001122.Text = IIf(Not IsDBNull(Rd("tb1_H0011")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0011")), "0")
            H001222.Text = IIf(Not IsDBNull(Rd("tb1_H0012")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0012")), "0")
            H001422.Text = IIf(Not IsDBNull(Rd("tb1_H0014")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0014")), "0")
            H001522.Text = IIf(Not IsDBNull(Rd("tb1_H0015")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0015")), "0")
            H001622.Text = IIf(Not IsDBNull(Rd("tb1_H0016")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0016")), "0")
            H016122.Text = IIf(Not IsDBNull(Rd("tb1_H0161")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0161")), "0")
            H000122.Text = IIf(Not IsDBNull(Rd("tb1_H0001")), Rd("tb1_H0001"), "")
            ' H0010 is copied unformatted like H0001 and falls back to an empty string.
            H001022.Text = IIf(Not IsDBNull(Rd("tb1_H0010")), Rd("tb1_H0010"), "")
            H001322.Text = IIf(Not IsDBNull(Rd("tb1_H0013")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0013")), "0")
            H001722.Text = IIf(Not IsDBNull(Rd("tb1_H0017")), String.Format("{0:##0.0000}", Rd("tb1_H0017")), "0")
            H001822.Text = IIf(Not IsDBNull(Rd("tb1_H0018")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0018")), "0")
            H001922.Text = IIf(Not IsDBNull(Rd("tb1_H0019")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0019")), "0")
        End If

        ' DIV 23 writes the 23 boxes. The controls are addressed by fixed names, not by a loop, so
        ' supporting a DIV above 60 would need a new block and new controls.
        If Rd("tb1_DIV") = 23 Then
            DIV23.Text = IIf(Not IsDBNull(Rd("tb1_DIV")), String.Format("{0:00}", Rd("tb1_DIV")), "0")
            H001123.Text = IIf(Not IsDBNull(Rd("tb1_H0011")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0011")), "0")
            H001223.Text = IIf(Not IsDBNull(Rd("tb1_H0012")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0012")), "0")
            H001423.Text = IIf(Not IsDBNull(Rd("tb1_H0014")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0014")), "0")
            H001523.Text = IIf(Not IsDBNull(Rd("tb1_H0015")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0015")), "0")
            H001623.Text = IIf(Not IsDBNull(Rd("tb1_H0016")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0016")), "0")
            H016123.Text = IIf(Not IsDBNull(Rd("tb1_H0161")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0161")), "0")
            H000123.Text = IIf(Not IsDBNull(Rd("tb1_H0001")), Rd("tb1_H0001"), "")
            H001023.Text = IIf(Not IsDBNull(Rd("tb1_H0010")), Rd("tb1_H0010"), "")
            ' With -150 in H0013, the box reads "-150"; negative values need no separate handling.
            H001323.Text = IIf(Not IsDBNull(Rd("tb1_H0013")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0013")), "0")
            H001723.Text = IIf(Not IsDBNull(Rd("tb1_H0017")), String.Format("{0:##0.0000}", Rd("tb1_H0017")), "0")
            H001823.Text = IIf(Not IsDBNull(Rd("tb1_H0018")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0018")), "0")
            H001923.Text = IIf(Not IsDBNull(Rd("tb1_H0019")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0019")), "0")
        End If

        ' DIV 24 maps to suffix 24. The block neither validates nor limits any value; whatever the
        ' row holds is formatted and shown.
        If Rd("tb1_DIV") = 24 Then
            DIV24.Text = IIf(Not IsDBNull(Rd("tb1_DIV")), String.Format("{0:00}", Rd("tb1_DIV")), "0")
            H001124.Text = IIf(Not IsDBNull(Rd("tb1_H0011")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0011")), "0")
            H001224.Text = IIf(Not IsDBNull(Rd("tb1_H0012")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0012")), "0")
            H001424.Text = IIf(Not IsDBNull(Rd("tb1_H0014")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0014")), "0")
            H001524.Text = IIf(Not IsDBNull(Rd("tb1_H0015")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0015")), "0")
            H001624.Text = IIf(Not IsDBNull(Rd("tb1_H0016")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0016")), "0")
            H016124.Text = IIf(Not IsDBNull(Rd("tb1_H0161")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0161")), "0")
            H000124.Text = IIf(Not IsDBNull(Rd("tb1_H0001")), Rd("tb1_H0001"), "")
            H001024.Text = IIf(Not IsDBNull(Rd("tb1_H0010")), Rd("tb1_H0010"), "")
            H001324.Text = IIf(Not IsDBNull(Rd("tb1_H0013")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0013")), "0")
            ' A value with more than four decimals is cut to four by rounding: 2.71828 shows as
            ' "2.7183".
            H001724.Text = IIf(Not IsDBNull(Rd("tb1_H0017")), String.Format("{0:##0.0000}", Rd("tb1_H0017")), "0")
            H001824.Text = IIf(Not IsDBNull(Rd("tb1_H0018")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0018")), "0")
            H001924.Text = IIf(Not IsDBNull(Rd("tb1_H0019")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0019")), "0")
        End If

        ' DIV 25 fills suffix 25. Every numeric box shows "0" for DBNull, so a row that is empty
        ' apart from its DIV still displays "25" followed by a row of zeros.
        If Rd("tb1_DIV") = 25 Then
            DIV25.Text = IIf(Not IsDBNull(Rd("tb1_DIV")), String.Format("{0:00}", Rd("tb1_DIV")), "0")
            H001125.Text = IIf(Not IsDBNull(Rd("tb1_H0011")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0011")), "0")
            H001225.Text = IIf(Not IsDBNull(Rd("tb1_H0012")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0012")), "0")
            H001425.Text = IIf(Not IsDBNull(Rd("tb1_H0014")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0014")), "0")
            H001525.Text = IIf(Not IsDBNull(Rd("tb1_H0015")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0015")), "0")
            H001625.Text = IIf(Not IsDBNull(Rd("tb1_H0016")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0016")), "0")
            H016125.Text = IIf(Not IsDBNull(Rd("tb1_H0161")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0161")), "0")
            ' Here DBNull leaves the box blank, so in an otherwise empty DIV 25 row, H000125 and
            ' H001025 are the only blank boxes.
            H000125.Text = IIf(Not IsDBNull(Rd("tb1_H0001")), Rd("tb1_H0001"), "")
            H001025.Text = IIf(Not IsDBNull(Rd("tb1_H0010")), Rd("tb1_H0010"), "")
            H001325.Text = IIf(Not IsDBNull(Rd("tb1_H0013")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0013")), "0")
            H001725.Text = IIf(Not IsDBNull(Rd("tb1_H0017")), String.Format("{0:##0.0000}", Rd("tb1_H0017")), "0")
            H001825.Text = IIf(Not IsDBNull(Rd("tb1_H0018")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0018")), "0")
            H001925.Text = IIf(Not IsDBNull(Rd("tb1_H0019")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0019")), "0")
        End If

        ' Suffix 26 takes the DIV 26 row. Each line passes the column through IIf, which returns
        ' Object, and the Text assignment converts that Object to String.
        If Rd("tb1_DIV") = 26 Then
            DIV26.Text = IIf(Not IsDBNull(Rd("tb1_DIV")), String.Format("{0:00}", Rd("tb1_DIV")), "0")
            H001126.Text = IIf(Not IsDBNull(Rd("tb1_H0011")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0011")), "0")
            H001226.Text = IIf(Not IsDBNull(Rd("tb1_H0012")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0012")), "0")
            H001426.Text = IIf(Not IsDBNull(Rd("tb1_H0014")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0014")), "0")
            H001526.Text = IIf(Not IsDBNull(Rd("tb1_H0015")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0015")), "0")
            ' 12 in H0016 shows as "12"; group separators appear only from four digits up.
            H001626.Text = IIf(Not IsDBNull(Rd("tb1_H0016")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0016")), "0")
            H016126.Text = IIf(Not IsDBNull(Rd("tb1_H0161")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0161")), "0")
            H000126.Text = IIf(Not IsDBNull(Rd("tb1_H0001")), Rd("tb1_H0001"), "")
            H001026.Text = IIf(Not IsDBNull(Rd("tb1_H0010")), Rd("tb1_H0010"), "")
            H001326.Text = IIf(Not IsDBNull(Rd("tb1_H0013")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0013")), "0")
            H001726.Text = IIf(Not IsDBNull(Rd("tb1_H0017")), String.Format("{0:##0.0000}", Rd("tb1_H0017")), "0")
            H001826.Text = IIf(Not IsDBNull(Rd("tb1_H0018")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0018")), "0")
            H001926.Text = IIf(Not IsDBNull(Rd("tb1_H0019")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0019")), "0")
        End If

        ' DIV 27 writes the 27 controls. The If reads tb1_DIV as an object and compares it with
        ' the constant, so any numeric column type works as long as its value equals 27.
        If Rd("tb1_DIV") = 27 Then
            DIV27.Text = IIf(Not IsDBNull(Rd("tb1_DIV")), String.Format("{0:00}", Rd("tb1_DIV")), "0")
            H001127.Text = IIf(Not IsDBNull(Rd("tb1_H0011")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0011")), "0")
            H001227.Text = IIf(Not IsDBNull(Rd("tb1_H0012")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0012")), "0")
            H001427.Text = IIf(Not IsDBNull(Rd("tb1_H0014")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0014")), "0")
            H001527.Text = IIf(Not IsDBNull(Rd("tb1_H0015")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0015")), "0")
            H001627.Text = IIf(Not IsDBNull(Rd("tb1_H0016")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0016")), "0")
            H016127.Text = IIf(Not IsDBNull(Rd("tb1_H0161")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0161")), "0")
            H000127.Text = IIf(Not IsDBNull(Rd("tb1_H0001")), Rd("tb1_H0001"), "")
            H001027.Text = IIf(Not IsDBNull(Rd("tb1_H0010")), Rd("tb1_H0010"), "")
            H001327.Text = IIf(Not IsDBNull(Rd("tb1_H0013")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0013")), "0")
            ' 0.0001 is the smallest non-zero size H0017 can show; any value below 0.00005 in size
            ' prints as "0.0000".
            H001727.Text = IIf(Not IsDBNull(Rd("tb1_H0017")), String.Format("{0:##0.0000}", Rd("tb1_H0017")), "0")
            H001827.Text = IIf(Not IsDBNull(Rd("tb1_H0018")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0018")), "0")
            H001927.Text = IIf(Not IsDBNull(Rd("tb1_H0019")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0019")), "0")
        End If

        ' DIV 28 goes to suffix 28. Nothing in this method hides, disables or styles a control; it
        ' only sets Text.
        If Rd("tb1_DIV") = 28 Then
            DIV28.Text = IIf(Not IsDBNull(Rd("tb1_DIV")), String.Format("{0:00}", Rd("tb1_DIV")), "0")
            H001128.Text = IIf(Not IsDBNull(Rd("tb1_H0011")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0011")), "0")
            H001228.Text = IIf(Not IsDBNull(Rd("tb1_H0012")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0012")), "0")
            H001428.Text = IIf(Not IsDBNull(Rd("tb1_H0014")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0014")), "0")
            H001528.Text = IIf(Not IsDBNull(Rd("tb1_H0015")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0015")), "0")
            H001628.Text = IIf(Not IsDBNull(Rd("tb1_H0016")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0016")), "0")
            ' 3456 in H0161 shows as "3,456", using the current culture's group separator.
            H016128.Text = IIf(Not IsDBNull(Rd("tb1_H0161")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0161")), "0")
            H000128.Text = IIf(Not IsDBNull(Rd("tb1_H0001")), Rd("tb1_H0001"), "")
            H001028.Text = IIf(Not IsDBNull(Rd("tb1_H0010")), Rd("tb1_H0010"), "")
            H001328.Text = IIf(Not IsDBNull(Rd("tb1_H0013")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0013")), "0")
            H001728.Text = IIf(Not IsDBNull(Rd("tb1_H0017")), String.Format("{0:##0.0000}", Rd("tb1_H0017")), "0")
            H001828.Text = IIf(Not IsDBNull(Rd("tb1_H0018")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0018")), "0")
            H001928.Text = IIf(Not IsDBNull(Rd("tb1_H0019")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0019")), "0")
        End If

        ' Suffix 29 receives DIV 29. When the query returns rows for only some DIV values, the
        ' other blocks stay idle, so the method does not need all sixty to appear.
        If Rd("tb1_DIV") = 29 Then
            DIV29.Text = IIf(Not IsDBNull(Rd("tb1_DIV")), String.Format("{0:00}", Rd("tb1_DIV")), "0")
            H001129.Text = IIf(Not IsDBNull(Rd("tb1_H0011")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0011")), "0")
            H001229.Text = IIf(Not IsDBNull(Rd("tb1_H0012")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0012")), "0")
            H001429.Text = IIf(Not IsDBNull(Rd("tb1_H0014")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0014")), "0")
            H001529.Text = IIf(Not IsDBNull(Rd("tb1_H0015")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0015")), "0")
            H001629.Text = IIf(Not IsDBNull(Rd("tb1_H0016")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0016")), "0")
            H016129.Text = IIf(Not IsDBNull(Rd("tb1_H0161")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0161")), "0")
            H000129.Text = IIf(Not IsDBNull(Rd("tb1_H0001")), Rd("tb1_H0001"), "")
            H001029.Text = IIf(Not IsDBNull(Rd("tb1_H0010")), Rd("tb1_H0010"), "")
            ' H0013 rounds rather than truncates: 1299.9 shows as "1,300", not "1,299".
            H001329.Text = IIf(Not IsDBNull(Rd("tb1_H0013")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0013")), "0")
            H001729.Text = IIf(Not IsDBNull(Rd("tb1_H0017")), String.Format("{0:##0.0000}", Rd("tb1_H0017")), "0")
            H001829.Text = IIf(Not IsDBNull(Rd("tb1_H0018")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0018")), "0")
            H001929.Text = IIf(Not IsDBNull(Rd("tb1_H0019")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0019")), "0")
        End If

        ' DIV 30 fills suffix 30, and DIV30 shows "30". Each assignment reads its column twice,
        ' once for IsDBNull and once for the value, so the block makes twenty-six column reads.
        If Rd("tb1_DIV") = 30 Then
            DIV30.Text = IIf(Not IsDBNull(Rd("tb1_DIV")), String.Format("{0:00}", Rd("tb1_DIV")), "0")
            H001130.Text = IIf(Not IsDBNull(Rd("tb1_H0011")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0011")), "0")
            H001230.Text = IIf(Not IsDBNull(Rd("tb1_H0012")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0012")), "0")
            H001430.Text = IIf(Not IsDBNull(Rd("tb1_H0014")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0014")), "0")
            H001530.Text = IIf(Not IsDBNull(Rd("tb1_H0015")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0015")), "0")
            H001630.Text = IIf(Not IsDBNull(Rd("tb1_H0016")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0016")), "0")
            H016130.Text = IIf(Not IsDBNull(Rd("tb1_H0161")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0161")), "0")
            H000130.Text = IIf(Not IsDBNull(Rd("tb1_H0001")), Rd("tb1_H0001"), "")
            H001030.Text = IIf(Not IsDBNull(Rd("tb1_H0010")), Rd("tb1_H0010"), "")
            H001330.Text = IIf(Not IsDBNull(Rd("tb1_H0013")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0013")), "0")
            ' Example for this row: 30.12346 prints as "30.1235".
            H001730.Text = IIf(Not IsDBNull(Rd("tb1_H0017")), String.Format("{0:##0.0000}", Rd("tb1_H0017")), "0")
            H001830.Text = IIf(Not IsDBNull(Rd("tb1_H0018")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0018")), "0")
            H001930.Text = IIf(Not IsDBNull(Rd("tb1_H0019")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0019")), "0")
        End If

        ' DIV 31 writes suffix 31. A duplicate row for DIV 31 simply wins by arriving later;
        ' nothing here raises an error for it.
        If Rd("tb1_DIV") = 31 Then
            DIV31.Text = IIf(Not IsDBNull(Rd("tb1_DIV")), String.Format("{0:00}", Rd("tb1_DIV")), "0")
            H001131.Text = IIf(Not IsDBNull(Rd("tb1_H0011")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0011")), "0")
            H001231.Text = IIf(Not IsDBNull(Rd("tb1_H0012")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0012")), "0")
            H001431.Text = IIf(Not IsDBNull(Rd("tb1_H0014")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0014")), "0")
            H001531.Text = IIf(Not IsDBNull(Rd("tb1_H0015")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0015")), "0")
            H001631.Text = IIf(Not IsDBNull(Rd("tb1_H0016")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0016")), "0")
            H016131.Text = IIf(Not IsDBNull(Rd("tb1_H0161")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0161")), "0")
            ' The H0001 text for DIV 31 lands in H000131, and DBNull leaves the box blank.
            H000131.Text = IIf(Not IsDBNull(Rd("tb1_H0001")), Rd("tb1_H0001"), "")
            H001031.Text = IIf(Not IsDBNull(Rd("tb1_H0010")), Rd("tb1_H0010"), "")
            H001331.Text = IIf(Not IsDBNull(Rd("tb1_H0013")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0013")), "0")
            H001731.Text = IIf(Not IsDBNull(Rd("tb1_H0017")), String.Format("{0:##0.0000}", Rd("tb1_H0017")), "0")
            H001831.Text = IIf(Not IsDBNull(Rd("tb1_H0018")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0018")), "0")
            H001931.Text = IIf(Not IsDBNull(Rd("tb1_H0019")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0019")), "0")
        End If

        ' Suffix 32 takes the DIV 32 row. The result set must contain every tb1 column named here,
        ' because reading a missing column by name raises an error when a matching row is read.
        If Rd("tb1_DIV") = 32 Then
            DIV32.Text = IIf(Not IsDBNull(Rd("tb1_DIV")), String.Format("{0:00}", Rd("tb1_DIV")), "0")
            H001132.Text = IIf(Not IsDBNull(Rd("tb1_H0011")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0011")), "0")
            H001232.Text = IIf(Not IsDBNull(Rd("tb1_H0012")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0012")), "0")
            H001432.Text = IIf(Not IsDBNull(Rd("tb1_H0014")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0014")), "0")
            H001532.Text = IIf(Not IsDBNull(Rd("tb1_H0015")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0015")), "0")
            H001632.Text = IIf(Not IsDBNull(Rd("tb1_H0016")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0016")), "0")
            H016132.Text = IIf(Not IsDBNull(Rd("tb1_H0161")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0161")), "0")
            H000132.Text = IIf(Not IsDBNull(Rd("tb1_H0001")), Rd("tb1_H0001"), "")
            H001032.Text = IIf(Not IsDBNull(Rd("tb1_H0010")), Rd("tb1_H0010"), "")
            H001332.Text = IIf(Not IsDBNull(Rd("tb1_H0013")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0013")), "0")
            ' 1 in H0017 shows as "1.0000", and a stored 0 shows as "0.0000".
            H001732.Text = IIf(Not IsDBNull(Rd("tb1_H0017")), String.Format("{0:##0.0000}", Rd("tb1_H0017")), "0")
            H001832.Text = IIf(Not IsDBNull(Rd("tb1_H0018")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0018")), "0")
            H001932.Text = IIf(Not IsDBNull(Rd("tb1_H0019")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0019")), "0")
        End If

        ' DIV 33 fills suffix 33. The function returns True either way, so its caller cannot learn
        ' from the result whether this block ran.
        If Rd("tb1_DIV") = 33 Then
            DIV33.Text = IIf(Not IsDBNull(Rd("tb1_DIV")), String.Format("{0:00}", Rd("tb1_DIV")), "0")
            H001133.Text = IIf(Not IsDBNull(Rd("tb1_H0011")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0011")), "0")
            H001233.Text = IIf(Not IsDBNull(Rd("tb1_H0012")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0012")), "0")
            H001433.Text = IIf(Not IsDBNull(Rd("tb1_H0014")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0014")), "0")
            ' 99999 in H0015 shows as "99,999".
            H001533.Text = IIf(Not IsDBNull(Rd("tb1_H0015")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0015")), "0")
            H001633.Text = IIf(Not IsDBNull(Rd("tb1_H0016")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0016")), "0")
            H016133.Text = IIf(Not IsDBNull(Rd("tb1_H0161")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0161")), "0")
            H000133.Text = IIf(Not IsDBNull(Rd("tb1_H0001")), Rd("tb1_H0001"), "")
            H001033.Text = IIf(Not IsDBNull(Rd("tb1_H0010")), Rd("tb1_H0010"), "")
            H001333.Text = IIf(Not IsDBNull(Rd("tb1_H0013")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0013")), "0")
            H001733.Text = IIf(Not IsDBNull(Rd("tb1_H0017")), String.Format("{0:##0.0000}", Rd("tb1_H0017")), "0")
            H001833.Text = IIf(Not IsDBNull(Rd("tb1_H0018")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0018")), "0")
            H001933.Text = IIf(Not IsDBNull(Rd("tb1_H0019")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0019")), "0")
        End If

        ' DIV 34 maps to the 34 controls. The same thirteen-line template repeats for each DIV, so
        ' a change to one column's format has to be made in all sixty blocks to keep the rows
        ' consistent.
        If Rd("tb1_DIV") = 34 Then
            DIV34.Text = IIf(Not IsDBNull(Rd("tb1_DIV")), String.Format("{0:00}", Rd("tb1_DIV")), "0")
            H001134.Text = IIf(Not IsDBNull(Rd("tb1_H0011")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0011")), "0")
            H001234.Text = IIf(Not IsDBNull(Rd("tb1_H0012")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0012")), "0")
            H001434.Text = IIf(Not IsDBNull(Rd("tb1_H0014")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0014")), "0")
            H001534.Text = IIf(Not IsDBNull(Rd("tb1_H0015")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0015")), "0")
            H001634.Text = IIf(Not IsDBNull(Rd("tb1_H0016")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0016")), "0")
            H016134.Text = IIf(Not IsDBNull(Rd("tb1_H0161")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0161")), "0")
            H000134.Text = IIf(Not IsDBNull(Rd("tb1_H0001")), Rd("tb1_H0001"), "")
            H001034.Text = IIf(Not IsDBNull(Rd("tb1_H0010")), Rd("tb1_H0010"), "")
            ' A DBNull H0013 shows "0", matching the fallback of the other integer boxes in this
            ' row.
            H001334.Text = IIf(Not IsDBNull(Rd("tb1_H0013")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0013")), "0")
            H001734.Text = IIf(Not IsDBNull(Rd("tb1_H0017")), String.Format("{0:##0.0000}", Rd("tb1_H0017")), "0")
            H001834.Text = IIf(Not IsDBNull(Rd("tb1_H0018")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0018")), "0")
            H001934.Text = IIf(Not IsDBNull(Rd("tb1_H0019")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0019")), "0")
        End If

        ' Suffix 35 receives the DIV 35 row. The texts set here contain group separators, so any
        ' code that parses them back as numbers has to accept "1,234" as well as plain digits.
        If Rd("tb1_DIV") = 35 Then
            DIV35.Text = IIf(Not IsDBNull(Rd("tb1_DIV")), String.Format("{0:00}", Rd("tb1_DIV")), "0")
            H001135.Text = IIf(Not IsDBNull(Rd("tb1_H0011")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0011")), "0")
            H001235.Text = IIf(Not IsDBNull(Rd("tb1_H0012")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0012")), "0")
            H001435.Text = IIf(Not IsDBNull(Rd("tb1_H0014")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0014")), "0")
            H001535.Text = IIf(Not IsDBNull(Rd("tb1_H0015")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0015")), "0")
            H001635.Text = IIf(Not IsDBNull(Rd("tb1_H0016")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0016")), "0")
            ' H016135 shows "1,234" for a stored 1234 and "0" for DBNull.
            H016135.Text = IIf(Not IsDBNull(Rd("tb1_H0161")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0161")), "0")
            H000135.Text = IIf(Not IsDBNull(Rd("tb1_H0001")), Rd("tb1_H0001"), "")
            H001035.Text = IIf(Not IsDBNull(Rd("tb1_H0010")), Rd("tb1_H0010"), "")
            H001335.Text = IIf(Not IsDBNull(Rd("tb1_H0013")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0013")), "0")
            H001735.Text = IIf(Not IsDBNull(Rd("tb1_H0017")), String.Format("{0:##0.0000}", Rd("tb1_H0017")), "0")
            H001835.Text = IIf(Not IsDBNull(Rd("tb1_H0018")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0018")), "0")
            H001935.Text = IIf(Not IsDBNull(Rd("tb1_H0019")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0019")), "0")
        End If

        ' DIV 36 writes suffix 36. A value with more than nine integer digits still displays in
        ' full, because the extra digits extend past the leftmost placeholder.
        If Rd("tb1_DIV") = 36 Then
            DIV36.Text = IIf(Not IsDBNull(Rd("tb1_DIV")), String.Format("{0:00}", Rd("tb1_DIV")), "0")
            H001136.Text = IIf(Not IsDBNull(Rd("tb1_H0011")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0011")), "0")
            H001236.Text = IIf(Not IsDBNull(Rd("tb1_H0012")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0012")), "0")
            H001436.Text = IIf(Not IsDBNull(Rd("tb1_H0014")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0014")), "0")
            H001536.Text = IIf(Not IsDBNull(Rd("tb1_H0015")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0015")), "0")
            H001636.Text = IIf(Not IsDBNull(Rd("tb1_H0016")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0016")), "0")
            H016136.Text = IIf(Not IsDBNull(Rd("tb1_H0161")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0161")), "0")
            H000136.Text = IIf(Not IsDBNull(Rd("tb1_H0001")), Rd("tb1_H0001"), "")
            H001036.Text = IIf(Not IsDBNull(Rd("tb1_H0010")), Rd("tb1_H0010"), "")
            H001336.Text = IIf(Not IsDBNull(Rd("tb1_H0013")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0013")), "0")
            ' H0017 has three integer placeholders but still prints 12345.6 as "12345.6000"; the
            ' placeholders set no upper bound.
            H001736.Text = IIf(Not IsDBNull(Rd("tb1_H0017")), String.Format("{0:##0.0000}", Rd("tb1_H0017")), "0")
            H001836.Text = IIf(Not IsDBNull(Rd("tb1_H0018")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0018")), "0")
            H001936.Text = IIf(Not IsDBNull(Rd("tb1_H0019")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0019")), "0")
        End If

        ' DIV 37 fills the 37 boxes, and DIV37 shows "37". These boxes change only when tb1_DIV is
        ' exactly 37; the tests use no range or nearest match.
        If Rd("tb1_DIV") = 37 Then
            DIV37.Text = IIf(Not IsDBNull(Rd("tb1_DIV")), String.Format("{0:00}", Rd("tb1_DIV")), "0")
            H001137.Text = IIf(Not IsDBNull(Rd("tb1_H0011")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0011")), "0")
            H001237.Text = IIf(Not IsDBNull(Rd("tb1_H0012")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0012")), "0")
            H001437.Text = IIf(Not IsDBNull(Rd("tb1_H0014")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0014")), "0")
            H001537.Text = IIf(Not IsDBNull(Rd("tb1_H0015")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0015")), "0")
            H001637.Text = IIf(Not IsDBNull(Rd("tb1_H0016")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0016")), "0")
            H016137.Text = IIf(Not IsDBNull(Rd("tb1_H0161")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0161")), "0")
            ' For DIV 37, DBNull in H0001 gives "", and a stored value is shown without change.
            H000137.Text = IIf(Not IsDBNull(Rd("tb1_H0001")), Rd("tb1_H0001"), "")
            H001037.Text = IIf(Not IsDBNull(Rd("tb1_H0010")), Rd("tb1_H0010"), "")
            H001337.Text = IIf(Not IsDBNull(Rd("tb1_H0013")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0013")), "0")
            H001737.Text = IIf(Not IsDBNull(Rd("tb1_H0017")), String.Format("{0:##0.0000}", Rd("tb1_H0017")), "0")
            H001837.Text = IIf(Not IsDBNull(Rd("tb1_H0018")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0018")), "0")
            H001937.Text = IIf(Not IsDBNull(Rd("tb1_H0019")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0019")), "0")
        End If

        ' Suffix 38 takes DIV 38. Its thirteen target controls differ from every other block's, so
        ' no block can overwrite another DIV's boxes.
        If Rd("tb1_DIV") = 38 Then
            DIV38.Text = IIf(Not IsDBNull(Rd("tb1_DIV")), String.Format("{0:00}", Rd("tb1_DIV")), "0")
            H001138.Text = IIf(Not IsDBNull(Rd("tb1_H0011")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0011")), "0")
            H001238.Text = IIf(Not IsDBNull(Rd("tb1_H0012")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0012")), "0")
            H001438.Text = IIf(Not IsDBNull(Rd("tb1_H0014")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0014")), "0")
            H001538.Text = IIf(Not IsDBNull(Rd("tb1_H0015")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0015")), "0")
            ' H0016 example: 2000000000 displays as "2,000,000,000".
            H001638.Text = IIf(Not IsDBNull(Rd("tb1_H0016")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0016")), "0")
            H016138.Text = IIf(Not IsDBNull(Rd("tb1_H0161")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0161")), "0")
            H000138.Text = IIf(Not IsDBNull(Rd("tb1_H0001")), Rd("tb1_H0001"), "")
            H001038.Text = IIf(Not IsDBNull(Rd("tb1_H0010")), Rd("tb1_H0010"), "")
            H001338.Text = IIf(Not IsDBNull(Rd("tb1_H0013")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0013")), "0")
            H001738.Text = IIf(Not IsDBNull(Rd("tb1_H0017")), String.Format("{0:##0.0000}", Rd("tb1_H0017")), "0")
            H001838.Text = IIf(Not IsDBNull(Rd("tb1_H0018")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0018")), "0")
            H001938.Text = IIf(Not IsDBNull(Rd("tb1_H0019")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0019")), "0")
        End If

        ' DIV 39 writes suffix 39. This method only reads the current row and never advances the
        ' reader, so the caller's loop controls which row is current.
        If Rd("tb1_DIV") = 39 Then
            DIV39.Text = IIf(Not IsDBNull(Rd("tb1_DIV")), String.Format("{0:00}", Rd("tb1_DIV")), "0")
            H001139.Text = IIf(Not IsDBNull(Rd("tb1_H0011")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0011")), "0")
            H001239.Text = IIf(Not IsDBNull(Rd("tb1_H0012")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0012")), "0")
            H001439.Text = IIf(Not IsDBNull(Rd("tb1_H0014")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0014")), "0")
            H001539.Text = IIf(Not IsDBNull(Rd("tb1_H0015")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0015")), "0")
            H001639.Text = IIf(Not IsDBNull(Rd("tb1_H0016")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0016")), "0")
            H016139.Text = IIf(Not IsDBNull(Rd("tb1_H0161")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0161")), "0")
            H000139.Text = IIf(Not IsDBNull(Rd("tb1_H0001")), Rd("tb1_H0001"), "")
            H001039.Text = IIf(Not IsDBNull(Rd("tb1_H0010")), Rd("tb1_H0010"), "")
            H001339.Text = IIf(Not IsDBNull(Rd("tb1_H0013")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0013")), "0")
            ' An H0017 of 0.0625 prints as "0.0625" exactly; four decimals are enough, so no
            ' rounding occurs.
            H001739.Text = IIf(Not IsDBNull(Rd("tb1_H0017")), String.Format("{0:##0.0000}", Rd("tb1_H0017")), "0")
            H001839.Text = IIf(Not IsDBNull(Rd("tb1_H0018")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0018")), "0")
            H001939.Text = IIf(Not IsDBNull(Rd("tb1_H0019")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0019")), "0")
        End If

        ' DIV 40 fills suffix 40, and DIV40 shows "40". Only the current row's columns are used;
        ' values from other rows are not consulted.
        If Rd("tb1_DIV") = 40 Then
            DIV40.Text = IIf(Not IsDBNull(Rd("tb1_DIV")), String.Format("{0:00}", Rd("tb1_DIV")), "0")
            H001140.Text = IIf(Not IsDBNull(Rd("tb1_H0011")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0011")), "0")
            H001240.Text = IIf(Not IsDBNull(Rd("tb1_H0012")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0012")), "0")
            H001440.Text = IIf(Not IsDBNull(Rd("tb1_H0014")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0014")), "0")
            H001540.Text = IIf(Not IsDBNull(Rd("tb1_H0015")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0015")), "0")
            H001640.Text = IIf(Not IsDBNull(Rd("tb1_H0016")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0016")), "0")
            H016140.Text = IIf(Not IsDBNull(Rd("tb1_H0161")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0161")), "0")
            ' In this block, H0001 and H0010 are the only columns shown without a format string.
            H000140.Text = IIf(Not IsDBNull(Rd("tb1_H0001")), Rd("tb1_H0001"), "")
            H001040.Text = IIf(Not IsDBNull(Rd("tb1_H0010")), Rd("tb1_H0010"), "")
            H001340.Text = IIf(Not IsDBNull(Rd("tb1_H0013")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0013")), "0")
            H001740.Text = IIf(Not IsDBNull(Rd("tb1_H0017")), String.Format("{0:##0.0000}", Rd("tb1_H0017")), "0")
            H001840.Text = IIf(Not IsDBNull(Rd("tb1_H0018")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0018")), "0")
            H001940.Text = IIf(Not IsDBNull(Rd("tb1_H0019")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0019")), "0")
        End If

        ' DIV 41 maps to suffix 41. The block neither reads nor writes gupdchk, so the session
        ' stamps do not depend on this row.
        If Rd("tb1_DIV") = 41 Then
            DIV41.Text = IIf(Not IsDBNull(Rd("tb1_DIV")), String.Format("{0:00}", Rd("tb1_DIV")), "0")
            H001141.Text = IIf(Not IsDBNull(Rd("tb1_H0011")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0011")), "0")
            H001241.Text = IIf(Not IsDBNull(Rd("tb1_H0012")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0012")), "0")
            H001441.Text = IIf(Not IsDBNull(Rd("tb1_H0014")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0014")), "0")
            H001541.Text = IIf(Not IsDBNull(Rd("tb1_H0015")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0015")), "0")
            H001641.Text = IIf(Not IsDBNull(Rd("tb1_H0016")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0016")), "0")
            H016141.Text = IIf(Not IsDBNull(Rd("tb1_H0161")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0161")), "0")
            H000141.Text = IIf(Not IsDBNull(Rd("tb1_H0001")), Rd("tb1_H0001"), "")
            H001041.Text = IIf(Not IsDBNull(Rd("tb1_H0010")), Rd("tb1_H0010"), "")
            H001341.Text = IIf(Not IsDBNull(Rd("tb1_H0013")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0013")), "0")
            ' H0017 of 41.7 shows as "41.7000", while the same number in an integer box such as
            ' H001341 would show as "42".
            H001741.Text = IIf(Not IsDBNull(Rd("tb1_H0017")), String.Format("{0:##0.0000}", Rd("tb1_H0017")), "0")
            H001841.Text = IIf(Not IsDBNull(Rd("tb1_H0018")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0018")), "0")
            H001941.Text = IIf(Not IsDBNull(Rd("tb1_H0019")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0019")), "0")
        End If

        ' Suffix 42 receives DIV 42. The formatting uses the thread's current culture, so the same
        ' data can show "," or "." as the group separator depending on that culture.
        If Rd("tb1_DIV") = 42 Then
            DIV42.Text = IIf(Not IsDBNull(Rd("tb1_DIV")), String.Format("{0:00}", Rd("tb1_DIV")), "0")
            H001142.Text = IIf(Not IsDBNull(Rd("tb1_H0011")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0011")), "0")
            H001242.Text = IIf(Not IsDBNull(Rd("tb1_H0012")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0012")), "0")
            H001442.Text = IIf(Not IsDBNull(Rd("tb1_H0014")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0014")), "0")
            H001542.Text = IIf(Not IsDBNull(Rd("tb1_H0015")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0015")), "0")
            H001642.Text = IIf(Not IsDBNull(Rd("tb1_H0016")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0016")), "0")
            H016142.Text = IIf(Not IsDBNull(Rd("tb1_H0161")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0161")), "0")
            H000142.Text = IIf(Not IsDBNull(Rd("tb1_H0001")), Rd("tb1_H0001"), "")
            H001042.Text = IIf(Not IsDBNull(Rd("tb1_H0010")), Rd("tb1_H0010"), "")
            ' H0013 of 4200 shows as "4,200" under a culture that groups with commas.
            H001342.Text = IIf(Not IsDBNull(Rd("tb1_H0013")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0013")), "0")
            H001742.Text = IIf(Not IsDBNull(Rd("tb1_H0017")), String.Format("{0:##0.0000}", Rd("tb1_H0017")), "0")
            H001842.Text = IIf(Not IsDBNull(Rd("tb1_H0018")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0018")), "0")
            H001942.Text = IIf(Not IsDBNull(Rd("tb1_H0019")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0019")), "0")
        End If

        ' DIV 43 writes the 43 controls. A row with DIV 43 fails forty-two tests before this one
        ' and goes through seventeen more after it.
        If Rd("tb1_DIV") = 43 Then
            DIV43.Text = IIf(Not IsDBNull(Rd("tb1_DIV")), String.Format("{0:00}", Rd("tb1_DIV")), "0")
            H001143.Text = IIf(Not IsDBNull(Rd("tb1_H0011")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0011")), "0")
            H001243.Text = IIf(Not IsDBNull(Rd("tb1_H0012")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0012")), "0")
            H001443.Text = IIf(Not IsDBNull(Rd("tb1_H0014")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0014")), "0")
            H001543.Text = IIf(Not IsDBNull(Rd("tb1_H0015")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0015")), "0")
            H001643.Text = IIf(Not IsDBNull(Rd("tb1_H0016")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0016")), "0")
            H016143.Text = IIf(Not IsDBNull(Rd("tb1_H0161")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0161")), "0")
            H000143.Text = IIf(Not IsDBNull(Rd("tb1_H0001")), Rd("tb1_H0001"), "")
            H001043.Text = IIf(Not IsDBNull(Rd("tb1_H0010")), Rd("tb1_H0010"), "")
            H001343.Text = IIf(Not IsDBNull(Rd("tb1_H0013")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0013")), "0")
            ' H0017 always prints its four decimal places, even when they are zero, so 43 becomes
            ' "43.0000".
            H001743.Text = IIf(Not IsDBNull(Rd("tb1_H0017")), String.Format("{0:##0.0000}", Rd("tb1_H0017")), "0")
            H001843.Text = IIf(Not IsDBNull(Rd("tb1_H0018")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0018")), "0")
            H001943.Text = IIf(Not IsDBNull(Rd("tb1_H0019")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0019")), "0")
        End If

        ' DIV 44 fills suffix 44. A missing tb1 column is not noticed until a row with a DIV from
        ' 1 to 60 reaches the line that reads it.
        If Rd("tb1_DIV") = 44 Then
            DIV44.Text = IIf(Not IsDBNull(Rd("tb1_DIV")), String.Format("{0:00}", Rd("tb1_DIV")), "0")
            H001144.Text = IIf(Not IsDBNull(Rd("tb1_H0011")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0011")), "0")
            H001244.Text = IIf(Not IsDBNull(Rd("tb1_H0012")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0012")), "0")
            H001444.Text = IIf(Not IsDBNull(Rd("tb1_H0014")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0014")), "0")
            H001544.Text = IIf(Not IsDBNull(Rd("tb1_H0015")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0015")), "0")
            ' A fractional H0016 is rounded to a whole number: 0.4 shows as "0" and 0.6 as "1".
            H001644.Text = IIf(Not IsDBNull(Rd("tb1_H0016")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0016")), "0")
            H016144.Text = IIf(Not IsDBNull(Rd("tb1_H0161")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0161")), "0")
            H000144.Text = IIf(Not IsDBNull(Rd("tb1_H0001")), Rd("tb1_H0001"), "")
            H001044.Text = IIf(Not IsDBNull(Rd("tb1_H0010")), Rd("tb1_H0010"), "")
            H001344.Text = IIf(Not IsDBNull(Rd("tb1_H0013")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0013")), "0")
            H001744.Text = IIf(Not IsDBNull(Rd("tb1_H0017")), String.Format("{0:##0.0000}", Rd("tb1_H0017")), "0")
            H001844.Text = IIf(Not IsDBNull(Rd("tb1_H0018")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0018")), "0")
            H001944.Text = IIf(Not IsDBNull(Rd("tb1_H0019")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0019")), "0")
        End If

        ' DIV 45 maps to suffix 45. The DIV box is filled from tb1_DIV itself, so it always
        ' repeats the number that chose this block, padded to two digits.
        If Rd("tb1_DIV") = 45 Then
            DIV45.Text = IIf(Not IsDBNull(Rd("tb1_DIV")), String.Format("{0:00}", Rd("tb1_DIV")), "0")
            H001145.Text = IIf(Not IsDBNull(Rd("tb1_H0011")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0011")), "0")
            H001245.Text = IIf(Not IsDBNull(Rd("tb1_H0012")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0012")), "0")
            H001445.Text = IIf(Not IsDBNull(Rd("tb1_H0014")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0014")), "0")
            H001545.Text = IIf(Not IsDBNull(Rd("tb1_H0015")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0015")), "0")
            H001645.Text = IIf(Not IsDBNull(Rd("tb1_H0016")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0016")), "0")
            H016145.Text = IIf(Not IsDBNull(Rd("tb1_H0161")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0161")), "0")
            ' H000145 receives H0001 unchanged, so a numeric 45 would show as "45", not "45.0000"
            ' or "045".
            H000145.Text = IIf(Not IsDBNull(Rd("tb1_H0001")), Rd("tb1_H0001"), "")
            H001045.Text = IIf(Not IsDBNull(Rd("tb1_H0010")), Rd("tb1_H0010"), "")
            H001345.Text = IIf(Not IsDBNull(Rd("tb1_H0013")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0013")), "0")
            H001745.Text = IIf(Not IsDBNull(Rd("tb1_H0017")), String.Format("{0:##0.0000}", Rd("tb1_H0017")), "0")
            H001845.Text = IIf(Not IsDBNull(Rd("tb1_H0018")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0018")), "0")
            H001945.Text = IIf(Not IsDBNull(Rd("tb1_H0019")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0019")), "0")
        End If

        ' Suffix 46 takes the DIV 46 row. The thirteen assignments run in a fixed order and none
        ' depends on another, so an error raised partway leaves the earlier boxes of this row
        ' already set.
        If Rd("tb1_DIV") = 46 Then
            DIV46.Text = IIf(Not IsDBNull(Rd("tb1_DIV")), String.Format("{0:00}", Rd("tb1_DIV")), "0")
            H001146.Text = IIf(Not IsDBNull(Rd("tb1_H0011")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0011")), "0")
            H001246.Text = IIf(Not IsDBNull(Rd("tb1_H0012")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0012")), "0")
            H001446.Text = IIf(Not IsDBNull(Rd("tb1_H0014")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0014")), "0")
            H001546.Text = IIf(Not IsDBNull(Rd("tb1_H0015")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0015")), "0")
            H001646.Text = IIf(Not IsDBNull(Rd("tb1_H0016")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0016")), "0")
            H016146.Text = IIf(Not IsDBNull(Rd("tb1_H0161")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0161")), "0")
            H000146.Text = IIf(Not IsDBNull(Rd("tb1_H0001")), Rd("tb1_H0001"), "")
            H001046.Text = IIf(Not IsDBNull(Rd("tb1_H0010")), Rd("tb1_H0010"), "")
            H001346.Text = IIf(Not IsDBNull(Rd("tb1_H0013")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0013")), "0")
            ' H0017 of -12.34567 shows as "-12.3457".
            H001746.Text = IIf(Not IsDBNull(Rd("tb1_H0017")), String.Format("{0:##0.0000}", Rd("tb1_H0017")), "0")
            H001846.Text = IIf(Not IsDBNull(Rd("tb1_H0018")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0018")), "0")
            H001946.Text = IIf(Not IsDBNull(Rd("tb1_H0019")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0019")), "0")
        End If

        ' DIV 47 writes suffix 47. Each box has its own DBNull test, so a row with some null
        ' columns still fills the rest normally.
        If Rd("tb1_DIV") = 47 Then
            DIV47.Text = IIf(Not IsDBNull(Rd("tb1_DIV")), String.Format("{0:00}", Rd("tb1_DIV")), "0")
            H001147.Text = IIf(Not IsDBNull(Rd("tb1_H0011")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0011")), "0")
            H001247.Text = IIf(Not IsDBNull(Rd("tb1_H0012")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0012")), "0")
            H001447.Text = IIf(Not IsDBNull(Rd("tb1_H0014")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0014")), "0")
            H001547.Text = IIf(Not IsDBNull(Rd("tb1_H0015")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0015")), "0")
            H001647.Text = IIf(Not IsDBNull(Rd("tb1_H0016")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0016")), "0")
            ' H016147 shows "0" if tb1_H0161 is DBNull, even when the other columns of this row
            ' hold values.
            H016147.Text = IIf(Not IsDBNull(Rd("tb1_H0161")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0161")), "0")
            H000147.Text = IIf(Not IsDBNull(Rd("tb1_H0001")), Rd("tb1_H0001"), "")
            H001047.Text = IIf(Not IsDBNull(Rd("tb1_H0010")), Rd("tb1_H0010"), "")
            H001347.Text = IIf(Not IsDBNull(Rd("tb1_H0013")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0013")), "0")
            H001747.Text = IIf(Not IsDBNull(Rd("tb1_H0017")), String.Format("{0:##0.0000}", Rd("tb1_H0017")), "0")
            H001847.Text = IIf(Not IsDBNull(Rd("tb1_H0018")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0018")), "0")
            H001947.Text = IIf(Not IsDBNull(Rd("tb1_H0019")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0019")), "0")
        End If

        ' DIV 48 fills the 48 controls, and DIV48 shows "48". The If tests are plain equality
        ' checks, so the sixty constants are the only DIV values this method acts on.
        If Rd("tb1_DIV") = 48 Then
            DIV48.Text = IIf(Not IsDBNull(Rd("tb1_DIV")), String.Format("{0:00}", Rd("tb1_DIV")), "0")
            H001148.Text = IIf(Not IsDBNull(Rd("tb1_H0011")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0011")), "0")
            H001248.Text = IIf(Not IsDBNull(Rd("tb1_H0012")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0012")), "0")
            H001448.Text = IIf(Not IsDBNull(Rd("tb1_H0014")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0014")), "0")
            H001548.Text = IIf(Not IsDBNull(Rd("tb1_H0015")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0015")), "0")
            H001648.Text = IIf(Not IsDBNull(Rd("tb1_H0016")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0016")), "0")
            H016148.Text = IIf(Not IsDBNull(Rd("tb1_H0161")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0161")), "0")
            H000148.Text = IIf(Not IsDBNull(Rd("tb1_H0001")), Rd("tb1_H0001"), "")
            H001048.Text = IIf(Not IsDBNull(Rd("tb1_H0010")), Rd("tb1_H0010"), "")
            ' H0013 example: 480000 shows as "480,000".
            H001348.Text = IIf(Not IsDBNull(Rd("tb1_H0013")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0013")), "0")
            H001748.Text = IIf(Not IsDBNull(Rd("tb1_H0017")), String.Format("{0:##0.0000}", Rd("tb1_H0017")), "0")
            H001848.Text = IIf(Not IsDBNull(Rd("tb1_H0018")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0018")), "0")
            H001948.Text = IIf(Not IsDBNull(Rd("tb1_H0019")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0019")), "0")
        End If

        ' Suffix 49 receives DIV 49. The formatting here only affects display; the values in the
        ' reader are not changed.
        If Rd("tb1_DIV") = 49 Then
            DIV49.Text = IIf(Not IsDBNull(Rd("tb1_DIV")), String.Format("{0:00}", Rd("tb1_DIV")), "0")
            H001149.Text = IIf(Not IsDBNull(Rd("tb1_H0011")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0011")), "0")
            H001249.Text = IIf(Not IsDBNull(Rd("tb1_H0012")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0012")), "0")
            H001449.Text = IIf(Not IsDBNull(Rd("tb1_H0014")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0014")), "0")
            H001549.Text = IIf(Not IsDBNull(Rd("tb1_H0015")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0015")), "0")
            H001649.Text = IIf(Not IsDBNull(Rd("tb1_H0016")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0016")), "0")
            H016149.Text = IIf(Not IsDBNull(Rd("tb1_H0161")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0161")), "0")
            H000149.Text = IIf(Not IsDBNull(Rd("tb1_H0001")), Rd("tb1_H0001"), "")
            H001049.Text = IIf(Not IsDBNull(Rd("tb1_H0010")), Rd("tb1_H0010"), "")
            H001349.Text = IIf(Not IsDBNull(Rd("tb1_H0013")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0013")), "0")
            ' H0017 example: 0.049 prints as "0.0490".
            H001749.Text = IIf(Not IsDBNull(Rd("tb1_H0017")), String.Format("{0:##0.0000}", Rd("tb1_H0017")), "0")
            H001849.Text = IIf(Not IsDBNull(Rd("tb1_H0018")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0018")), "0")
            H001949.Text = IIf(Not IsDBNull(Rd("tb1_H0019")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0019")), "0")
        End If

        ' DIV 50 writes suffix 50. For a DIV 50 row, fifty If tests run up to and including this
        ' one, and ten more follow.
        If Rd("tb1_DIV") = 50 Then
            DIV50.Text = IIf(Not IsDBNull(Rd("tb1_DIV")), String.Format("{0:00}", Rd("tb1_DIV")), "0")
            H001150.Text = IIf(Not IsDBNull(Rd("tb1_H0011")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0011")), "0")
            H001250.Text = IIf(Not IsDBNull(Rd("tb1_H0012")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0012")), "0")
            H001450.Text = IIf(Not IsDBNull(Rd("tb1_H0014")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0014")), "0")
            H001550.Text = IIf(Not IsDBNull(Rd("tb1_H0015")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0015")), "0")
            H001650.Text = IIf(Not IsDBNull(Rd("tb1_H0016")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0016")), "0")
            H016150.Text = IIf(Not IsDBNull(Rd("tb1_H0161")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0161")), "0")
            ' An H0001 value for DIV 50 lands in H000150; text boxes follow the same suffix rule
            ' as numeric ones.
            H000150.Text = IIf(Not IsDBNull(Rd("tb1_H0001")), Rd("tb1_H0001"), "")
            H001050.Text = IIf(Not IsDBNull(Rd("tb1_H0010")), Rd("tb1_H0010"), "")
            H001350.Text = IIf(Not IsDBNull(Rd("tb1_H0013")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0013")), "0")
            H001750.Text = IIf(Not IsDBNull(Rd("tb1_H0017")), String.Format("{0:##0.0000}", Rd("tb1_H0017")), "0")
            H001850.Text = IIf(Not IsDBNull(Rd("tb1_H0018")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0018")), "0")
            H001950.Text = IIf(Not IsDBNull(Rd("tb1_H0019")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0019")), "0")
        End If

        ' DIV 51 fills suffix 51, and DIV51 shows "51". A row of stored zeros displays "0" in the
        ' integer boxes and "0.0000" in H0017.
        If Rd("tb1_DIV") = 51 Then
            DIV51.Text = IIf(Not IsDBNull(Rd("tb1_DIV")), String.Format("{0:00}", Rd("tb1_DIV")), "0")
            H001151.Text = IIf(Not IsDBNull(Rd("tb1_H0011")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0011")), "0")
            H001251.Text = IIf(Not IsDBNull(Rd("tb1_H0012")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0012")), "0")
            H001451.Text = IIf(Not IsDBNull(Rd("tb1_H0014")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0014")), "0")
            ' H0015 of 1000 shows as "1,000", and 100 shows as "100".
            H001551.Text = IIf(Not IsDBNull(Rd("tb1_H0015")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0015")), "0")
            H001651.Text = IIf(Not IsDBNull(Rd("tb1_H0016")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0016")), "0")
            H016151.Text = IIf(Not IsDBNull(Rd("tb1_H0161")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0161")), "0")
            H000151.Text = IIf(Not IsDBNull(Rd("tb1_H0001")), Rd("tb1_H0001"), "")
            H001051.Text = IIf(Not IsDBNull(Rd("tb1_H0010")), Rd("tb1_H0010"), "")
            H001351.Text = IIf(Not IsDBNull(Rd("tb1_H0013")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0013")), "0")
            H001751.Text = IIf(Not IsDBNull(Rd("tb1_H0017")), String.Format("{0:##0.0000}", Rd("tb1_H0017")), "0")
            H001851.Text = IIf(Not IsDBNull(Rd("tb1_H0018")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0018")), "0")
            H001951.Text = IIf(Not IsDBNull(Rd("tb1_H0019")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0019")), "0")
        End If

        ' DIV 52 maps to the 52 controls. Because the format follows the current culture, these
        ' texts can change form between requests even when the data does not.
        If Rd("tb1_DIV") = 52 Then
            DIV52.Text = IIf(Not IsDBNull(Rd("tb1_DIV")), String.Format("{0:00}", Rd("tb1_DIV")), "0")
            H001152.Text = IIf(Not IsDBNull(Rd("tb1_H0011")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0011")), "0")
            H001252.Text = IIf(Not IsDBNull(Rd("tb1_H0012")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0012")), "0")
            H001452.Text = IIf(Not IsDBNull(Rd("tb1_H0014")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0014")), "0")
            H001552.Text = IIf(Not IsDBNull(Rd("tb1_H0015")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0015")), "0")
            H001652.Text = IIf(Not IsDBNull(Rd("tb1_H0016")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0016")), "0")
            H016152.Text = IIf(Not IsDBNull(Rd("tb1_H0161")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0161")), "0")
            H000152.Text = IIf(Not IsDBNull(Rd("tb1_H0001")), Rd("tb1_H0001"), "")
            H001052.Text = IIf(Not IsDBNull(Rd("tb1_H0010")), Rd("tb1_H0010"), "")
            H001352.Text = IIf(Not IsDBNull(Rd("tb1_H0013")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0013")), "0")
            ' H0017 of 5.2 shows as "5.2000", and the decimal mark follows the current culture.
            H001752.Text = IIf(Not IsDBNull(Rd("tb1_H0017")), String.Format("{0:##0.0000}", Rd("tb1_H0017")), "0")
            H001852.Text = IIf(Not IsDBNull(Rd("tb1_H0018")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0018")), "0")
            H001952.Text = IIf(Not IsDBNull(Rd("tb1_H0019")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0019")), "0")
        End If

        ' Suffix 53 takes the DIV 53 row. Like each later block, it touches neither the tb2 boxes
        ' nor the stamps, so those reflect the DIV 1 row wherever this row falls in the result.
        If Rd("tb1_DIV") = 53 Then
            DIV53.Text = IIf(Not IsDBNull(Rd("tb1_DIV")), String.Format("{0:00}", Rd("tb1_DIV")), "0")
            H001153.Text = IIf(Not IsDBNull(Rd("tb1_H0011")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0011")), "0")
            H001253.Text = IIf(Not IsDBNull(Rd("tb1_H0012")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0012")), "0")
            H001453.Text = IIf(Not IsDBNull(Rd("tb1_H0014")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0014")), "0")
            H001553.Text = IIf(Not IsDBNull(Rd("tb1_H0015")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0015")), "0")
            H001653.Text = IIf(Not IsDBNull(Rd("tb1_H0016")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0016")), "0")
            H016153.Text = IIf(Not IsDBNull(Rd("tb1_H0161")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0161")), "0")
            H000153.Text = IIf(Not IsDBNull(Rd("tb1_H0001")), Rd("tb1_H0001"), "")
            H001053.Text = IIf(Not IsDBNull(Rd("tb1_H0010")), Rd("tb1_H0010"), "")
            ' H0013 of 5300.8 shows as "5,301" after rounding.
            H001353.Text = IIf(Not IsDBNull(Rd("tb1_H0013")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0013")), "0")
            H001753.Text = IIf(Not IsDBNull(Rd("tb1_H0017")), String.Format("{0:##0.0000}", Rd("tb1_H0017")), "0")
            H001853.Text = IIf(Not IsDBNull(Rd("tb1_H0018")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0018")), "0")
            H001953.Text = IIf(Not IsDBNull(Rd("tb1_H0019")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0019")), "0")
        End If

        ' DIV 54 writes suffix 54. The DIV box DIV54 and the twelve value boxes all come from the
        ' same row, so they stay consistent with each other.
        If Rd("tb1_DIV") = 54 Then
            DIV54.Text = IIf(Not IsDBNull(Rd("tb1_DIV")), String.Format("{0:00}", Rd("tb1_DIV")), "0")
            H001154.Text = IIf(Not IsDBNull(Rd("tb1_H0011")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0011")), "0")
            H001254.Text = IIf(Not IsDBNull(Rd("tb1_H0012")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0012")), "0")
            H001454.Text = IIf(Not IsDBNull(Rd("tb1_H0014")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0014")), "0")
            H001554.Text = IIf(Not IsDBNull(Rd("tb1_H0015")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0015")), "0")
            H001654.Text = IIf(Not IsDBNull(Rd("tb1_H0016")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0016")), "0")
            H016154.Text = IIf(Not IsDBNull(Rd("tb1_H0161")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0161")), "0")
            H000154.Text = IIf(Not IsDBNull(Rd("tb1_H0001")), Rd("tb1_H0001"), "")
            H001054.Text = IIf(Not IsDBNull(Rd("tb1_H0010")), Rd("tb1_H0010"), "")
            H001354.Text = IIf(Not IsDBNull(Rd("tb1_H0013")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0013")), "0")
            ' For H0017, DBNull gives "0" rather than "0.0000", so this box can be shorter than
            ' the same box in other rows.
            H001754.Text = IIf(Not IsDBNull(Rd("tb1_H0017")), String.Format("{0:##0.0000}", Rd("tb1_H0017")), "0")
            H001854.Text = IIf(Not IsDBNull(Rd("tb1_H0018")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0018")), "0")
            H001954.Text = IIf(Not IsDBNull(Rd("tb1_H0019")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0019")), "0")
        End If

        ' DIV 55 fills suffix 55, and DIV55 shows "55". Each column name read here, including its
        ' tb1 prefix, must match a column name in the result set exactly.
        If Rd("tb1_DIV") = 55 Then
            DIV55.Text = IIf(Not IsDBNull(Rd("tb1_DIV")), String.Format("{0:00}", Rd("tb1_DIV")), "0")
            H001155.Text = IIf(Not IsDBNull(Rd("tb1_H0011")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0011")), "0")
            H001255.Text = IIf(Not IsDBNull(Rd("tb1_H0012")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0012")), "0")
            H001455.Text = IIf(Not IsDBNull(Rd("tb1_H0014")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0014")), "0")
            H001555.Text = IIf(Not IsDBNull(Rd("tb1_H0015")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0015")), "0")
            H001655.Text = IIf(Not IsDBNull(Rd("tb1_H0016")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0016")), "0")
            H016155.Text = IIf(Not IsDBNull(Rd("tb1_H0161")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0161")), "0")
            ' H000155 shows the H0001 value without formatting, and DBNull leaves it empty.
            H000155.Text = IIf(Not IsDBNull(Rd("tb1_H0001")), Rd("tb1_H0001"), "")
            H001055.Text = IIf(Not IsDBNull(Rd("tb1_H0010")), Rd("tb1_H0010"), "")
            H001355.Text = IIf(Not IsDBNull(Rd("tb1_H0013")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0013")), "0")
            H001755.Text = IIf(Not IsDBNull(Rd("tb1_H0017")), String.Format("{0:##0.0000}", Rd("tb1_H0017")), "0")
            H001855.Text = IIf(Not IsDBNull(Rd("tb1_H0018")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0018")), "0")
            H001955.Text = IIf(Not IsDBNull(Rd("tb1_H0019")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0019")), "0")
        End If

        ' Suffix 56 receives DIV 56. The tests are not an ElseIf chain and use distinct constants,
        ' so reordering the blocks would not change which one runs for a given DIV.
        If Rd("tb1_DIV") = 56 Then
            DIV56.Text = IIf(Not IsDBNull(Rd("tb1_DIV")), String.Format("{0:00}", Rd("tb1_DIV")), "0")
            H001156.Text = IIf(Not IsDBNull(Rd("tb1_H0011")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0011")), "0")
            H001256.Text = IIf(Not IsDBNull(Rd("tb1_H0012")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0012")), "0")
            H001456.Text = IIf(Not IsDBNull(Rd("tb1_H0014")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0014")), "0")
            H001556.Text = IIf(Not IsDBNull(Rd("tb1_H0015")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0015")), "0")
            ' H0016 of -56000 shows as "-56,000".
            H001656.Text = IIf(Not IsDBNull(Rd("tb1_H0016")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0016")), "0")
            H016156.Text = IIf(Not IsDBNull(Rd("tb1_H0161")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0161")), "0")
            H000156.Text = IIf(Not IsDBNull(Rd("tb1_H0001")), Rd("tb1_H0001"), "")
            H001056.Text = IIf(Not IsDBNull(Rd("tb1_H0010")), Rd("tb1_H0010"), "")
            H001356.Text = IIf(Not IsDBNull(Rd("tb1_H0013")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0013")), "0")
            H001756.Text = IIf(Not IsDBNull(Rd("tb1_H0017")), String.Format("{0:##0.0000}", Rd("tb1_H0017")), "0")
            H001856.Text = IIf(Not IsDBNull(Rd("tb1_H0018")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0018")), "0")
            H001956.Text = IIf(Not IsDBNull(Rd("tb1_H0019")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0019")), "0")
        End If

        ' DIV 57 maps to suffix 57. Each Text assignment replaces the box's content outright;
        ' nothing is appended to what was there.
        If Rd("tb1_DIV") = 57 Then
            DIV57.Text = IIf(Not IsDBNull(Rd("tb1_DIV")), String.Format("{0:00}", Rd("tb1_DIV")), "0")
            H001157.Text = IIf(Not IsDBNull(Rd("tb1_H0011")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0011")), "0")
            H001257.Text = IIf(Not IsDBNull(Rd("tb1_H0012")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0012")), "0")
            H001457.Text = IIf(Not IsDBNull(Rd("tb1_H0014")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0014")), "0")
            H001557.Text = IIf(Not IsDBNull(Rd("tb1_H0015")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0015")), "0")
            H001657.Text = IIf(Not IsDBNull(Rd("tb1_H0016")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0016")), "0")
            H016157.Text = IIf(Not IsDBNull(Rd("tb1_H0161")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0161")), "0")
            H000157.Text = IIf(Not IsDBNull(Rd("tb1_H0001")), Rd("tb1_H0001"), "")
            H001057.Text = IIf(Not IsDBNull(Rd("tb1_H0010")), Rd("tb1_H0010"), "")
            H001357.Text = IIf(Not IsDBNull(Rd("tb1_H0013")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0013")), "0")
            ' H0017 of 57.00004 prints as "57.0000"; the fifth decimal does not appear on screen.
            H001757.Text = IIf(Not IsDBNull(Rd("tb1_H0017")), String.Format("{0:##0.0000}", Rd("tb1_H0017")), "0")
            H001857.Text = IIf(Not IsDBNull(Rd("tb1_H0018")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0018")), "0")
            H001957.Text = IIf(Not IsDBNull(Rd("tb1_H0019")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0019")), "0")
        End If

        ' DIV 58 writes suffix 58, and DIV58 shows "58". A DIV 58 row goes through fifty-eight
        ' tests up to this block and two after it.
        If Rd("tb1_DIV") = 58 Then
            DIV58.Text = IIf(Not IsDBNull(Rd("tb1_DIV")), String.Format("{0:00}", Rd("tb1_DIV")), "0")
            H001158.Text = IIf(Not IsDBNull(Rd("tb1_H0011")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0011")), "0")
            H001258.Text = IIf(Not IsDBNull(Rd("tb1_H0012")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0012")), "0")
            H001458.Text = IIf(Not IsDBNull(Rd("tb1_H0014")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0014")), "0")
            H001558.Text = IIf(Not IsDBNull(Rd("tb1_H0015")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0015")), "0")
            H001658.Text = IIf(Not IsDBNull(Rd("tb1_H0016")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0016")), "0")
            H016158.Text = IIf(Not IsDBNull(Rd("tb1_H0161")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0161")), "0")
            H000158.Text = IIf(Not IsDBNull(Rd("tb1_H0001")), Rd("tb1_H0001"), "")
            H001058.Text = IIf(Not IsDBNull(Rd("tb1_H0010")), Rd("tb1_H0010"), "")
            ' H0013 of 580 shows as "580", with no separator.
            H001358.Text = IIf(Not IsDBNull(Rd("tb1_H0013")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0013")), "0")
            H001758.Text = IIf(Not IsDBNull(Rd("tb1_H0017")), String.Format("{0:##0.0000}", Rd("tb1_H0017")), "0")
            H001858.Text = IIf(Not IsDBNull(Rd("tb1_H0018")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0018")), "0")
            H001958.Text = IIf(Not IsDBNull(Rd("tb1_H0019")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0019")), "0")
        End If

        ' Suffix 59 takes DIV 59. Its boxes use the same formats as every other DIV, so a column
        ' looks the same whichever row it came from.
        If Rd("tb1_DIV") = 59 Then
            DIV59.Text = IIf(Not IsDBNull(Rd("tb1_DIV")), String.Format("{0:00}", Rd("tb1_DIV")), "0")
            H001159.Text = IIf(Not IsDBNull(Rd("tb1_H0011")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0011")), "0")
            H001259.Text = IIf(Not IsDBNull(Rd("tb1_H0012")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0012")), "0")
            H001459.Text = IIf(Not IsDBNull(Rd("tb1_H0014")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0014")), "0")
            H001559.Text = IIf(Not IsDBNull(Rd("tb1_H0015")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0015")), "0")
            H001659.Text = IIf(Not IsDBNull(Rd("tb1_H0016")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0016")), "0")
            H016159.Text = IIf(Not IsDBNull(Rd("tb1_H0161")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0161")), "0")
            H000159.Text = IIf(Not IsDBNull(Rd("tb1_H0001")), Rd("tb1_H0001"), "")
            H001059.Text = IIf(Not IsDBNull(Rd("tb1_H0010")), Rd("tb1_H0010"), "")
            H001359.Text = IIf(Not IsDBNull(Rd("tb1_H0013")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0013")), "0")
            ' H0017 of 0.5959 prints as "0.5959", unchanged.
            H001759.Text = IIf(Not IsDBNull(Rd("tb1_H0017")), String.Format("{0:##0.0000}", Rd("tb1_H0017")), "0")
            H001859.Text = IIf(Not IsDBNull(Rd("tb1_H0018")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0018")), "0")
            H001959.Text = IIf(Not IsDBNull(Rd("tb1_H0019")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0019")), "0")
        End If

        ' DIV 60 is the last block, so a DIV of 61 or more matches nothing and fills no controls.
        ' This block fills suffix 60, and control then passes to the Session store and the return.
        If Rd("tb1_DIV") = 60 Then
            DIV60.Text = IIf(Not IsDBNull(Rd("tb1_DIV")), String.Format("{0:00}", Rd("tb1_DIV")), "0")
            H001160.Text = IIf(Not IsDBNull(Rd("tb1_H0011")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0011")), "0")
            H001260.Text = IIf(Not IsDBNull(Rd("tb1_H0012")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0012")), "0")
            H001460.Text = IIf(Not IsDBNull(Rd("tb1_H0014")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0014")), "0")
            H001560.Text = IIf(Not IsDBNull(Rd("tb1_H0015")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0015")), "0")
            H001660.Text = IIf(Not IsDBNull(Rd("tb1_H0016")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0016")), "0")
            H016160.Text = IIf(Not IsDBNull(Rd("tb1_H0161")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0161")), "0")
            H000160.Text = IIf(Not IsDBNull(Rd("tb1_H0001")), Rd("tb1_H0001"), "")
            H001060.Text = IIf(Not IsDBNull(Rd("tb1_H0010")), Rd("tb1_H0010"), "")
            H001360.Text = IIf(Not IsDBNull(Rd("tb1_H0013")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0013")), "0")
            H001760.Text = IIf(Not IsDBNull(Rd("tb1_H0017")), String.Format("{0:##0.0000}", Rd("tb1_H0017")), "0")
            H001860.Text = IIf(Not IsDBNull(Rd("tb1_H0018")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0018")), "0")
            ' H0019 is the last box written for a DIV 60 row; 60000 shows as "60,000".
            H001960.Text = IIf(Not IsDBNull(Rd("tb1_H0019")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0019")), "0")
        End If

        '帳票ワーク内のレコード更新チェック用の日付を格納
        Session("UpdChk") = gupdchk

        ' This line is reached after every row, whatever its DIV, just after gupdchk is put into
        ' Session, so the session entry reflects the array as it stands after the latest row. The
        ' function returns True on every path that finishes, so a caller cannot use the result to
        ' detect an unmatched DIV or a missing row.
        Return True

    End Function

End Class
