' Checks the 様式第７－３ figures of each insurer picked for one year and prefecture, and appends one
' result column per insurer to the shared HJERRW array. One query joins the form's two tables with
' four related tables. Form totals are compared with sums from those tables, three ratios are
' compared with 0.01, and text fields are paired with their numeric companions. Each check fills a
' code, the form's value, the compared value and a mark of ○, × or △. The filters, dbj and the
' OUTCNT counter are class state, and Option Strict Off allows the late-bound arithmetic on reader
' fields.
Option Strict Off
Imports System.Data.Odbc


Partial Public Class ClsCheck

#Region "保険資格チェック"

    '-------------------------------------------------------------------------------
    '　機能：保険資格チェック処理（様式第７－３）
    '　引数：ByVal g選択 As Integer
    '　戻値：True=正常終了、False=異常終了
    '-------------------------------------------------------------------------------
#Enable Warning BC42105 ' 関数はすべてのコード パスを介して値を返しません。
    ''' <summary>
    ''' When g選択 is 0, only the single insurer in gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ is checked. When it is 1, every
    ''' insurer of the prefecture whose SEL in 保険者マスタ is 1 is checked. Any other value makes both
    ''' branches of the WHERE false, so no rows are read and the method still returns True. Rows are
    ''' appended after whatever HJERRW already holds, so repeated calls accumulate columns. A
    ''' database or conversion failure is rethrown with the method name prefixed.
    ''' </summary>
    Function H0703CHK(ByVal g選択 As Integer) As Boolean
#Enable Warning BC42105 ' 関数はすべてのコード パスを介して値を返しません。
        ' Starts as Nothing so the Finally block can tell whether a reader was ever obtained.
        Dim rs1 As Odbc.OdbcDataReader = Nothing
        Dim strSQL As String

        Dim i As Integer

        strSQL = ""
        ' Every field is selected under a table-prefixed alias because the tables share column
        ' names: tb1, tb3 and tb4 all have H1181, and tb2, tb5 and tb6 all have H3181. The reads
        ' below use these aliases, so a column renamed here must also be renamed there.
        strSQL = "SELECT "
        strSQL = strSQL & " tb1.NENDO As tb1_NENDO"
        strSQL = strSQL & ", tb1.TUKI As tb1_TUKI"
        strSQL = strSQL & ", tb1.TCD As tb1_TCD"
        strSQL = strSQL & ", tb1.HCD As tb1_HCD"
        strSQL = strSQL & ", tb1.H1181 As tb1_H1181"
        strSQL = strSQL & ", tb1.H1183 As tb1_H1183"
        strSQL = strSQL & ", tb1.H2181 As tb1_H2181"
        strSQL = strSQL & ", tb1.H2183 As tb1_H2183"
        strSQL = strSQL & ", tb1.H1177 As tb1_H1177"
        strSQL = strSQL & ", tb1.H2177 As tb1_H2177"
        strSQL = strSQL & ", tb1.H0012 As tb1_H0012"
        strSQL = strSQL & ", tb1.H0016 As tb1_H0016"
        strSQL = strSQL & ", tb1.H104001 As tb1_H104001"
        strSQL = strSQL & ", tb1.H104401 As tb1_H104401"
        strSQL = strSQL & ", tb1.H104801 As tb1_H104801"
        strSQL = strSQL & ", tb1.H104901 As tb1_H104901"
        strSQL = strSQL & ", tb1.H104002 As tb1_H104002"
        strSQL = strSQL & ", tb1.H104402 As tb1_H104402"
        strSQL = strSQL & ", tb1.H104802 As tb1_H104802"
        strSQL = strSQL & ", tb1.H104902 As tb1_H104902"
        strSQL = strSQL & ", tb1.H104003 As tb1_H104003"
        strSQL = strSQL & ", tb1.H104403 As tb1_H104403"
        strSQL = strSQL & ", tb1.H104803 As tb1_H104803"
        strSQL = strSQL & ", tb1.H104903 As tb1_H104903"
        strSQL = strSQL & ", tb1.H104004 As tb1_H104004"
        strSQL = strSQL & ", tb1.H104404 As tb1_H104404"
        strSQL = strSQL & ", tb1.H104804 As tb1_H104804"
        strSQL = strSQL & ", tb1.H104904 As tb1_H104904"
        strSQL = strSQL & ", tb1.H104005 As tb1_H104005"
        strSQL = strSQL & ", tb1.H104405 As tb1_H104405"
        strSQL = strSQL & ", tb1.H104805 As tb1_H104805"
        strSQL = strSQL & ", tb1.H104905 As tb1_H104905"
        strSQL = strSQL & ", tb1.H104006 As tb1_H104006"
        strSQL = strSQL & ", tb1.H104406 As tb1_H104406"
        strSQL = strSQL & ", tb1.H104806 As tb1_H104806"
        strSQL = strSQL & ", tb1.H104906 As tb1_H104906"
        strSQL = strSQL & ", tb1.H104007 As tb1_H104007"
        strSQL = strSQL & ", tb1.H104407 As tb1_H104407"
        strSQL = strSQL & ", tb1.H104807 As tb1_H104807"
        strSQL = strSQL & ", tb1.H104907 As tb1_H104907"
        strSQL = strSQL & ", tb1.H104008 As tb1_H104008"
        strSQL = strSQL & ", tb1.H104408 As tb1_H104408"
        strSQL = strSQL & ", tb1.H104808 As tb1_H104808"
        strSQL = strSQL & ", tb1.H104908 As tb1_H104908"
        strSQL = strSQL & ", tb1.H104009 As tb1_H104009"
        strSQL = strSQL & ", tb1.H104409 As tb1_H104409"
        strSQL = strSQL & ", tb1.H104809 As tb1_H104809"
        strSQL = strSQL & ", tb1.H104909 As tb1_H104909"
        strSQL = strSQL & ", tb1.H204001 As tb1_H204001"
        strSQL = strSQL & ", tb1.H204401 As tb1_H204401"
        strSQL = strSQL & ", tb1.H204801 As tb1_H204801"
        strSQL = strSQL & ", tb1.H204901 As tb1_H204901"
        strSQL = strSQL & ", tb1.H204002 As tb1_H204002"
        strSQL = strSQL & ", tb1.H204402 As tb1_H204402"
        strSQL = strSQL & ", tb1.H204802 As tb1_H204802"
        strSQL = strSQL & ", tb1.H204902 As tb1_H204902"
        strSQL = strSQL & ", tb1.H204003 As tb1_H204003"
        strSQL = strSQL & ", tb1.H204403 As tb1_H204403"
        strSQL = strSQL & ", tb1.H204803 As tb1_H204803"
        strSQL = strSQL & ", tb1.H204903 As tb1_H204903"
        strSQL = strSQL & ", tb1.H204004 As tb1_H204004"
        strSQL = strSQL & ", tb1.H204404 As tb1_H204404"
        strSQL = strSQL & ", tb1.H204804 As tb1_H204804"
        strSQL = strSQL & ", tb1.H204904 As tb1_H204904"
        strSQL = strSQL & ", tb1.H204005 As tb1_H204005"
        strSQL = strSQL & ", tb1.H204405 As tb1_H204405"
        strSQL = strSQL & ", tb1.H204805 As tb1_H204805"
        strSQL = strSQL & ", tb1.H204905 As tb1_H204905"
        strSQL = strSQL & ", tb1.H204006 As tb1_H204006"
        strSQL = strSQL & ", tb1.H204406 As tb1_H204406"
        strSQL = strSQL & ", tb1.H204806 As tb1_H204806"
        strSQL = strSQL & ", tb1.H204906 As tb1_H204906"
        strSQL = strSQL & ", tb1.H204007 As tb1_H204007"
        strSQL = strSQL & ", tb1.H204407 As tb1_H204407"
        strSQL = strSQL & ", tb1.H204807 As tb1_H204807"
        strSQL = strSQL & ", tb1.H204907 As tb1_H204907"
        strSQL = strSQL & ", tb1.H204008 As tb1_H204008"
        strSQL = strSQL & ", tb1.H204408 As tb1_H204408"
        strSQL = strSQL & ", tb1.H204808 As tb1_H204808"
        strSQL = strSQL & ", tb1.H204908 As tb1_H204908"
        strSQL = strSQL & ", tb1.H204009 As tb1_H204009"
        strSQL = strSQL & ", tb1.H204409 As tb1_H204409"
        strSQL = strSQL & ", tb1.H204809 As tb1_H204809"
        strSQL = strSQL & ", tb1.H204909 As tb1_H204909"
        strSQL = strSQL & ", tb1.H0023 As tb1_H0023"
        ' tb2 supplies the form's remaining totals H1191, H2191 and H3181 to H4191, the H3177 and
        ' H4177 values tested with tb1's H1177 and H2177, the numerators H4204, H4208 and H4210 of
        ' the three ratios, and the H3040nn and H4040nn text groups with their companions.
        strSQL = strSQL & ", tb2.H1191 As tb2_H1191"
        strSQL = strSQL & ", tb2.H2191 As tb2_H2191"
        strSQL = strSQL & ", tb2.H3181 As tb2_H3181"
        strSQL = strSQL & ", tb2.H3183 As tb2_H3183"
        strSQL = strSQL & ", tb2.H3191 As tb2_H3191"
        strSQL = strSQL & ", tb2.H4181 As tb2_H4181"
        strSQL = strSQL & ", tb2.H4183 As tb2_H4183"
        strSQL = strSQL & ", tb2.H4191 As tb2_H4191"
        strSQL = strSQL & ", tb2.H3177 As tb2_H3177"
        strSQL = strSQL & ", tb2.H4177 As tb2_H4177"
        strSQL = strSQL & ", tb2.H4204 As tb2_H4204"
        strSQL = strSQL & ", tb2.H4208 As tb2_H4208"
        strSQL = strSQL & ", tb2.H304001 As tb2_H304001"
        strSQL = strSQL & ", tb2.H304401 As tb2_H304401"
        strSQL = strSQL & ", tb2.H304801 As tb2_H304801"
        strSQL = strSQL & ", tb2.H304901 As tb2_H304901"
        strSQL = strSQL & ", tb2.H304002 As tb2_H304002"
        strSQL = strSQL & ", tb2.H304402 As tb2_H304402"
        strSQL = strSQL & ", tb2.H304802 As tb2_H304802"
        strSQL = strSQL & ", tb2.H304902 As tb2_H304902"
        strSQL = strSQL & ", tb2.H304003 As tb2_H304003"
        strSQL = strSQL & ", tb2.H304403 As tb2_H304403"
        strSQL = strSQL & ", tb2.H304803 As tb2_H304803"
        strSQL = strSQL & ", tb2.H304903 As tb2_H304903"
        strSQL = strSQL & ", tb2.H304004 As tb2_H304004"
        strSQL = strSQL & ", tb2.H304404 As tb2_H304404"
        strSQL = strSQL & ", tb2.H304804 As tb2_H304804"
        strSQL = strSQL & ", tb2.H304904 As tb2_H304904"
        strSQL = strSQL & ", tb2.H304005 As tb2_H304005"
        strSQL = strSQL & ", tb2.H304405 As tb2_H304405"
        strSQL = strSQL & ", tb2.H304805 As tb2_H304805"
        strSQL = strSQL & ", tb2.H304905 As tb2_H304905"
        strSQL = strSQL & ", tb2.H404001 As tb2_H404001"
        strSQL = strSQL & ", tb2.H404401 As tb2_H404401"
        strSQL = strSQL & ", tb2.H404801 As tb2_H404801"
        strSQL = strSQL & ", tb2.H404901 As tb2_H404901"
        strSQL = strSQL & ", tb2.H404002 As tb2_H404002"
        strSQL = strSQL & ", tb2.H404402 As tb2_H404402"
        strSQL = strSQL & ", tb2.H404802 As tb2_H404802"
        strSQL = strSQL & ", tb2.H404902 As tb2_H404902"
        strSQL = strSQL & ", tb2.H404003 As tb2_H404003"
        strSQL = strSQL & ", tb2.H404403 As tb2_H404403"
        strSQL = strSQL & ", tb2.H404803 As tb2_H404803"
        strSQL = strSQL & ", tb2.H404903 As tb2_H404903"
        strSQL = strSQL & ", tb2.H404004 As tb2_H404004"
        strSQL = strSQL & ", tb2.H404404 As tb2_H404404"
        strSQL = strSQL & ", tb2.H404804 As tb2_H404804"
        strSQL = strSQL & ", tb2.H404904 As tb2_H404904"
        strSQL = strSQL & ", tb2.H404005 As tb2_H404005"
        strSQL = strSQL & ", tb2.H404405 As tb2_H404405"
        strSQL = strSQL & ", tb2.H404805 As tb2_H404805"
        strSQL = strSQL & ", tb2.H404905 As tb2_H404905"
        strSQL = strSQL & ", tb2.H304006 As tb2_H304006"
        strSQL = strSQL & ", tb2.H304406 As tb2_H304406"
        strSQL = strSQL & ", tb2.H304806 As tb2_H304806"
        strSQL = strSQL & ", tb2.H304906 As tb2_H304906"
        strSQL = strSQL & ", tb2.H304007 As tb2_H304007"
        strSQL = strSQL & ", tb2.H304407 As tb2_H304407"
        strSQL = strSQL & ", tb2.H304807 As tb2_H304807"
        strSQL = strSQL & ", tb2.H304907 As tb2_H304907"
        strSQL = strSQL & ", tb2.H404006 As tb2_H404006"
        strSQL = strSQL & ", tb2.H404406 As tb2_H404406"
        strSQL = strSQL & ", tb2.H404806 As tb2_H404806"
        strSQL = strSQL & ", tb2.H404906 As tb2_H404906"
        strSQL = strSQL & ", tb2.H404007 As tb2_H404007"
        strSQL = strSQL & ", tb2.H404407 As tb2_H404407"
        strSQL = strSQL & ", tb2.H404807 As tb2_H404807"
        strSQL = strSQL & ", tb2.H404907 As tb2_H404907"
        strSQL = strSQL & ", tb2.H4210 As tb2_H4210"
        ' tb3 and tb4 give the H1181, H1183, H2181 and H2183 figures that are added together and
        ' compared with the same fields of tb1.
        strSQL = strSQL & ", tb3.H1181 As tb3_H1181"
        strSQL = strSQL & ", tb3.H1183 As tb3_H1183"
        strSQL = strSQL & ", tb3.H2181 As tb3_H2181"
        strSQL = strSQL & ", tb3.H2183 As tb3_H2183"
        strSQL = strSQL & ", tb4.H1181 As tb4_H1181"
        strSQL = strSQL & ", tb4.H1183 As tb4_H1183"
        strSQL = strSQL & ", tb4.H2181 As tb4_H2181"
        strSQL = strSQL & ", tb4.H2183 As tb4_H2183"
        ' tb5 and tb6 give the H1191 to H4191 figures that are added together and compared with
        ' the matching totals of tb1 and tb2.
        strSQL = strSQL & ", tb5.H1191 As tb5_H1191"
        strSQL = strSQL & ", tb5.H2191 As tb5_H2191"
        strSQL = strSQL & ", tb5.H3181 As tb5_H3181"
        strSQL = strSQL & ", tb5.H3183 As tb5_H3183"
        strSQL = strSQL & ", tb5.H3191 As tb5_H3191"
        strSQL = strSQL & ", tb5.H4181 As tb5_H4181"
        strSQL = strSQL & ", tb5.H4183 As tb5_H4183"
        strSQL = strSQL & ", tb5.H4191 As tb5_H4191"
        strSQL = strSQL & ", tb6.H1191 As tb6_H1191"
        strSQL = strSQL & ", tb6.H2191 As tb6_H2191"
        strSQL = strSQL & ", tb6.H3181 As tb6_H3181"
        strSQL = strSQL & ", tb6.H3183 As tb6_H3183"
        strSQL = strSQL & ", tb6.H3191 As tb6_H3191"
        strSQL = strSQL & ", tb6.H4181 As tb6_H4181"
        strSQL = strSQL & ", tb6.H4183 As tb6_H4183"
        strSQL = strSQL & ", tb6.H4191 As tb6_H4191"
        ' tb1 drives the query: each tb1 row that survives the joins and filters becomes exactly
        ' one result column.
        strSQL = strSQL & " FROM HENY08031 As tb1 "
        ' The LEFT JOINs keep a tb1 row even when a related table has no row for the same year,
        ' prefecture and insurer. That table's columns then read as DBNull and are treated as zero
        ' below.
        strSQL = strSQL & " LEFT JOIN HENY08011 As tb3"
        strSQL = strSQL & " ON(tb3.NENDO=tb1.NENDO AND tb3.TCD=tb1.TCD AND tb3.HCD=tb1.HCD)"
        strSQL = strSQL & " LEFT JOIN HENY08021 As tb4"
        strSQL = strSQL & " ON(tb4.NENDO=tb1.NENDO AND tb4.TCD=tb1.TCD AND tb4.HCD=tb1.HCD)"
        strSQL = strSQL & " LEFT JOIN HENY08012 As tb5"
        strSQL = strSQL & " ON(tb5.NENDO=tb1.NENDO AND tb5.TCD=tb1.TCD AND tb5.HCD=tb1.HCD)"
        strSQL = strSQL & " LEFT JOIN HENY08022 As tb6"
        strSQL = strSQL & " ON(tb6.NENDO=tb1.NENDO AND tb6.TCD=tb1.TCD AND tb6.HCD=tb1.HCD)"
        ' The INNER JOIN drops any tb1 row that has no tb2 row with the same year, prefecture and
        ' insurer, so such insurers get no result column.
        strSQL = strSQL & " INNER JOIN HENY08032 As tb2 On tb1.NENDO =  tb2.NENDO AND tb1.TCD =  tb2.TCD AND tb1.HCD =  tb2.HCD"
        ' The year is quoted, with embedded quotes doubled, so it stays one SQL literal. g選択 is
        ' written in as a number, giving for example "HCD=… AND 0=0 OR (SEL…)=1 AND 0=1". Since
        ' AND binds tighter than OR, the first pair picks the current insurer when g選択 is 0 and
        ' the second picks SEL=1 insurers when it is 1. An insurer with no 保険者マスタ row gives a NULL
        ' subquery and is not picked. Only insurer numbers 300 to 887 inclusive pass either way.
        strSQL = strSQL & " where tb1.NENDO='" & Replace(CStr(gﾈﾝﾄﾞ), "'", "''") & "' AND tb1.TCD=" & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString _
                & " AND ((tb1.HCD=" & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & " AND " & g選択 & "=0 OR (select SEL from 保険者マスタ where TCD=tb1.TCD AND HCD=tb1.HCD)=1 AND " & g選択 & "=1)) AND tb1.HCD between 300 AND 887 "

        H0703CHK = False
        Try
            ' The returned reader must be disposed on both the success and the failure path; the
            ' code after the loop and the Finally block each handle one of them.
            rs1 = dbj.ExecuteSql2(strSQL)

            ' With no rows the loop is skipped, nothing is appended, OUTCNT is unchanged and the
            ' method still returns True.
            If rs1.HasRows Then
                While rs1.Read

                    Dim indate As Date = rs1("tb1_NENDO")
                    ' H holds the 24 joined figures as text in indices 0 to 23. Every slot starts
                    ' as "0", so a DBNull field, which is left unassigned, counts as zero when Val
                    ' parses it.
                    Dim H(24) As String

                    ' These are the related-table sums that the form's totals must equal; each is
                    ' recomputed from H for every row.
                    Dim zentsuki_H1181 As Decimal
                    Dim zentsuki_H1183 As Decimal
                    Dim zentsuki_H1191 As Decimal
                    Dim zentsuki_H2181 As Decimal
                    Dim zentsuki_H2183 As Decimal
                    Dim zentsuki_H2191 As Decimal
                    Dim zentsuki_H3181 As Decimal
                    Dim zentsuki_H3183 As Decimal
                    Dim zentsuki_H3191 As Decimal
                    Dim zentsuki_H4181 As Decimal
                    Dim zentsuki_H4183 As Decimal
                    Dim zentsuki_H4191 As Decimal

                    For i = 0 To 24
                        H(i) = "0"
                    Next

                    If rs1.HasRows Then
                        ' tb3 fills indices 0 to 3 and tb4 fills 4 to 7 in the same field order
                        ' (H1181, H1183, H2181, H2183), so H(n) and H(n+4) are the two parts of
                        ' one sum.
                        If Not IsDBNull(rs1("tb3_H1181")) Then
                            H(0) = rs1("tb3_H1181")
                        End If
                        If Not IsDBNull(rs1("tb3_H1183")) Then
                            H(1) = rs1("tb3_H1183")
                        End If
                        If Not IsDBNull(rs1("tb3_H2181")) Then
                            H(2) = rs1("tb3_H2181")
                        End If
                        If Not IsDBNull(rs1("tb3_H2183")) Then
                            H(3) = rs1("tb3_H2183")
                        End If
                        If Not IsDBNull(rs1("tb4_H1181")) Then
                            H(4) = rs1("tb4_H1181")
                        End If
                        If Not IsDBNull(rs1("tb4_H1183")) Then
                            H(5) = rs1("tb4_H1183")
                        End If
                        If Not IsDBNull(rs1("tb4_H2181")) Then
                            H(6) = rs1("tb4_H2181")
                        End If
                        If Not IsDBNull(rs1("tb4_H2183")) Then
                            H(7) = rs1("tb4_H2183")
                        End If

                        ' tb5 fills indices 8 to 15 and tb6 fills 16 to 23 in the same field order
                        ' (H1191, H2191, H3181, H3183, H3191, H4181, H4183, H4191), so H(n) and
                        ' H(n+8) pair up.
                        If Not IsDBNull(rs1("tb5_H1191")) Then
                            H(8) = rs1("tb5_H1191")
                        End If
                        If Not IsDBNull(rs1("tb5_H2191")) Then
                            H(9) = rs1("tb5_H2191")
                        End If
                        If Not IsDBNull(rs1("tb5_H3181")) Then
                            H(10) = rs1("tb5_H3181")
                        End If
                        If Not IsDBNull(rs1("tb5_H3183")) Then
                            H(11) = rs1("tb5_H3183")
                        End If
                        If Not IsDBNull(rs1("tb5_H3191")) Then
                            H(12) = rs1("tb5_H3191")
                        End If
                        If Not IsDBNull(rs1("tb5_H4181")) Then
                            H(13) = rs1("tb5_H4181")
                        End If
                        If Not IsDBNull(rs1("tb5_H4183")) Then
                            H(14) = rs1("tb5_H4183")
                        End If
                        If Not IsDBNull(rs1("tb5_H4191")) Then
                            H(15) = rs1("tb5_H4191")
                        End If
                        If Not IsDBNull(rs1("tb6_H1191")) Then
                            H(16) = rs1("tb6_H1191")
                        End If
                        If Not IsDBNull(rs1("tb6_H2191")) Then
                            H(17) = rs1("tb6_H2191")
                        End If
                        If Not IsDBNull(rs1("tb6_H3181")) Then
                            H(18) = rs1("tb6_H3181")
                        End If
                        If Not IsDBNull(rs1("tb6_H3183")) Then
                            H(19) = rs1("tb6_H3183")
                        End If
                        If Not IsDBNull(rs1("tb6_H3191")) Then
                            H(20) = rs1("tb6_H3191")
                        End If
                        If Not IsDBNull(rs1("tb6_H4181")) Then
                            H(21) = rs1("tb6_H4181")
                        End If
                        If Not IsDBNull(rs1("tb6_H4183")) Then
                            H(22) = rs1("tb6_H4183")
                        End If
                        If Not IsDBNull(rs1("tb6_H4191")) Then
                            H(23) = rs1("tb6_H4191")
                        End If

                    End If

                    ' Each sum adds the same field from the two related tables. Example: if
                    ' tb3_H1181 is 120 and tb4 has no row, then H(0) is "120" and H(4) stays "0",
                    ' so zentsuki_H1181 = 120 + 0 = 120. Val reads only the leading number of the
                    ' text and returns 0 for text that does not start with one.
                    zentsuki_H1181 = Val(H(0)) + Val(H(4))
                    zentsuki_H1183 = Val(H(1)) + Val(H(5))
                    ' From here the pairs come from tb5 and tb6 at an offset of 8, rather than
                    ' from tb3 and tb4 at an offset of 4.
                    zentsuki_H1191 = Val(H(8)) + Val(H(16))
                    zentsuki_H2181 = Val(H(2)) + Val(H(6))
                    zentsuki_H2183 = Val(H(3)) + Val(H(7))
                    zentsuki_H2191 = Val(H(9)) + Val(H(17))
                    zentsuki_H3181 = Val(H(10)) + Val(H(18))
                    zentsuki_H3183 = Val(H(11)) + Val(H(19))
                    zentsuki_H3191 = Val(H(12)) + Val(H(20))
                    zentsuki_H4181 = Val(H(13)) + Val(H(21))
                    zentsuki_H4183 = Val(H(14)) + Val(H(22))
                    zentsuki_H4191 = Val(H(15)) + Val(H(23))

                    ' Three ratios, each a tb2 numerator over a tb1 divisor, checked against 0.01
                    ' in slots 18, 19 and 52.
                    Dim H0012_timesH4100 As Decimal
                    Dim H0016_timesH4608 As Decimal
                    Dim H0023_timesH4610 As Decimal

                    ' If() evaluates only the chosen branch, so a zero divisor yields 0 instead of
                    ' a division error. Example: tb2_H4204 = 6 and tb1_H0012 = 400 give 0.015.
                    H0012_timesH4100 = If(rs1("tb1_H0012") <> 0, rs1("tb2_H4204") / rs1("tb1_H0012"), 0)
                    ' Same guard for H4208 over H0016. A zero H0016 gives 0 and therefore a ×
                    ' mark, although slot 19's code is then left blank.
                    H0016_timesH4608 = If(rs1("tb1_H0016") <> 0, rs1("tb2_H4208") / rs1("tb1_H0016"), 0)
                    ' Same guard for H4210 over H0023; the result is used in slot 52.
                    H0023_timesH4610 = If(rs1("tb1_H0023") <> 0, rs1("tb2_H4210") / rs1("tb1_H0023"), 0)


                    ' OUTCNT is shared class state. Each result row takes the next column, so the
                    ' columns written by earlier rows or earlier calls are kept.
                    OUTCNT = OUTCNT + 1
                    ' ReDim Preserve may only change the last bound, so the first dimension always
                    ' stays 0 to 400. The column count grows by one per row, and the array is
                    ' copied each time.
                    ReDim Preserve HJERRW(400, OUTCNT)

                    'M月
                    HJERRW(0, OUTCNT) = rs1("tb1_NENDO")
                    ' Only the month is checked for null here; a missing month becomes "".
                    If Not IsDBNull(rs1("tb1_TUKI")) Then
                        HJERRW(1, OUTCNT) = rs1("tb1_TUKI")
                    Else
                        HJERRW(1, OUTCNT) = ""
                    End If
                    'M都道府県番号
                    HJERRW(2, OUTCNT) = rs1("tb1_TCD")
                    'M保険者番号
                    HJERRW(3, OUTCNT) = rs1("tb1_HCD")
                    HJERRW(4, OUTCNT) = 24 '24項目　＊位置は、共通関数を参照してください
                    HJERRW(5, OUTCNT) = "様式第７－３"
                    ' From here each check k, from 6 to 52, writes its code to slot k, the form's
                    ' value to k+80, the expected value or threshold to k+160, and the mark to
                    ' k+240. For example, EH07301 uses slots 6, 86, 166 and 246.
                    HJERRW(6, OUTCNT) = "EH07301"

                    ' Adding 0 turns the reader's Object into a number through late binding before
                    ' Val. The "#,0" format prints it as a whole number with group separators, so
                    ' 1234567 becomes "1,234,567".
                    HJERRW(86, OUTCNT) = Val((rs1("tb1_H1181") + 0)).ToString("#,0")
                    HJERRW(166, OUTCNT) = Val((zentsuki_H1181)).ToString("#,0")
                    ' The mark is ○ when the form's total equals the tb3 + tb4 sum exactly and ×
                    ' otherwise. For example, 120 against 120 gives ○, and 121 against 120 gives
                    ' ×.
                    HJERRW(246, OUTCNT) = If((rs1("tb1_H1181") + 0) = zentsuki_H1181, "○", "×")

                    HJERRW(7, OUTCNT) = "EH07302"
                    HJERRW(87, OUTCNT) = Val((rs1("tb1_H1183") + 0)).ToString("#,0")
                    HJERRW(167, OUTCNT) = Val((zentsuki_H1183)).ToString("#,0")
                    HJERRW(247, OUTCNT) = If((rs1("tb1_H1183") + 0) = zentsuki_H1183, "○", "×")
                    HJERRW(8, OUTCNT) = "EH07303"
                    ' Slot 8 and slots 11 to 17 compare tb2 totals with tb5 + tb6 sums, while
                    ' slots 6, 7, 9 and 10 compare tb1 totals with tb3 + tb4 sums.
                    HJERRW(88, OUTCNT) = Val((rs1("tb2_H1191") + 0)).ToString("#,0")
                    HJERRW(168, OUTCNT) = Val((zentsuki_H1191)).ToString("#,0")
                    HJERRW(248, OUTCNT) = If((rs1("tb2_H1191") + 0) = zentsuki_H1191, "○", "×")
                    HJERRW(9, OUTCNT) = "EH07304"
                    HJERRW(89, OUTCNT) = Val((rs1("tb1_H2181") + 0)).ToString("#,0")
                    HJERRW(169, OUTCNT) = Val((zentsuki_H2181)).ToString("#,0")
                    HJERRW(249, OUTCNT) = If((rs1("tb1_H2181") + 0) = zentsuki_H2181, "○", "×")
                    HJERRW(10, OUTCNT) = "EH07305"
                    HJERRW(90, OUTCNT) = Val((rs1("tb1_H2183") + 0)).ToString("#,0")
                    HJERRW(170, OUTCNT) = Val((zentsuki_H2183)).ToString("#,0")
                    HJERRW(250, OUTCNT) = If((rs1("tb1_H2183") + 0) = zentsuki_H2183, "○", "×")
                    HJERRW(11, OUTCNT) = "EH07306"
                    HJERRW(91, OUTCNT) = Val((rs1("tb2_H2191") + 0)).ToString("#,0")
                    HJERRW(171, OUTCNT) = Val((zentsuki_H2191)).ToString("#,0")
                    HJERRW(251, OUTCNT) = If((rs1("tb2_H2191") + 0) = zentsuki_H2191, "○", "×")
                    HJERRW(12, OUTCNT) = "EH07307"
                    HJERRW(92, OUTCNT) = Val((rs1("tb2_H3181") + 0)).ToString("#,0")
                    HJERRW(172, OUTCNT) = Val((zentsuki_H3181)).ToString("#,0")
                    HJERRW(252, OUTCNT) = If((rs1("tb2_H3181") + 0) = zentsuki_H3181, "○", "×")
                    HJERRW(13, OUTCNT) = "EH07308"
                    HJERRW(93, OUTCNT) = Val((rs1("tb2_H3183") + 0)).ToString("#,0")
                    HJERRW(173, OUTCNT) = Val((zentsuki_H3183)).ToString("#,0")
                    HJERRW(253, OUTCNT) = If((rs1("tb2_H3183") + 0) = zentsuki_H3183, "○", "×")
                    HJERRW(14, OUTCNT) = "EH07309"
                    HJERRW(94, OUTCNT) = Val((rs1("tb2_H3191") + 0)).ToString("#,0")
                    HJERRW(174, OUTCNT) = Val((zentsuki_H3191)).ToString("#,0")
                    HJERRW(254, OUTCNT) = If((rs1("tb2_H3191") + 0) = zentsuki_H3191, "○", "×")
                    HJERRW(15, OUTCNT) = "EH07310"
                    HJERRW(95, OUTCNT) = Val((rs1("tb2_H4181") + 0)).ToString("#,0")
                    HJERRW(175, OUTCNT) = Val((zentsuki_H4181)).ToString("#,0")
                    HJERRW(255, OUTCNT) = If((rs1("tb2_H4181") + 0) = zentsuki_H4181, "○", "×")
                    HJERRW(16, OUTCNT) = "EH07311"
                    HJERRW(96, OUTCNT) = Val((rs1("tb2_H4183") + 0)).ToString("#,0")
                    HJERRW(176, OUTCNT) = Val((zentsuki_H4183)).ToString("#,0")
                    HJERRW(256, OUTCNT) = If((rs1("tb2_H4183") + 0) = zentsuki_H4183, "○", "×")
                    HJERRW(17, OUTCNT) = "EH07312"
                    HJERRW(97, OUTCNT) = Val((rs1("tb2_H4191") + 0)).ToString("#,0")
                    HJERRW(177, OUTCNT) = Val((zentsuki_H4191)).ToString("#,0")
                    HJERRW(257, OUTCNT) = If((rs1("tb2_H4191") + 0) = zentsuki_H4191, "○", "×")

                    ' The code is left blank when all four H?177 values are zero or negative, but
                    ' the ratio and mark are still written. VB's And and Or evaluate both sides,
                    ' so every field here is read even when an earlier test already decides the
                    ' result. Example: H1177 = 0 and H3177 = 2 give "EH07313".
                    HJERRW(18, OUTCNT) = If(rs1("tb1_H1177") <= 0 And rs1("tb1_H2177") <= 0 And rs1("tb2_H3177") <= 0 And rs1("tb2_H4177") <= 0, "", "EH07313")
                    HJERRW(98, OUTCNT) = Val((H0012_timesH4100)).ToString("0.00000000")
                    ' The threshold 0.01 is printed with eight decimals, as "0.01000000", to match
                    ' the ratio's format.
                    HJERRW(178, OUTCNT) = 0.01.ToString("0.00000000")
                    ' The test is strictly greater than 0.01. A ratio of exactly 0.01, or the 0
                    ' produced by a zero divisor, is marked ×, while 6/400 = 0.015 is marked ○.
                    HJERRW(258, OUTCNT) = If(H0012_timesH4100 > 0.01, "○", "×")

                    ' Same as slot 18, except that the code is also blanked when the divisor H0016
                    ' is 0.
                    HJERRW(19, OUTCNT) = If(rs1("tb1_H0016") = 0 Or (rs1("tb1_H1177") <= 0 And rs1("tb1_H2177") <= 0 And rs1("tb2_H3177") <= 0 And rs1("tb2_H4177") <= 0), "", "EH07314")
                    HJERRW(99, OUTCNT) = Val((H0016_timesH4608)).ToString("0.00000000")
                    HJERRW(179, OUTCNT) = 0.01.ToString("0.00000000")
                    HJERRW(259, OUTCNT) = If(H0016_timesH4608 > 0.01, "○", "×")

                    ' For text checks, the code appears only when the text field is not empty. The
                    ' text itself goes to k+80, and k+160 stays empty because there is nothing to
                    ' compare against. The mark at k+240 is ○ when any of the three companion
                    ' numbers (44nn, 48nn and 49nn of the same group and suffix) is nonzero, and △
                    ' when all are 0. Example: H104401 = 0, H104801 = 0 and H104901 = 5 give ○.
                    HJERRW(20, OUTCNT) = If(rs1("tb1_H104001") = "", "", "EH07315")
                    ' Slots 20 to 28 take tb1's H1040 group, suffixes 01 to 09, in order.
                    HJERRW(100, OUTCNT) = rs1("tb1_H104001")
                    HJERRW(180, OUTCNT) = ""
                    HJERRW(260, OUTCNT) = If(rs1("tb1_H104401") <> 0 Or rs1("tb1_H104801") <> 0 Or rs1("tb1_H104901") <> 0, "○", "△")
                    HJERRW(21, OUTCNT) = If(rs1("tb1_H104002") = "", "", "EH07316")
                    HJERRW(101, OUTCNT) = rs1("tb1_H104002")
                    HJERRW(181, OUTCNT) = ""
                    HJERRW(261, OUTCNT) = If(rs1("tb1_H104402") <> 0 Or rs1("tb1_H104802") <> 0 Or rs1("tb1_H104902") <> 0, "○", "△")
                    HJERRW(22, OUTCNT) = If(rs1("tb1_H104003") = "", "", "EH07317")
                    HJERRW(102, OUTCNT) = rs1("tb1_H104003")
                    HJERRW(182, OUTCNT) = ""
                    HJERRW(262, OUTCNT) = If(rs1("tb1_H104403") <> 0 Or rs1("tb1_H104803") <> 0 Or rs1("tb1_H104903") <> 0, "○", "△")
                    HJERRW(23, OUTCNT) = If(rs1("tb1_H104004") = "", "", "EH07318")
                    HJERRW(103, OUTCNT) = rs1("tb1_H104004")
                    HJERRW(183, OUTCNT) = ""
                    HJERRW(263, OUTCNT) = If(rs1("tb1_H104404") <> 0 Or rs1("tb1_H104804") <> 0 Or rs1("tb1_H104904") <> 0, "○", "△")
                    HJERRW(24, OUTCNT) = If(rs1("tb1_H104005") = "", "", "EH07319")
                    HJERRW(104, OUTCNT) = rs1("tb1_H104005")
                    HJERRW(184, OUTCNT) = ""
                    HJERRW(264, OUTCNT) = If(rs1("tb1_H104405") <> 0 Or rs1("tb1_H104805") <> 0 Or rs1("tb1_H104905") <> 0, "○", "△")
                    HJERRW(25, OUTCNT) = If(rs1("tb1_H104006") = "", "", "EH07320")
                    HJERRW(105, OUTCNT) = rs1("tb1_H104006")
                    HJERRW(185, OUTCNT) = ""
                    HJERRW(265, OUTCNT) = If(rs1("tb1_H104406") <> 0 Or rs1("tb1_H104806") <> 0 Or rs1("tb1_H104906") <> 0, "○", "△")
                    HJERRW(26, OUTCNT) = If(rs1("tb1_H104007") = "", "", "EH07321")
                    HJERRW(106, OUTCNT) = rs1("tb1_H104007")
                    HJERRW(186, OUTCNT) = ""
                    HJERRW(266, OUTCNT) = If(rs1("tb1_H104407") <> 0 Or rs1("tb1_H104807") <> 0 Or rs1("tb1_H104907") <> 0, "○", "△")
                    HJERRW(27, OUTCNT) = If(rs1("tb1_H104008") = "", "", "EH07322")
                    HJERRW(107, OUTCNT) = rs1("tb1_H104008")
                    HJERRW(187, OUTCNT) = ""
                    HJERRW(267, OUTCNT) = If(rs1("tb1_H104408") <> 0 Or rs1("tb1_H104808") <> 0 Or rs1("tb1_H104908") <> 0, "○", "△")
                    HJERRW(28, OUTCNT) = If(rs1("tb1_H104009") = "", "", "EH07323")
                    HJERRW(108, OUTCNT) = rs1("tb1_H104009")
                    HJERRW(188, OUTCNT) = ""
                    HJERRW(268, OUTCNT) = If(rs1("tb1_H104409") <> 0 Or rs1("tb1_H104809") <> 0 Or rs1("tb1_H104909") <> 0, "○", "△")
                    ' Slots 29 to 33 take tb1's H2040 suffixes 01 to 05. Suffixes 06 to 09 of this
                    ' group appear later, at slots 44, 45, 50 and 51.
                    HJERRW(29, OUTCNT) = If(rs1("tb1_H204001") = "", "", "EH07324")
                    HJERRW(109, OUTCNT) = rs1("tb1_H204001")
                    HJERRW(189, OUTCNT) = ""
                    HJERRW(269, OUTCNT) = If(rs1("tb1_H204401") <> 0 Or rs1("tb1_H204801") <> 0 Or rs1("tb1_H204901") <> 0, "○", "△")
                    HJERRW(30, OUTCNT) = If(rs1("tb1_H204002") = "", "", "EH07325")
                    HJERRW(110, OUTCNT) = rs1("tb1_H204002")
                    HJERRW(190, OUTCNT) = ""
                    HJERRW(270, OUTCNT) = If(rs1("tb1_H204402") <> 0 Or rs1("tb1_H204802") <> 0 Or rs1("tb1_H204902") <> 0, "○", "△")
                    HJERRW(31, OUTCNT) = If(rs1("tb1_H204003") = "", "", "EH07326")
                    HJERRW(111, OUTCNT) = rs1("tb1_H204003")
                    HJERRW(191, OUTCNT) = ""
                    HJERRW(271, OUTCNT) = If(rs1("tb1_H204403") <> 0 Or rs1("tb1_H204803") <> 0 Or rs1("tb1_H204903") <> 0, "○", "△")
                    HJERRW(32, OUTCNT) = If(rs1("tb1_H204004") = "", "", "EH07327")
                    HJERRW(112, OUTCNT) = rs1("tb1_H204004")
                    HJERRW(192, OUTCNT) = ""
                    HJERRW(272, OUTCNT) = If(rs1("tb1_H204404") <> 0 Or rs1("tb1_H204804") <> 0 Or rs1("tb1_H204904") <> 0, "○", "△")
                    HJERRW(33, OUTCNT) = If(rs1("tb1_H204005") = "", "", "EH07328")
                    HJERRW(113, OUTCNT) = rs1("tb1_H204005")
                    HJERRW(193, OUTCNT) = ""
                    HJERRW(273, OUTCNT) = If(rs1("tb1_H204405") <> 0 Or rs1("tb1_H204805") <> 0 Or rs1("tb1_H204905") <> 0, "○", "△")
                    ' Slots 34 to 38 take tb2's H3040 suffixes 01 to 05, with suffixes 06 and 07
                    ' at slots 46 and 47.
                    HJERRW(34, OUTCNT) = If(rs1("tb2_H304001") = "", "", "EH07329")
                    HJERRW(114, OUTCNT) = rs1("tb2_H304001")
                    HJERRW(194, OUTCNT) = ""
                    HJERRW(274, OUTCNT) = If(rs1("tb2_H304401") <> 0 Or rs1("tb2_H304801") <> 0 Or rs1("tb2_H304901") <> 0, "○", "△")
                    HJERRW(35, OUTCNT) = If(rs1("tb2_H304002") = "", "", "EH07330")
                    HJERRW(115, OUTCNT) = rs1("tb2_H304002")
                    HJERRW(195, OUTCNT) = ""
                    HJERRW(275, OUTCNT) = If(rs1("tb2_H304402") <> 0 Or rs1("tb2_H304802") <> 0 Or rs1("tb2_H304902") <> 0, "○", "△")
                    HJERRW(36, OUTCNT) = If(rs1("tb2_H304003") = "", "", "EH07331")
                    HJERRW(116, OUTCNT) = rs1("tb2_H304003")
                    HJERRW(196, OUTCNT) = ""
                    HJERRW(276, OUTCNT) = If(rs1("tb2_H304403") <> 0 Or rs1("tb2_H304803") <> 0 Or rs1("tb2_H304903") <> 0, "○", "△")
                    HJERRW(37, OUTCNT) = If(rs1("tb2_H304004") = "", "", "EH07332")
                    HJERRW(117, OUTCNT) = rs1("tb2_H304004")
                    HJERRW(197, OUTCNT) = ""
                    HJERRW(277, OUTCNT) = If(rs1("tb2_H304404") <> 0 Or rs1("tb2_H304804") <> 0 Or rs1("tb2_H304904") <> 0, "○", "△")
                    HJERRW(38, OUTCNT) = If(rs1("tb2_H304005") = "", "", "EH07333")
                    HJERRW(118, OUTCNT) = rs1("tb2_H304005")
                    HJERRW(198, OUTCNT) = ""
                    HJERRW(278, OUTCNT) = If(rs1("tb2_H304405") <> 0 Or rs1("tb2_H304805") <> 0 Or rs1("tb2_H304905") <> 0, "○", "△")
                    ' Slots 39 to 43 take tb2's H4040 suffixes 01 to 05, with suffixes 06 and 07
                    ' at slots 48 and 49.
                    HJERRW(39, OUTCNT) = If(rs1("tb2_H404001") = "", "", "EH07334")
                    HJERRW(119, OUTCNT) = rs1("tb2_H404001")
                    HJERRW(199, OUTCNT) = ""
                    HJERRW(279, OUTCNT) = If(rs1("tb2_H404401") <> 0 Or rs1("tb2_H404801") <> 0 Or rs1("tb2_H404901") <> 0, "○", "△")
                    HJERRW(40, OUTCNT) = If(rs1("tb2_H404002") = "", "", "EH07335")
                    HJERRW(120, OUTCNT) = rs1("tb2_H404002")
                    HJERRW(200, OUTCNT) = ""
                    HJERRW(280, OUTCNT) = If(rs1("tb2_H404402") <> 0 Or rs1("tb2_H404802") <> 0 Or rs1("tb2_H404902") <> 0, "○", "△")
                    HJERRW(41, OUTCNT) = If(rs1("tb2_H404003") = "", "", "EH07336")
                    HJERRW(121, OUTCNT) = rs1("tb2_H404003")
                    HJERRW(201, OUTCNT) = ""
                    HJERRW(281, OUTCNT) = If(rs1("tb2_H404403") <> 0 Or rs1("tb2_H404803") <> 0 Or rs1("tb2_H404903") <> 0, "○", "△")
                    HJERRW(42, OUTCNT) = If(rs1("tb2_H404004") = "", "", "EH07337")
                    HJERRW(122, OUTCNT) = rs1("tb2_H404004")
                    HJERRW(202, OUTCNT) = ""
                    HJERRW(282, OUTCNT) = If(rs1("tb2_H404404") <> 0 Or rs1("tb2_H404804") <> 0 Or rs1("tb2_H404904") <> 0, "○", "△")
                    HJERRW(43, OUTCNT) = If(rs1("tb2_H404005") = "", "", "EH07338")
                    HJERRW(123, OUTCNT) = rs1("tb2_H404005")
                    HJERRW(203, OUTCNT) = ""
                    HJERRW(283, OUTCNT) = If(rs1("tb2_H404405") <> 0 Or rs1("tb2_H404805") <> 0 Or rs1("tb2_H404905") <> 0, "○", "△")
                    ' From here the remaining suffixes are interleaved by group. Slot order, not
                    ' column-name order, decides which EH073nn code a field gets.
                    HJERRW(44, OUTCNT) = If(rs1("tb1_H204006") = "", "", "EH07339")
                    HJERRW(124, OUTCNT) = rs1("tb1_H204006")
                    HJERRW(204, OUTCNT) = ""
                    HJERRW(284, OUTCNT) = If(rs1("tb1_H204406") <> 0 Or rs1("tb1_H204806") <> 0 Or rs1("tb1_H204906") <> 0, "○", "△")
                    HJERRW(45, OUTCNT) = If(rs1("tb1_H204007") = "", "", "EH07340")
                    HJERRW(125, OUTCNT) = rs1("tb1_H204007")
                    HJERRW(205, OUTCNT) = ""
                    HJERRW(285, OUTCNT) = If(rs1("tb1_H204407") <> 0 Or rs1("tb1_H204807") <> 0 Or rs1("tb1_H204907") <> 0, "○", "△")
                    HJERRW(46, OUTCNT) = If(rs1("tb2_H304006") = "", "", "EH07341")
                    HJERRW(126, OUTCNT) = rs1("tb2_H304006")
                    HJERRW(206, OUTCNT) = ""
                    HJERRW(286, OUTCNT) = If(rs1("tb2_H304406") <> 0 Or rs1("tb2_H304806") <> 0 Or rs1("tb2_H304906") <> 0, "○", "△")
                    HJERRW(47, OUTCNT) = If(rs1("tb2_H304007") = "", "", "EH07342")
                    HJERRW(127, OUTCNT) = rs1("tb2_H304007")
                    HJERRW(207, OUTCNT) = ""
                    HJERRW(287, OUTCNT) = If(rs1("tb2_H304407") <> 0 Or rs1("tb2_H304807") <> 0 Or rs1("tb2_H304907") <> 0, "○", "△")
                    HJERRW(48, OUTCNT) = If(rs1("tb2_H404006") = "", "", "EH07343")
                    HJERRW(128, OUTCNT) = rs1("tb2_H404006")
                    HJERRW(208, OUTCNT) = ""
                    HJERRW(288, OUTCNT) = If(rs1("tb2_H404406") <> 0 Or rs1("tb2_H404806") <> 0 Or rs1("tb2_H404906") <> 0, "○", "△")
                    HJERRW(49, OUTCNT) = If(rs1("tb2_H404007") = "", "", "EH07344")
                    HJERRW(129, OUTCNT) = rs1("tb2_H404007")
                    HJERRW(209, OUTCNT) = ""
                    HJERRW(289, OUTCNT) = If(rs1("tb2_H404407") <> 0 Or rs1("tb2_H404807") <> 0 Or rs1("tb2_H404907") <> 0, "○", "△")
                    HJERRW(50, OUTCNT) = If(rs1("tb1_H204008") = "", "", "EH07345")
                    HJERRW(130, OUTCNT) = rs1("tb1_H204008")
                    HJERRW(210, OUTCNT) = ""
                    HJERRW(290, OUTCNT) = If(rs1("tb1_H204408") <> 0 Or rs1("tb1_H204808") <> 0 Or rs1("tb1_H204908") <> 0, "○", "△")
                    HJERRW(51, OUTCNT) = If(rs1("tb1_H204009") = "", "", "EH07346")
                    HJERRW(131, OUTCNT) = rs1("tb1_H204009")
                    HJERRW(211, OUTCNT) = ""
                    HJERRW(291, OUTCNT) = If(rs1("tb1_H204409") <> 0 Or rs1("tb1_H204809") <> 0 Or rs1("tb1_H204909") <> 0, "○", "△")


                    ' The last check works like slot 19. The code is blank when H0023 is 0 or when
                    ' all four H?177 values are at most 0, and H4210 / H0023 is compared with
                    ' 0.01.
                    HJERRW(52, OUTCNT) = If(rs1("tb1_H0023") = 0 Or (rs1("tb1_H1177") <= 0 And rs1("tb1_H2177") <= 0 And rs1("tb2_H3177") <= 0 And rs1("tb2_H4177") <= 0), "", "EH07347")
                    HJERRW(132, OUTCNT) = Val((H0023_timesH4610)).ToString("0.00000000")
                    HJERRW(212, OUTCNT) = 0.01.ToString("0.00000000")
                    HJERRW(292, OUTCNT) = If(H0023_timesH4610 > 0.01, "○", "×")

                End While
            End If
            ' Disposed here on success and then set to Nothing, so the Finally block does not
            ' dispose it a second time.
            rs1.Dispose()
            rs1 = Nothing
            ' Exit Try still runs the Finally block, then execution continues to the assignment of
            ' True.
            Exit Try

        Catch ex As Exception
            ' The original exception is kept as the inner exception, and its message is prefixed
            ' with the method name. The caller gets an exception rather than a False result.
            Throw New Exception("H0703CHK " & ex.Message, ex)
        Finally
            ' Runs on both paths. After a failure it disposes the reader if ExecuteSql2 had
            ' already returned one; if ExecuteSql2 itself failed, rs1 is still Nothing.
            If IsNothing(rs1) = False Then
                rs1.Dispose()
            End If
        End Try

        ' Reached only when every row was processed without an exception.
        H0703CHK = True

    End Function
#End Region
End Class
