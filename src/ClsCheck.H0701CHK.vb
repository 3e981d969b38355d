' Runs one joined query for the year and TCD held in shared fields, and turns each returned row
' into a block of checks appended to the shared two-dimensional array HJERRW. Each row gets a
' fresh column, numbered by incrementing the shared counter OUTCNT. In that column each check k
' fills four slots: a code at 7+k, the figure as reported at 87+k, the figure it should match at
' 167+k, and a ○/× mark at 247+k. Expected figures come either from optional joined tables or from
' a fixed ratio total of 1. Option Strict Off lets reader values, which are Object, be added and
' compared through late binding.
Option Strict Off
Imports System.Data.SqlClient
Imports SELNETIX.ClsComFunc

Partial Public Class ClsCheck

    '19_09_07
    Public Function H0701CHK(ByVal g選択 As Integer) As Boolean
        '給与の内訳（総額－旅費以外（手当含む・返納金は除く）－法定福利費）
        Dim MyReader2 As System.Data.Odbc.OdbcDataReader = Nothing
        Dim SqlSelect As String = ""
        Dim NendoWk As Date
        Dim wkRec() As String
        Dim PatCnt As Integer
        ' Each work variable is named after the reported column it is checked against. The first
        ' digit is the group, 1 to 4, and the rest is the column suffix, so Wk3181 is compared
        ' with tb2_H3181.
        Dim Wk1181 As Decimal
        Dim Wk1183 As Decimal
        Dim Wk1191 As Decimal
        Dim Wk1021 As Decimal
        Dim Wk1031 As Decimal
        Dim Wk1171 As Decimal
        Dim Wk2181 As Decimal
        Dim Wk2183 As Decimal
        Dim Wk2191 As Decimal
        Dim Wk2042 As Decimal
        Dim Wk2021 As Decimal
        Dim Wk2031 As Decimal
        Dim Wk2171 As Decimal
        Dim Wk2171B As Decimal
        Dim Wk3181 As Decimal
        Dim Wk3183 As Decimal
        Dim Wk3191 As Decimal
        Dim Wk3021 As Decimal
        Dim Wk3031 As Decimal
        Dim Wk3171 As Decimal
        Dim Wk4181 As Decimal
        Dim Wk4183 As Decimal
        Dim Wk4191 As Decimal
        Dim Wk4021 As Decimal
        Dim Wk4031 As Decimal
        Dim Wk4171 As Decimal


        ' Every selected column is aliased with its table prefix, such as tb1_H1181. The reader
        ' below looks values up by these alias strings, so renaming an alias here means changing
        ' every lookup that uses it.
        SqlSelect = "SELECT "
        SqlSelect += " tb1.NENDO As tb1_NENDO"
        SqlSelect += ", tb1.TUKI As tb1_TUKI"
        SqlSelect += ", tb1.TCD As tb1_TCD"
        SqlSelect += ", tb1.HCD As tb1_HCD"
        SqlSelect += ", tb1.H1181 As tb1_H1181"
        SqlSelect += ", tb1.H1183 As tb1_H1183"
        SqlSelect += ", tb1.H1022 As tb1_H1022"
        SqlSelect += ", tb1.H1032 As tb1_H1032"
        ' Adds the nine H1042xx parts into one share column, which the EH07104 ratio check adds to
        ' H1022 and H1032. The tb2 sums for groups 3 and 4 add only seven parts each.
        SqlSelect += ", tb1.H104201+tb1.H104202+tb1.H104203+tb1.H104204+tb1.H104205+tb1.H104206+tb1.H104207+tb1.H104208+tb1.H104209 As tb1_H1042"
        SqlSelect += ", tb1.H1021 As tb1_H1021"
        SqlSelect += ", tb1.H1031 As tb1_H1031"
        SqlSelect += ", tb1.H1171 As tb1_H1171"
        SqlSelect += ", tb1.H2181 As tb1_H2181"
        SqlSelect += ", tb1.H2183 As tb1_H2183"
        SqlSelect += ", tb1.H2022 As tb1_H2022"
        SqlSelect += ", tb1.H2032 As tb1_H2032"
        SqlSelect += ", tb1.H204201+tb1.H204202+tb1.H204203+tb1.H204204+tb1.H204205+tb1.H204206+tb1.H204207+tb1.H204208+tb1.H204209 As tb1_H2042"
        SqlSelect += ", tb1.H2021 As tb1_H2021"
        SqlSelect += ", tb1.H2031 As tb1_H2031"
        SqlSelect += ", tb1.H2171 As tb1_H2171"
        SqlSelect += ", tb2.H1191 As tb2_H1191"
        SqlSelect += ", tb2.H2191 As tb2_H2191"
        SqlSelect += ", tb2.H3181 As tb2_H3181"
        SqlSelect += ", tb2.H3183 As tb2_H3183"
        SqlSelect += ", tb2.H3191 As tb2_H3191"
        SqlSelect += ", tb2.H3022 As tb2_H3022"
        SqlSelect += ", tb2.H3032 As tb2_H3032"
        SqlSelect += ", tb2.H304201+tb2.H304202+tb2.H304203+tb2.H304204+tb2.H304205+tb2.H304206+tb2.H304207 As tb2_H3042"
        SqlSelect += ", tb2.H3021 As tb2_H3021"
        SqlSelect += ", tb2.H3031 As tb2_H3031"
        SqlSelect += ", tb2.H3171 As tb2_H3171"
        SqlSelect += ", tb2.H4181 As tb2_H4181"
        SqlSelect += ", tb2.H4183 As tb2_H4183"
        SqlSelect += ", tb2.H4191 As tb2_H4191"
        SqlSelect += ", tb2.H4022 As tb2_H4022"
        SqlSelect += ", tb2.H4032 As tb2_H4032"
        SqlSelect += ", tb2.H404201+tb2.H404202+tb2.H404203+tb2.H404204+tb2.H404205+tb2.H404206+tb2.H404207 As tb2_H4042"
        SqlSelect += ", tb2.H4021 As tb2_H4021"
        SqlSelect += ", tb2.H4031 As tb2_H4031"
        SqlSelect += ", tb2.H4171 As tb2_H4171"
        SqlSelect += ", tb3.H0052 As tb3_H0052"
        SqlSelect += ", tb3.H0074 As tb3_H0074"
        SqlSelect += ", tb3.H0351 As tb3_H0351"
        SqlSelect += ", tb3.H0112 As tb3_H0112"
        SqlSelect += ", tb3.H0184 As tb3_H0184"
        SqlSelect += ", tb3.H0352 As tb3_H0352"
        SqlSelect += ", tb3.H0212 As tb3_H0212"
        SqlSelect += ", tb3.H0284 As tb3_H0284"
        SqlSelect += ", tb3.H0353 As tb3_H0353"
        SqlSelect += ", tb3.H0292 As tb3_H0292"
        SqlSelect += ", tb3.H0314 As tb3_H0314"
        SqlSelect += ", tb3.H0354 As tb3_H0354"
        ' Each difference pairs a column ending in 1 with one ending in 4, giving a net figure.
        ' For example, H0011=500, H0014=100 and H0071=200 with the rest at 0 gives 600. Under
        ' standard SQL, a NULL in any single term makes the whole expression NULL, so the reader
        ' sees DBNull and the slot stays "0".
        SqlSelect += ", tb4.H0011-tb4.H0014+tb4.H0071-tb4.H0074+tb4.H0171-tb4.H0174 As tb4_H0011W"
        SqlSelect += ", tb4.H0031-tb4.H0034+tb4.H0051-tb4.H0054+tb4.H0091-tb4.H0094+tb4.H0111-tb4.H0114+tb4.H0161-tb4.H0164 As tb4_H0031W"
        SqlSelect += ", tb5.H1501-tb5.H1504+tb5.H2501-tb5.H2504+tb5.H3501-tb5.H3504+tb5.H4501-tb5.H4504 As tb5_H1501W"
        SqlSelect += ", tb6.H204201+tb6.H204202+tb6.H204203+tb6.H204204+tb6.H204205+tb6.H204206+tb6.H204207+tb6.H204208+tb6.H204209 As tb6_H2042"
        SqlSelect += ", tb6.H2171 As tb6_H2171"
        SqlSelect += ", tb7.H0011-tb7.H0014+tb7.H0071-tb7.H0074+tb7.H0171-tb7.H0174 As tb7_H0011W"
        SqlSelect += ", tb7.H0031-tb7.H0034+tb7.H0051-tb7.H0054+tb7.H0091-tb7.H0094+tb7.H0111-tb7.H0114+tb7.H0161-tb7.H0164 As tb7_H0031W"
        SqlSelect += ", tb8.H1501-tb8.H1504+tb8.H2501-tb8.H2504+tb8.H3501-tb8.H3504+tb8.H4501-tb8.H4504 As tb8_H1501W"
        SqlSelect += ", tb9.H1501-tb9.H1504+tb9.H2501-tb9.H2504+tb9.H3501-tb9.H3504+tb9.H4501-tb9.H4504 As tb9_H1501W"
        SqlSelect += ", tb10.H0011-tb10.H0014+tb10.H0071-tb10.H0074+tb10.H0171-tb10.H0174 As tb10_H0011W"
        SqlSelect += ", tb10.H0031-tb10.H0034+tb10.H0051-tb10.H0054+tb10.H0091-tb10.H0094+tb10.H0111-tb10.H0114+tb10.H0161-tb10.H0164 As tb10_H0031W"
        SqlSelect += ", tb11.H1141-tb11.H1144+tb11.H2141-tb11.H2144+tb11.H3141-tb11.H3144+tb11.H4141-tb11.H4144 As tb11_H1141W"
        SqlSelect += ", tb12.H0011-tb12.H0014+tb12.H0071-tb12.H0074+tb12.H0171-tb12.H0174 As tb12_H0011W"
        SqlSelect += ", tb12.H0031-tb12.H0034+tb12.H0051-tb12.H0054+tb12.H0091-tb12.H0094+tb12.H0111-tb12.H0114+tb12.H0161-tb12.H0164 As tb12_H0031W"
        SqlSelect += ", tb13.H1141-tb13.H1144+tb13.H2141-tb13.H2144+tb13.H3141-tb13.H3144+tb13.H4141-tb13.H4144 As tb13_H1141W"

        ' tb1 drives the query. The LEFT JOINs keep a tb1 row even when tb3 to tb13 have no match,
        ' leaving those columns NULL. All joins match on NENDO, TCD and HCD.
        SqlSelect += " FROM HENY08011 As tb1 "
        SqlSelect += " LEFT JOIN HENY071 As tb3"
        SqlSelect += " ON(tb3.NENDO=tb1.NENDO AND tb3.TCD=tb1.TCD AND tb3.HCD=tb1.HCD)"
        SqlSelect += " LEFT JOIN HENY091 As tb4"
        SqlSelect += " ON(tb4.NENDO=tb1.NENDO AND tb4.TCD=tb1.TCD AND tb4.HCD=tb1.HCD)"
        SqlSelect += " LEFT JOIN HENY09F12 As tb5"
        SqlSelect += " ON(tb5.NENDO=tb1.NENDO AND tb5.TCD=tb1.TCD AND tb5.HCD=tb1.HCD)"
        SqlSelect += " LEFT JOIN HENY08011A As tb6"
        SqlSelect += " ON(tb6.NENDO=tb1.NENDO AND tb6.TCD=tb1.TCD AND tb6.HCD=tb1.HCD)"
        SqlSelect += " LEFT JOIN HENY0912 As tb7"
        SqlSelect += " ON(tb7.NENDO=tb1.NENDO AND tb7.TCD=tb1.TCD AND tb7.HCD=tb1.HCD)"
        SqlSelect += " LEFT JOIN HENY09F22 As tb8"
        SqlSelect += " ON(tb8.NENDO=tb1.NENDO AND tb8.TCD=tb1.TCD AND tb8.HCD=tb1.HCD)"
        SqlSelect += " LEFT JOIN HENY092F22 As tb9"
        SqlSelect += " ON(tb9.NENDO=tb1.NENDO AND tb9.TCD=tb1.TCD AND tb9.HCD=tb1.HCD)"
        SqlSelect += " LEFT JOIN HENY0913 As tb10"
        SqlSelect += " ON(tb10.NENDO=tb1.NENDO AND tb10.TCD=tb1.TCD AND tb10.HCD=tb1.HCD)"
        SqlSelect += " LEFT JOIN HENY09F32 As tb11"
        SqlSelect += " ON(tb11.NENDO=tb1.NENDO AND tb11.TCD=tb1.TCD AND tb11.HCD=tb1.HCD)"
        SqlSelect += " LEFT JOIN HENY0914 As tb12"
        SqlSelect += " ON(tb12.NENDO=tb1.NENDO AND tb12.TCD=tb1.TCD AND tb12.HCD=tb1.HCD)"
        SqlSelect += " LEFT JOIN HENY09F42 As tb13"
        SqlSelect += " ON(tb13.NENDO=tb1.NENDO AND tb13.TCD=tb1.TCD AND tb13.HCD=tb1.HCD)"

        ' Unlike the other tables, tb2 is joined with INNER JOIN. A tb1 row with no tb2 row for
        ' the same year, TCD and HCD is therefore dropped and produces no output column.
        SqlSelect += " INNER JOIN HENY08012 As tb2 On tb1.NENDO =  tb2.NENDO AND tb1.TCD =  tb2.TCD AND tb1.HCD =  tb2.HCD"

        ' g選択 is written into the SQL as a literal, so one branch becomes constant. With 0, the
        ' test "0=0" keeps only the HCD in the shared field. With 1, it keeps every HCD whose SEL
        ' in 保険者マスタ is 1. Any other value matches neither branch and returns no rows. In every
        ' case HCD must also lie from 300 to 887.
        SqlSelect += " where tb1.NENDO='" & gﾈﾝﾄﾞ & "' AND tb1.TCD=" & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString &
            " AND ((tb1.HCD=" & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & " AND " & g選択 & "=0 " &
            "OR (select SEL from 保険者マスタ where TCD=tb1.TCD AND HCD=tb1.HCD)=1 AND " & g選択 & "=1)) AND tb1.HCD between 300 AND 887 "

        ' Exceptions are rethrown, so the assignment of True below is the only result a caller
        ' ever receives. Failure shows up as an exception, not as False.
        H0701CHK = False
        Try
            MyReader2 = dbj.ExecuteSql2(SqlSelect)
            ' With no rows, nothing is appended: OUTCNT and HJERRW stay as they were, and the
            ' function still returns True.
            If MyReader2.HasRows Then
                Do While MyReader2.Read
                    NendoWk = MyReader2("tb1_NENDO")
                    ' The slots are reset to "0" for every row. Without this, a NULL in this row
                    ' would leave behind the previous row's value for the same slot. Slots 0 to 26
                    ' are filled below.
                    ReDim wkRec(27)
                    For PatCnt = 0 To 27
                        wkRec(PatCnt) = "0"
                    Next
                    If MyReader2.HasRows Then

                        ' Slots 0 to 11 come from tb3, three per group, in group order 1 to 4.
                        ' They become the expected values for the 181, 183 and 191 checks of each
                        ' group.
                        If IsDBNull(MyReader2("tb3_H0052")) = False Then
                            wkRec(0) = MyReader2("tb3_H0052")
                        End If
                        If IsDBNull(MyReader2("tb3_H0074")) = False Then
                            wkRec(1) = MyReader2("tb3_H0074")
                        End If
                        If IsDBNull(MyReader2("tb3_H0351")) = False Then
                            wkRec(2) = MyReader2("tb3_H0351")
                        End If
                        If IsDBNull(MyReader2("tb3_H0112")) = False Then
                            wkRec(3) = MyReader2("tb3_H0112")
                        End If
                        If IsDBNull(MyReader2("tb3_H0184")) = False Then
                            wkRec(4) = MyReader2("tb3_H0184")
                        End If
                        If IsDBNull(MyReader2("tb3_H0352")) = False Then
                            wkRec(5) = MyReader2("tb3_H0352")
                        End If
                        If IsDBNull(MyReader2("tb3_H0212")) = False Then
                            wkRec(6) = MyReader2("tb3_H0212")
                        End If
                        If IsDBNull(MyReader2("tb3_H0284")) = False Then
                            wkRec(7) = MyReader2("tb3_H0284")
                        End If
                        If IsDBNull(MyReader2("tb3_H0353")) = False Then
                            wkRec(8) = MyReader2("tb3_H0353")
                        End If
                        If IsDBNull(MyReader2("tb3_H0292")) = False Then
                            wkRec(9) = MyReader2("tb3_H0292")
                        End If
                        If IsDBNull(MyReader2("tb3_H0314")) = False Then
                            wkRec(10) = MyReader2("tb3_H0314")
                        End If
                        If IsDBNull(MyReader2("tb3_H0354")) = False Then
                            wkRec(11) = MyReader2("tb3_H0354")
                        End If

                        ' Slots 12 to 26 hold the net or summed figures from tb4 to tb13, in the
                        ' order the later Wk assignments read them.
                        If IsDBNull(MyReader2("tb4_H0011W")) = False Then
                            wkRec(12) = MyReader2("tb4_H0011W")
                        End If

                        If IsDBNull(MyReader2("tb4_H0031W")) = False Then
                            wkRec(13) = MyReader2("tb4_H0031W")
                        End If
                        If IsDBNull(MyReader2("tb5_H1501W")) = False Then
                            wkRec(14) = MyReader2("tb5_H1501W")
                        End If
                        If IsDBNull(MyReader2("tb6_H2042")) = False Then
                            wkRec(15) = MyReader2("tb6_H2042")
                        End If
                        If IsDBNull(MyReader2("tb6_H2171")) = False Then
                            wkRec(16) = MyReader2("tb6_H2171")
                        End If
                        If IsDBNull(MyReader2("tb7_H0011W")) = False Then
                            wkRec(17) = MyReader2("tb7_H0011W")
                        End If
                        If IsDBNull(MyReader2("tb7_H0031W")) = False Then
                            wkRec(18) = MyReader2("tb7_H0031W")
                        End If
                        If IsDBNull(MyReader2("tb8_H1501W")) = False Then
                            wkRec(19) = MyReader2("tb8_H1501W")
                        End If
                        If IsDBNull(MyReader2("tb9_H1501W")) = False Then
                            wkRec(20) = MyReader2("tb9_H1501W")
                        End If
                        If IsDBNull(MyReader2("tb10_H0011W")) = False Then
                            wkRec(21) = MyReader2("tb10_H0011W")
                        End If
                        If IsDBNull(MyReader2("tb10_H0031W")) = False Then
                            wkRec(22) = MyReader2("tb10_H0031W")
                        End If
                        If IsDBNull(MyReader2("tb11_H1141W")) = False Then
                            wkRec(23) = MyReader2("tb11_H1141W")
                        End If
                        If IsDBNull(MyReader2("tb12_H0011W")) = False Then
                            wkRec(24) = MyReader2("tb12_H0011W")
                        End If
                        If IsDBNull(MyReader2("tb12_H0031W")) = False Then
                            wkRec(25) = MyReader2("tb12_H0031W")
                        End If
                        If IsDBNull(MyReader2("tb13_H1141W")) = False Then
                            wkRec(26) = MyReader2("tb13_H1141W")
                        End If

                    End If


                    ' Val turns the stored strings back into numbers. A slot left at "0" gives 0,
                    ' so a missing joined row makes its check expect zero.
                    Wk1181 = Val(wkRec(0))
                    Wk1183 = Val(wkRec(1))
                    Wk1191 = Val(wkRec(2))
                    ' The group 1 expected values for the 021 and 031 checks come from tb4. The
                    ' value for the 171 check comes from tb5.
                    Wk1021 = Val(wkRec(12))
                    Wk1031 = Val(wkRec(13))
                    Wk1171 = Val(wkRec(14))

                    Wk2181 = Val(wkRec(3))
                    Wk2183 = Val(wkRec(4))
                    Wk2191 = Val(wkRec(5))
                    ' Wk2042 is a tb6 share. It is added into group 2's ratio total, not compared
                    ' by itself.
                    Wk2042 = Val(wkRec(15))

                    Wk2021 = Val(wkRec(17))
                    Wk2031 = Val(wkRec(18))
                    ' Both sides of check EH07114 are derived values. Wk2171 adds tb1's own H2171
                    ' to tb6's, and Wk2171B adds the tb8 and tb9 net figures. For example,
                    ' 300+50=350 against 200+150=350 gives ○. Unlike the other columns, tb1_H2171
                    ' is read without a DBNull test.
                    Wk2171 = MyReader2("tb1_H2171") + Val(wkRec(16))
                    Wk2171B = Val(wkRec(19)) + Val(wkRec(20))

                    ' Groups 3 and 4 use the same layout as group 1, with their expected values
                    ' drawn from slots 6 to 11 and 21 to 26.
                    Wk3181 = Val(wkRec(6))
                    Wk3183 = Val(wkRec(7))
                    Wk3191 = Val(wkRec(8))
                    Wk3021 = Val(wkRec(21))
                    Wk3031 = Val(wkRec(22))
                    Wk3171 = Val(wkRec(23))

                    Wk4181 = Val(wkRec(9))
                    Wk4183 = Val(wkRec(10))
                    Wk4191 = Val(wkRec(11))
                    Wk4021 = Val(wkRec(24))
                    Wk4031 = Val(wkRec(25))
                    Wk4171 = Val(wkRec(26))

                    ' The counter is raised before the resize, so this row fills column OUTCNT. If
                    ' OUTCNT starts at 0, the first column written is 1. ReDim Preserve can change
                    ' only the last dimension, so an existing HJERRW must already have 400 as its
                    ' first bound.
                    OUTCNT += 1
                    ReDim Preserve HJERRW(400, OUTCNT)
                    HJERRW(0, OUTCNT) = MyReader2("tb1_NENDO")
                    If IsDBNull(MyReader2("tb1_TUKI")) = False Then
                        HJERRW(1, OUTCNT) = MyReader2("tb1_TUKI")
                    Else
                        HJERRW(1, OUTCNT) = ""
                    End If
                    HJERRW(2, OUTCNT) = MyReader2("tb1_TCD")
                    HJERRW(3, OUTCNT) = MyReader2("tb1_HCD")
                    ' Slots 0 to 5 identify the row: the year, the month (empty when NULL), TCD
                    ' and HCD, then the fixed value 22 and the form name.
                    HJERRW(4, OUTCNT) = 22
                    HJERRW(5, OUTCNT) = "様式第７－１"
                    HJERRW(6, OUTCNT) = "EH07101"
                    ' Adding 0 forces a late-bound numeric conversion of the reader value before
                    ' it is formatted. The format "#,0" shows thousands separators and no
                    ' decimals, so 1234567 becomes "1,234,567".
                    HJERRW(86, OUTCNT) = Val(MyReader2("tb1_H1181") + 0).ToString("#,0")
                    HJERRW(166, OUTCNT) = Val(Wk1181).ToString("#,0")
                    ' The mark compares the full values, not the rounded text. A reported 1000.4
                    ' against an expected 1000 shows "1,000" on both sides yet still gets ×.
                    HJERRW(246, OUTCNT) = If(MyReader2("tb1_H1181") + 0 = Wk1181, "○", "×")
                    HJERRW(7, OUTCNT) = "EH07102"
                    HJERRW(87, OUTCNT) = Val(MyReader2("tb1_H1183") + 0).ToString("#,0")
                    HJERRW(167, OUTCNT) = Val(Wk1183).ToString("#,0")
                    HJERRW(247, OUTCNT) = If(MyReader2("tb1_H1183") + 0 = Wk1183, "○", "×")
                    HJERRW(8, OUTCNT) = "EH07103"
                    HJERRW(88, OUTCNT) = Val(MyReader2("tb2_H1191") + 0).ToString("#,0")
                    HJERRW(168, OUTCNT) = Val(Wk1191).ToString("#,0")
                    HJERRW(248, OUTCNT) = If(MyReader2("tb2_H1191") + 0 = Wk1191, "○", "×")
                    ' The check code is blank when H1181 is zero or negative. The value, expected
                    ' and mark slots 89, 169 and 249 are still written either way.
                    HJERRW(9, OUTCNT) = If(MyReader2("tb1_H1181") <= 0, "", "EH07104")
                    ' The three share columns must add up to exactly 1, shown with four decimals.
                    ' For example, 0.5+0.3+0.2 gives ○, while 0.3333 three times shows "0.9999"
                    ' and gets ×.
                    HJERRW(89, OUTCNT) = Val(MyReader2("tb1_H1022") + MyReader2("tb1_H1032") + MyReader2("tb1_H1042")).ToString("#,0.0000")
                    HJERRW(169, OUTCNT) = Val(1).ToString("#,0.0000")
                    HJERRW(249, OUTCNT) = If(MyReader2("tb1_H1022") + MyReader2("tb1_H1032") + MyReader2("tb1_H1042") = 1, "○", "×")
                    ' The remaining group 1 checks compare tb1's 021, 031 and 171 columns with the
                    ' net figures taken from tb4 and tb5.
                    HJERRW(10, OUTCNT) = "EH07105"
                    HJERRW(90, OUTCNT) = Val(MyReader2("tb1_H1021") + 0).ToString("#,0")
                    HJERRW(170, OUTCNT) = Val(Wk1021).ToString("#,0")
                    HJERRW(250, OUTCNT) = If(MyReader2("tb1_H1021") + 0 = Wk1021, "○", "×")
                    HJERRW(11, OUTCNT) = "EH07106"
                    HJERRW(91, OUTCNT) = Val(MyReader2("tb1_H1031") + 0).ToString("#,0")
                    HJERRW(171, OUTCNT) = Val(Wk1031).ToString("#,0")
                    HJERRW(251, OUTCNT) = If(MyReader2("tb1_H1031") + 0 = Wk1031, "○", "×")
                    HJERRW(12, OUTCNT) = "EH07107"
                    HJERRW(92, OUTCNT) = Val(MyReader2("tb1_H1171") + 0).ToString("#,0")
                    HJERRW(172, OUTCNT) = Val(Wk1171).ToString("#,0")
                    HJERRW(252, OUTCNT) = If(MyReader2("tb1_H1171") + 0 = Wk1171, "○", "×")
                    ' Group 2 repeats the group 1 pattern at codes EH07108 to EH07114, with its
                    ' expected values taken from slots 3 to 5 and 15 to 18.
                    HJERRW(13, OUTCNT) = "EH07108"
                    HJERRW(93, OUTCNT) = Val(MyReader2("tb1_H2181") + 0).ToString("#,0")
                    HJERRW(173, OUTCNT) = Val(Wk2181).ToString("#,0")
                    HJERRW(253, OUTCNT) = If(MyReader2("tb1_H2181") + 0 = Wk2181, "○", "×")
                    HJERRW(14, OUTCNT) = "EH07109"
                    HJERRW(94, OUTCNT) = Val(MyReader2("tb1_H2183") + 0).ToString("#,0")
                    HJERRW(174, OUTCNT) = Val(Wk2183).ToString("#,0")
                    HJERRW(254, OUTCNT) = If(MyReader2("tb1_H2183") + 0 = Wk2183, "○", "×")
                    HJERRW(15, OUTCNT) = "EH07110"
                    HJERRW(95, OUTCNT) = Val(MyReader2("tb2_H2191") + 0).ToString("#,0")
                    HJERRW(175, OUTCNT) = Val(Wk2191).ToString("#,0")
                    HJERRW(255, OUTCNT) = If(MyReader2("tb2_H2191") + 0 = Wk2191, "○", "×")
                    ' Group 2's ratio check is keyed on H2181 and adds the tb6 share Wk2042 as a
                    ' fourth term. It still requires the total to be exactly 1.
                    HJERRW(16, OUTCNT) = If(MyReader2("tb1_H2181") <= 0, "", "EH07111")
                    HJERRW(96, OUTCNT) = Val(MyReader2("tb1_H2022") + MyReader2("tb1_H2032") + MyReader2("tb1_H2042") + Wk2042).ToString("#,0.0000")
                    HJERRW(176, OUTCNT) = Val(1).ToString("#,0.0000")
                    HJERRW(256, OUTCNT) = If(MyReader2("tb1_H2022") + MyReader2("tb1_H2032") + MyReader2("tb1_H2042") + Wk2042 = 1, "○", "×")
                    HJERRW(17, OUTCNT) = "EH07112"
                    HJERRW(97, OUTCNT) = Val(MyReader2("tb1_H2021") + 0).ToString("#,0")
                    HJERRW(177, OUTCNT) = Val(Wk2021).ToString("#,0")
                    HJERRW(257, OUTCNT) = If(MyReader2("tb1_H2021") + 0 = Wk2021, "○", "×")
                    HJERRW(18, OUTCNT) = "EH07113"
                    HJERRW(98, OUTCNT) = Val(MyReader2("tb1_H2031") + 0).ToString("#,0")
                    HJERRW(178, OUTCNT) = Val(Wk2031).ToString("#,0")
                    HJERRW(258, OUTCNT) = If(MyReader2("tb1_H2031") + 0 = Wk2031, "○", "×")
                    HJERRW(19, OUTCNT) = "EH07114"
                    ' This check does not compare a reported column with an expected one. It
                    ' compares the two derived totals worked out earlier in the loop.
                    HJERRW(99, OUTCNT) = Val(Wk2171).ToString("#,0")
                    HJERRW(179, OUTCNT) = Val(Wk2171B).ToString("#,0")
                    HJERRW(259, OUTCNT) = If(Wk2171 = Wk2171B, "○", "×")
                    ' From group 3 onward, the reported figures come from tb2 instead of tb1. tb2
                    ' is the table held in place by the INNER JOIN.
                    HJERRW(20, OUTCNT) = "EH07115"
                    HJERRW(100, OUTCNT) = Val(MyReader2("tb2_H3181") + 0).ToString("#,0")
                    HJERRW(180, OUTCNT) = Val(Wk3181).ToString("#,0")
                    HJERRW(260, OUTCNT) = If(MyReader2("tb2_H3181") + 0 = Wk3181, "○", "×")
                    HJERRW(21, OUTCNT) = "EH07116"
                    HJERRW(101, OUTCNT) = Val(MyReader2("tb2_H3183") + 0).ToString("#,0")
                    HJERRW(181, OUTCNT) = Val(Wk3183).ToString("#,0")
                    HJERRW(261, OUTCNT) = If(MyReader2("tb2_H3183") + 0 = Wk3183, "○", "×")
                    HJERRW(22, OUTCNT) = "EH07117"
                    HJERRW(102, OUTCNT) = Val(MyReader2("tb2_H3191") + 0).ToString("#,0")
                    HJERRW(182, OUTCNT) = Val(Wk3191).ToString("#,0")
                    HJERRW(262, OUTCNT) = If(MyReader2("tb2_H3191") + 0 = Wk3191, "○", "×")
                    ' Group 3's ratio check is keyed on tb2_H3181. Its code is blank when that
                    ' value is zero or less, but the other three slots are still filled.
                    HJERRW(23, OUTCNT) = If(MyReader2("tb2_H3181") <= 0, "", "EH07118")
                    HJERRW(103, OUTCNT) = Val(MyReader2("tb2_H3022") + MyReader2("tb2_H3032") + MyReader2("tb2_H3042")).ToString("#,0.0000")
                    HJERRW(183, OUTCNT) = Val(1).ToString("#,0.0000")
                    HJERRW(263, OUTCNT) = If(MyReader2("tb2_H3022") + MyReader2("tb2_H3032") + MyReader2("tb2_H3042") = 1, "○", "×")
                    HJERRW(24, OUTCNT) = "EH07119"
                    HJERRW(104, OUTCNT) = Val(MyReader2("tb2_H3021") + 0).ToString("#,0")
                    HJERRW(184, OUTCNT) = Val(Wk3021).ToString("#,0")
                    HJERRW(264, OUTCNT) = If(MyReader2("tb2_H3021") + 0 = Wk3021, "○", "×")
                    HJERRW(25, OUTCNT) = "EH07120"
                    HJERRW(105, OUTCNT) = Val(MyReader2("tb2_H3031") + 0).ToString("#,0")
                    HJERRW(185, OUTCNT) = Val(Wk3031).ToString("#,0")
                    HJERRW(265, OUTCNT) = If(MyReader2("tb2_H3031") + 0 = Wk3031, "○", "×")
                    HJERRW(26, OUTCNT) = "EH07121"
                    HJERRW(106, OUTCNT) = Val(MyReader2("tb2_H3171") + 0).ToString("#,0")
                    HJERRW(186, OUTCNT) = Val(Wk3171).ToString("#,0")
                    HJERRW(266, OUTCNT) = If(MyReader2("tb2_H3171") + 0 = Wk3171, "○", "×")
                    HJERRW(27, OUTCNT) = "EH07122"
                    HJERRW(107, OUTCNT) = Val(MyReader2("tb2_H4181") + 0).ToString("#,0")
                    HJERRW(187, OUTCNT) = Val(Wk4181).ToString("#,0")
                    HJERRW(267, OUTCNT) = If(MyReader2("tb2_H4181") + 0 = Wk4181, "○", "×")
                    HJERRW(28, OUTCNT) = "EH07123"
                    HJERRW(108, OUTCNT) = Val(MyReader2("tb2_H4183") + 0).ToString("#,0")
                    HJERRW(188, OUTCNT) = Val(Wk4183).ToString("#,0")
                    HJERRW(268, OUTCNT) = If(MyReader2("tb2_H4183") + 0 = Wk4183, "○", "×")
                    HJERRW(29, OUTCNT) = "EH07124"
                    HJERRW(109, OUTCNT) = Val(MyReader2("tb2_H4191") + 0).ToString("#,0")
                    HJERRW(189, OUTCNT) = Val(Wk4191).ToString("#,0")
                    HJERRW(269, OUTCNT) = If(MyReader2("tb2_H4191") + 0 = Wk4191, "○", "×")
                    ' Group 4's ratio check follows the same rule, keyed on tb2_H4181.
                    HJERRW(30, OUTCNT) = If(MyReader2("tb2_H4181") <= 0, "", "EH07125")
                    HJERRW(110, OUTCNT) = Val(MyReader2("tb2_H4022") + MyReader2("tb2_H4032") + MyReader2("tb2_H4042")).ToString("#,0.0000")
                    HJERRW(190, OUTCNT) = Val(1).ToString("#,0.0000")
                    HJERRW(270, OUTCNT) = If(MyReader2("tb2_H4022") + MyReader2("tb2_H4032") + MyReader2("tb2_H4042") = 1, "○", "×")
                    HJERRW(31, OUTCNT) = "EH07126"
                    HJERRW(111, OUTCNT) = Val(MyReader2("tb2_H4021") + 0).ToString("#,0")
                    HJERRW(191, OUTCNT) = Val(Wk4021).ToString("#,0")
                    HJERRW(271, OUTCNT) = If(MyReader2("tb2_H4021") + 0 = Wk4021, "○", "×")
                    HJERRW(32, OUTCNT) = "EH07127"
                    HJERRW(112, OUTCNT) = Val(MyReader2("tb2_H4031") + 0).ToString("#,0")
                    HJERRW(192, OUTCNT) = Val(Wk4031).ToString("#,0")
                    HJERRW(272, OUTCNT) = If(MyReader2("tb2_H4031") + 0 = Wk4031, "○", "×")
                    ' EH07128 is the last check written, so each row uses slot indexes up to 273
                    ' out of the 400 allocated.
                    HJERRW(33, OUTCNT) = "EH07128"
                    HJERRW(113, OUTCNT) = Val(MyReader2("tb2_H4171") + 0).ToString("#,0")
                    HJERRW(193, OUTCNT) = Val(Wk4171).ToString("#,0")
                    HJERRW(273, OUTCNT) = If(MyReader2("tb2_H4171") + 0 = Wk4171, "○", "×")


                Loop
            End If
            ' Setting the reader to Nothing after disposing it keeps the Finally block from
            ' disposing it a second time. If an exception skips these lines, Finally does the
            ' disposal instead.
            MyReader2.Dispose()
            MyReader2 = Nothing

        Catch ex As Exception
            ' The original exception is kept as the inner exception, and the function name is put
            ' in front of its message. Columns already appended to HJERRW before the failure
            ' remain there.
            Throw New Exception("H0701CHK " + ex.Message, ex)
        Finally
            If Not MyReader2 Is Nothing Then
                MyReader2.Dispose()
            End If
        End Try
        H0701CHK = True

    End Function

End Class
