' Cross-checks form 9-2 totals for one NENDO and TCD. For each selected HCD row of HENY10112, it
' adds matching columns of HENY101F22 and HENY102F22 and compares each sum with the value stored
' in HENY10112. H0902CHK builds one SQL query and reads its rows through an OdbcDataReader. For
' each row it appends one column to the shared two-dimensional array HJERRW and advances the
' shared counter OUTCNT. Each appended column holds the row keys and, for thirty-two items, an
' item code, the stored value, the computed total and a ○ or × match flag. The filters come from
' the members gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, so these must hold their values before the
' call.
Imports System.Data.Odbc
Imports System.Web.UI.WebControls
Imports System.Web.UI

Partial Public Class ClsCheck

    '様式第９－２の整合性チェック
    '2022/07/26 修正 GV-969
    Public Function H0902CHK(ByVal g選択 As Integer) As Boolean
        ' rtn stays False until the reader has been fully read and disposed. Because the Catch
        ' block rethrows, a caller gets either True or an exception, never False from a failed
        ' run.
        Dim rtn As Boolean

        'DbDataReader Open
        Dim dr As OdbcDataReader = Nothing
        'SQL文
        Dim Sql As String = ""

        ' Every selected column gets an alias with its table prefix (tb1_, tb2_, tb3_). tb2 and
        ' tb3 share the same column names, and the reader is later indexed by these alias strings,
        ' so renaming a column here means renaming its dr(...) lookup below as well.
        Sql = "SELECT "
        Sql = Sql & " tb1.NENDO As tb1_NENDO"
        Sql = Sql & ", tb1.TUKI As tb1_TUKI"
        Sql = Sql & ", tb1.TCD As tb1_TCD"
        Sql = Sql & ", tb1.HCD As tb1_HCD"
        '保険者情報
        Sql = Sql & ", tb1.H0021 As tb1_H0021"
        Sql = Sql & ", tb1.H0022 As tb1_H0022"
        Sql = Sql & ", tb1.H0023 As tb1_H0023"
        Sql = Sql & ", tb1.H0024 As tb1_H0024"
        Sql = Sql & ", tb1.H0025 As tb1_H0025"
        Sql = Sql & ", tb1.H0026 As tb1_H0026"
        Sql = Sql & ", tb1.H0027 As tb1_H0027"
        Sql = Sql & ", tb1.H0028 As tb1_H0028"
        Sql = Sql & ", tb1.H0041 As tb1_H0041"
        Sql = Sql & ", tb1.H0042 As tb1_H0042"
        Sql = Sql & ", tb1.H0043 As tb1_H0043"
        Sql = Sql & ", tb1.H0044 As tb1_H0044"
        Sql = Sql & ", tb1.H0045 As tb1_H0045"
        Sql = Sql & ", tb1.H0046 As tb1_H0046"
        Sql = Sql & ", tb1.H0047 As tb1_H0047"
        Sql = Sql & ", tb1.H0048 As tb1_H0048"
        Sql = Sql & ", tb1.H0081 As tb1_H0081"
        Sql = Sql & ", tb1.H0082 As tb1_H0082"
        Sql = Sql & ", tb1.H0083 As tb1_H0083"
        Sql = Sql & ", tb1.H0084 As tb1_H0084"
        Sql = Sql & ", tb1.H0085 As tb1_H0085"
        Sql = Sql & ", tb1.H0087 As tb1_H0087"
        Sql = Sql & ", tb1.H0088 As tb1_H0088"
        Sql = Sql & ", tb1.H0101 As tb1_H0101"
        Sql = Sql & ", tb1.H0102 As tb1_H0102"
        Sql = Sql & ", tb1.H0103 As tb1_H0103"
        Sql = Sql & ", tb1.H0104 As tb1_H0104"
        Sql = Sql & ", tb1.H0105 As tb1_H0105"
        Sql = Sql & ", tb1.H0107 As tb1_H0107"
        Sql = Sql & ", tb1.H0108 As tb1_H0108"
        Sql = Sql & ", tb1.H0191 As tb1_H0191"
        ' H0061, H0121, H0151, H0181 and H0062, H0122, H0152, H0182 are read only as addends. They
        ' feed the last two items, where H0191 and H0192 are compared with sums taken inside the
        ' same tb1 row.
        Sql = Sql & ", tb1.H0061 As tb1_H0061"
        Sql = Sql & ", tb1.H0121 As tb1_H0121"
        Sql = Sql & ", tb1.H0151 As tb1_H0151"
        Sql = Sql & ", tb1.H0181 As tb1_H0181"
        Sql = Sql & ", tb1.H0192 As tb1_H0192"
        Sql = Sql & ", tb1.H0062 As tb1_H0062"
        Sql = Sql & ", tb1.H0122 As tb1_H0122"
        Sql = Sql & ", tb1.H0152 As tb1_H0152"
        Sql = Sql & ", tb1.H0182 As tb1_H0182"
        '再確認 09/25
        Sql = Sql & ", tb2.H1141 As tb2_H1141"
        Sql = Sql & ", tb2.H1142 As tb2_H1142"
        Sql = Sql & ", tb2.H1143 As tb2_H1143"
        Sql = Sql & ", tb2.H1144 As tb2_H1144"
        Sql = Sql & ", tb2.H1145 As tb2_H1145"
        Sql = Sql & ", tb2.H1146 As tb2_H1146"
        Sql = Sql & ", tb2.H1148 As tb2_H1148"
        Sql = Sql & ", tb2.H1149 As tb2_H1149"
        Sql = Sql & ", tb2.H2141 As tb2_H2141"
        Sql = Sql & ", tb2.H2142 As tb2_H2142"
        Sql = Sql & ", tb2.H2143 As tb2_H2143"
        Sql = Sql & ", tb2.H2144 As tb2_H2144"
        Sql = Sql & ", tb2.H2145 As tb2_H2145"
        Sql = Sql & ", tb2.H2146 As tb2_H2146"
        Sql = Sql & ", tb2.H2148 As tb2_H2148"
        Sql = Sql & ", tb2.H2149 As tb2_H2149"
        Sql = Sql & ", tb2.H3141 As tb2_H3141"
        Sql = Sql & ", tb2.H3142 As tb2_H3142"
        Sql = Sql & ", tb2.H3143 As tb2_H3143"
        Sql = Sql & ", tb2.H3144 As tb2_H3144"
        Sql = Sql & ", tb2.H3145 As tb2_H3145"
        Sql = Sql & ", tb2.H3148 As tb2_H3148"
        Sql = Sql & ", tb2.H3149 As tb2_H3149"
        Sql = Sql & ", tb2.H4141 As tb2_H4141"
        Sql = Sql & ", tb2.H4142 As tb2_H4142"
        Sql = Sql & ", tb2.H4143 As tb2_H4143"
        Sql = Sql & ", tb2.H4144 As tb2_H4144"
        Sql = Sql & ", tb2.H4145 As tb2_H4145"
        Sql = Sql & ", tb2.H4148 As tb2_H4148"
        Sql = Sql & ", tb2.H4149 As tb2_H4149"
        ' tb3 repeats the same 30 column names as tb2, so its values land in WK(30) to WK(59),
        ' each exactly 30 slots after the tb2 value of the same name.
        Sql = Sql & ", tb3.H1141 As tb3_H1141"
        Sql = Sql & ", tb3.H1142 As tb3_H1142"
        Sql = Sql & ", tb3.H1143 As tb3_H1143"
        Sql = Sql & ", tb3.H1144 As tb3_H1144"
        Sql = Sql & ", tb3.H1145 As tb3_H1145"
        Sql = Sql & ", tb3.H1146 As tb3_H1146"
        Sql = Sql & ", tb3.H1148 As tb3_H1148"
        Sql = Sql & ", tb3.H1149 As tb3_H1149"
        Sql = Sql & ", tb3.H2141 As tb3_H2141"
        Sql = Sql & ", tb3.H2142 As tb3_H2142"
        Sql = Sql & ", tb3.H2143 As tb3_H2143"
        Sql = Sql & ", tb3.H2144 As tb3_H2144"
        Sql = Sql & ", tb3.H2145 As tb3_H2145"
        Sql = Sql & ", tb3.H2146 As tb3_H2146"
        Sql = Sql & ", tb3.H2148 As tb3_H2148"
        Sql = Sql & ", tb3.H2149 As tb3_H2149"
        Sql = Sql & ", tb3.H3141 As tb3_H3141"
        Sql = Sql & ", tb3.H3142 As tb3_H3142"
        Sql = Sql & ", tb3.H3143 As tb3_H3143"
        Sql = Sql & ", tb3.H3144 As tb3_H3144"
        Sql = Sql & ", tb3.H3145 As tb3_H3145"
        Sql = Sql & ", tb3.H3148 As tb3_H3148"
        Sql = Sql & ", tb3.H3149 As tb3_H3149"
        Sql = Sql & ", tb3.H4141 As tb3_H4141"
        Sql = Sql & ", tb3.H4142 As tb3_H4142"
        Sql = Sql & ", tb3.H4143 As tb3_H4143"
        Sql = Sql & ", tb3.H4144 As tb3_H4144"
        Sql = Sql & ", tb3.H4145 As tb3_H4145"
        Sql = Sql & ", tb3.H4148 As tb3_H4148"
        Sql = Sql & ", tb3.H4149 As tb3_H4149"
        ' Both joins are LEFT JOINs on NENDO, TCD and HCD, so a HENY10112 row is kept even when
        ' one or both detail tables have no matching row. Their columns then come back as DBNull
        ' and the WK default of "0" is used. If a detail table held several rows for one key, the
        ' tb1 row would be returned once per combination and checked that many times.
        Sql = Sql & " FROM HENY10112 As tb1 "
        Sql = Sql & " LEFT JOIN HENY101F22 As tb2"
        Sql = Sql & " ON(tb2.NENDO=tb1.NENDO AND tb2.TCD=tb1.TCD AND tb2.HCD=tb1.HCD)"
        Sql = Sql & " LEFT JOIN HENY102F22 As tb3"
        Sql = Sql & " ON(tb3.NENDO=tb1.NENDO AND tb3.TCD=tb1.TCD AND tb3.HCD=tb1.HCD)"
        ' NENDO is quoted, with single quotes doubled, while TCD and HCD are inserted as bare
        ' numbers. Since AND binds tighter than OR, g選択 = 0 checks only HCD = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, g選択 =
        ' 1 checks every HCD whose 保険者マスタ row has SEL = 1, and any other value matches no row. In
        ' every case HCD must lie between 300 and 887 inclusive.
        Sql = Sql & " where tb1.NENDO='" & Replace(CStr(gﾈﾝﾄﾞ), "'", "''") & "' AND tb1.TCD=" & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " AND ((tb1.HCD=" & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & " AND " & g選択 & "=0 OR (select SEL from 保険者マスタ where TCD=tb1.TCD AND HCD=tb1.HCD)=1 AND " & g選択 & "=1)) AND tb1.HCD between 300 AND 887 "

        'Reset
        rtn = False
        ' The query runs through ExecuteSql2, which returns an OdbcDataReader. When no row
        ' matches, nothing is appended to HJERRW and OUTCNT is unchanged, yet the method still
        ' returns True.
        Try
            'SQL文の実行
            dr = dbj.ExecuteSql2(Sql)
            '取得項目をテーブルに移し変える
            If dr.HasRows = True Then

                ' Each reader row becomes one output column in HJERRW. The work array and the sums
                ' are rebuilt per row, so nothing carries over from the previous HCD.
                While (dr.Read())
                    Dim w_nendo As Date = dr("tb1_NENDO")

                    ' WK has 61 slots, 0 to 60, each preset to the string "0". A detail column
                    ' that is DBNull, or absent because the join found no row, therefore adds zero
                    ' later.
                    Dim WK(60) As String '合計欄の値用(整合性チェック用)
                    For i As Integer = 0 To 60
                        WK(i) = "0"
                    Next

                    If dr.HasRows = True Then
                        '数値に変換して足す Valは空白だと0になる
                        If IsDBNull(dr("tb2_H1141")) = False Then
                            ' Non-null detail values are stored as strings by implicit conversion.
                            ' Val later reads their leading numeric part, so "1200" becomes 1200,
                            ' while a text such as "1,200" would read as 1 because Val stops at
                            ' the comma.
                            WK(0) = dr("tb2_H1141")
                        End If
                        If IsDBNull(dr("tb2_H1142")) = False Then
                            WK(1) = dr("tb2_H1142")
                        End If
                        If IsDBNull(dr("tb2_H1143")) = False Then
                            WK(2) = dr("tb2_H1143")
                        End If
                        If IsDBNull(dr("tb2_H1144")) = False Then
                            WK(3) = dr("tb2_H1144")
                        End If
                        If IsDBNull(dr("tb2_H1145")) = False Then
                            WK(4) = dr("tb2_H1145")
                        End If
                        If IsDBNull(dr("tb2_H1146")) = False Then
                            WK(5) = dr("tb2_H1146")
                        End If
                        If IsDBNull(dr("tb2_H1148")) = False Then
                            WK(6) = dr("tb2_H1148")
                        End If
                        If IsDBNull(dr("tb2_H1149")) = False Then
                            WK(7) = dr("tb2_H1149")
                        End If
                        ' WK(8) to WK(15) hold the tb2 H2 group, which feeds items EH92009 to
                        ' EH92016.
                        If IsDBNull(dr("tb2_H2141")) = False Then
                            WK(8) = dr("tb2_H2141")
                        End If
                        If IsDBNull(dr("tb2_H2142")) = False Then
                            WK(9) = dr("tb2_H2142")
                        End If
                        If IsDBNull(dr("tb2_H2143")) = False Then
                            WK(10) = dr("tb2_H2143")
                        End If
                        If IsDBNull(dr("tb2_H2144")) = False Then
                            WK(11) = dr("tb2_H2144")
                        End If
                        If IsDBNull(dr("tb2_H2145")) = False Then
                            WK(12) = dr("tb2_H2145")
                        End If
                        If IsDBNull(dr("tb2_H2146")) = False Then
                            WK(13) = dr("tb2_H2146")
                        End If
                        If IsDBNull(dr("tb2_H2148")) = False Then
                            WK(14) = dr("tb2_H2148")
                        End If
                        If IsDBNull(dr("tb2_H2149")) = False Then
                            WK(15) = dr("tb2_H2149")
                        End If
                        ' WK(16) to WK(22) hold the seven tb2 H3 values (there is no H3146), which
                        ' feed items EH92017 to EH92023.
                        If IsDBNull(dr("tb2_H3141")) = False Then
                            WK(16) = dr("tb2_H3141")
                        End If
                        If IsDBNull(dr("tb2_H3142")) = False Then
                            WK(17) = dr("tb2_H3142")
                        End If
                        If IsDBNull(dr("tb2_H3143")) = False Then
                            WK(18) = dr("tb2_H3143")
                        End If
                        If IsDBNull(dr("tb2_H3144")) = False Then
                            WK(19) = dr("tb2_H3144")
                        End If
                        If IsDBNull(dr("tb2_H3145")) = False Then
                            WK(20) = dr("tb2_H3145")
                        End If
                        If IsDBNull(dr("tb2_H3148")) = False Then
                            WK(21) = dr("tb2_H3148")
                        End If
                        If IsDBNull(dr("tb2_H3149")) = False Then
                            WK(22) = dr("tb2_H3149")
                        End If
                        ' WK(23) to WK(29) hold the seven tb2 H4 values, which feed items EH92024
                        ' to EH92030.
                        If IsDBNull(dr("tb2_H4141")) = False Then
                            WK(23) = dr("tb2_H4141")
                        End If
                        If IsDBNull(dr("tb2_H4142")) = False Then
                            WK(24) = dr("tb2_H4142")
                        End If
                        If IsDBNull(dr("tb2_H4143")) = False Then
                            WK(25) = dr("tb2_H4143")
                        End If
                        If IsDBNull(dr("tb2_H4144")) = False Then
                            WK(26) = dr("tb2_H4144")
                        End If
                        If IsDBNull(dr("tb2_H4145")) = False Then
                            WK(27) = dr("tb2_H4145")
                        End If
                        If IsDBNull(dr("tb2_H4148")) = False Then
                            WK(28) = dr("tb2_H4148")
                        End If
                        If IsDBNull(dr("tb2_H4149")) = False Then
                            WK(29) = dr("tb2_H4149")
                        End If
                        ' tb3 values start at WK(30), and the pairing with tb2 depends on this
                        ' fixed offset of 30. Adding a column to one block means shifting every
                        ' later index in both blocks and in the sums below.
                        If IsDBNull(dr("tb3_H1141")) = False Then
                            WK(30) = dr("tb3_H1141")
                        End If
                        If IsDBNull(dr("tb3_H1142")) = False Then
                            WK(31) = dr("tb3_H1142")
                        End If
                        If IsDBNull(dr("tb3_H1143")) = False Then
                            WK(32) = dr("tb3_H1143")
                        End If
                        If IsDBNull(dr("tb3_H1144")) = False Then
                            WK(33) = dr("tb3_H1144")
                        End If
                        If IsDBNull(dr("tb3_H1145")) = False Then
                            WK(34) = dr("tb3_H1145")
                        End If
                        If IsDBNull(dr("tb3_H1146")) = False Then
                            WK(35) = dr("tb3_H1146")
                        End If
                        If IsDBNull(dr("tb3_H1148")) = False Then
                            WK(36) = dr("tb3_H1148")
                        End If
                        If IsDBNull(dr("tb3_H1149")) = False Then
                            WK(37) = dr("tb3_H1149")
                        End If
                        If IsDBNull(dr("tb3_H2141")) = False Then
                            WK(38) = dr("tb3_H2141")
                        End If
                        If IsDBNull(dr("tb3_H2142")) = False Then
                            WK(39) = dr("tb3_H2142")
                        End If
                        If IsDBNull(dr("tb3_H2143")) = False Then
                            WK(40) = dr("tb3_H2143")
                        End If
                        If IsDBNull(dr("tb3_H2144")) = False Then
                            WK(41) = dr("tb3_H2144")
                        End If
                        If IsDBNull(dr("tb3_H2145")) = False Then
                            WK(42) = dr("tb3_H2145")
                        End If
                        If IsDBNull(dr("tb3_H2146")) = False Then
                            WK(43) = dr("tb3_H2146")
                        End If
                        If IsDBNull(dr("tb3_H2148")) = False Then
                            WK(44) = dr("tb3_H2148")
                        End If
                        If IsDBNull(dr("tb3_H2149")) = False Then
                            WK(45) = dr("tb3_H2149")
                        End If
                        If IsDBNull(dr("tb3_H3141")) = False Then
                            WK(46) = dr("tb3_H3141")
                        End If
                        If IsDBNull(dr("tb3_H3142")) = False Then
                            WK(47) = dr("tb3_H3142")
                        End If
                        If IsDBNull(dr("tb3_H3143")) = False Then
                            WK(48) = dr("tb3_H3143")
                        End If
                        If IsDBNull(dr("tb3_H3144")) = False Then
                            WK(49) = dr("tb3_H3144")
                        End If
                        If IsDBNull(dr("tb3_H3145")) = False Then
                            WK(50) = dr("tb3_H3145")
                        End If
                        If IsDBNull(dr("tb3_H3148")) = False Then
                            WK(51) = dr("tb3_H3148")
                        End If
                        If IsDBNull(dr("tb3_H3149")) = False Then
                            WK(52) = dr("tb3_H3149")
                        End If
                        If IsDBNull(dr("tb3_H4141")) = False Then
                            WK(53) = dr("tb3_H4141")
                        End If
                        If IsDBNull(dr("tb3_H4142")) = False Then
                            WK(54) = dr("tb3_H4142")
                        End If
                        If IsDBNull(dr("tb3_H4143")) = False Then
                            WK(55) = dr("tb3_H4143")
                        End If
                        If IsDBNull(dr("tb3_H4144")) = False Then
                            WK(56) = dr("tb3_H4144")
                        End If
                        If IsDBNull(dr("tb3_H4145")) = False Then
                            WK(57) = dr("tb3_H4145")
                        End If
                        If IsDBNull(dr("tb3_H4148")) = False Then
                            WK(58) = dr("tb3_H4148")
                        End If
                        If IsDBNull(dr("tb3_H4149")) = False Then
                            WK(59) = dr("tb3_H4149")
                        End If
                    End If

                    ' Each n value is the tb2 value plus the tb3 value of the same column name,
                    ' paired by the offset of 30; for example, n0021 = tb2.H1141 + tb3.H1141. Val
                    ' returns Double and the sum is converted to Decimal. With tb2_H1141 = 1200
                    ' and no tb3 row, WK(0) = "1200" and WK(30) stays "0", so n0021 = 1200.
                    Dim n0021 As Decimal = (Val(WK(0)) + Val(WK(30)))
                    Dim n0022 As Decimal = (Val(WK(1)) + Val(WK(31)))
                    Dim n0023 As Decimal = (Val(WK(2)) + Val(WK(32)))
                    Dim n0024 As Decimal = (Val(WK(3)) + Val(WK(33)))
                    Dim n0025 As Decimal = (Val(WK(4)) + Val(WK(34)))
                    Dim n0026 As Decimal = (Val(WK(5)) + Val(WK(35)))
                    Dim n0027 As Decimal = (Val(WK(6)) + Val(WK(36)))
                    Dim n0028 As Decimal = (Val(WK(7)) + Val(WK(37)))
                    Dim n0041 As Decimal = (Val(WK(8)) + Val(WK(38)))
                    Dim n0042 As Decimal = (Val(WK(9)) + Val(WK(39)))
                    Dim n0043 As Decimal = (Val(WK(10)) + Val(WK(40)))
                    Dim n0044 As Decimal = (Val(WK(11)) + Val(WK(41)))
                    Dim n0045 As Decimal = (Val(WK(12)) + Val(WK(42)))
                    Dim n0046 As Decimal = (Val(WK(13)) + Val(WK(43)))
                    Dim n0047 As Decimal = (Val(WK(14)) + Val(WK(44)))
                    Dim n0048 As Decimal = (Val(WK(15)) + Val(WK(45)))
                    Dim n0081 As Decimal = (Val(WK(16)) + Val(WK(46)))
                    Dim n0082 As Decimal = (Val(WK(17)) + Val(WK(47)))
                    Dim n0083 As Decimal = (Val(WK(18)) + Val(WK(48)))
                    Dim n0084 As Decimal = (Val(WK(19)) + Val(WK(49)))
                    Dim n0085 As Decimal = (Val(WK(20)) + Val(WK(50)))
                    Dim n0087 As Decimal = (Val(WK(21)) + Val(WK(51)))
                    Dim n0088 As Decimal = (Val(WK(22)) + Val(WK(52)))
                    Dim n0101 As Decimal = (Val(WK(23)) + Val(WK(53)))
                    Dim n0102 As Decimal = (Val(WK(24)) + Val(WK(54)))
                    Dim n0103 As Decimal = (Val(WK(25)) + Val(WK(55)))
                    Dim n0104 As Decimal = (Val(WK(26)) + Val(WK(56)))
                    Dim n0105 As Decimal = (Val(WK(27)) + Val(WK(57)))
                    Dim n0107 As Decimal = (Val(WK(28)) + Val(WK(58)))
                    Dim n0108 As Decimal = (Val(WK(29)) + Val(WK(59)))

                    ' OUTCNT and HJERRW are shared with the rest of the class, so rows from this
                    ' check are appended after whatever earlier calls left there. ReDim Preserve
                    ' can only change the last dimension, so the first dimension must stay 400
                    ' wherever HJERRW is resized. Each row grows the array by one column and
                    ' copies the existing contents.
                    OUTCNT += 1
                    ReDim Preserve HJERRW(400, OUTCNT)

                    '汎用アレイ設定

                    HJERRW(0, OUTCNT) = dr("tb1_NENDO")
                    ' Slots 0 to 3 hold the row keys NENDO, TUKI, TCD and HCD. A null TUKI is
                    ' written as an empty string, while the other keys are copied without a null
                    ' check. Slot 4 receives the constant 15 and slot 5 the form name.
                    If IsDBNull(dr("tb1_TUKI")) = False Then
                        HJERRW(1, OUTCNT) = dr("tb1_TUKI")
                    Else
                        HJERRW(1, OUTCNT) = ""
                    End If
                    HJERRW(2, OUTCNT) = dr("tb1_TCD")
                    HJERRW(3, OUTCNT) = dr("tb1_HCD")
                    HJERRW(4, OUTCNT) = 15
                    HJERRW(5, OUTCNT) = "様式第９－２"
                    '帳票種類
                    HJERRW(6, OUTCNT) = "EH92001"
                    ' Each item k from 1 to 32 uses four slots spaced 80 apart: the code at 5+k,
                    ' the stored tb1 value at 85+k, the computed total at 165+k and the flag at
                    ' 245+k. For EH92001 these are 6, 86, 166 and 246. "#,0" adds thousands
                    ' separators and drops decimals, so 1234567 shows as "1,234,567" under a
                    ' culture that groups with commas.
                    HJERRW(86, OUTCNT) = Val(dr("tb1_H0021") + 0).ToString("#,0")
                    HJERRW(166, OUTCNT) = Val(n0021).ToString("#,0")
                    ' The flag compares the raw tb1 value, with 0 added through late binding,
                    ' against the Decimal sum, not against the formatted strings. ○ means equal
                    ' and × means different; for example, a stored 1200 against a sum of 1150
                    ' gives ×.
                    HJERRW(246, OUTCNT) = If(((dr("tb1_H0021") + 0) = n0021), "○", "×")
                    HJERRW(7, OUTCNT) = "EH92002"
                    HJERRW(87, OUTCNT) = Val(dr("tb1_H0022") + 0).ToString("#,0")
                    HJERRW(167, OUTCNT) = Val(n0022).ToString("#,0")
                    HJERRW(247, OUTCNT) = If(((dr("tb1_H0022") + 0) = n0022), "○", "×")
                    HJERRW(8, OUTCNT) = "EH92003"
                    HJERRW(88, OUTCNT) = Val(dr("tb1_H0023") + 0).ToString("#,0")
                    HJERRW(168, OUTCNT) = Val(n0023).ToString("#,0")
                    HJERRW(248, OUTCNT) = If(((dr("tb1_H0023") + 0) = n0023), "○", "×")
                    HJERRW(9, OUTCNT) = "EH92004"
                    HJERRW(89, OUTCNT) = Val(dr("tb1_H0024") + 0).ToString("#,0")
                    HJERRW(169, OUTCNT) = Val(n0024).ToString("#,0")
                    HJERRW(249, OUTCNT) = If(((dr("tb1_H0024") + 0) = n0024), "○", "×")
                    HJERRW(10, OUTCNT) = "EH92005"
                    HJERRW(90, OUTCNT) = Val(dr("tb1_H0025") + 0).ToString("#,0")
                    HJERRW(170, OUTCNT) = Val(n0025).ToString("#,0")
                    HJERRW(250, OUTCNT) = If(((dr("tb1_H0025") + 0) = n0025), "○", "×")
                    HJERRW(11, OUTCNT) = "EH92006"
                    HJERRW(91, OUTCNT) = Val(dr("tb1_H0026") + 0).ToString("#,0")
                    HJERRW(171, OUTCNT) = Val(n0026).ToString("#,0")
                    HJERRW(251, OUTCNT) = If(((dr("tb1_H0026") + 0) = n0026), "○", "×")
                    HJERRW(12, OUTCNT) = "EH92007"
                    HJERRW(92, OUTCNT) = Val(dr("tb1_H0027") + 0).ToString("#,0")
                    HJERRW(172, OUTCNT) = Val(n0027).ToString("#,0")
                    HJERRW(252, OUTCNT) = If(((dr("tb1_H0027") + 0) = n0027), "○", "×")
                    HJERRW(13, OUTCNT) = "EH92008"
                    HJERRW(93, OUTCNT) = Val(dr("tb1_H0028") + 0).ToString("#,0")
                    HJERRW(173, OUTCNT) = Val(n0028).ToString("#,0")
                    HJERRW(253, OUTCNT) = If(((dr("tb1_H0028") + 0) = n0028), "○", "×")
                    ' From EH92009 on, the same pattern continues with the H2 sums n0041 to n0048.
                    ' The item numbers run on consecutively even though the tb1 column numbers
                    ' jump from H0028 to H0041.
                    HJERRW(14, OUTCNT) = "EH92009"
                    HJERRW(94, OUTCNT) = Val(dr("tb1_H0041") + 0).ToString("#,0")
                    HJERRW(174, OUTCNT) = Val(n0041).ToString("#,0")
                    HJERRW(254, OUTCNT) = If(((dr("tb1_H0041") + 0) = n0041), "○", "×")
                    HJERRW(15, OUTCNT) = "EH92010"
                    HJERRW(95, OUTCNT) = Val(dr("tb1_H0042") + 0).ToString("#,0")
                    HJERRW(175, OUTCNT) = Val(n0042).ToString("#,0")
                    HJERRW(255, OUTCNT) = If(((dr("tb1_H0042") + 0) = n0042), "○", "×")
                    HJERRW(16, OUTCNT) = "EH92011"
                    HJERRW(96, OUTCNT) = Val(dr("tb1_H0043") + 0).ToString("#,0")
                    HJERRW(176, OUTCNT) = Val(n0043).ToString("#,0")
                    HJERRW(256, OUTCNT) = If(((dr("tb1_H0043") + 0) = n0043), "○", "×")
                    HJERRW(17, OUTCNT) = "EH92012"
                    HJERRW(97, OUTCNT) = Val(dr("tb1_H0044") + 0).ToString("#,0")
                    HJERRW(177, OUTCNT) = Val(n0044).ToString("#,0")
                    HJERRW(257, OUTCNT) = If(((dr("tb1_H0044") + 0) = n0044), "○", "×")
                    HJERRW(18, OUTCNT) = "EH92013"
                    HJERRW(98, OUTCNT) = Val(dr("tb1_H0045") + 0).ToString("#,0")
                    HJERRW(178, OUTCNT) = Val(n0045).ToString("#,0")
                    HJERRW(258, OUTCNT) = If(((dr("tb1_H0045") + 0) = n0045), "○", "×")
                    HJERRW(19, OUTCNT) = "EH92014"
                    HJERRW(99, OUTCNT) = Val(dr("tb1_H0046") + 0).ToString("#,0")
                    HJERRW(179, OUTCNT) = Val(n0046).ToString("#,0")
                    HJERRW(259, OUTCNT) = If(((dr("tb1_H0046") + 0) = n0046), "○", "×")
                    HJERRW(20, OUTCNT) = "EH92015"
                    HJERRW(100, OUTCNT) = Val(dr("tb1_H0047") + 0).ToString("#,0")
                    HJERRW(180, OUTCNT) = Val(n0047).ToString("#,0")
                    HJERRW(260, OUTCNT) = If(((dr("tb1_H0047") + 0) = n0047), "○", "×")
                    HJERRW(21, OUTCNT) = "EH92016"
                    HJERRW(101, OUTCNT) = Val(dr("tb1_H0048") + 0).ToString("#,0")
                    HJERRW(181, OUTCNT) = Val(n0048).ToString("#,0")
                    HJERRW(261, OUTCNT) = If(((dr("tb1_H0048") + 0) = n0048), "○", "×")
                    HJERRW(22, OUTCNT) = "EH92017"
                    ' Items EH92017 to EH92023 check H0081 to H0088 without H0086, matching the
                    ' seven-column H3 group of the detail tables.
                    HJERRW(102, OUTCNT) = Val(dr("tb1_H0081") + 0).ToString("#,0")
                    HJERRW(182, OUTCNT) = Val(n0081).ToString("#,0")
                    HJERRW(262, OUTCNT) = If(((dr("tb1_H0081") + 0) = n0081), "○", "×")
                    HJERRW(23, OUTCNT) = "EH92018"
                    HJERRW(103, OUTCNT) = Val(dr("tb1_H0082") + 0).ToString("#,0")
                    HJERRW(183, OUTCNT) = Val(n0082).ToString("#,0")
                    HJERRW(263, OUTCNT) = If(((dr("tb1_H0082") + 0) = n0082), "○", "×")
                    HJERRW(24, OUTCNT) = "EH92019"
                    HJERRW(104, OUTCNT) = Val(dr("tb1_H0083") + 0).ToString("#,0")
                    HJERRW(184, OUTCNT) = Val(n0083).ToString("#,0")
                    HJERRW(264, OUTCNT) = If(((dr("tb1_H0083") + 0) = n0083), "○", "×")
                    HJERRW(25, OUTCNT) = "EH92020"
                    HJERRW(105, OUTCNT) = Val(dr("tb1_H0084") + 0).ToString("#,0")
                    HJERRW(185, OUTCNT) = Val(n0084).ToString("#,0")
                    HJERRW(265, OUTCNT) = If(((dr("tb1_H0084") + 0) = n0084), "○", "×")
                    HJERRW(26, OUTCNT) = "EH92021"
                    HJERRW(106, OUTCNT) = Val(dr("tb1_H0085") + 0).ToString("#,0")
                    HJERRW(186, OUTCNT) = Val(n0085).ToString("#,0")
                    HJERRW(266, OUTCNT) = If(((dr("tb1_H0085") + 0) = n0085), "○", "×")
                    HJERRW(27, OUTCNT) = "EH92022"
                    HJERRW(107, OUTCNT) = Val(dr("tb1_H0087") + 0).ToString("#,0")
                    HJERRW(187, OUTCNT) = Val(n0087).ToString("#,0")
                    HJERRW(267, OUTCNT) = If(((dr("tb1_H0087") + 0) = n0087), "○", "×")
                    HJERRW(28, OUTCNT) = "EH92023"
                    HJERRW(108, OUTCNT) = Val(dr("tb1_H0088") + 0).ToString("#,0")
                    HJERRW(188, OUTCNT) = Val(n0088).ToString("#,0")
                    HJERRW(268, OUTCNT) = If(((dr("tb1_H0088") + 0) = n0088), "○", "×")
                    HJERRW(29, OUTCNT) = "EH92024"
                    ' Items EH92024 to EH92030 check H0101 to H0108, again without H0106, against
                    ' the H4 sums.
                    HJERRW(109, OUTCNT) = Val(dr("tb1_H0101") + 0).ToString("#,0")
                    HJERRW(189, OUTCNT) = Val(n0101).ToString("#,0")
                    HJERRW(269, OUTCNT) = If(((dr("tb1_H0101") + 0) = n0101), "○", "×")
                    HJERRW(30, OUTCNT) = "EH92025"
                    HJERRW(110, OUTCNT) = Val(dr("tb1_H0102") + 0).ToString("#,0")
                    HJERRW(190, OUTCNT) = Val(n0102).ToString("#,0")
                    HJERRW(270, OUTCNT) = If(((dr("tb1_H0102") + 0) = n0102), "○", "×")
                    HJERRW(31, OUTCNT) = "EH92026"
                    HJERRW(111, OUTCNT) = Val(dr("tb1_H0103") + 0).ToString("#,0")
                    HJERRW(191, OUTCNT) = Val(n0103).ToString("#,0")
                    HJERRW(271, OUTCNT) = If(((dr("tb1_H0103") + 0) = n0103), "○", "×")
                    HJERRW(32, OUTCNT) = "EH92027"
                    HJERRW(112, OUTCNT) = Val(dr("tb1_H0104") + 0).ToString("#,0")
                    HJERRW(192, OUTCNT) = Val(n0104).ToString("#,0")
                    HJERRW(272, OUTCNT) = If(((dr("tb1_H0104") + 0) = n0104), "○", "×")
                    HJERRW(33, OUTCNT) = "EH92028"
                    HJERRW(113, OUTCNT) = Val(dr("tb1_H0105") + 0).ToString("#,0")
                    HJERRW(193, OUTCNT) = Val(n0105).ToString("#,0")
                    HJERRW(273, OUTCNT) = If(((dr("tb1_H0105") + 0) = n0105), "○", "×")
                    HJERRW(34, OUTCNT) = "EH92029"
                    HJERRW(114, OUTCNT) = Val(dr("tb1_H0107") + 0).ToString("#,0")
                    HJERRW(194, OUTCNT) = Val(n0107).ToString("#,0")
                    HJERRW(274, OUTCNT) = If(((dr("tb1_H0107") + 0) = n0107), "○", "×")
                    HJERRW(35, OUTCNT) = "EH92030"
                    HJERRW(115, OUTCNT) = Val(dr("tb1_H0108") + 0).ToString("#,0")
                    HJERRW(195, OUTCNT) = Val(n0108).ToString("#,0")
                    HJERRW(275, OUTCNT) = If(((dr("tb1_H0108") + 0) = n0108), "○", "×")
                    ' The last two items are not cross-table checks. EH92031 compares H0191 with
                    ' the sum of four other columns of the same tb1 row, and EH92032 does the same
                    ' for H0192.
                    HJERRW(36, OUTCNT) = "EH92031"
                    HJERRW(116, OUTCNT) = Val(dr("tb1_H0191") + 0).ToString("#,0")
                    ' The four tb1 values are added directly, without the WK null handling, and
                    ' the sum is computed twice: once for display and once for the flag. For
                    ' example, H0061 = 10, H0121 = 20, H0151 = 30 and H0181 = 40 give 100, shown
                    ' as "100", and the flag is ○ when H0191 is also 100.
                    HJERRW(196, OUTCNT) = Val(dr("tb1_H0061") + dr("tb1_H0121") + dr("tb1_H0151") + dr("tb1_H0181") + 0).ToString("#,0")
                    HJERRW(276, OUTCNT) = If(((dr("tb1_H0191") + 0) = (dr("tb1_H0061") + dr("tb1_H0121") + dr("tb1_H0151") + dr("tb1_H0181") + 0)), "○", "×")
                    HJERRW(37, OUTCNT) = "EH92032"
                    HJERRW(117, OUTCNT) = Val(dr("tb1_H0192") + 0).ToString("#,0")
                    ' The same rule applies to the second set: H0192 is compared with H0062 +
                    ' H0122 + H0152 + H0182, and its flag goes to slot 277.
                    HJERRW(197, OUTCNT) = Val(dr("tb1_H0062") + dr("tb1_H0122") + dr("tb1_H0152") + dr("tb1_H0182") + 0).ToString("#,0")
                    HJERRW(277, OUTCNT) = If(((dr("tb1_H0192") + 0) = (dr("tb1_H0062") + dr("tb1_H0122") + dr("tb1_H0152") + dr("tb1_H0182") + 0)), "○", "×")

                End While

            End If

            'Close
            dr.Dispose()
            ' Clearing dr after Dispose keeps the Finally block from disposing the reader a second
            ' time on the normal path.
            dr = Nothing

            '終了
            rtn = True

        Catch ex As Exception
            ' Any failure, whether from the query or from converting a column value, is rethrown
            ' with the method name in front of the message and the original exception kept as
            ' InnerException. Rows already appended to HJERRW before the failure stay there, and
            ' OUTCNT is not rolled back.
            Throw New Exception("H0902CHK " & ex.Message, ex)
        Finally
            ' On the error path dr may still be open, so it is disposed here; on the normal path
            ' it is already Nothing.
            If dr Is Nothing = False Then
                dr.Dispose()
            End If
        End Try

        ' True comes back only after every row has been processed. The check results themselves
        ' are left in HJERRW and OUTCNT, not in this value.
        Return rtn

    End Function

End Class
