' Cross-checks totals stored in HENY0912 against the sum of matching columns in HENY09F22 and
' HENY092F22, and appends one result row per HENY0912 record to the HJERRW grid. H0802CHK builds
' one SQL query from the globals gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ and its g選択 argument, then
' reads the joined rows through dbj.ExecuteSql2. For each row it writes 32 checks, and each check
' has an ID, the stored value, the computed value and a ○/× mark. Results build up in HJERRW, with
' OUTCNT as the running row index. Neither is reset here, so each call adds rows after those
' already written. The method returns True when it finishes and otherwise throws an exception
' whose message starts with H0802CHK.
Partial Public Class ClsCheck

    ''' <summary>
    ''' g選択 selects the record set. With 0, only the single HCD in gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ is read. With 1,
    ''' every HCD whose row in 保険者マスタ has SEL=1 is read. Any other value matches neither branch of
    ''' the WHERE clause, so no rows are read and nothing is appended.
    ''' </summary>
    Public Function H0802CHK(ByVal g選択 As Integer) As Boolean
        Dim dataReader As Odbc.OdbcDataReader = Nothing
        Dim sqlstr As String = ""
        Dim i As Integer


        ' The query is built by appending fragments, and each fragment after this one starts with
        ' a space or a comma so the pieces join into one statement.
        sqlstr = "SELECT "

        ' These are the key columns of HENY0912, and each result row copies them into slots 0 to
        ' 3.
        sqlstr &= " tb1.NENDO As tb1_NENDO"
        sqlstr &= ", tb1.TUKI As tb1_TUKI"
        sqlstr &= ", tb1.TCD As tb1_TCD"
        sqlstr &= ", tb1.HCD As tb1_HCD"
        ' These are the stored values under check. H0021-H0028 and H0041-H0048 are full runs of
        ' eight. H0081-H0088 and H0101-H0108 skip 0086 and 0106. That gives 30 values, and each
        ' one is compared with one tb2+tb3 column pair below.
        sqlstr &= ", tb1.H0021 As tb1_H0021"
        sqlstr &= ", tb1.H0022 As tb1_H0022"
        sqlstr &= ", tb1.H0023 As tb1_H0023"
        sqlstr &= ", tb1.H0024 As tb1_H0024"
        sqlstr &= ", tb1.H0025 As tb1_H0025"
        sqlstr &= ", tb1.H0026 As tb1_H0026"
        sqlstr &= ", tb1.H0027 As tb1_H0027"
        sqlstr &= ", tb1.H0028 As tb1_H0028"
        sqlstr &= ", tb1.H0041 As tb1_H0041"
        sqlstr &= ", tb1.H0042 As tb1_H0042"
        sqlstr &= ", tb1.H0043 As tb1_H0043"
        sqlstr &= ", tb1.H0044 As tb1_H0044"
        sqlstr &= ", tb1.H0045 As tb1_H0045"
        sqlstr &= ", tb1.H0046 As tb1_H0046"
        sqlstr &= ", tb1.H0047 As tb1_H0047"
        sqlstr &= ", tb1.H0048 As tb1_H0048"
        sqlstr &= ", tb1.H0081 As tb1_H0081"
        sqlstr &= ", tb1.H0082 As tb1_H0082"
        sqlstr &= ", tb1.H0083 As tb1_H0083"
        sqlstr &= ", tb1.H0084 As tb1_H0084"
        sqlstr &= ", tb1.H0085 As tb1_H0085"
        sqlstr &= ", tb1.H0087 As tb1_H0087"
        sqlstr &= ", tb1.H0088 As tb1_H0088"
        sqlstr &= ", tb1.H0101 As tb1_H0101"
        sqlstr &= ", tb1.H0102 As tb1_H0102"
        sqlstr &= ", tb1.H0103 As tb1_H0103"
        sqlstr &= ", tb1.H0104 As tb1_H0104"
        sqlstr &= ", tb1.H0105 As tb1_H0105"
        sqlstr &= ", tb1.H0107 As tb1_H0107"
        sqlstr &= ", tb1.H0108 As tb1_H0108"
        ' H0191 is the stored total for check EH82031, and its four addends are selected next.
        sqlstr &= ", tb1.H0191 As tb1_H0191"

        ' H0061, H0121, H0151 and H0181 add up to the expected H0191, and H0062, H0122, H0152 and
        ' H0182 add up to the expected H0192. These two checks stay inside tb1 and use neither
        ' joined table.
        sqlstr &= ", tb1.H0061 As tb1_H0061"
        sqlstr &= ", tb1.H0121 As tb1_H0121"
        sqlstr &= ", tb1.H0151 As tb1_H0151"
        sqlstr &= ", tb1.H0181 As tb1_H0181"
        sqlstr &= ", tb1.H0192 As tb1_H0192"
        sqlstr &= ", tb1.H0062 As tb1_H0062"
        sqlstr &= ", tb1.H0122 As tb1_H0122"
        sqlstr &= ", tb1.H0152 As tb1_H0152"
        sqlstr &= ", tb1.H0182 As tb1_H0182"

        ' The 30 tb2 columns are listed in the same order as the tb1 columns they are checked
        ' against. The pairing goes by position, not by name: for example, H1508 pairs with H0027
        ' and H3508 with H0087.
        sqlstr &= ", tb2.H1501 As tb2_H1501"
        sqlstr &= ", tb2.H1502 As tb2_H1502"
        sqlstr &= ", tb2.H1503 As tb2_H1503"
        sqlstr &= ", tb2.H1504 As tb2_H1504"
        sqlstr &= ", tb2.H1505 As tb2_H1505"
        sqlstr &= ", tb2.H1506 As tb2_H1506"
        sqlstr &= ", tb2.H1508 As tb2_H1508"
        sqlstr &= ", tb2.H1509 As tb2_H1509"
        sqlstr &= ", tb2.H2501 As tb2_H2501"
        sqlstr &= ", tb2.H2502 As tb2_H2502"
        sqlstr &= ", tb2.H2503 As tb2_H2503"
        sqlstr &= ", tb2.H2504 As tb2_H2504"
        sqlstr &= ", tb2.H2505 As tb2_H2505"
        sqlstr &= ", tb2.H2506 As tb2_H2506"
        sqlstr &= ", tb2.H2508 As tb2_H2508"
        sqlstr &= ", tb2.H2509 As tb2_H2509"
        sqlstr &= ", tb2.H3501 As tb2_H3501"
        sqlstr &= ", tb2.H3502 As tb2_H3502"
        sqlstr &= ", tb2.H3503 As tb2_H3503"
        sqlstr &= ", tb2.H3504 As tb2_H3504"
        sqlstr &= ", tb2.H3505 As tb2_H3505"
        sqlstr &= ", tb2.H3508 As tb2_H3508"
        sqlstr &= ", tb2.H3509 As tb2_H3509"
        sqlstr &= ", tb2.H4501 As tb2_H4501"
        sqlstr &= ", tb2.H4502 As tb2_H4502"
        sqlstr &= ", tb2.H4503 As tb2_H4503"
        sqlstr &= ", tb2.H4504 As tb2_H4504"
        sqlstr &= ", tb2.H4505 As tb2_H4505"
        sqlstr &= ", tb2.H4508 As tb2_H4508"
        sqlstr &= ", tb2.H4509 As tb2_H4509"
        ' tb3 repeats the same 30 column names in the same order as tb2, so each check adds the
        ' tb2 and tb3 values found at the same position.
        sqlstr &= ", tb3.H1501 As tb3_H1501"
        sqlstr &= ", tb3.H1502 As tb3_H1502"
        sqlstr &= ", tb3.H1503 As tb3_H1503"
        sqlstr &= ", tb3.H1504 As tb3_H1504"
        sqlstr &= ", tb3.H1505 As tb3_H1505"
        sqlstr &= ", tb3.H1506 As tb3_H1506"
        sqlstr &= ", tb3.H1508 As tb3_H1508"
        sqlstr &= ", tb3.H1509 As tb3_H1509"
        sqlstr &= ", tb3.H2501 As tb3_H2501"
        sqlstr &= ", tb3.H2502 As tb3_H2502"
        sqlstr &= ", tb3.H2503 As tb3_H2503"
        sqlstr &= ", tb3.H2504 As tb3_H2504"
        sqlstr &= ", tb3.H2505 As tb3_H2505"
        sqlstr &= ", tb3.H2506 As tb3_H2506"
        sqlstr &= ", tb3.H2508 As tb3_H2508"
        sqlstr &= ", tb3.H2509 As tb3_H2509"
        sqlstr &= ", tb3.H3501 As tb3_H3501"
        sqlstr &= ", tb3.H3502 As tb3_H3502"
        sqlstr &= ", tb3.H3503 As tb3_H3503"
        sqlstr &= ", tb3.H3504 As tb3_H3504"
        sqlstr &= ", tb3.H3505 As tb3_H3505"
        sqlstr &= ", tb3.H3508 As tb3_H3508"
        sqlstr &= ", tb3.H3509 As tb3_H3509"
        sqlstr &= ", tb3.H4501 As tb3_H4501"
        sqlstr &= ", tb3.H4502 As tb3_H4502"
        sqlstr &= ", tb3.H4503 As tb3_H4503"
        sqlstr &= ", tb3.H4504 As tb3_H4504"
        sqlstr &= ", tb3.H4505 As tb3_H4505"
        sqlstr &= ", tb3.H4508 As tb3_H4508"
        sqlstr &= ", tb3.H4509 As tb3_H4509"


        ' HENY0912 drives the result, so every row selected from it produces one output row
        ' whether or not the joined tables have a match.
        sqlstr &= " FROM HENY0912 As tb1 "
        ' This join matches on NENDO, TCD and HCD. When HENY09F22 has no matching row, every tb2
        ' column comes back NULL and counts as 0 in the sums below. When it has several matching
        ' rows, the tb1 row is returned once per match and appended once per match.
        sqlstr &= " LEFT JOIN HENY09F22 As tb2"
        sqlstr &= " ON(tb2.NENDO=tb1.NENDO AND tb2.TCD=tb1.TCD AND tb2.HCD=tb1.HCD)"
        ' This join uses the same three-column key against HENY092F22, and a missing match there
        ' also adds 0 to each sum.
        sqlstr &= " LEFT JOIN HENY092F22 As tb3"
        sqlstr &= " ON(tb3.NENDO=tb1.NENDO AND tb3.TCD=tb1.TCD AND tb3.HCD=tb1.HCD)"

        ' SQL binds AND tighter than OR, so the inner condition reads as (HCD equals gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
        ' and g選択=0) or (SEL is 1 and g選択=1). When 保険者マスタ has no row for the HCD, the subquery
        ' yields NULL and the second branch is not met. The literal 001 is numeric, so the range
        ' is HCD 1 to 887 inclusive.
        sqlstr &= " where tb1.NENDO='" & gﾈﾝﾄﾞ & "' AND tb1.TCD=" & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " AND ((tb1.HCD=" & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & " AND " & g選択 & "=0 OR (select SEL from 保険者マスタ where TCD=tb1.TCD AND HCD=tb1.HCD)=1 AND " & g選択 & "=1)) AND tb1.HCD between 001 AND 887 "

        ' The result starts as False, but the Catch always rethrows, so a caller sees either True
        ' or an exception.
        H0802CHK = False
        Try

            ' dbj.ExecuteSql2 runs the query text and returns a reader that this method disposes
            ' on both the normal path and the error path.
            dataReader = dbj.ExecuteSql2(sqlstr)

            ' With no rows, nothing is appended and OUTCNT is unchanged, but the method still
            ' returns True.
            If dataReader.HasRows = True Then
                While dataReader.Read()
                    Dim nendo As Date = dataReader("tb1_NENDO")

                    ' Declaring saikinenAry(60) gives 61 elements, numbered 0 to 60. Slots 0-29
                    ' take the tb2 values and slots 30-59 the tb3 values, in SELECT order. The
                    ' array is created again for each row, so no value carries over from the
                    ' previous record.
                    Dim saikinenAry(60) As String

                    ' Every slot starts as "0", so a NULL column that the copies below skip is
                    ' read by Val as 0.
                    For i = 0 To 60
                        saikinenAry(i) = "0"
                    Next i

                    ' Inside the Read loop this test holds for every row, so the copies below
                    ' always run.
                    If dataReader.HasRows = True Then
                        ' Each non-NULL column is stored as its string form, and Val parses it
                        ' back into a number for the sums.
                        If IsDBNull(dataReader("tb2_H1501")) = False Then
                            saikinenAry(0) = CType(dataReader("tb2_H1501"), String)
                        End If
                        If IsDBNull(dataReader("tb2_H1502")) = False Then
                            saikinenAry(1) = CType(dataReader("tb2_H1502"), String)
                        End If
                        If IsDBNull(dataReader("tb2_H1503")) = False Then
                            saikinenAry(2) = CType(dataReader("tb2_H1503"), String)
                        End If
                        If IsDBNull(dataReader("tb2_H1504")) = False Then
                            saikinenAry(3) = CType(dataReader("tb2_H1504"), String)
                        End If
                        If IsDBNull(dataReader("tb2_H1505")) = False Then
                            saikinenAry(4) = CType(dataReader("tb2_H1505"), String)
                        End If
                        If IsDBNull(dataReader("tb2_H1506")) = False Then
                            saikinenAry(5) = CType(dataReader("tb2_H1506"), String)
                        End If
                        If IsDBNull(dataReader("tb2_H1508")) = False Then
                            saikinenAry(6) = CType(dataReader("tb2_H1508"), String)
                        End If
                        If IsDBNull(dataReader("tb2_H1509")) = False Then
                            saikinenAry(7) = CType(dataReader("tb2_H1509"), String)
                        End If
                        If IsDBNull(dataReader("tb2_H2501")) = False Then
                            saikinenAry(8) = CType(dataReader("tb2_H2501"), String)
                        End If
                        If IsDBNull(dataReader("tb2_H2502")) = False Then
                            saikinenAry(9) = CType(dataReader("tb2_H2502"), String)
                        End If
                        If IsDBNull(dataReader("tb2_H2503")) = False Then
                            saikinenAry(10) = CType(dataReader("tb2_H2503"), String)
                        End If
                        If IsDBNull(dataReader("tb2_H2504")) = False Then
                            saikinenAry(11) = CType(dataReader("tb2_H2504"), String)
                        End If
                        If IsDBNull(dataReader("tb2_H2505")) = False Then
                            saikinenAry(12) = CType(dataReader("tb2_H2505"), String)
                        End If
                        If IsDBNull(dataReader("tb2_H2506")) = False Then
                            saikinenAry(13) = CType(dataReader("tb2_H2506"), String)
                        End If
                        If IsDBNull(dataReader("tb2_H2508")) = False Then
                            saikinenAry(14) = CType(dataReader("tb2_H2508"), String)
                        End If
                        If IsDBNull(dataReader("tb2_H2509")) = False Then
                            saikinenAry(15) = CType(dataReader("tb2_H2509"), String)
                        End If
                        If IsDBNull(dataReader("tb2_H3501")) = False Then
                            saikinenAry(16) = CType(dataReader("tb2_H3501"), String)
                        End If
                        If IsDBNull(dataReader("tb2_H3502")) = False Then
                            saikinenAry(17) = CType(dataReader("tb2_H3502"), String)
                        End If
                        If IsDBNull(dataReader("tb2_H3503")) = False Then
                            saikinenAry(18) = CType(dataReader("tb2_H3503"), String)
                        End If
                        If IsDBNull(dataReader("tb2_H3504")) = False Then
                            saikinenAry(19) = CType(dataReader("tb2_H3504"), String)
                        End If
                        If IsDBNull(dataReader("tb2_H3505")) = False Then
                            saikinenAry(20) = CType(dataReader("tb2_H3505"), String)
                        End If
                        If IsDBNull(dataReader("tb2_H3508")) = False Then
                            saikinenAry(21) = CType(dataReader("tb2_H3508"), String)
                        End If
                        If IsDBNull(dataReader("tb2_H3509")) = False Then
                            saikinenAry(22) = CType(dataReader("tb2_H3509"), String)
                        End If
                        If IsDBNull(dataReader("tb2_H4501")) = False Then
                            saikinenAry(23) = CType(dataReader("tb2_H4501"), String)
                        End If
                        If IsDBNull(dataReader("tb2_H4502")) = False Then
                            saikinenAry(24) = CType(dataReader("tb2_H4502"), String)
                        End If
                        If IsDBNull(dataReader("tb2_H4503")) = False Then
                            saikinenAry(25) = CType(dataReader("tb2_H4503"), String)
                        End If
                        If IsDBNull(dataReader("tb2_H4504")) = False Then
                            saikinenAry(26) = CType(dataReader("tb2_H4504"), String)
                        End If
                        If IsDBNull(dataReader("tb2_H4505")) = False Then
                            saikinenAry(27) = CType(dataReader("tb2_H4505"), String)
                        End If
                        If IsDBNull(dataReader("tb2_H4508")) = False Then
                            saikinenAry(28) = CType(dataReader("tb2_H4508"), String)
                        End If
                        If IsDBNull(dataReader("tb2_H4509")) = False Then
                            saikinenAry(29) = CType(dataReader("tb2_H4509"), String)
                        End If

                        ' Each tb3 value goes 30 slots after the tb2 column of the same name:
                        ' tb2_H1501 is in slot 0 and tb3_H1501 in slot 30.
                        If IsDBNull(dataReader("tb3_H1501")) = False Then
                            saikinenAry(30) = CType(dataReader("tb3_H1501"), String)
                        End If
                        If IsDBNull(dataReader("tb3_H1502")) = False Then
                            saikinenAry(31) = CType(dataReader("tb3_H1502"), String)
                        End If
                        If IsDBNull(dataReader("tb3_H1503")) = False Then
                            saikinenAry(32) = CType(dataReader("tb3_H1503"), String)
                        End If
                        If IsDBNull(dataReader("tb3_H1504")) = False Then
                            saikinenAry(33) = CType(dataReader("tb3_H1504"), String)
                        End If
                        If IsDBNull(dataReader("tb3_H1505")) = False Then
                            saikinenAry(34) = CType(dataReader("tb3_H1505"), String)
                        End If
                        If IsDBNull(dataReader("tb3_H1506")) = False Then
                            saikinenAry(35) = CType(dataReader("tb3_H1506"), String)
                        End If
                        If IsDBNull(dataReader("tb3_H1508")) = False Then
                            saikinenAry(36) = CType(dataReader("tb3_H1508"), String)
                        End If
                        If IsDBNull(dataReader("tb3_H1509")) = False Then
                            saikinenAry(37) = CType(dataReader("tb3_H1509"), String)
                        End If
                        If IsDBNull(dataReader("tb3_H2501")) = False Then
                            saikinenAry(38) = CType(dataReader("tb3_H2501"), String)
                        End If
                        If IsDBNull(dataReader("tb3_H2502")) = False Then
                            saikinenAry(39) = CType(dataReader("tb3_H2502"), String)
                        End If
                        If IsDBNull(dataReader("tb3_H2503")) = False Then
                            saikinenAry(40) = CType(dataReader("tb3_H2503"), String)
                        End If
                        If IsDBNull(dataReader("tb3_H2504")) = False Then
                            saikinenAry(41) = CType(dataReader("tb3_H2504"), String)
                        End If
                        If IsDBNull(dataReader("tb3_H2505")) = False Then
                            saikinenAry(42) = CType(dataReader("tb3_H2505"), String)
                        End If
                        If IsDBNull(dataReader("tb3_H2506")) = False Then
                            saikinenAry(43) = CType(dataReader("tb3_H2506"), String)
                        End If
                        If IsDBNull(dataReader("tb3_H2508")) = False Then
                            saikinenAry(44) = CType(dataReader("tb3_H2508"), String)
                        End If
                        If IsDBNull(dataReader("tb3_H2509")) = False Then
                            saikinenAry(45) = CType(dataReader("tb3_H2509"), String)
                        End If
                        If IsDBNull(dataReader("tb3_H3501")) = False Then
                            saikinenAry(46) = CType(dataReader("tb3_H3501"), String)
                        End If
                        If IsDBNull(dataReader("tb3_H3502")) = False Then
                            saikinenAry(47) = CType(dataReader("tb3_H3502"), String)
                        End If
                        If IsDBNull(dataReader("tb3_H3503")) = False Then
                            saikinenAry(48) = CType(dataReader("tb3_H3503"), String)
                        End If
                        If IsDBNull(dataReader("tb3_H3504")) = False Then
                            saikinenAry(49) = CType(dataReader("tb3_H3504"), String)
                        End If
                        If IsDBNull(dataReader("tb3_H3505")) = False Then
                            saikinenAry(50) = CType(dataReader("tb3_H3505"), String)
                        End If
                        If IsDBNull(dataReader("tb3_H3508")) = False Then
                            saikinenAry(51) = CType(dataReader("tb3_H3508"), String)
                        End If
                        If IsDBNull(dataReader("tb3_H3509")) = False Then
                            saikinenAry(52) = CType(dataReader("tb3_H3509"), String)
                        End If
                        If IsDBNull(dataReader("tb3_H4501")) = False Then
                            saikinenAry(53) = CType(dataReader("tb3_H4501"), String)
                        End If
                        If IsDBNull(dataReader("tb3_H4502")) = False Then
                            saikinenAry(54) = CType(dataReader("tb3_H4502"), String)
                        End If
                        If IsDBNull(dataReader("tb3_H4503")) = False Then
                            saikinenAry(55) = CType(dataReader("tb3_H4503"), String)
                        End If
                        If IsDBNull(dataReader("tb3_H4504")) = False Then
                            saikinenAry(56) = CType(dataReader("tb3_H4504"), String)
                        End If
                        If IsDBNull(dataReader("tb3_H4505")) = False Then
                            saikinenAry(57) = CType(dataReader("tb3_H4505"), String)
                        End If
                        If IsDBNull(dataReader("tb3_H4508")) = False Then
                            saikinenAry(58) = CType(dataReader("tb3_H4508"), String)
                        End If
                        If IsDBNull(dataReader("tb3_H4509")) = False Then
                            saikinenAry(59) = CType(dataReader("tb3_H4509"), String)
                        End If



                    End If

                    ' Each expected value is the tb2 value plus the tb3 value at the same
                    ' position, slot k plus slot k+30. Val returns a Double, which becomes a
                    ' Decimal here. For example, tb2.H1501 = "1200" with tb3.H1501 NULL gives
                    ' Val("1200") + Val("0") = 1200 for H21, which is later compared with
                    ' tb1.H0021.
                    Dim H21 As Decimal = Val(saikinenAry(0)) + Val(saikinenAry(30))
                    Dim H22 As Decimal = Val(saikinenAry(1)) + Val(saikinenAry(31))
                    Dim H23 As Decimal = Val(saikinenAry(2)) + Val(saikinenAry(32))
                    Dim H24 As Decimal = Val(saikinenAry(3)) + Val(saikinenAry(33))
                    Dim H25 As Decimal = Val(saikinenAry(4)) + Val(saikinenAry(34))
                    Dim H26 As Decimal = Val(saikinenAry(5)) + Val(saikinenAry(35))
                    Dim H27 As Decimal = Val(saikinenAry(6)) + Val(saikinenAry(36))
                    Dim H28 As Decimal = Val(saikinenAry(7)) + Val(saikinenAry(37))
                    ' H41-H48 add slots 8-15 to slots 38-45, taken from the H25xx columns. They
                    ' feed checks EH82009 to EH82016 against H0041-H0048.
                    Dim H41 As Decimal = Val(saikinenAry(8)) + Val(saikinenAry(38))
                    Dim H42 As Decimal = Val(saikinenAry(9)) + Val(saikinenAry(39))
                    Dim H43 As Decimal = Val(saikinenAry(10)) + Val(saikinenAry(40))
                    Dim H44 As Decimal = Val(saikinenAry(11)) + Val(saikinenAry(41))
                    Dim H45 As Decimal = Val(saikinenAry(12)) + Val(saikinenAry(42))
                    Dim H46 As Decimal = Val(saikinenAry(13)) + Val(saikinenAry(43))
                    Dim H47 As Decimal = Val(saikinenAry(14)) + Val(saikinenAry(44))
                    Dim H48 As Decimal = Val(saikinenAry(15)) + Val(saikinenAry(45))
                    ' There is no H86 here. Seven pairs, slots 16-22 with slots 46-52, are matched
                    ' against H0081-H0085, H0087 and H0088.
                    Dim H81 As Decimal = Val(saikinenAry(16)) + Val(saikinenAry(46))
                    Dim H82 As Decimal = Val(saikinenAry(17)) + Val(saikinenAry(47))
                    Dim H83 As Decimal = Val(saikinenAry(18)) + Val(saikinenAry(48))
                    Dim H84 As Decimal = Val(saikinenAry(19)) + Val(saikinenAry(49))
                    Dim H85 As Decimal = Val(saikinenAry(20)) + Val(saikinenAry(50))
                    Dim H87 As Decimal = Val(saikinenAry(21)) + Val(saikinenAry(51))
                    Dim H88 As Decimal = Val(saikinenAry(22)) + Val(saikinenAry(52))
                    ' H101-H108 likewise skip H106 and add slots 23-29 to slots 53-59, taken from
                    ' the H45xx columns.
                    Dim H101 As Decimal = Val(saikinenAry(23)) + Val(saikinenAry(53))
                    Dim H102 As Decimal = Val(saikinenAry(24)) + Val(saikinenAry(54))
                    Dim H103 As Decimal = Val(saikinenAry(25)) + Val(saikinenAry(55))
                    Dim H104 As Decimal = Val(saikinenAry(26)) + Val(saikinenAry(56))
                    Dim H105 As Decimal = Val(saikinenAry(27)) + Val(saikinenAry(57))
                    Dim H107 As Decimal = Val(saikinenAry(28)) + Val(saikinenAry(58))
                    Dim H108 As Decimal = Val(saikinenAry(29)) + Val(saikinenAry(59))




                    ' OUTCNT is not local to this method, so it keeps counting across rows and
                    ' across calls. It is incremented before writing, so starting from 0 the first
                    ' row lands in column 1.
                    OUTCNT += 1

                    ' ReDim Preserve can change only the last dimension of an array, which is why
                    ' the row index is the second subscript. The first bound stays at 400, giving
                    ' slots 0 to 400. Each record grows the array by one row, and new slots stay
                    ' Nothing until they are assigned.
                    ReDim Preserve HJERRW(400, OUTCNT)

                    ' Slots 0 to 3 hold NENDO, TUKI, TCD and HCD. TUKI is the only one tested for
                    ' NULL, and a NULL TUKI is stored as an empty string.
                    HJERRW(0, OUTCNT) = dataReader("tb1_NENDO")

                    If IsDBNull(dataReader("tb1_TUKI")) = False Then
                        HJERRW(1, OUTCNT) = dataReader("tb1_TUKI")
                    Else
                        HJERRW(1, OUTCNT) = ""
                    End If

                    HJERRW(2, OUTCNT) = dataReader("tb1_TCD")
                    HJERRW(3, OUTCNT) = dataReader("tb1_HCD")
                    ' Every row written here gets 6 in slot 4 and the form label 様式第８－２ in slot 5.
                    HJERRW(4, OUTCNT) = 6
                    HJERRW(5, OUTCNT) = "様式第８－２"
                    ' Each check k, from 6 to 37, fills four slots: its ID at k, the stored tb1
                    ' value at k+80, the computed value at k+160 and the mark at k+240. For
                    ' EH82001 these are slots 6, 86, 166 and 246.
                    HJERRW(6, OUTCNT) = "EH82001"
                    ' The "#,0" format adds group separators and shows no decimals, so 1234567
                    ' becomes "1,234,567".
                    HJERRW(86, OUTCNT) = Val(dataReader("tb1_H0021") + 0).ToString("#,0")
                    HJERRW(166, OUTCNT) = Val(H21).ToString("#,0")
                    ' ○ means the stored value equals the computed sum, and × means they differ.
                    ' Adding 0 makes the Object column a late-bound numeric expression, and the
                    ' comparison uses the raw values rather than the formatted strings.
                    HJERRW(246, OUTCNT) = If(dataReader("tb1_H0021") + 0 = H21, "○", "×")

                    ' Checks EH82002 to EH82030 follow the same pattern, each moving one slot
                    ' further in all four slot groups.
                    HJERRW(7, OUTCNT) = "EH82002"
                    HJERRW(87, OUTCNT) = Val(dataReader("tb1_H0022") + 0).ToString("#,0")
                    HJERRW(167, OUTCNT) = Val(H22).ToString("#,0")
                    HJERRW(247, OUTCNT) = If(dataReader("tb1_H0022") + 0 = H22, "○", "×")

                    HJERRW(8, OUTCNT) = "EH82003"
                    HJERRW(88, OUTCNT) = Val(dataReader("tb1_H0023") + 0).ToString("#,0")
                    HJERRW(168, OUTCNT) = Val(H23).ToString("#,0")
                    HJERRW(248, OUTCNT) = If(dataReader("tb1_H0023") + 0 = H23, "○", "×")

                    HJERRW(9, OUTCNT) = "EH82004"
                    HJERRW(89, OUTCNT) = Val(dataReader("tb1_H0024") + 0).ToString("#,0")
                    HJERRW(169, OUTCNT) = Val(H24).ToString("#,0")
                    HJERRW(249, OUTCNT) = If(dataReader("tb1_H0024") + 0 = H24, "○", "×")

                    HJERRW(10, OUTCNT) = "EH82005"
                    HJERRW(90, OUTCNT) = Val(dataReader("tb1_H0025") + 0).ToString("#,0")
                    HJERRW(170, OUTCNT) = Val(H25).ToString("#,0")
                    HJERRW(250, OUTCNT) = If(dataReader("tb1_H0025") + 0 = H25, "○", "×")

                    HJERRW(11, OUTCNT) = "EH82006"
                    HJERRW(91, OUTCNT) = Val(dataReader("tb1_H0026") + 0).ToString("#,0")
                    HJERRW(171, OUTCNT) = Val(H26).ToString("#,0")
                    HJERRW(251, OUTCNT) = If(dataReader("tb1_H0026") + 0 = H26, "○", "×")

                    HJERRW(12, OUTCNT) = "EH82007"
                    HJERRW(92, OUTCNT) = Val(dataReader("tb1_H0027") + 0).ToString("#,0")
                    HJERRW(172, OUTCNT) = Val(H27).ToString("#,0")
                    HJERRW(252, OUTCNT) = If(dataReader("tb1_H0027") + 0 = H27, "○", "×")

                    HJERRW(13, OUTCNT) = "EH82008"
                    HJERRW(93, OUTCNT) = Val(dataReader("tb1_H0028") + 0).ToString("#,0")
                    HJERRW(173, OUTCNT) = Val(H28).ToString("#,0")
                    HJERRW(253, OUTCNT) = If(dataReader("tb1_H0028") + 0 = H28, "○", "×")

                    ' EH82009 starts the H004x group, which is compared with the H25xx sums held
                    ' in H41-H48.
                    HJERRW(14, OUTCNT) = "EH82009"
                    HJERRW(94, OUTCNT) = Val(dataReader("tb1_H0041") + 0).ToString("#,0")
                    HJERRW(174, OUTCNT) = Val(H41).ToString("#,0")
                    HJERRW(254, OUTCNT) = If(dataReader("tb1_H0041") + 0 = H41, "○", "×")

                    HJERRW(15, OUTCNT) = "EH82010"
                    HJERRW(95, OUTCNT) = Val(dataReader("tb1_H0042") + 0).ToString("#,0")
                    HJERRW(175, OUTCNT) = Val(H42).ToString("#,0")
                    HJERRW(255, OUTCNT) = If(dataReader("tb1_H0042") + 0 = H42, "○", "×")

                    HJERRW(16, OUTCNT) = "EH82011"
                    HJERRW(96, OUTCNT) = Val(dataReader("tb1_H0043") + 0).ToString("#,0")
                    HJERRW(176, OUTCNT) = Val(H43).ToString("#,0")
                    HJERRW(256, OUTCNT) = If(dataReader("tb1_H0043") + 0 = H43, "○", "×")

                    HJERRW(17, OUTCNT) = "EH82012"
                    HJERRW(97, OUTCNT) = Val(dataReader("tb1_H0044") + 0).ToString("#,0")
                    HJERRW(177, OUTCNT) = Val(H44).ToString("#,0")
                    HJERRW(257, OUTCNT) = If(dataReader("tb1_H0044") + 0 = H44, "○", "×")

                    HJERRW(18, OUTCNT) = "EH82013"
                    HJERRW(98, OUTCNT) = Val(dataReader("tb1_H0045") + 0).ToString("#,0")
                    HJERRW(178, OUTCNT) = Val(H45).ToString("#,0")
                    HJERRW(258, OUTCNT) = If(dataReader("tb1_H0045") + 0 = H45, "○", "×")

                    HJERRW(19, OUTCNT) = "EH82014"
                    HJERRW(99, OUTCNT) = Val(dataReader("tb1_H0046") + 0).ToString("#,0")
                    HJERRW(179, OUTCNT) = Val(H46).ToString("#,0")
                    HJERRW(259, OUTCNT) = If(dataReader("tb1_H0046") + 0 = H46, "○", "×")

                    HJERRW(20, OUTCNT) = "EH82015"
                    HJERRW(100, OUTCNT) = Val(dataReader("tb1_H0047") + 0).ToString("#,0")
                    HJERRW(180, OUTCNT) = Val(H47).ToString("#,0")
                    HJERRW(260, OUTCNT) = If(dataReader("tb1_H0047") + 0 = H47, "○", "×")

                    HJERRW(21, OUTCNT) = "EH82016"
                    HJERRW(101, OUTCNT) = Val(dataReader("tb1_H0048") + 0).ToString("#,0")
                    HJERRW(181, OUTCNT) = Val(H48).ToString("#,0")
                    HJERRW(261, OUTCNT) = If(dataReader("tb1_H0048") + 0 = H48, "○", "×")

                    ' EH82017 starts the H008x group, which is compared with H81-H88, built from
                    ' the H35xx columns.
                    HJERRW(22, OUTCNT) = "EH82017"
                    HJERRW(102, OUTCNT) = Val(dataReader("tb1_H0081") + 0).ToString("#,0")
                    HJERRW(182, OUTCNT) = Val(H81).ToString("#,0")
                    HJERRW(262, OUTCNT) = If(dataReader("tb1_H0081") + 0 = H81, "○", "×")

                    HJERRW(23, OUTCNT) = "EH82018"
                    HJERRW(103, OUTCNT) = Val(dataReader("tb1_H0082") + 0).ToString("#,0")
                    HJERRW(183, OUTCNT) = Val(H82).ToString("#,0")
                    HJERRW(263, OUTCNT) = If(dataReader("tb1_H0082") + 0 = H82, "○", "×")

                    HJERRW(24, OUTCNT) = "EH82019"
                    HJERRW(104, OUTCNT) = Val(dataReader("tb1_H0083") + 0).ToString("#,0")
                    HJERRW(184, OUTCNT) = Val(H83).ToString("#,0")
                    HJERRW(264, OUTCNT) = If(dataReader("tb1_H0083") + 0 = H83, "○", "×")

                    HJERRW(25, OUTCNT) = "EH82020"
                    HJERRW(105, OUTCNT) = Val(dataReader("tb1_H0084") + 0).ToString("#,0")
                    HJERRW(185, OUTCNT) = Val(H84).ToString("#,0")
                    HJERRW(265, OUTCNT) = If(dataReader("tb1_H0084") + 0 = H84, "○", "×")

                    HJERRW(26, OUTCNT) = "EH82021"
                    HJERRW(106, OUTCNT) = Val(dataReader("tb1_H0085") + 0).ToString("#,0")
                    HJERRW(186, OUTCNT) = Val(H85).ToString("#,0")
                    HJERRW(266, OUTCNT) = If(dataReader("tb1_H0085") + 0 = H85, "○", "×")

                    HJERRW(27, OUTCNT) = "EH82022"
                    HJERRW(107, OUTCNT) = Val(dataReader("tb1_H0087") + 0).ToString("#,0")
                    HJERRW(187, OUTCNT) = Val(H87).ToString("#,0")
                    HJERRW(267, OUTCNT) = If(dataReader("tb1_H0087") + 0 = H87, "○", "×")

                    HJERRW(28, OUTCNT) = "EH82023"
                    HJERRW(108, OUTCNT) = Val(dataReader("tb1_H0088") + 0).ToString("#,0")
                    HJERRW(188, OUTCNT) = Val(H88).ToString("#,0")
                    HJERRW(268, OUTCNT) = If(dataReader("tb1_H0088") + 0 = H88, "○", "×")

                    ' EH82024 starts the H010x group, which is compared with H101-H108, built from
                    ' the H45xx columns.
                    HJERRW(29, OUTCNT) = "EH82024"
                    HJERRW(109, OUTCNT) = Val(dataReader("tb1_H0101") + 0).ToString("#,0")
                    HJERRW(189, OUTCNT) = Val(H101).ToString("#,0")
                    HJERRW(269, OUTCNT) = If(dataReader("tb1_H0101") + 0 = H101, "○", "×")

                    HJERRW(30, OUTCNT) = "EH82025"
                    HJERRW(110, OUTCNT) = Val(dataReader("tb1_H0102") + 0).ToString("#,0")
                    HJERRW(190, OUTCNT) = Val(H102).ToString("#,0")
                    HJERRW(270, OUTCNT) = If(dataReader("tb1_H0102") + 0 = H102, "○", "×")

                    HJERRW(31, OUTCNT) = "EH82026"
                    HJERRW(111, OUTCNT) = Val(dataReader("tb1_H0103") + 0).ToString("#,0")
                    HJERRW(191, OUTCNT) = Val(H103).ToString("#,0")
                    HJERRW(271, OUTCNT) = If(dataReader("tb1_H0103") + 0 = H103, "○", "×")

                    HJERRW(32, OUTCNT) = "EH82027"
                    HJERRW(112, OUTCNT) = Val(dataReader("tb1_H0104") + 0).ToString("#,0")
                    HJERRW(192, OUTCNT) = Val(H104).ToString("#,0")
                    HJERRW(272, OUTCNT) = If(dataReader("tb1_H0104") + 0 = H104, "○", "×")

                    HJERRW(33, OUTCNT) = "EH82028"
                    HJERRW(113, OUTCNT) = Val(dataReader("tb1_H0105") + 0).ToString("#,0")
                    HJERRW(193, OUTCNT) = Val(H105).ToString("#,0")
                    HJERRW(273, OUTCNT) = If(dataReader("tb1_H0105") + 0 = H105, "○", "×")

                    HJERRW(34, OUTCNT) = "EH82029"
                    HJERRW(114, OUTCNT) = Val(dataReader("tb1_H0107") + 0).ToString("#,0")
                    HJERRW(194, OUTCNT) = Val(H107).ToString("#,0")
                    HJERRW(274, OUTCNT) = If(dataReader("tb1_H0107") + 0 = H107, "○", "×")

                    HJERRW(35, OUTCNT) = "EH82030"
                    HJERRW(115, OUTCNT) = Val(dataReader("tb1_H0108") + 0).ToString("#,0")
                    HJERRW(195, OUTCNT) = Val(H108).ToString("#,0")
                    HJERRW(275, OUTCNT) = If(dataReader("tb1_H0108") + 0 = H108, "○", "×")

                    ' EH82031 checks a total inside tb1 itself: H0191 against
                    ' H0061+H0121+H0151+H0181.
                    HJERRW(36, OUTCNT) = "EH82031"
                    HJERRW(116, OUTCNT) = Val(dataReader("tb1_H0191") + 0).ToString("#,0")
                    ' These addends come straight from the reader as Object values and are added
                    ' with late binding. They do not go through the NULL-to-"0" step used for the
                    ' tb2 and tb3 columns.
                    HJERRW(196, OUTCNT) = Val(dataReader("tb1_H0061") + dataReader("tb1_H0121") + dataReader("tb1_H0151") + dataReader("tb1_H0181") + 0).ToString("#,0")
                    HJERRW(276, OUTCNT) = If(dataReader("tb1_H0191") + 0 = dataReader("tb1_H0061") + dataReader("tb1_H0121") + dataReader("tb1_H0151") + dataReader("tb1_H0181") + 0, "○", "×")

                    ' EH82032 does the same for H0192 against H0062+H0122+H0152+H0182. Slots 37,
                    ' 117, 197 and 277 are the last ones written, so slots above 277 in a new row
                    ' are left as Nothing.
                    HJERRW(37, OUTCNT) = "EH82032"
                    HJERRW(117, OUTCNT) = Val(dataReader("tb1_H0192") + 0).ToString("#,0")
                    HJERRW(197, OUTCNT) = Val(dataReader("tb1_H0062") + dataReader("tb1_H0122") + dataReader("tb1_H0152") + dataReader("tb1_H0182") + 0).ToString("#,0")
                    HJERRW(277, OUTCNT) = If(dataReader("tb1_H0192") + 0 = dataReader("tb1_H0062") + dataReader("tb1_H0122") + dataReader("tb1_H0152") + dataReader("tb1_H0182") + 0, "○", "×")




                End While

            End If

            ' Disposing the reader and clearing the reference here keeps the Finally block from
            ' disposing it a second time on the normal path.
            dataReader.Dispose()
            dataReader = Nothing

        Catch ex As System.Exception
            ' Any failure, including a query or conversion error, is rethrown with the method name
            ' in front and the original exception as InnerException. Rows already appended to
            ' HJERRW, and the matching OUTCNT increments, stay in place.
            Throw New Exception("H0802CHK " & ex.Message, ex)

        Finally
            ' On the error path the reader reference is still set, so it is disposed here before
            ' the exception leaves the method.
            If Not dataReader Is Nothing Then
                dataReader.Dispose()
                dataReader = Nothing
            End If
        End Try

        ' This line is reached only when no exception occurred, after zero or more rows have been
        ' appended.
        H0802CHK = True

    End Function

End Class
