Imports System.Data.Odbc
Imports System.Math

Partial Public Class H094F画
    Inherits System.Web.UI.Page

    '○ 画面初期値設定
    Private Function Gamen_Set(ByVal Rd As OdbcDataReader) As Boolean

        'DIV
        If Rd!tb1_DIV = 1 Then
            ' Each block runs only when tb1_DIV equals its code, so this text is always that code
            ' padded to two digits: 1 gives "01" and 10 gives "10". A call writes the controls of
            ' one screen row only and leaves every other row as it was. Columns are read by name
            ' through Rd!, so the result set must carry every tb1_ alias used here. A missing
            ' alias raises an error when its line runs, not when the query is opened.
            DIV01.Text = IIf(Not IsDBNull(Rd!tb1_DIV), String.Format("{0:00}", Rd!tb1_DIV), "0")
            ' H0010 and H0001 are shown as stored, without formatting, and fall back to an empty
            ' string. Every numeric column falls back to "0" instead, so a missing name and a zero
            ' amount look different on screen.
            H001001.Text = IIf(Not IsDBNull(Rd!tb1_H0010), Rd!tb1_H0010, "")
            ' IIf is an ordinary function, so both branches are evaluated before the test is
            ' applied. String.Format therefore also runs when the column is DBNull, and its result
            ' is then thrown away. Anything placed in the first branch must not throw on DBNull.
            ' This pattern groups thousands and drops decimals with rounding, using the current
            ' culture's separator: 1234567 shows as "1,234,567", 1234.6 as "1,235" and 0 as "0".
            H001101.Text = IIf(Not IsDBNull(Rd!tb1_H0011), String.Format("{0:###,###,###,##0}", Rd!tb1_H0011), "0")
            ' H0012 through H0016 use the same pattern as H0011. A negative amount keeps its sign
            ' ahead of the first digit, so -1234567 shows as "-1,234,567". An amount under a
            ' thousand gets no separator, so 999 stays "999".
            H001201.Text = IIf(Not IsDBNull(Rd!tb1_H0012), String.Format("{0:###,###,###,##0}", Rd!tb1_H0012), "0")
            ' The pattern ends in "##0", so at least one digit is always printed. A small amount
            ' such as 0.4 rounds to nothing in the integer part and still shows as "0", never as
            ' an empty box.
            H001301.Text = IIf(Not IsDBNull(Rd!tb1_H0013), String.Format("{0:###,###,###,##0}", Rd!tb1_H0013), "0")
            ' The pattern's hash positions limit nothing. A value longer than the pattern keeps
            ' all its digits and gains more groups, so 1234567890123 prints as
            ' "1,234,567,890,123".
            H001401.Text = IIf(Not IsDBNull(Rd!tb1_H0014), String.Format("{0:###,###,###,##0}", Rd!tb1_H0014), "0")
            ' Formatting happens once, as the row is read. From then on, the box text carries the
            ' separators and no longer holds the bare number: 12000 in the column becomes "12,000"
            ' in H001501.
            H001501.Text = IIf(Not IsDBNull(Rd!tb1_H0015), String.Format("{0:###,###,###,##0}", Rd!tb1_H0015), "0")
            ' H0016 is the last column in the grouped whole-number run before H0017 switches to
            ' four decimals. Moving a column from one pattern to the other changes both its
            ' decimals and whether it is grouped.
            H001601.Text = IIf(Not IsDBNull(Rd!tb1_H0016), String.Format("{0:###,###,###,##0}", Rd!tb1_H0016), "0")
            ' H0017 alone keeps four decimals and has no grouping: 0.5 shows as "0.5000", 12.34567
            ' as "12.3457" and 1234.5 as "1234.5000". The leading # signs add no padding; larger
            ' integer parts still print in full.
            H001701.Text = IIf(Not IsDBNull(Rd!tb1_H0017), String.Format("{0:##0.0000}", Rd!tb1_H0017), "0")
            ' H0018 and H0019 are the two amounts that flagged rows unlock. Their text is set here
            ' with group separators, so 12000 starts out in the box as "12,000".
            H001801.Text = IIf(Not IsDBNull(Rd!tb1_H0018), String.Format("{0:###,###,###,##0}", Rd!tb1_H0018), "0")
            ' H0019 is formatted exactly like H0018, so both boxes of a row round the same way.
            ' For example, 5000.7 shows as "5,001" in either box.
            H001901.Text = IIf(Not IsDBNull(Rd!tb1_H0019), String.Format("{0:###,###,###,##0}", Rd!tb1_H0019), "0")
            ' H0001 is the last tb1 column written in the block. On this row its text is only
            ' shown. In the rows that have a checkbox step, that step reads the control's text
            ' back, so there H0001 must be written before the test.
            H000101.Text = IIf(Not IsDBNull(Rd!tb1_H0001), Rd!tb1_H0001, "")
            ' From here to the end of the block, the columns come from tb2. They are read only on
            ' the DIV 1 row, so the tb2 aliases must be present only when a DIV 1 row is read.
            ' H0151 uses "0.0000", which prints the same as the "##0.0000" used for H0017; for
            ' example, 0.125 gives "0.1250".
            H0151.Text = IIf(Not IsDBNull(Rd!tb2_H0151), String.Format("{0:0.0000}", Rd!tb2_H0151), "0")
            ' The amount grid reads 41–46, 48 and 49 for the 1 and 2 series, but only 41–45, 48
            ' and 49 for the 3 and 4 series. No 47 column is read in any series.
            H1141.Text = IIf(Not IsDBNull(Rd!tb2_H1141), String.Format("{0:###,###,###,##0}", Rd!tb2_H1141), "0")
            ' The tb2 grid controls have no row suffix, because only the DIV 1 row ever fills
            ' them. Each control takes the tb2 column of the same name, so H1142 receives
            ' tb2_H1142.
            H1142.Text = IIf(Not IsDBNull(Rd!tb2_H1142), String.Format("{0:###,###,###,##0}", Rd!tb2_H1142), "0")
            ' Each grid cell has its own DBNull test, so one null amount shows "0" while the cells
            ' beside it keep their formatted values. No cell's fallback depends on any other
            ' column.
            H1143.Text = IIf(Not IsDBNull(Rd!tb2_H1143), String.Format("{0:###,###,###,##0}", Rd!tb2_H1143), "0")
            ' Like the tb1 amounts, the grid uses whole-number grouping. A stored 3400.25
            ' therefore shows as "3,400", and its fraction appears nowhere on the screen.
            H1144.Text = IIf(Not IsDBNull(Rd!tb2_H1144), String.Format("{0:###,###,###,##0}", Rd!tb2_H1144), "0")
            H1145.Text = IIf(Not IsDBNull(Rd!tb2_H1145), String.Format("{0:###,###,###,##0}", Rd!tb2_H1145), "0")
            ' H1146 is the sixth and last cell of the 41–46 run in series 1. The matching 46 cell
            ' is written for series 2 but for neither series 3 nor series 4.
            H1146.Text = IIf(Not IsDBNull(Rd!tb2_H1146), String.Format("{0:###,###,###,##0}", Rd!tb2_H1146), "0")
            ' After 46, series 1 goes straight to 48. No tb2_H1147 lookup runs, so a result set
            ' without that alias does not stop this block.
            H1148.Text = IIf(Not IsDBNull(Rd!tb2_H1148), String.Format("{0:###,###,###,##0}", Rd!tb2_H1148), "0")
            H1149.Text = IIf(Not IsDBNull(Rd!tb2_H1149), String.Format("{0:###,###,###,##0}", Rd!tb2_H1149), "0")
            ' Series 2 repeats the layout of series 1 cell for cell: 41 to 46, then 48 and 49,
            ' eight cells in all.
            H2141.Text = IIf(Not IsDBNull(Rd!tb2_H2141), String.Format("{0:###,###,###,##0}", Rd!tb2_H2141), "0")
            H2142.Text = IIf(Not IsDBNull(Rd!tb2_H2142), String.Format("{0:###,###,###,##0}", Rd!tb2_H2142), "0")
            H2143.Text = IIf(Not IsDBNull(Rd!tb2_H2143), String.Format("{0:###,###,###,##0}", Rd!tb2_H2143), "0")
            H2144.Text = IIf(Not IsDBNull(Rd!tb2_H2144), String.Format("{0:###,###,###,##0}", Rd!tb2_H2144), "0")
            H2145.Text = IIf(Not IsDBNull(Rd!tb2_H2145), String.Format("{0:###,###,###,##0}", Rd!tb2_H2145), "0")
            ' H2146 is the last cell in this grid whose column ends in 46. Later series have no
            ' such line.
            H2146.Text = IIf(Not IsDBNull(Rd!tb2_H2146), String.Format("{0:###,###,###,##0}", Rd!tb2_H2146), "0")
            H2148.Text = IIf(Not IsDBNull(Rd!tb2_H2148), String.Format("{0:###,###,###,##0}", Rd!tb2_H2148), "0")
            H2149.Text = IIf(Not IsDBNull(Rd!tb2_H2149), String.Format("{0:###,###,###,##0}", Rd!tb2_H2149), "0")
            ' Series 3 has seven cells: 41 to 45, then 48 and 49. It is one shorter than series 1
            ' and 2 because no 46 cell is written.
            H3141.Text = IIf(Not IsDBNull(Rd!tb2_H3141), String.Format("{0:###,###,###,##0}", Rd!tb2_H3141), "0")
            H3142.Text = IIf(Not IsDBNull(Rd!tb2_H3142), String.Format("{0:###,###,###,##0}", Rd!tb2_H3142), "0")
            H3143.Text = IIf(Not IsDBNull(Rd!tb2_H3143), String.Format("{0:###,###,###,##0}", Rd!tb2_H3143), "0")
            H3144.Text = IIf(Not IsDBNull(Rd!tb2_H3144), String.Format("{0:###,###,###,##0}", Rd!tb2_H3144), "0")
            ' After H3145, the next line is H3148, so series 3 skips both 46 and 47.
            H3145.Text = IIf(Not IsDBNull(Rd!tb2_H3145), String.Format("{0:###,###,###,##0}", Rd!tb2_H3145), "0")
            H3148.Text = IIf(Not IsDBNull(Rd!tb2_H3148), String.Format("{0:###,###,###,##0}", Rd!tb2_H3148), "0")
            H3149.Text = IIf(Not IsDBNull(Rd!tb2_H3149), String.Format("{0:###,###,###,##0}", Rd!tb2_H3149), "0")
            ' Series 4 mirrors series 3 with seven cells. The grid therefore fills 8 + 8 + 7 + 7 =
            ' 30 amount boxes, plus H0151.
            H4141.Text = IIf(Not IsDBNull(Rd!tb2_H4141), String.Format("{0:###,###,###,##0}", Rd!tb2_H4141), "0")
            H4142.Text = IIf(Not IsDBNull(Rd!tb2_H4142), String.Format("{0:###,###,###,##0}", Rd!tb2_H4142), "0")
            H4143.Text = IIf(Not IsDBNull(Rd!tb2_H4143), String.Format("{0:###,###,###,##0}", Rd!tb2_H4143), "0")
            H4144.Text = IIf(Not IsDBNull(Rd!tb2_H4144), String.Format("{0:###,###,###,##0}", Rd!tb2_H4144), "0")
            H4145.Text = IIf(Not IsDBNull(Rd!tb2_H4145), String.Format("{0:###,###,###,##0}", Rd!tb2_H4145), "0")
            H4148.Text = IIf(Not IsDBNull(Rd!tb2_H4148), String.Format("{0:###,###,###,##0}", Rd!tb2_H4148), "0")
            ' H4149 is the last grid cell. With H0151, the block fills 31 tb2 display controls
            ' from the same reader row as the DIV 1 tb1 columns, so that one row must carry both
            ' column sets together.
            H4149.Text = IIf(Not IsDBNull(Rd!tb2_H4149), String.Format("{0:###,###,###,##0}", Rd!tb2_H4149), "0")
            ' Index 0 is set to an empty string. Indexes 1 and 2 take the tb1 and tb2 UPDCHK
            ' values as they come, with no DBNull check. These are the only writes to gupdchk in
            ' this method, so a row with any other DIV leaves gupdchk as it was before the call.
            gupdchk(0) = "" : gupdchk(1) = Rd!tb1_UPDCHK : gupdchk(2) = Rd!tb2_UPDCHK
        End If
        ' This block and every later one copy the same tb1 columns as the DIV 1 block into
        ' controls whose two-digit suffix is the screen row. Only DIV 1 also fills the tb2 grid
        ' and the update-check values.
        If Rd!tb1_DIV = 2 Then
            ' Code 2 shows as "02". In rows 01 to 07, and only there, the control suffix and the
            ' displayed code are the same number.
            DIV02.Text = IIf(Not IsDBNull(Rd!tb1_DIV), String.Format("{0:00}", Rd!tb1_DIV), "0")
            ' H0010 is copied without Trim, so a value padded with spaces keeps them on screen.
            ' Only H0001 is ever trimmed, and only for the checkbox test.
            H001002.Text = IIf(Not IsDBNull(Rd!tb1_H0010), Rd!tb1_H0010, "")
            ' Rows 02 to 28 take the tb1 amounts in the same order and with the same patterns as
            ' row 01. A format change to one column must therefore be made in all 28 blocks to
            ' keep the rows consistent.
            H001102.Text = IIf(Not IsDBNull(Rd!tb1_H0011), String.Format("{0:###,###,###,##0}", Rd!tb1_H0011), "0")
            H001202.Text = IIf(Not IsDBNull(Rd!tb1_H0012), String.Format("{0:###,###,###,##0}", Rd!tb1_H0012), "0")
            H001302.Text = IIf(Not IsDBNull(Rd!tb1_H0013), String.Format("{0:###,###,###,##0}", Rd!tb1_H0013), "0")
            H001402.Text = IIf(Not IsDBNull(Rd!tb1_H0014), String.Format("{0:###,###,###,##0}", Rd!tb1_H0014), "0")
            H001502.Text = IIf(Not IsDBNull(Rd!tb1_H0015), String.Format("{0:###,###,###,##0}", Rd!tb1_H0015), "0")
            H001602.Text = IIf(Not IsDBNull(Rd!tb1_H0016), String.Format("{0:###,###,###,##0}", Rd!tb1_H0016), "0")
            ' H0017 keeps four decimals in every row. Row 02 shows 1.23456 as "1.2346" while its
            ' neighbours hold grouped whole numbers.
            H001702.Text = IIf(Not IsDBNull(Rd!tb1_H0017), String.Format("{0:##0.0000}", Rd!tb1_H0017), "0")
            H001802.Text = IIf(Not IsDBNull(Rd!tb1_H0018), String.Format("{0:###,###,###,##0}", Rd!tb1_H0018), "0")
            H001902.Text = IIf(Not IsDBNull(Rd!tb1_H0019), String.Format("{0:###,###,###,##0}", Rd!tb1_H0019), "0")
            ' Rows 01–04, 08–11, 15–18 and 22–25 have no checkbox step. This method never changes
            ' ReadOnly or the background of their H0018 and H0019 boxes.
            H000102.Text = IIf(Not IsDBNull(Rd!tb1_H0001), Rd!tb1_H0001, "")
        End If
        ' Each code has its own If, with no ElseIf, so all 28 tests run on every call, even after
        ' a block has matched. Because the codes are all different, at most one block body runs
        ' for any one reader row.
        If Rd!tb1_DIV = 3 Then
            ' Every test and every DIV line reads tb1_DIV by name again. A call makes 28
            ' comparison reads and, in the matching block, one or two more.
            DIV03.Text = IIf(Not IsDBNull(Rd!tb1_DIV), String.Format("{0:00}", Rd!tb1_DIV), "0")
            ' Row 03 gets H0010 exactly as stored. A DBNull becomes "", so the box is empty rather
            ' than showing "0".
            H001003.Text = IIf(Not IsDBNull(Rd!tb1_H0010), Rd!tb1_H0010, "")
            H001103.Text = IIf(Not IsDBNull(Rd!tb1_H0011), String.Format("{0:###,###,###,##0}", Rd!tb1_H0011), "0")
            H001203.Text = IIf(Not IsDBNull(Rd!tb1_H0012), String.Format("{0:###,###,###,##0}", Rd!tb1_H0012), "0")
            H001303.Text = IIf(Not IsDBNull(Rd!tb1_H0013), String.Format("{0:###,###,###,##0}", Rd!tb1_H0013), "0")
            H001403.Text = IIf(Not IsDBNull(Rd!tb1_H0014), String.Format("{0:###,###,###,##0}", Rd!tb1_H0014), "0")
            H001503.Text = IIf(Not IsDBNull(Rd!tb1_H0015), String.Format("{0:###,###,###,##0}", Rd!tb1_H0015), "0")
            H001603.Text = IIf(Not IsDBNull(Rd!tb1_H0016), String.Format("{0:###,###,###,##0}", Rd!tb1_H0016), "0")
            H001703.Text = IIf(Not IsDBNull(Rd!tb1_H0017), String.Format("{0:##0.0000}", Rd!tb1_H0017), "0")
            H001803.Text = IIf(Not IsDBNull(Rd!tb1_H0018), String.Format("{0:###,###,###,##0}", Rd!tb1_H0018), "0")
            H001903.Text = IIf(Not IsDBNull(Rd!tb1_H0019), String.Format("{0:###,###,###,##0}", Rd!tb1_H0019), "0")
            ' Row 03 has no checkbox step, so this line only fills the text. A blank H0001 here
            ' hides nothing.
            H000103.Text = IIf(Not IsDBNull(Rd!tb1_H0001), Rd!tb1_H0001, "")
        End If
        ' Code 4 is the last code of the first group without a checkbox. The next block, code 5,
        ' is the first of three that have one.
        If Rd!tb1_DIV = 4 Then
            DIV04.Text = IIf(Not IsDBNull(Rd!tb1_DIV), String.Format("{0:00}", Rd!tb1_DIV), "0")
            ' As in the rows above, the name field falls back to "" and every amount field to "0".
            ' A fully null reader row for code 4 therefore shows one empty box and eight zeros
            ' beside "04".
            H001004.Text = IIf(Not IsDBNull(Rd!tb1_H0010), Rd!tb1_H0010, "")
            H001104.Text = IIf(Not IsDBNull(Rd!tb1_H0011), String.Format("{0:###,###,###,##0}", Rd!tb1_H0011), "0")
            H001204.Text = IIf(Not IsDBNull(Rd!tb1_H0012), String.Format("{0:###,###,###,##0}", Rd!tb1_H0012), "0")
            H001304.Text = IIf(Not IsDBNull(Rd!tb1_H0013), String.Format("{0:###,###,###,##0}", Rd!tb1_H0013), "0")
            H001404.Text = IIf(Not IsDBNull(Rd!tb1_H0014), String.Format("{0:###,###,###,##0}", Rd!tb1_H0014), "0")
            H001504.Text = IIf(Not IsDBNull(Rd!tb1_H0015), String.Format("{0:###,###,###,##0}", Rd!tb1_H0015), "0")
            H001604.Text = IIf(Not IsDBNull(Rd!tb1_H0016), String.Format("{0:###,###,###,##0}", Rd!tb1_H0016), "0")
            H001704.Text = IIf(Not IsDBNull(Rd!tb1_H0017), String.Format("{0:##0.0000}", Rd!tb1_H0017), "0")
            H001804.Text = IIf(Not IsDBNull(Rd!tb1_H0018), String.Format("{0:###,###,###,##0}", Rd!tb1_H0018), "0")
            H001904.Text = IIf(Not IsDBNull(Rd!tb1_H0019), String.Format("{0:###,###,###,##0}", Rd!tb1_H0019), "0")
            H000104.Text = IIf(Not IsDBNull(Rd!tb1_H0001), Rd!tb1_H0001, "")
        End If
        ' Code 5 fills row 05, the fifth position in its group of seven. The checkbox codes are
        ' positions 5, 6 and 7 of each group: 5–7, 14–16, 23–25 and 32–34.
        If Rd!tb1_DIV = 5 Then
            DIV05.Text = IIf(Not IsDBNull(Rd!tb1_DIV), String.Format("{0:00}", Rd!tb1_DIV), "0")
            H001005.Text = IIf(Not IsDBNull(Rd!tb1_H0010), Rd!tb1_H0010, "")
            H001105.Text = IIf(Not IsDBNull(Rd!tb1_H0011), String.Format("{0:###,###,###,##0}", Rd!tb1_H0011), "0")
            H001205.Text = IIf(Not IsDBNull(Rd!tb1_H0012), String.Format("{0:###,###,###,##0}", Rd!tb1_H0012), "0")
            H001305.Text = IIf(Not IsDBNull(Rd!tb1_H0013), String.Format("{0:###,###,###,##0}", Rd!tb1_H0013), "0")
            H001405.Text = IIf(Not IsDBNull(Rd!tb1_H0014), String.Format("{0:###,###,###,##0}", Rd!tb1_H0014), "0")
            H001505.Text = IIf(Not IsDBNull(Rd!tb1_H0015), String.Format("{0:###,###,###,##0}", Rd!tb1_H0015), "0")
            H001605.Text = IIf(Not IsDBNull(Rd!tb1_H0016), String.Format("{0:###,###,###,##0}", Rd!tb1_H0016), "0")
            H001705.Text = IIf(Not IsDBNull(Rd!tb1_H0017), String.Format("{0:##0.0000}", Rd!tb1_H0017), "0")
            H001805.Text = IIf(Not IsDBNull(Rd!tb1_H0018), String.Format("{0:###,###,###,##0}", Rd!tb1_H0018), "0")
            H001905.Text = IIf(Not IsDBNull(Rd!tb1_H0019), String.Format("{0:###,###,###,##0}", Rd!tb1_H0019), "0")
            ' The Trim test below reads H000105.Text, not the column. Swapping this line with the
            ' test would check whatever text the control held before the call.
            H000105.Text = IIf(Not IsDBNull(Rd!tb1_H0001), Rd!tb1_H0001, "")
            ' Only rows 05–07, 12–14, 19–21 and 26–28 (the last three of each group of seven) have
            ' this checkbox step. Trim makes a value of only spaces count as blank. A DBNull H0001
            ' already arrives here as "". In both cases the checkbox is hidden and cleared.
            ' Visible is only ever set to False, so a row with a non-blank H0001 keeps whatever
            ' visibility its checkbox already had.
            If Trim(H000105.Text) = "" Then
                入力05.Visible = False : 入力05.Checked = False
            Else
                入力05.Checked = If(Not IsDBNull(Rd!tb1_入力フラグ), If(Rd!tb1_入力フラグ = 0, 0, 1), 0)
                ' Checked is derived from 入力フラグ. DBNull and 0 both yield 0, and any other value
                ' yields 1. The implicit conversion then turns 0 into False and 1 into True. A
                ' flag of 2 or -1 therefore also unlocks the row, the same as 1.
                If 入力05.Checked Then
                    ' This step only unlocks the boxes. When checked, ReadOnly goes to False and
                    ' the background to white. Nothing here sets ReadOnly back to True or restores
                    ' the colour when the flag is 0, so the boxes then keep whatever state they
                    ' already had. H0018 and H0019 are the only columns whose ReadOnly this method
                    ' ever changes.
                    H001805.ReadOnly = False : H001805.Style.Add("background-color", "#FFFFFF")
                    ' Both boxes change under the same condition, so a checked row unlocks H0018
                    ' and H0019 together, never just one. The colour is written as the
                    ' background-color entry of each box's inline Style.
                    H001905.ReadOnly = False : H001905.Style.Add("background-color", "#FFFFFF")
                End If
            End If
        End If
        ' This repeats the DIV 5 steps with the 06 controls. A change to one flagged block
        ' normally needs the same change in the other eleven.
        If Rd!tb1_DIV = 6 Then
            ' Code 6 fills row 06 and shows "06". Its steps match the code 5 block line for line.
            DIV06.Text = IIf(Not IsDBNull(Rd!tb1_DIV), String.Format("{0:00}", Rd!tb1_DIV), "0")
            H001006.Text = IIf(Not IsDBNull(Rd!tb1_H0010), Rd!tb1_H0010, "")
            H001106.Text = IIf(Not IsDBNull(Rd!tb1_H0011), String.Format("{0:###,###,###,##0}", Rd!tb1_H0011), "0")
            H001206.Text = IIf(Not IsDBNull(Rd!tb1_H0012), String.Format("{0:###,###,###,##0}", Rd!tb1_H0012), "0")
            H001306.Text = IIf(Not IsDBNull(Rd!tb1_H0013), String.Format("{0:###,###,###,##0}", Rd!tb1_H0013), "0")
            H001406.Text = IIf(Not IsDBNull(Rd!tb1_H0014), String.Format("{0:###,###,###,##0}", Rd!tb1_H0014), "0")
            H001506.Text = IIf(Not IsDBNull(Rd!tb1_H0015), String.Format("{0:###,###,###,##0}", Rd!tb1_H0015), "0")
            H001606.Text = IIf(Not IsDBNull(Rd!tb1_H0016), String.Format("{0:###,###,###,##0}", Rd!tb1_H0016), "0")
            H001706.Text = IIf(Not IsDBNull(Rd!tb1_H0017), String.Format("{0:##0.0000}", Rd!tb1_H0017), "0")
            H001806.Text = IIf(Not IsDBNull(Rd!tb1_H0018), String.Format("{0:###,###,###,##0}", Rd!tb1_H0018), "0")
            H001906.Text = IIf(Not IsDBNull(Rd!tb1_H0019), String.Format("{0:###,###,###,##0}", Rd!tb1_H0019), "0")
            ' As in row 05, this line must run before the Trim test below, which reads the text
            ' just written.
            H000106.Text = IIf(Not IsDBNull(Rd!tb1_H0001), Rd!tb1_H0001, "")
            ' Blank is judged after trimming, but the control keeps the untrimmed text. A value of
            ' three spaces stays in H000106 while the checkbox is hidden and cleared.
            If Trim(H000106.Text) = "" Then
                入力06.Visible = False : 入力06.Checked = False
            Else
                入力06.Checked = If(Not IsDBNull(Rd!tb1_入力フラグ), If(Rd!tb1_入力フラグ = 0, 0, 1), 0)
                ' This test reads back the Checked value just set, so it sees the flag after
                ' conversion. A flag of 3 becomes 1, Checked becomes True, and this branch runs.
                If 入力06.Checked Then
                    ' The box already holds the grouped text written above. Once unlocked, editing
                    ' starts from that text, for example "12,000" rather than "12000".
                    H001806.ReadOnly = False : H001806.Style.Add("background-color", "#FFFFFF")
                    H001906.ReadOnly = False : H001906.Style.Add("background-color", "#FFFFFF")
                End If
            End If
        End If
        ' Code 7 closes the first group. It is the last code whose row suffix equals the code
        ' itself.
        If Rd!tb1_DIV = 7 Then
            DIV07.Text = IIf(Not IsDBNull(Rd!tb1_DIV), String.Format("{0:00}", Rd!tb1_DIV), "0")
            H001007.Text = IIf(Not IsDBNull(Rd!tb1_H0010), Rd!tb1_H0010, "")
            H001107.Text = IIf(Not IsDBNull(Rd!tb1_H0011), String.Format("{0:###,###,###,##0}", Rd!tb1_H0011), "0")
            H001207.Text = IIf(Not IsDBNull(Rd!tb1_H0012), String.Format("{0:###,###,###,##0}", Rd!tb1_H0012), "0")
            H001307.Text = IIf(Not IsDBNull(Rd!tb1_H0013), String.Format("{0:###,###,###,##0}", Rd!tb1_H0013), "0")
            H001407.Text = IIf(Not IsDBNull(Rd!tb1_H0014), String.Format("{0:###,###,###,##0}", Rd!tb1_H0014), "0")
            H001507.Text = IIf(Not IsDBNull(Rd!tb1_H0015), String.Format("{0:###,###,###,##0}", Rd!tb1_H0015), "0")
            H001607.Text = IIf(Not IsDBNull(Rd!tb1_H0016), String.Format("{0:###,###,###,##0}", Rd!tb1_H0016), "0")
            H001707.Text = IIf(Not IsDBNull(Rd!tb1_H0017), String.Format("{0:##0.0000}", Rd!tb1_H0017), "0")
            H001807.Text = IIf(Not IsDBNull(Rd!tb1_H0018), String.Format("{0:###,###,###,##0}", Rd!tb1_H0018), "0")
            H001907.Text = IIf(Not IsDBNull(Rd!tb1_H0019), String.Format("{0:###,###,###,##0}", Rd!tb1_H0019), "0")
            ' H000107 is the name the next test checks. With a DBNull H0001, it is "" here and the
            ' checkbox for row 07 is hidden.
            H000107.Text = IIf(Not IsDBNull(Rd!tb1_H0001), Rd!tb1_H0001, "")
            If Trim(H000107.Text) = "" Then
                入力07.Visible = False : 入力07.Checked = False
            Else
                入力07.Checked = If(Not IsDBNull(Rd!tb1_入力フラグ), If(Rd!tb1_入力フラグ = 0, 0, 1), 0)
                If 入力07.Checked Then
                    ' For row 07 with H0001 "A" and a flag of 1, both boxes become editable and
                    ' white. With a flag of 0, this line is skipped and the boxes are not touched.
                    H001807.ReadOnly = False : H001807.Style.Add("background-color", "#FFFFFF")
                    H001907.ReadOnly = False : H001907.Style.Add("background-color", "#FFFFFF")
                End If
            End If
        End If
        ' From here on, DIV codes and screen rows no longer match: code 10 fills the 08 controls.
        ' Codes 8 and 9 have no block, so a row carrying either code fills nothing. The codes run
        ' in four groups of seven with a gap of two between groups: 1–7 fill rows 01–07, 10–16
        ' fill 08–14, 19–25 fill 15–21, and 28–34 fill 22–28. A new code needs its own block and
        ' its own row suffix.
        If Rd!tb1_DIV = 10 Then
            ' Code 10 fills row 08. For mapped codes, the row is code − 2 × ((code − 1) \ 9), with
            ' integer division: 10 − 2 × (9 \ 9) = 8. DIV08 therefore shows the code, not its row
            ' number.
            DIV08.Text = IIf(Not IsDBNull(Rd!tb1_DIV), String.Format("{0:00}", Rd!tb1_DIV), "0")
            ' From row 08 onward, a control suffix no longer tells you which code filled it. For a
            ' given row, look up its code with the formula on the test above.
            H001008.Text = IIf(Not IsDBNull(Rd!tb1_H0010), Rd!tb1_H0010, "")
            H001108.Text = IIf(Not IsDBNull(Rd!tb1_H0011), String.Format("{0:###,###,###,##0}", Rd!tb1_H0011), "0")
            H001208.Text = IIf(Not IsDBNull(Rd!tb1_H0012), String.Format("{0:###,###,###,##0}", Rd!tb1_H0012), "0")
            H001308.Text = IIf(Not IsDBNull(Rd!tb1_H0013), String.Format("{0:###,###,###,##0}", Rd!tb1_H0013), "0")
            H001408.Text = IIf(Not IsDBNull(Rd!tb1_H0014), String.Format("{0:###,###,###,##0}", Rd!tb1_H0014), "0")
            H001508.Text = IIf(Not IsDBNull(Rd!tb1_H0015), String.Format("{0:###,###,###,##0}", Rd!tb1_H0015), "0")
            H001608.Text = IIf(Not IsDBNull(Rd!tb1_H0016), String.Format("{0:###,###,###,##0}", Rd!tb1_H0016), "0")
            H001708.Text = IIf(Not IsDBNull(Rd!tb1_H0017), String.Format("{0:##0.0000}", Rd!tb1_H0017), "0")
            H001808.Text = IIf(Not IsDBNull(Rd!tb1_H0018), String.Format("{0:###,###,###,##0}", Rd!tb1_H0018), "0")
            H001908.Text = IIf(Not IsDBNull(Rd!tb1_H0019), String.Format("{0:###,###,###,##0}", Rd!tb1_H0019), "0")
            H000108.Text = IIf(Not IsDBNull(Rd!tb1_H0001), Rd!tb1_H0001, "")
        End If
        If Rd!tb1_DIV = 11 Then
            ' Code 11 gives 11 − 2 × (10 \ 9) = 9, so row 09 shows "11".
            DIV09.Text = IIf(Not IsDBNull(Rd!tb1_DIV), String.Format("{0:00}", Rd!tb1_DIV), "0")
            H001009.Text = IIf(Not IsDBNull(Rd!tb1_H0010), Rd!tb1_H0010, "")
            H001109.Text = IIf(Not IsDBNull(Rd!tb1_H0011), String.Format("{0:###,###,###,##0}", Rd!tb1_H0011), "0")
            H001209.Text = IIf(Not IsDBNull(Rd!tb1_H0012), String.Format("{0:###,###,###,##0}", Rd!tb1_H0012), "0")
            H001309.Text = IIf(Not IsDBNull(Rd!tb1_H0013), String.Format("{0:###,###,###,##0}", Rd!tb1_H0013), "0")
            H001409.Text = IIf(Not IsDBNull(Rd!tb1_H0014), String.Format("{0:###,###,###,##0}", Rd!tb1_H0014), "0")
            H001509.Text = IIf(Not IsDBNull(Rd!tb1_H0015), String.Format("{0:###,###,###,##0}", Rd!tb1_H0015), "0")
            H001609.Text = IIf(Not IsDBNull(Rd!tb1_H0016), String.Format("{0:###,###,###,##0}", Rd!tb1_H0016), "0")
            H001709.Text = IIf(Not IsDBNull(Rd!tb1_H0017), String.Format("{0:##0.0000}", Rd!tb1_H0017), "0")
            H001809.Text = IIf(Not IsDBNull(Rd!tb1_H0018), String.Format("{0:###,###,###,##0}", Rd!tb1_H0018), "0")
            H001909.Text = IIf(Not IsDBNull(Rd!tb1_H0019), String.Format("{0:###,###,###,##0}", Rd!tb1_H0019), "0")
            H000109.Text = IIf(Not IsDBNull(Rd!tb1_H0001), Rd!tb1_H0001, "")
        End If
        If Rd!tb1_DIV = 12 Then
            ' Code 12 gives 12 − 2 × 1 = 10, so DIV10 shows "12". Row 10 is the third row of the
            ' second group.
            DIV10.Text = IIf(Not IsDBNull(Rd!tb1_DIV), String.Format("{0:00}", Rd!tb1_DIV), "0")
            H001010.Text = IIf(Not IsDBNull(Rd!tb1_H0010), Rd!tb1_H0010, "")
            H001110.Text = IIf(Not IsDBNull(Rd!tb1_H0011), String.Format("{0:###,###,###,##0}", Rd!tb1_H0011), "0")
            H001210.Text = IIf(Not IsDBNull(Rd!tb1_H0012), String.Format("{0:###,###,###,##0}", Rd!tb1_H0012), "0")
            H001310.Text = IIf(Not IsDBNull(Rd!tb1_H0013), String.Format("{0:###,###,###,##0}", Rd!tb1_H0013), "0")
            H001410.Text = IIf(Not IsDBNull(Rd!tb1_H0014), String.Format("{0:###,###,###,##0}", Rd!tb1_H0014), "0")
            H001510.Text = IIf(Not IsDBNull(Rd!tb1_H0015), String.Format("{0:###,###,###,##0}", Rd!tb1_H0015), "0")
            H001610.Text = IIf(Not IsDBNull(Rd!tb1_H0016), String.Format("{0:###,###,###,##0}", Rd!tb1_H0016), "0")
            H001710.Text = IIf(Not IsDBNull(Rd!tb1_H0017), String.Format("{0:##0.0000}", Rd!tb1_H0017), "0")
            H001810.Text = IIf(Not IsDBNull(Rd!tb1_H0018), String.Format("{0:###,###,###,##0}", Rd!tb1_H0018), "0")
            H001910.Text = IIf(Not IsDBNull(Rd!tb1_H0019), String.Format("{0:###,###,###,##0}", Rd!tb1_H0019), "0")
            H000110.Text = IIf(Not IsDBNull(Rd!tb1_H0001), Rd!tb1_H0001, "")
        End If
        If Rd!tb1_DIV = 13 Then
            ' Code 13 gives row 11, the fourth row of the group. It has no checkbox step, like
            ' positions 1 to 4 of every group.
            DIV11.Text = IIf(Not IsDBNull(Rd!tb1_DIV), String.Format("{0:00}", Rd!tb1_DIV), "0")
            H001011.Text = IIf(Not IsDBNull(Rd!tb1_H0010), Rd!tb1_H0010, "")
            H001111.Text = IIf(Not IsDBNull(Rd!tb1_H0011), String.Format("{0:###,###,###,##0}", Rd!tb1_H0011), "0")
            H001211.Text = IIf(Not IsDBNull(Rd!tb1_H0012), String.Format("{0:###,###,###,##0}", Rd!tb1_H0012), "0")
            H001311.Text = IIf(Not IsDBNull(Rd!tb1_H0013), String.Format("{0:###,###,###,##0}", Rd!tb1_H0013), "0")
            H001411.Text = IIf(Not IsDBNull(Rd!tb1_H0014), String.Format("{0:###,###,###,##0}", Rd!tb1_H0014), "0")
            H001511.Text = IIf(Not IsDBNull(Rd!tb1_H0015), String.Format("{0:###,###,###,##0}", Rd!tb1_H0015), "0")
            H001611.Text = IIf(Not IsDBNull(Rd!tb1_H0016), String.Format("{0:###,###,###,##0}", Rd!tb1_H0016), "0")
            H001711.Text = IIf(Not IsDBNull(Rd!tb1_H0017), String.Format("{0:##0.0000}", Rd!tb1_H0017), "0")
            H001811.Text = IIf(Not IsDBNull(Rd!tb1_H0018), String.Format("{0:###,###,###,##0}", Rd!tb1_H0018), "0")
            H001911.Text = IIf(Not IsDBNull(Rd!tb1_H0019), String.Format("{0:###,###,###,##0}", Rd!tb1_H0019), "0")
            H000111.Text = IIf(Not IsDBNull(Rd!tb1_H0001), Rd!tb1_H0001, "")
        End If
        If Rd!tb1_DIV = 14 Then
            ' Code 14 gives 14 − 2 = 12. Its position in the group is 14 − 9 = 5, so row 12 is the
            ' first checkbox row of the second group.
            DIV12.Text = IIf(Not IsDBNull(Rd!tb1_DIV), String.Format("{0:00}", Rd!tb1_DIV), "0")
            H001012.Text = IIf(Not IsDBNull(Rd!tb1_H0010), Rd!tb1_H0010, "")
            H001112.Text = IIf(Not IsDBNull(Rd!tb1_H0011), String.Format("{0:###,###,###,##0}", Rd!tb1_H0011), "0")
            H001212.Text = IIf(Not IsDBNull(Rd!tb1_H0012), String.Format("{0:###,###,###,##0}", Rd!tb1_H0012), "0")
            H001312.Text = IIf(Not IsDBNull(Rd!tb1_H0013), String.Format("{0:###,###,###,##0}", Rd!tb1_H0013), "0")
            H001412.Text = IIf(Not IsDBNull(Rd!tb1_H0014), String.Format("{0:###,###,###,##0}", Rd!tb1_H0014), "0")
            H001512.Text = IIf(Not IsDBNull(Rd!tb1_H0015), String.Format("{0:###,###,###,##0}", Rd!tb1_H0015), "0")
            H001612.Text = IIf(Not IsDBNull(Rd!tb1_H0016), String.Format("{0:###,###,###,##0}", Rd!tb1_H0016), "0")
            H001712.Text = IIf(Not IsDBNull(Rd!tb1_H0017), String.Format("{0:##0.0000}", Rd!tb1_H0017), "0")
            H001812.Text = IIf(Not IsDBNull(Rd!tb1_H0018), String.Format("{0:###,###,###,##0}", Rd!tb1_H0018), "0")
            H001912.Text = IIf(Not IsDBNull(Rd!tb1_H0019), String.Format("{0:###,###,###,##0}", Rd!tb1_H0019), "0")
            ' The row 12 name is written before the test below reads it back. A null H0001 gives
            ' "", which hides 入力12.
            H000112.Text = IIf(Not IsDBNull(Rd!tb1_H0001), Rd!tb1_H0001, "")
            If Trim(H000112.Text) = "" Then
                入力12.Visible = False : 入力12.Checked = False
            Else
                入力12.Checked = If(Not IsDBNull(Rd!tb1_入力フラグ), If(Rd!tb1_入力フラグ = 0, 0, 1), 0)
                If 入力12.Checked Then
                    ' For row 12, unlocking touches only H001812 and H001912. The tb1 amounts
                    ' H0011 to H0017 in the same row keep their state.
                    H001812.ReadOnly = False : H001812.Style.Add("background-color", "#FFFFFF")
                    H001912.ReadOnly = False : H001912.Style.Add("background-color", "#FFFFFF")
                End If
            End If
        End If
        If Rd!tb1_DIV = 15 Then
            ' Code 15 gives row 13, position 6 of the second group, which has the same checkbox
            ' step as row 12.
            DIV13.Text = IIf(Not IsDBNull(Rd!tb1_DIV), String.Format("{0:00}", Rd!tb1_DIV), "0")
            H001013.Text = IIf(Not IsDBNull(Rd!tb1_H0010), Rd!tb1_H0010, "")
            H001113.Text = IIf(Not IsDBNull(Rd!tb1_H0011), String.Format("{0:###,###,###,##0}", Rd!tb1_H0011), "0")
            H001213.Text = IIf(Not IsDBNull(Rd!tb1_H0012), String.Format("{0:###,###,###,##0}", Rd!tb1_H0012), "0")
            H001313.Text = IIf(Not IsDBNull(Rd!tb1_H0013), String.Format("{0:###,###,###,##0}", Rd!tb1_H0013), "0")
            H001413.Text = IIf(Not IsDBNull(Rd!tb1_H0014), String.Format("{0:###,###,###,##0}", Rd!tb1_H0014), "0")
            H001513.Text = IIf(Not IsDBNull(Rd!tb1_H0015), String.Format("{0:###,###,###,##0}", Rd!tb1_H0015), "0")
            H001613.Text = IIf(Not IsDBNull(Rd!tb1_H0016), String.Format("{0:###,###,###,##0}", Rd!tb1_H0016), "0")
            H001713.Text = IIf(Not IsDBNull(Rd!tb1_H0017), String.Format("{0:##0.0000}", Rd!tb1_H0017), "0")
            H001813.Text = IIf(Not IsDBNull(Rd!tb1_H0018), String.Format("{0:###,###,###,##0}", Rd!tb1_H0018), "0")
            H001913.Text = IIf(Not IsDBNull(Rd!tb1_H0019), String.Format("{0:###,###,###,##0}", Rd!tb1_H0019), "0")
            H000113.Text = IIf(Not IsDBNull(Rd!tb1_H0001), Rd!tb1_H0001, "")
            ' Row 13 applies the same blank rule as the other checkbox rows, to its own controls:
            ' H000113 and 入力13.
            If Trim(H000113.Text) = "" Then
                入力13.Visible = False : 入力13.Checked = False
            Else
                入力13.Checked = If(Not IsDBNull(Rd!tb1_入力フラグ), If(Rd!tb1_入力フラグ = 0, 0, 1), 0)
                If 入力13.Checked Then
                    H001813.ReadOnly = False : H001813.Style.Add("background-color", "#FFFFFF")
                    H001913.ReadOnly = False : H001913.Style.Add("background-color", "#FFFFFF")
                End If
            End If
        End If
        If Rd!tb1_DIV = 16 Then
            ' Code 16 gives row 14, the last row of the second group. It is the final checkbox row
            ' before the gap at codes 17 and 18.
            DIV14.Text = IIf(Not IsDBNull(Rd!tb1_DIV), String.Format("{0:00}", Rd!tb1_DIV), "0")
            H001014.Text = IIf(Not IsDBNull(Rd!tb1_H0010), Rd!tb1_H0010, "")
            H001114.Text = IIf(Not IsDBNull(Rd!tb1_H0011), String.Format("{0:###,###,###,##0}", Rd!tb1_H0011), "0")
            H001214.Text = IIf(Not IsDBNull(Rd!tb1_H0012), String.Format("{0:###,###,###,##0}", Rd!tb1_H0012), "0")
            H001314.Text = IIf(Not IsDBNull(Rd!tb1_H0013), String.Format("{0:###,###,###,##0}", Rd!tb1_H0013), "0")
            H001414.Text = IIf(Not IsDBNull(Rd!tb1_H0014), String.Format("{0:###,###,###,##0}", Rd!tb1_H0014), "0")
            H001514.Text = IIf(Not IsDBNull(Rd!tb1_H0015), String.Format("{0:###,###,###,##0}", Rd!tb1_H0015), "0")
            H001614.Text = IIf(Not IsDBNull(Rd!tb1_H0016), String.Format("{0:###,###,###,##0}", Rd!tb1_H0016), "0")
            H001714.Text = IIf(Not IsDBNull(Rd!tb1_H0017), String.Format("{0:##0.0000}", Rd!tb1_H0017), "0")
            H001814.Text = IIf(Not IsDBNull(Rd!tb1_H0018), String.Format("{0:###,###,###,##0}", Rd!tb1_H0018), "0")
            H001914.Text = IIf(Not IsDBNull(Rd!tb1_H0019), String.Format("{0:###,###,###,##0}", Rd!tb1_H0019), "0")
            H000114.Text = IIf(Not IsDBNull(Rd!tb1_H0001), Rd!tb1_H0001, "")
            If Trim(H000114.Text) = "" Then
                入力14.Visible = False : 入力14.Checked = False
            Else
                入力14.Checked = If(Not IsDBNull(Rd!tb1_入力フラグ), If(Rd!tb1_入力フラグ = 0, 0, 1), 0)
                ' If row 14's flag is 0, this branch is skipped. The boxes keep whatever ReadOnly
                ' state and colour they had before this call.
                If 入力14.Checked Then
                    H001814.ReadOnly = False : H001814.Style.Add("background-color", "#FFFFFF")
                    H001914.ReadOnly = False : H001914.Style.Add("background-color", "#FFFFFF")
                End If
            End If
        End If
        ' Code 19 fills row 15. Codes 17 and 18 have no block and are skipped, the same way as 8
        ' and 9.
        If Rd!tb1_DIV = 19 Then
            ' Code 19 gives 19 − 2 × (18 \ 9) = 15. Row 15 is the first row of the third group and
            ' shows "19".
            DIV15.Text = IIf(Not IsDBNull(Rd!tb1_DIV), String.Format("{0:00}", Rd!tb1_DIV), "0")
            H001015.Text = IIf(Not IsDBNull(Rd!tb1_H0010), Rd!tb1_H0010, "")
            H001115.Text = IIf(Not IsDBNull(Rd!tb1_H0011), String.Format("{0:###,###,###,##0}", Rd!tb1_H0011), "0")
            H001215.Text = IIf(Not IsDBNull(Rd!tb1_H0012), String.Format("{0:###,###,###,##0}", Rd!tb1_H0012), "0")
            H001315.Text = IIf(Not IsDBNull(Rd!tb1_H0013), String.Format("{0:###,###,###,##0}", Rd!tb1_H0013), "0")
            H001415.Text = IIf(Not IsDBNull(Rd!tb1_H0014), String.Format("{0:###,###,###,##0}", Rd!tb1_H0014), "0")
            H001515.Text = IIf(Not IsDBNull(Rd!tb1_H0015), String.Format("{0:###,###,###,##0}", Rd!tb1_H0015), "0")
            H001615.Text = IIf(Not IsDBNull(Rd!tb1_H0016), String.Format("{0:###,###,###,##0}", Rd!tb1_H0016), "0")
            H001715.Text = IIf(Not IsDBNull(Rd!tb1_H0017), String.Format("{0:##0.0000}", Rd!tb1_H0017), "0")
            H001815.Text = IIf(Not IsDBNull(Rd!tb1_H0018), String.Format("{0:###,###,###,##0}", Rd!tb1_H0018), "0")
            H001915.Text = IIf(Not IsDBNull(Rd!tb1_H0019), String.Format("{0:###,###,###,##0}", Rd!tb1_H0019), "0")
            H000115.Text = IIf(Not IsDBNull(Rd!tb1_H0001), Rd!tb1_H0001, "")
        End If
        If Rd!tb1_DIV = 20 Then
            ' Code 20 gives row 16, which shows "20". The offset between code and row is now 4.
            DIV16.Text = IIf(Not IsDBNull(Rd!tb1_DIV), String.Format("{0:00}", Rd!tb1_DIV), "0")
            H001016.Text = IIf(Not IsDBNull(Rd!tb1_H0010), Rd!tb1_H0010, "")
            H001116.Text = IIf(Not IsDBNull(Rd!tb1_H0011), String.Format("{0:###,###,###,##0}", Rd!tb1_H0011), "0")
            H001216.Text = IIf(Not IsDBNull(Rd!tb1_H0012), String.Format("{0:###,###,###,##0}", Rd!tb1_H0012), "0")
            H001316.Text = IIf(Not IsDBNull(Rd!tb1_H0013), String.Format("{0:###,###,###,##0}", Rd!tb1_H0013), "0")
            H001416.Text = IIf(Not IsDBNull(Rd!tb1_H0014), String.Format("{0:###,###,###,##0}", Rd!tb1_H0014), "0")
            H001516.Text = IIf(Not IsDBNull(Rd!tb1_H0015), String.Format("{0:###,###,###,##0}", Rd!tb1_H0015), "0")
            H001616.Text = IIf(Not IsDBNull(Rd!tb1_H0016), String.Format("{0:###,###,###,##0}", Rd!tb1_H0016), "0")
            H001716.Text = IIf(Not IsDBNull(Rd!tb1_H0017), String.Format("{0:##0.0000}", Rd!tb1_H0017), "0")
            H001816.Text = IIf(Not IsDBNull(Rd!tb1_H0018), String.Format("{0:###,###,###,##0}", Rd!tb1_H0018), "0")
            H001916.Text = IIf(Not IsDBNull(Rd!tb1_H0019), String.Format("{0:###,###,###,##0}", Rd!tb1_H0019), "0")
            H000116.Text = IIf(Not IsDBNull(Rd!tb1_H0001), Rd!tb1_H0001, "")
        End If
        If Rd!tb1_DIV = 21 Then
            ' Code 21 gives row 17. Like every row in positions 1 to 4, it has no checkbox step.
            DIV17.Text = IIf(Not IsDBNull(Rd!tb1_DIV), String.Format("{0:00}", Rd!tb1_DIV), "0")
            H001017.Text = IIf(Not IsDBNull(Rd!tb1_H0010), Rd!tb1_H0010, "")
            H001117.Text = IIf(Not IsDBNull(Rd!tb1_H0011), String.Format("{0:###,###,###,##0}", Rd!tb1_H0011), "0")
            H001217.Text = IIf(Not IsDBNull(Rd!tb1_H0012), String.Format("{0:###,###,###,##0}", Rd!tb1_H0012), "0")
            H001317.Text = IIf(Not IsDBNull(Rd!tb1_H0013), String.Format("{0:###,###,###,##0}", Rd!tb1_H0013), "0")
            H001417.Text = IIf(Not IsDBNull(Rd!tb1_H0014), String.Format("{0:###,###,###,##0}", Rd!tb1_H0014), "0")
            H001517.Text = IIf(Not IsDBNull(Rd!tb1_H0015), String.Format("{0:###,###,###,##0}", Rd!tb1_H0015), "0")
            H001617.Text = IIf(Not IsDBNull(Rd!tb1_H0016), String.Format("{0:###,###,###,##0}", Rd!tb1_H0016), "0")
            H001717.Text = IIf(Not IsDBNull(Rd!tb1_H0017), String.Format("{0:##0.0000}", Rd!tb1_H0017), "0")
            H001817.Text = IIf(Not IsDBNull(Rd!tb1_H0018), String.Format("{0:###,###,###,##0}", Rd!tb1_H0018), "0")
            H001917.Text = IIf(Not IsDBNull(Rd!tb1_H0019), String.Format("{0:###,###,###,##0}", Rd!tb1_H0019), "0")
            H000117.Text = IIf(Not IsDBNull(Rd!tb1_H0001), Rd!tb1_H0001, "")
        End If
        If Rd!tb1_DIV = 22 Then
            ' Code 22 gives row 18, the last row of the third group without a checkbox.
            DIV18.Text = IIf(Not IsDBNull(Rd!tb1_DIV), String.Format("{0:00}", Rd!tb1_DIV), "0")
            H001018.Text = IIf(Not IsDBNull(Rd!tb1_H0010), Rd!tb1_H0010, "")
            H001118.Text = IIf(Not IsDBNull(Rd!tb1_H0011), String.Format("{0:###,###,###,##0}", Rd!tb1_H0011), "0")
            H001218.Text = IIf(Not IsDBNull(Rd!tb1_H0012), String.Format("{0:###,###,###,##0}", Rd!tb1_H0012), "0")
            H001318.Text = IIf(Not IsDBNull(Rd!tb1_H0013), String.Format("{0:###,###,###,##0}", Rd!tb1_H0013), "0")
            H001418.Text = IIf(Not IsDBNull(Rd!tb1_H0014), String.Format("{0:###,###,###,##0}", Rd!tb1_H0014), "0")
            H001518.Text = IIf(Not IsDBNull(Rd!tb1_H0015), String.Format("{0:###,###,###,##0}", Rd!tb1_H0015), "0")
            H001618.Text = IIf(Not IsDBNull(Rd!tb1_H0016), String.Format("{0:###,###,###,##0}", Rd!tb1_H0016), "0")
            H001718.Text = IIf(Not IsDBNull(Rd!tb1_H0017), String.Format("{0:##0.0000}", Rd!tb1_H0017), "0")
            H001818.Text = IIf(Not IsDBNull(Rd!tb1_H0018), String.Format("{0:###,###,###,##0}", Rd!tb1_H0018), "0")
            H001918.Text = IIf(Not IsDBNull(Rd!tb1_H0019), String.Format("{0:###,###,###,##0}", Rd!tb1_H0019), "0")
            H000118.Text = IIf(Not IsDBNull(Rd!tb1_H0001), Rd!tb1_H0001, "")
        End If
        If Rd!tb1_DIV = 23 Then
            ' Code 23 gives 23 − 4 = 19. Its position in the group is 23 − 18 = 5, so row 19
            ' starts the checkbox rows of the third group.
            DIV19.Text = IIf(Not IsDBNull(Rd!tb1_DIV), String.Format("{0:00}", Rd!tb1_DIV), "0")
            H001019.Text = IIf(Not IsDBNull(Rd!tb1_H0010), Rd!tb1_H0010, "")
            H001119.Text = IIf(Not IsDBNull(Rd!tb1_H0011), String.Format("{0:###,###,###,##0}", Rd!tb1_H0011), "0")
            H001219.Text = IIf(Not IsDBNull(Rd!tb1_H0012), String.Format("{0:###,###,###,##0}", Rd!tb1_H0012), "0")
            H001319.Text = IIf(Not IsDBNull(Rd!tb1_H0013), String.Format("{0:###,###,###,##0}", Rd!tb1_H0013), "0")
            H001419.Text = IIf(Not IsDBNull(Rd!tb1_H0014), String.Format("{0:###,###,###,##0}", Rd!tb1_H0014), "0")
            H001519.Text = IIf(Not IsDBNull(Rd!tb1_H0015), String.Format("{0:###,###,###,##0}", Rd!tb1_H0015), "0")
            H001619.Text = IIf(Not IsDBNull(Rd!tb1_H0016), String.Format("{0:###,###,###,##0}", Rd!tb1_H0016), "0")
            H001719.Text = IIf(Not IsDBNull(Rd!tb1_H0017), String.Format("{0:##0.0000}", Rd!tb1_H0017), "0")
            H001819.Text = IIf(Not IsDBNull(Rd!tb1_H0018), String.Format("{0:###,###,###,##0}", Rd!tb1_H0018), "0")
            H001919.Text = IIf(Not IsDBNull(Rd!tb1_H0019), String.Format("{0:###,###,###,##0}", Rd!tb1_H0019), "0")
            H000119.Text = IIf(Not IsDBNull(Rd!tb1_H0001), Rd!tb1_H0001, "")
            ' The test reads H000119 as written just above. A name of "  " counts as blank, so
            ' 入力19 is hidden and unticked.
            If Trim(H000119.Text) = "" Then
                入力19.Visible = False : 入力19.Checked = False
            Else
                入力19.Checked = If(Not IsDBNull(Rd!tb1_入力フラグ), If(Rd!tb1_入力フラグ = 0, 0, 1), 0)
                If 入力19.Checked Then
                    H001819.ReadOnly = False : H001819.Style.Add("background-color", "#FFFFFF")
                    H001919.ReadOnly = False : H001919.Style.Add("background-color", "#FFFFFF")
                End If
            End If
        End If
        If Rd!tb1_DIV = 24 Then
            ' Code 24 gives row 20, position 6, and shows "24".
            DIV20.Text = IIf(Not IsDBNull(Rd!tb1_DIV), String.Format("{0:00}", Rd!tb1_DIV), "0")
            H001020.Text = IIf(Not IsDBNull(Rd!tb1_H0010), Rd!tb1_H0010, "")
            H001120.Text = IIf(Not IsDBNull(Rd!tb1_H0011), String.Format("{0:###,###,###,##0}", Rd!tb1_H0011), "0")
            H001220.Text = IIf(Not IsDBNull(Rd!tb1_H0012), String.Format("{0:###,###,###,##0}", Rd!tb1_H0012), "0")
            H001320.Text = IIf(Not IsDBNull(Rd!tb1_H0013), String.Format("{0:###,###,###,##0}", Rd!tb1_H0013), "0")
            H001420.Text = IIf(Not IsDBNull(Rd!tb1_H0014), String.Format("{0:###,###,###,##0}", Rd!tb1_H0014), "0")
            H001520.Text = IIf(Not IsDBNull(Rd!tb1_H0015), String.Format("{0:###,###,###,##0}", Rd!tb1_H0015), "0")
            H001620.Text = IIf(Not IsDBNull(Rd!tb1_H0016), String.Format("{0:###,###,###,##0}", Rd!tb1_H0016), "0")
            H001720.Text = IIf(Not IsDBNull(Rd!tb1_H0017), String.Format("{0:##0.0000}", Rd!tb1_H0017), "0")
            H001820.Text = IIf(Not IsDBNull(Rd!tb1_H0018), String.Format("{0:###,###,###,##0}", Rd!tb1_H0018), "0")
            H001920.Text = IIf(Not IsDBNull(Rd!tb1_H0019), String.Format("{0:###,###,###,##0}", Rd!tb1_H0019), "0")
            H000120.Text = IIf(Not IsDBNull(Rd!tb1_H0001), Rd!tb1_H0001, "")
            ' Row 20 uses the same blank rule as the other checkbox rows, applied to H000120.
            If Trim(H000120.Text) = "" Then
                入力20.Visible = False : 入力20.Checked = False
            Else
                入力20.Checked = If(Not IsDBNull(Rd!tb1_入力フラグ), If(Rd!tb1_入力フラグ = 0, 0, 1), 0)
                If 入力20.Checked Then
                    H001820.ReadOnly = False : H001820.Style.Add("background-color", "#FFFFFF")
                    H001920.ReadOnly = False : H001920.Style.Add("background-color", "#FFFFFF")
                End If
            End If
        End If
        If Rd!tb1_DIV = 25 Then
            ' Code 25 gives row 21, the last row of the third group and its last checkbox row.
            DIV21.Text = IIf(Not IsDBNull(Rd!tb1_DIV), String.Format("{0:00}", Rd!tb1_DIV), "0")
            H001021.Text = IIf(Not IsDBNull(Rd!tb1_H0010), Rd!tb1_H0010, "")
            H001121.Text = IIf(Not IsDBNull(Rd!tb1_H0011), String.Format("{0:###,###,###,##0}", Rd!tb1_H0011), "0")
            H001221.Text = IIf(Not IsDBNull(Rd!tb1_H0012), String.Format("{0:###,###,###,##0}", Rd!tb1_H0012), "0")
            H001321.Text = IIf(Not IsDBNull(Rd!tb1_H0013), String.Format("{0:###,###,###,##0}", Rd!tb1_H0013), "0")
            H001421.Text = IIf(Not IsDBNull(Rd!tb1_H0014), String.Format("{0:###,###,###,##0}", Rd!tb1_H0014), "0")
            H001521.Text = IIf(Not IsDBNull(Rd!tb1_H0015), String.Format("{0:###,###,###,##0}", Rd!tb1_H0015), "0")
            H001621.Text = IIf(Not IsDBNull(Rd!tb1_H0016), String.Format("{0:###,###,###,##0}", Rd!tb1_H0016), "0")
            H001721.Text = IIf(Not IsDBNull(Rd!tb1_H0017), String.Format("{0:##0.0000}", Rd!tb1_H0017), "0")
            H001821.Text = IIf(Not IsDBNull(Rd!tb1_H0018), String.Format("{0:###,###,###,##0}", Rd!tb1_H0018), "0")
            H001921.Text = IIf(Not IsDBNull(Rd!tb1_H0019), String.Format("{0:###,###,###,##0}", Rd!tb1_H0019), "0")
            H000121.Text = IIf(Not IsDBNull(Rd!tb1_H0001), Rd!tb1_H0001, "")
            If Trim(H000121.Text) = "" Then
                入力21.Visible = False : 入力21.Checked = False
            Else
                入力21.Checked = If(Not IsDBNull(Rd!tb1_入力フラグ), If(Rd!tb1_入力フラグ = 0, 0, 1), 0)
                If 入力21.Checked Then
                    ' Row 21 unlocks only its own two boxes, H001821 and H001921. No other row's
                    ' boxes change here.
                    H001821.ReadOnly = False : H001821.Style.Add("background-color", "#FFFFFF")
                    H001921.ReadOnly = False : H001921.Style.Add("background-color", "#FFFFFF")
                End If
            End If
        End If
        ' Code 28 fills row 22. Codes 26 and 27 have no block.
        If Rd!tb1_DIV = 28 Then
            ' Code 28 gives 28 − 2 × (27 \ 9) = 22. Row 22 starts the fourth group and shows "28",
            ' an offset of 6.
            DIV22.Text = IIf(Not IsDBNull(Rd!tb1_DIV), String.Format("{0:00}", Rd!tb1_DIV), "0")
            H001022.Text = IIf(Not IsDBNull(Rd!tb1_H0010), Rd!tb1_H0010, "")
            H001122.Text = IIf(Not IsDBNull(Rd!tb1_H0011), String.Format("{0:###,###,###,##0}", Rd!tb1_H0011), "0")
            H001222.Text = IIf(Not IsDBNull(Rd!tb1_H0012), String.Format("{0:###,###,###,##0}", Rd!tb1_H0012), "0")
            H001322.Text = IIf(Not IsDBNull(Rd!tb1_H0013), String.Format("{0:###,###,###,##0}", Rd!tb1_H0013), "0")
            H001422.Text = IIf(Not IsDBNull(Rd!tb1_H0014), String.Format("{0:###,###,###,##0}", Rd!tb1_H0014), "0")
            H001522.Text = IIf(Not IsDBNull(Rd!tb1_H0015), String.Format("{0:###,###,###,##0}", Rd!tb1_H0015), "0")
            H001622.Text = IIf(Not IsDBNull(Rd!tb1_H0016), String.Format("{0:###,###,###,##0}", Rd!tb1_H0016), "0")
            H001722.Text = IIf(Not IsDBNull(Rd!tb1_H0017), String.Format("{0:##0.0000}", Rd!tb1_H0017), "0")
            H001822.Text = IIf(Not IsDBNull(Rd!tb1_H0018), String.Format("{0:###,###,###,##0}", Rd!tb1_H0018), "0")
            H001922.Text = IIf(Not IsDBNull(Rd!tb1_H0019), String.Format("{0:###,###,###,##0}", Rd!tb1_H0019), "0")
            H000122.Text = IIf(Not IsDBNull(Rd!tb1_H0001), Rd!tb1_H0001, "")
        End If
        If Rd!tb1_DIV = 29 Then
            ' Code 29 gives row 23, which shows "29".
            DIV23.Text = IIf(Not IsDBNull(Rd!tb1_DIV), String.Format("{0:00}", Rd!tb1_DIV), "0")
            H001023.Text = IIf(Not IsDBNull(Rd!tb1_H0010), Rd!tb1_H0010, "")
            H001123.Text = IIf(Not IsDBNull(Rd!tb1_H0011), String.Format("{0:###,###,###,##0}", Rd!tb1_H0011), "0")
            H001223.Text = IIf(Not IsDBNull(Rd!tb1_H0012), String.Format("{0:###,###,###,##0}", Rd!tb1_H0012), "0")
            H001323.Text = IIf(Not IsDBNull(Rd!tb1_H0013), String.Format("{0:###,###,###,##0}", Rd!tb1_H0013), "0")
            H001423.Text = IIf(Not IsDBNull(Rd!tb1_H0014), String.Format("{0:###,###,###,##0}", Rd!tb1_H0014), "0")
            H001523.Text = IIf(Not IsDBNull(Rd!tb1_H0015), String.Format("{0:###,###,###,##0}", Rd!tb1_H0015), "0")
            H001623.Text = IIf(Not IsDBNull(Rd!tb1_H0016), String.Format("{0:###,###,###,##0}", Rd!tb1_H0016), "0")
            H001723.Text = IIf(Not IsDBNull(Rd!tb1_H0017), String.Format("{0:##0.0000}", Rd!tb1_H0017), "0")
            H001823.Text = IIf(Not IsDBNull(Rd!tb1_H0018), String.Format("{0:###,###,###,##0}", Rd!tb1_H0018), "0")
            H001923.Text = IIf(Not IsDBNull(Rd!tb1_H0019), String.Format("{0:###,###,###,##0}", Rd!tb1_H0019), "0")
            H000123.Text = IIf(Not IsDBNull(Rd!tb1_H0001), Rd!tb1_H0001, "")
        End If
        If Rd!tb1_DIV = 30 Then
            ' Code 30 gives row 24, the third position of the last group.
            DIV24.Text = IIf(Not IsDBNull(Rd!tb1_DIV), String.Format("{0:00}", Rd!tb1_DIV), "0")
            H001024.Text = IIf(Not IsDBNull(Rd!tb1_H0010), Rd!tb1_H0010, "")
            H001124.Text = IIf(Not IsDBNull(Rd!tb1_H0011), String.Format("{0:###,###,###,##0}", Rd!tb1_H0011), "0")
            H001224.Text = IIf(Not IsDBNull(Rd!tb1_H0012), String.Format("{0:###,###,###,##0}", Rd!tb1_H0012), "0")
            H001324.Text = IIf(Not IsDBNull(Rd!tb1_H0013), String.Format("{0:###,###,###,##0}", Rd!tb1_H0013), "0")
            H001424.Text = IIf(Not IsDBNull(Rd!tb1_H0014), String.Format("{0:###,###,###,##0}", Rd!tb1_H0014), "0")
            H001524.Text = IIf(Not IsDBNull(Rd!tb1_H0015), String.Format("{0:###,###,###,##0}", Rd!tb1_H0015), "0")
            H001624.Text = IIf(Not IsDBNull(Rd!tb1_H0016), String.Format("{0:###,###,###,##0}", Rd!tb1_H0016), "0")
            H001724.Text = IIf(Not IsDBNull(Rd!tb1_H0017), String.Format("{0:##0.0000}", Rd!tb1_H0017), "0")
            H001824.Text = IIf(Not IsDBNull(Rd!tb1_H0018), String.Format("{0:###,###,###,##0}", Rd!tb1_H0018), "0")
            H001924.Text = IIf(Not IsDBNull(Rd!tb1_H0019), String.Format("{0:###,###,###,##0}", Rd!tb1_H0019), "0")
            H000124.Text = IIf(Not IsDBNull(Rd!tb1_H0001), Rd!tb1_H0001, "")
        End If
        If Rd!tb1_DIV = 31 Then
            ' Code 31 gives row 25, the last row of the fourth group without a checkbox.
            DIV25.Text = IIf(Not IsDBNull(Rd!tb1_DIV), String.Format("{0:00}", Rd!tb1_DIV), "0")
            H001025.Text = IIf(Not IsDBNull(Rd!tb1_H0010), Rd!tb1_H0010, "")
            H001125.Text = IIf(Not IsDBNull(Rd!tb1_H0011), String.Format("{0:###,###,###,##0}", Rd!tb1_H0011), "0")
            H001225.Text = IIf(Not IsDBNull(Rd!tb1_H0012), String.Format("{0:###,###,###,##0}", Rd!tb1_H0012), "0")
            H001325.Text = IIf(Not IsDBNull(Rd!tb1_H0013), String.Format("{0:###,###,###,##0}", Rd!tb1_H0013), "0")
            H001425.Text = IIf(Not IsDBNull(Rd!tb1_H0014), String.Format("{0:###,###,###,##0}", Rd!tb1_H0014), "0")
            H001525.Text = IIf(Not IsDBNull(Rd!tb1_H0015), String.Format("{0:###,###,###,##0}", Rd!tb1_H0015), "0")
            H001625.Text = IIf(Not IsDBNull(Rd!tb1_H0016), String.Format("{0:###,###,###,##0}", Rd!tb1_H0016), "0")
            H001725.Text = IIf(Not IsDBNull(Rd!tb1_H0017), String.Format("{0:##0.0000}", Rd!tb1_H0017), "0")
            H001825.Text = IIf(Not IsDBNull(Rd!tb1_H0018), String.Format("{0:###,###,###,##0}", Rd!tb1_H0018), "0")
            H001925.Text = IIf(Not IsDBNull(Rd!tb1_H0019), String.Format("{0:###,###,###,##0}", Rd!tb1_H0019), "0")
            H000125.Text = IIf(Not IsDBNull(Rd!tb1_H0001), Rd!tb1_H0001, "")
        End If
        If Rd!tb1_DIV = 32 Then
            ' Code 32 gives 32 − 6 = 26. Its position is 32 − 27 = 5, so row 26 is the first
            ' checkbox row of the last group.
            DIV26.Text = IIf(Not IsDBNull(Rd!tb1_DIV), String.Format("{0:00}", Rd!tb1_DIV), "0")
            H001026.Text = IIf(Not IsDBNull(Rd!tb1_H0010), Rd!tb1_H0010, "")
            H001126.Text = IIf(Not IsDBNull(Rd!tb1_H0011), String.Format("{0:###,###,###,##0}", Rd!tb1_H0011), "0")
            H001226.Text = IIf(Not IsDBNull(Rd!tb1_H0012), String.Format("{0:###,###,###,##0}", Rd!tb1_H0012), "0")
            H001326.Text = IIf(Not IsDBNull(Rd!tb1_H0013), String.Format("{0:###,###,###,##0}", Rd!tb1_H0013), "0")
            H001426.Text = IIf(Not IsDBNull(Rd!tb1_H0014), String.Format("{0:###,###,###,##0}", Rd!tb1_H0014), "0")
            H001526.Text = IIf(Not IsDBNull(Rd!tb1_H0015), String.Format("{0:###,###,###,##0}", Rd!tb1_H0015), "0")
            H001626.Text = IIf(Not IsDBNull(Rd!tb1_H0016), String.Format("{0:###,###,###,##0}", Rd!tb1_H0016), "0")
            H001726.Text = IIf(Not IsDBNull(Rd!tb1_H0017), String.Format("{0:##0.0000}", Rd!tb1_H0017), "0")
            H001826.Text = IIf(Not IsDBNull(Rd!tb1_H0018), String.Format("{0:###,###,###,##0}", Rd!tb1_H0018), "0")
            H001926.Text = IIf(Not IsDBNull(Rd!tb1_H0019), String.Format("{0:###,###,###,##0}", Rd!tb1_H0019), "0")
            H000126.Text = IIf(Not IsDBNull(Rd!tb1_H0001), Rd!tb1_H0001, "")
            If Trim(H000126.Text) = "" Then
                入力26.Visible = False : 入力26.Checked = False
            Else
                入力26.Checked = If(Not IsDBNull(Rd!tb1_入力フラグ), If(Rd!tb1_入力フラグ = 0, 0, 1), 0)
                If 入力26.Checked Then
                    H001826.ReadOnly = False : H001826.Style.Add("background-color", "#FFFFFF")
                    H001926.ReadOnly = False : H001926.Style.Add("background-color", "#FFFFFF")
                End If
            End If
        End If
        If Rd!tb1_DIV = 33 Then
            ' Code 33 gives row 27, position 6 of the last group.
            DIV27.Text = IIf(Not IsDBNull(Rd!tb1_DIV), String.Format("{0:00}", Rd!tb1_DIV), "0")
            H001027.Text = IIf(Not IsDBNull(Rd!tb1_H0010), Rd!tb1_H0010, "")
            H001127.Text = IIf(Not IsDBNull(Rd!tb1_H0011), String.Format("{0:###,###,###,##0}", Rd!tb1_H0011), "0")
            H001227.Text = IIf(Not IsDBNull(Rd!tb1_H0012), String.Format("{0:###,###,###,##0}", Rd!tb1_H0012), "0")
            H001327.Text = IIf(Not IsDBNull(Rd!tb1_H0013), String.Format("{0:###,###,###,##0}", Rd!tb1_H0013), "0")
            H001427.Text = IIf(Not IsDBNull(Rd!tb1_H0014), String.Format("{0:###,###,###,##0}", Rd!tb1_H0014), "0")
            H001527.Text = IIf(Not IsDBNull(Rd!tb1_H0015), String.Format("{0:###,###,###,##0}", Rd!tb1_H0015), "0")
            H001627.Text = IIf(Not IsDBNull(Rd!tb1_H0016), String.Format("{0:###,###,###,##0}", Rd!tb1_H0016), "0")
            H001727.Text = IIf(Not IsDBNull(Rd!tb1_H0017), String.Format("{0:##0.0000}", Rd!tb1_H0017), "0")
            H001827.Text = IIf(Not IsDBNull(Rd!tb1_H0018), String.Format("{0:###,###,###,##0}", Rd!tb1_H0018), "0")
            H001927.Text = IIf(Not IsDBNull(Rd!tb1_H0019), String.Format("{0:###,###,###,##0}", Rd!tb1_H0019), "0")
            H000127.Text = IIf(Not IsDBNull(Rd!tb1_H0001), Rd!tb1_H0001, "")
            If Trim(H000127.Text) = "" Then
                入力27.Visible = False : 入力27.Checked = False
            Else
                入力27.Checked = If(Not IsDBNull(Rd!tb1_入力フラグ), If(Rd!tb1_入力フラグ = 0, 0, 1), 0)
                If 入力27.Checked Then
                    H001827.ReadOnly = False : H001827.Style.Add("background-color", "#FFFFFF")
                    H001927.ReadOnly = False : H001927.Style.Add("background-color", "#FFFFFF")
                End If
            End If
        End If
        ' Code 34 is the last code mapped. A row with any unmapped code, or a code above 34,
        ' changes no row control but still passes through the label and session steps below.
        If Rd!tb1_DIV = 34 Then
            ' Code 34 gives 34 − 6 = 28, the last control row, so DIV28 shows "34". It is the
            ' largest code the formula maps in this method.
            DIV28.Text = IIf(Not IsDBNull(Rd!tb1_DIV), String.Format("{0:00}", Rd!tb1_DIV), "0")
            H001028.Text = IIf(Not IsDBNull(Rd!tb1_H0010), Rd!tb1_H0010, "")
            H001128.Text = IIf(Not IsDBNull(Rd!tb1_H0011), String.Format("{0:###,###,###,##0}", Rd!tb1_H0011), "0")
            H001228.Text = IIf(Not IsDBNull(Rd!tb1_H0012), String.Format("{0:###,###,###,##0}", Rd!tb1_H0012), "0")
            H001328.Text = IIf(Not IsDBNull(Rd!tb1_H0013), String.Format("{0:###,###,###,##0}", Rd!tb1_H0013), "0")
            H001428.Text = IIf(Not IsDBNull(Rd!tb1_H0014), String.Format("{0:###,###,###,##0}", Rd!tb1_H0014), "0")
            H001528.Text = IIf(Not IsDBNull(Rd!tb1_H0015), String.Format("{0:###,###,###,##0}", Rd!tb1_H0015), "0")
            H001628.Text = IIf(Not IsDBNull(Rd!tb1_H0016), String.Format("{0:###,###,###,##0}", Rd!tb1_H0016), "0")
            H001728.Text = IIf(Not IsDBNull(Rd!tb1_H0017), String.Format("{0:##0.0000}", Rd!tb1_H0017), "0")
            H001828.Text = IIf(Not IsDBNull(Rd!tb1_H0018), String.Format("{0:###,###,###,##0}", Rd!tb1_H0018), "0")
            H001928.Text = IIf(Not IsDBNull(Rd!tb1_H0019), String.Format("{0:###,###,###,##0}", Rd!tb1_H0019), "0")
            H000128.Text = IIf(Not IsDBNull(Rd!tb1_H0001), Rd!tb1_H0001, "")
            ' This is the last of the twelve Trim tests: rows 05–07, 12–14, 19–21 and 26–28, three
            ' per group.
            If Trim(H000128.Text) = "" Then
                入力28.Visible = False : 入力28.Checked = False
            Else
                入力28.Checked = If(Not IsDBNull(Rd!tb1_入力フラグ), If(Rd!tb1_入力フラグ = 0, 0, 1), 0)
                If 入力28.Checked Then
                    ' After the row 28 unlock, this row's work is done and control passes to the
                    ' label and session steps that follow the blocks.
                    H001828.ReadOnly = False : H001828.Style.Add("background-color", "#FFFFFF")
                    H001928.ReadOnly = False : H001928.Style.Add("background-color", "#FFFFFF")
                End If
            End If
        End If

        ' This step runs on every call, whatever the DIV. NENDO.Text must parse as a date in the
        ' current culture, or Date.Parse throws. The string on the right is converted to a date
        ' for the comparison, so the test holds only when NENDO gives exactly 2019/01/01 with no
        ' time part. Only in that case is the closing year taken from a date five months later.
        ' For every other value, both years come from the same date.
        If Date.Parse(NENDO.Text) = "2019/01/01" Then
            ' The month text is fixed: the label always reads from March to October, and only the
            ' two year parts vary. GetWareki receives an eight-digit yyyyMMdd string, for example
            ' 20190101 for the start here. DateAdd with "M" adds calendar months, so the end is
            ' built from 20190601.
            Text004.Text = "(新規分/未就学児分)<" & cm.GetWareki(Date.Parse(NENDO.Text).ToString("yyyyMMdd")) & "年 3月から" & cm.GetWareki(DateAdd("M", 5, Date.Parse(NENDO.Text)).ToString("yyyyMMdd")) & "年10月までにかかる分>"
        Else
            ' Both calls get the same date, so outside the case above the start and end year parts
            ' of the label are always equal.
            Text004.Text = "(新規分/未就学児分)<" & cm.GetWareki(Date.Parse(NENDO.Text).ToString("yyyyMMdd")) & "年 3月から" & cm.GetWareki(Date.Parse(NENDO.Text).ToString("yyyyMMdd")) & "年10月までにかかる分>"
        End If

        ' Whatever gupdchk holds when this line runs is stored under "UpdChk", whether or not the
        ' current row set it.
        Session("UpdChk") = gupdchk
        ' Every path that does not throw returns True. The return value never signals that a row
        ' matched no block.
        Return True
    End Function

End Class
