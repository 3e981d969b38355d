' Copies one database row into the page's text boxes and then sets which input boxes may be
' edited. Gamen_Set reads the current row of an OdbcDataReader, formats each tb1_ column into the
' matching control, writes year captions from gﾈﾝﾄﾞ, and unlocks some input boxes when their
' paired value is not "0". Finally it stores the row's tb1_UPDCHK value in the gupdchk array and
' puts that array in session. The caller must have called Read on the reader so it sits on a row,
' because every column is read by name from that row.
Imports System.Data.Odbc


Partial Public Class H12画
    Inherits System.Web.UI.Page

    '画面展開
    Private Function Gamen_Set(ByVal Rd As OdbcDataReader) As Boolean

        ' Each line uses the same pattern: a DBNull column shows "0", and anything else is
        ' formatted. IIf evaluates both branches, so String.Format also runs on DBNull, but that
        ' only yields an empty string that is then discarded. A column name absent from the
        ' reader's result set throws IndexOutOfRangeException, which stops the method before any
        ' later control is filled.
        H0902.Text = IIf(IsDBNull(Rd("tb1_H0902")) = False, String.Format("{0:0}", Rd("tb1_H0902")), "0")
        H0903.Text = IIf(IsDBNull(Rd("tb1_H0903")) = False, String.Format("{0:0}", Rd("tb1_H0903")), "0")
        H0905.Text = IIf(IsDBNull(Rd("tb1_H0905")) = False, String.Format("{0:0}", Rd("tb1_H0905")), "0")
        H0910.Text = IIf(IsDBNull(Rd("tb1_H0910")) = False, String.Format("{0:0}", Rd("tb1_H0910")), "0")
        H0906.Text = IIf(IsDBNull(Rd("tb1_H0906")) = False, String.Format("{0:0}", Rd("tb1_H0906")), "0")
        ' The "{0:0}" format rounds to a whole number with no grouping, for example 12.6 gives
        ' "13". These six values, with H0909 and H0911, are the ones compared with "0" further
        ' down, so a stored 0.4 prints "0" and leaves its paired box locked.
        H0901.Text = IIf(IsDBNull(Rd("tb1_H0901")) = False, String.Format("{0:0}", Rd("tb1_H0901")), "0")

        ' The "###,###,###,##0" pattern inserts group separators and drops any fraction, for
        ' example 1234567.8 gives "1,234,568". The final 0 makes zero print as "0" rather than an
        ' empty string.
        H0011.Text = IIf(IsDBNull(Rd("tb1_H0011")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0011")), "0")
        H0012.Text = IIf(IsDBNull(Rd("tb1_H0012")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0012")), "0")
        H0013.Text = IIf(IsDBNull(Rd("tb1_H0013")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0013")), "0")
        H0909.Text = IIf(IsDBNull(Rd("tb1_H0909")) = False, String.Format("{0:0}", Rd("tb1_H0909")), "0")
        H0911.Text = IIf(IsDBNull(Rd("tb1_H0911")) = False, String.Format("{0:0}", Rd("tb1_H0911")), "0")

        H0021.Text = IIf(IsDBNull(Rd("tb1_H0021")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0021")), "0")
        H0022.Text = IIf(IsDBNull(Rd("tb1_H0022")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0022")), "0")
        H0023.Text = IIf(IsDBNull(Rd("tb1_H0023")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0023")), "0")
        H0031.Text = IIf(IsDBNull(Rd("tb1_H0031")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0031")), "0")
        H0032.Text = IIf(IsDBNull(Rd("tb1_H0032")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0032")), "0")
        H0033.Text = IIf(IsDBNull(Rd("tb1_H0033")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0033")), "0")

        ' The "#0.0" pattern keeps one decimal, for example 12.34 gives "12.3" and 0.5 gives
        ' "0.5". A null, however, shows "0", not "0.0", so these boxes can hold either form.
        H0214.Text = IIf(IsDBNull(Rd("tb1_H0214")) = False, String.Format("{0:#0.0}", Rd("tb1_H0214")), "0")
        H0219.Text = IIf(IsDBNull(Rd("tb1_H0219")) = False, String.Format("{0:#0.0}", Rd("tb1_H0219")), "0")
        H0216.Text = IIf(IsDBNull(Rd("tb1_H0216")) = False, String.Format("{0:#0.0}", Rd("tb1_H0216")), "0")
        H0218.Text = IIf(IsDBNull(Rd("tb1_H0218")) = False, String.Format("{0:#0.0}", Rd("tb1_H0218")), "0")
        H0223.Text = IIf(IsDBNull(Rd("tb1_H0223")) = False, String.Format("{0:#0.0}", Rd("tb1_H0223")), "0")
        H0228.Text = IIf(IsDBNull(Rd("tb1_H0228")) = False, String.Format("{0:#0.0}", Rd("tb1_H0228")), "0")
        H0224.Text = IIf(IsDBNull(Rd("tb1_H0224")) = False, String.Format("{0:#0.0}", Rd("tb1_H0224")), "0")
        H0227.Text = IIf(IsDBNull(Rd("tb1_H0227")) = False, String.Format("{0:#0.0}", Rd("tb1_H0227")), "0")

        H0041.Text = IIf(IsDBNull(Rd("tb1_H0041")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0041")), "0")
        H0046.Text = IIf(IsDBNull(Rd("tb1_H0046")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0046")), "0")
        H0047.Text = IIf(IsDBNull(Rd("tb1_H0047")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0047")), "0")
        H0042.Text = IIf(IsDBNull(Rd("tb1_H0042")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0042")), "0")

        H0081.Text = IIf(IsDBNull(Rd("tb1_H0081")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0081")), "0")
        H0086.Text = IIf(IsDBNull(Rd("tb1_H0086")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0086")), "0")
        H0087.Text = IIf(IsDBNull(Rd("tb1_H0087")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0087")), "0")
        H0082.Text = IIf(IsDBNull(Rd("tb1_H0082")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0082")), "0")

        H0241.Text = IIf(IsDBNull(Rd("tb1_H0241")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0241")), "0")
        H0246.Text = IIf(IsDBNull(Rd("tb1_H0246")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0246")), "0")
        H0247.Text = IIf(IsDBNull(Rd("tb1_H0247")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0247")), "0")
        H0242.Text = IIf(IsDBNull(Rd("tb1_H0242")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0242")), "0")

        ' H0093, H0053, H0173 and H0143 each lead their group with the one-decimal format, while
        ' the remaining fields in the group use the grouped integer format.
        H0093.Text = IIf(IsDBNull(Rd("tb1_H0093")) = False, String.Format("{0:#0.0}", Rd("tb1_H0093")), "0")
        H0091.Text = IIf(IsDBNull(Rd("tb1_H0091")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0091")), "0")
        H0092.Text = IIf(IsDBNull(Rd("tb1_H0092")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0092")), "0")
        H0094.Text = IIf(IsDBNull(Rd("tb1_H0094")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0094")), "0")
        H0095.Text = IIf(IsDBNull(Rd("tb1_H0095")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0095")), "0")

        H0053.Text = IIf(IsDBNull(Rd("tb1_H0053")) = False, String.Format("{0:#0.0}", Rd("tb1_H0053")), "0")
        H0051.Text = IIf(IsDBNull(Rd("tb1_H0051")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0051")), "0")
        H0052.Text = IIf(IsDBNull(Rd("tb1_H0052")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0052")), "0")
        H0054.Text = IIf(IsDBNull(Rd("tb1_H0054")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0054")), "0")
        H0055.Text = IIf(IsDBNull(Rd("tb1_H0055")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0055")), "0")

        H0061.Text = IIf(IsDBNull(Rd("tb1_H0061")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0061")), "0")
        H0062.Text = IIf(IsDBNull(Rd("tb1_H0062")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0062")), "0")
        H0064.Text = IIf(IsDBNull(Rd("tb1_H0064")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0064")), "0")
        H0065.Text = IIf(IsDBNull(Rd("tb1_H0065")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0065")), "0")

        H0151.Text = IIf(IsDBNull(Rd("tb1_H0151")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0151")), "0")
        H0152.Text = IIf(IsDBNull(Rd("tb1_H0152")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0152")), "0")

        H0211.Text = IIf(IsDBNull(Rd("tb1_H0211")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0211")), "0")
        H0212.Text = IIf(IsDBNull(Rd("tb1_H0212")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0212")), "0")

        H0173.Text = IIf(IsDBNull(Rd("tb1_H0173")) = False, String.Format("{0:#0.0}", Rd("tb1_H0173")), "0")
        H0171.Text = IIf(IsDBNull(Rd("tb1_H0171")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0171")), "0")
        H0172.Text = IIf(IsDBNull(Rd("tb1_H0172")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0172")), "0")
        H0174.Text = IIf(IsDBNull(Rd("tb1_H0174")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0174")), "0")
        H0175.Text = IIf(IsDBNull(Rd("tb1_H0175")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0175")), "0")

        H0143.Text = IIf(IsDBNull(Rd("tb1_H0143")) = False, String.Format("{0:#0.0}", Rd("tb1_H0143")), "0")
        H0144.Text = IIf(IsDBNull(Rd("tb1_H0144")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0144")), "0")

        H0121.Text = IIf(IsDBNull(Rd("tb1_H0121")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0121")), "0")
        H0122.Text = IIf(IsDBNull(Rd("tb1_H0122")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0122")), "0")

        H0131.Text = IIf(IsDBNull(Rd("tb1_H0131")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0131")), "0")
        H0132.Text = IIf(IsDBNull(Rd("tb1_H0132")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0132")), "0")

        H0141.Text = IIf(IsDBNull(Rd("tb1_H0141")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0141")), "0")
        H0142.Text = IIf(IsDBNull(Rd("tb1_H0142")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0142")), "0")
        H0145.Text = IIf(IsDBNull(Rd("tb1_H0145")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0145")), "0")

        H0251.Text = IIf(IsDBNull(Rd("tb1_H0251")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0251")), "0")
        H0252.Text = IIf(IsDBNull(Rd("tb1_H0252")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0252")), "0")

        H0261.Text = IIf(IsDBNull(Rd("tb1_H0261")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0261")), "0")
        H0262.Text = IIf(IsDBNull(Rd("tb1_H0262")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0262")), "0")

        H0271.Text = IIf(IsDBNull(Rd("tb1_H0271")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0271")), "0")
        H0272.Text = IIf(IsDBNull(Rd("tb1_H0272")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0272")), "0")
        H0275.Text = IIf(IsDBNull(Rd("tb1_H0275")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0275")), "0")

        '2019.03.12 和暦変換 
        Text001.Text = cm.GetWareki(gﾈﾝﾄﾞ.ToString("yyyyMMdd")) + "年度　従来分"
        ' Each caption passes gﾈﾝﾄﾞ as an eight-digit yyyyMMdd string to cm.GetWareki and appends
        ' a fixed suffix. Text001 to Text004 use the same year.
        Text002.Text = cm.GetWareki(gﾈﾝﾄﾞ.ToString("yyyyMMdd")) + "年度"
        Text003.Text = cm.GetWareki(gﾈﾝﾄﾞ.ToString("yyyyMMdd")) + "年度"
        Text004.Text = cm.GetWareki(gﾈﾝﾄﾞ.ToString("yyyyMMdd")) + "年度"
        ' DateAdd with "yyyy" and -2 moves back two calendar years and keeps the month and day.
        ' For example, a date in year Y becomes the same month and day in Y-2. A 29 February
        ' becomes 28 February, because DateAdd clamps to the last valid day of the month.
        Text005.Text = cm.GetWareki(DateAdd("yyyy", -2, gﾈﾝﾄﾞ).ToString("yyyyMMdd")) + "年度　従来分"
        Text006.Text = cm.GetWareki(DateAdd("yyyy", -2, gﾈﾝﾄﾞ).ToString("yyyyMMdd")) + "年度"
        Text007.Text = cm.GetWareki(DateAdd("yyyy", -2, gﾈﾝﾄﾞ).ToString("yyyyMMdd")) + "年度"
        Text008.Text = cm.GetWareki(DateAdd("yyyy", -2, gﾈﾝﾄﾞ).ToString("yyyyMMdd")) + "年度"

        ' The eight blocks that follow each pair a value box with an input box: H0901 with H0224,
        ' H0902 with H0214, H0903 with H0216, H0905 with H0218, H0906 with H0223, H0909 with
        ' H0227, H0910 with H0219, and H0911 with H0228. The test compares formatted text, so a
        ' null and any value under 0.5 both read as "0", while a negative value such as -1 unlocks
        ' the box.
        If H0901.Text <> "0" Then
            ' The method only sets ReadOnly to False and never sets it back to True. Whether a box
            ' whose test fails ends up locked therefore depends on the state it already had before
            ' this call.
            H0224.ReadOnly = False
            H0224.BackColor = System.Drawing.Color.White
        End If

        'H0902	収入額調定額 微増減見込計 A
        If H0902.Text <> "0" Then
            H0214.ReadOnly = False
            H0214.BackColor = System.Drawing.Color.White
        End If

        If H0903.Text <> "0" Then
            H0216.ReadOnly = False
            H0216.BackColor = System.Drawing.Color.White
        End If

        If H0905.Text <> "0" Then
            H0218.ReadOnly = False
            H0218.BackColor = System.Drawing.Color.White
        End If

        If H0906.Text <> "0" Then
            H0223.ReadOnly = False
            H0223.BackColor = System.Drawing.Color.White
        End If

        ' H0909 and H0911 were formatted with "{0:0}" in the H0011 group above, so the same
        ' rounding rule applies to them.
        If H0909.Text <> "0" Then
            H0227.ReadOnly = False
            H0227.BackColor = System.Drawing.Color.White
        End If

        If H0910.Text <> "0" Then
            H0219.ReadOnly = False
            H0219.BackColor = System.Drawing.Color.White
        End If

        If H0911.Text <> "0" Then
            H0228.ReadOnly = False
            H0228.BackColor = System.Drawing.Color.White
        End If

        ' Element 0 is cleared and element 1 receives the row's tb1_UPDCHK value with no DBNull
        ' check, unlike every display field above.
        gupdchk(0) = ""
        gupdchk(1) = Rd("tb1_UPDCHK")
        ' The array itself is placed in session under "UpdChk". Later requests in the same session
        ' read it back from there, not from the page controls.
        Session("UpdChk") = gupdchk

        ' Every path in the shown code that reaches this line returns True. A failure inside the
        ' method surfaces as an exception, not as a False result.
        Return True

    End Function
End Class
