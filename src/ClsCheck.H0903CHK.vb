' Cross-checks one year's figures for a prefecture by comparing each of 30 numeric columns of
' HENY10113 with the column in the same position of HENY101F32, joined on year, prefecture code
' and insurer code. It also runs two totals checks inside HENY10113 alone. For each result row it
' appends one record to the shared HJERRW array holding 32 check codes, both sides as "#,0" text
' and a ○/× verdict, so a record is written whether or not the figures agree. Option Strict Off is
' what lets the method do arithmetic and comparisons directly on the Object values that the reader
' returns. The method returns True once every row is processed, and any failure is rethrown with
' the method name in front of the message.
Option Strict Off
Imports Microsoft.VisualBasic
Imports System.Data.Odbc
Imports System.Web.UI
Imports System.Web.Mail


Partial Public Class ClsCheck


    ''' <summary>
    ''' g選択 picks the scope: 0 checks only the single insurer held in gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 1 checks every
    ''' insurer in the prefecture whose master row has SEL=1, and any other value matches no rows,
    ''' so nothing is appended and True is returned.
    ''' </summary>
    Public Function H0903CHK(ByVal g選択 As Integer) As Boolean
        ' The reader starts as Nothing so the Finally block can tell whether it still needs
        ' disposing.
        Dim dbReader As OdbcDataReader = Nothing
        Dim strSQL As String = ""

        ' Every column gets a tb1_ or tb2_ alias, so the reader can address it by a unique name
        ' even where both tables use the same column name.
        strSQL = "SELECT "
        strSQL += " tb1.NENDO As tb1_NENDO"           '年度
        strSQL += ", tb1.TUKI As tb1_TUKI"            '月
        strSQL += ", tb1.TCD As tb1_TCD"              '都道府県コード
        strSQL += ", tb1.HCD As tb1_HCD"              '保険者コード

        ' These 30 tb1 columns are paired by position with the 30 tb2 columns selected below.
        ' H0021 is checked against H1141, H0028 against H1149, H0041 against H2141, and so on
        ' through H0108 against H4149.
        strSQL += "," & " tb1.H0021 As tb1_H0021"         '一般における給付件数
        strSQL += "," & " tb1.H0022 As tb1_H0022"         '一般における給付費の額（百万円）
        strSQL += "," & " tb1.H0023 As tb1_H0023"         '一般における加入者一人あたり件数
        strSQL += "," & " tb1.H0024 As tb1_H0024"         '一般における加入者一人あたり費用の額（万円）
        strSQL += "," & " tb1.H0025 As tb1_H0025"         '一般における診療費の日数の延べ
        strSQL += "," & " tb1.H0026 As tb1_H0026"         '一般における一件あたりの診療費の日数（件）
        strSQL += "," & " tb1.H0027 As tb1_H0027"         '一般における一日あたりの費用額（円）
        strSQL += "," & " tb1.H0028 As tb1_H0028"         '一般における一件あたりの費用額（円）

        strSQL += "," & " tb1.H0041 As tb1_H0041"         '後期における給付件数
        strSQL += "," & " tb1.H0042 As tb1_H0042"         '後期における給付費の額（百万円）
        strSQL += "," & " tb1.H0043 As tb1_H0043"         '後期における加入者一人あたり件数
        strSQL += "," & " tb1.H0044 As tb1_H0044"         '後期における加入者一人あたり費用の額（万円）
        strSQL += "," & " tb1.H0045 As tb1_H0045"         '後期における診療費の日数の延べ
        strSQL += "," & " tb1.H0046 As tb1_H0046"         '後期における一件あたりの診療費の日数（件）
        strSQL += "," & " tb1.H0047 As tb1_H0047"         '後期における一日あたりの費用額（円）
        strSQL += "," & " tb1.H0048 As tb1_H0048"         '後期における一件あたりの費用額（円）

        strSQL += "," & " tb1.H0081 As tb1_H0081"         '計における給付件数
        strSQL += "," & " tb1.H0082 As tb1_H0082"         '計における給付費の額（百万円）
        strSQL += "," & " tb1.H0083 As tb1_H0083"         '計における加入者一人あたり件数
        strSQL += "," & " tb1.H0084 As tb1_H0084"         '計における加入者一人あたり費用の額（万円）
        strSQL += "," & " tb1.H0085 As tb1_H0085"         '計における診療費の日数の延べ
        ' H0086 is not selected, so this group has seven columns, matching the seven tb2 columns
        ' H3141–H3145, H3148 and H3149.
        strSQL += "," & " tb1.H0087 As tb1_H0087"         '計における一日あたりの費用額（円）
        strSQL += "," & " tb1.H0088 As tb1_H0088"         '計における一件あたりの費用額（円）

        ' H0106 is skipped, so this group also has seven columns and lines up with H4141–H4145,
        ' H4148 and H4149.
        strSQL += "," & " tb1.H0101 As tb1_H0101"         '（再掲１）一般・退職における給付件数
        strSQL += "," & " tb1.H0102 As tb1_H0102"         '（再掲１）一般・退職における給付費の額（百万円）
        strSQL += "," & " tb1.H0103 As tb1_H0103"         '（再掲１）一般・退職における診療費の日数の延べ
        strSQL += "," & " tb1.H0104 As tb1_H0104"         '（再掲１）一般・退職における一日あたりの費用額（円）
        strSQL += "," & " tb1.H0105 As tb1_H0105"         '（再掲１）一般・退職における一件あたりの費用額（円）
        strSQL += "," & " tb1.H0107 As tb1_H0107"         '（再掲３）前期高齢者における給付件数
        strSQL += "," & " tb1.H0108 As tb1_H0108"         '（再掲３）前期高齢者における給付費の額（百万円）


        ' These columns feed only the two totals checks. H0191 is compared with
        ' H0061+H0121+H0151+H0181, and H0192 with H0062+H0122+H0152+H0182, all taken from the same
        ' tb1 row.
        strSQL += "," & " tb1.H0191 As tb1_H0191"         '給付件数（再審査等請求による再審査分を含む）
        strSQL += "," & " tb1.H0061 As tb1_H0061"         '給付件数（再審査等請求による再審査分を含む）
        strSQL += "," & " tb1.H0121 As tb1_H0121"         '給付件数（再審査等請求による再審査分を含む）
        strSQL += "," & " tb1.H0151 As tb1_H0151"         '給付件数（再審査等請求による再審査分を含む）
        strSQL += "," & " tb1.H0181 As tb1_H0181"         '給付件数（再審査等請求による再審査分を含む）
        strSQL += "," & " tb1.H0192 As tb1_H0192"         '給付費の額（再審査等請求による再審査分を含む）
        strSQL += "," & " tb1.H0062 As tb1_H0062"         '給付費の額（再審査等請求による再審査分を含む）
        strSQL += "," & " tb1.H0122 As tb1_H0122"         '給付費の額（再審査等請求による再審査分を含む）
        strSQL += "," & " tb1.H0152 As tb1_H0152"         '給付費の額（再審査等請求による再審査分を含む）
        strSQL += "," & " tb1.H0182 As tb1_H0182"         '給付費の額（再審査等請求による再審査分を含む）

        ' Order in the SELECT does not matter for these columns, because they are read back by
        ' alias name. Their pairing with the tb1 columns is set by the tb2_Erase index each one is
        ' copied into.
        strSQL += "," & " tb2.H1141 As tb2_H1141"         '件数_査定減後
        strSQL += "," & " tb2.H1142 As tb2_H1142"         '件数_再審査申立件数
        strSQL += "," & " tb2.H1143 As tb2_H1143"         '件数_再審査済件数
        strSQL += "," & " tb2.H1144 As tb2_H1144"         '件数_再審査による査定減件数
        strSQL += "," & " tb2.H1145 As tb2_H1145"         '件数_再審査による査定減額（千円）
        strSQL += "," & " tb2.H1146 As tb2_H1146"         '件数_再審査後件数
        strSQL += "," & " tb2.H1148 As tb2_H1148"         '件数_再審査後費用額（千円）
        strSQL += "," & " tb2.H1149 As tb2_H1149"         '件数_保険者負担額（千円）
        strSQL += "," & " tb2.H2141 As tb2_H2141"         '請求額_査定減後
        strSQL += "," & " tb2.H2142 As tb2_H2142"         '請求額_再審査申立請求額（百万円）
        strSQL += "," & " tb2.H2143 As tb2_H2143"         '請求額_再審査済請求額（百万円）
        strSQL += "," & " tb2.H2144 As tb2_H2144"         '請求額_再審査による査定減請求額（百万円）
        strSQL += "," & " tb2.H2145 As tb2_H2145"         '請求額_再審査による査定減額（百万円）
        strSQL += "," & " tb2.H2146 As tb2_H2146"         '請求額_再審査後請求額（百万円）
        strSQL += "," & " tb2.H2148 As tb2_H2148"         '請求額_再審査後費用額（百万円）
        strSQL += "," & " tb2.H2149 As tb2_H2149"         '請求額_保険者負担額（百万円）
        strSQL += "," & " tb2.H3141 As tb2_H3141"         '再審査申立割合_件数．査定減後
        strSQL += "," & " tb2.H3142 As tb2_H3142"         '再審査申立割合_請求額．査定減後
        strSQL += "," & " tb2.H3143 As tb2_H3143"         '再審査による査定減割合_件数（分子）
        strSQL += "," & " tb2.H3144 As tb2_H3144"         '再審査による査定減割合_件数（分母）
        strSQL += "," & " tb2.H3145 As tb2_H3145"         '再審査による査定減割合_請求額（分子）
        strSQL += "," & " tb2.H3148 As tb2_H3148"         '再審査による査定減割合_請求額（分母）
        strSQL += "," & " tb2.H3149 As tb2_H3149"         '再審査による査定減割合_請求額（分母）
        strSQL += "," & " tb2.H4141 As tb2_H4141"         '査定減控除後割合_件数．請求後
        strSQL += "," & " tb2.H4142 As tb2_H4142"         '査定減控除後割合_請求額．審査後
        strSQL += "," & " tb2.H4143 As tb2_H4143"         '査定減控除後割合_件数（分子）
        strSQL += "," & " tb2.H4144 As tb2_H4144"         '査定減控除後割合_件数（分母）
        strSQL += "," & " tb2.H4145 As tb2_H4145"         '査定減控除後割合_請求額（分子）
        strSQL += "," & " tb2.H4148 As tb2_H4148"         '査定減控除後割合_請求額（分母）
        strSQL += "," & " tb2.H4149 As tb2_H4149"         '査定減控除後割合_請求額（分母）

        ' HENY10113 drives the query. Each of its rows that passes the filter yields exactly one
        ' record, unless the join multiplies it.
        strSQL += " FROM HENY10113 As tb1 "
        ' A LEFT JOIN keeps tb1 rows that have no tb2 counterpart. All their tb2 columns come back
        ' NULL and are later treated as 0.
        strSQL += " LEFT JOIN HENY101F32 As tb2"
        ' TUKI is not part of the join key, so tb1 rows for different months of the same year,
        ' prefecture and insurer all compare against the same tb2 row. If tb2 held several rows
        ' for one key, each would produce its own result row and record.
        strSQL += " ON(tb2.NENDO=tb1.NENDO AND tb2.TCD=tb1.TCD AND tb2.HCD=tb1.HCD)"
        ' AND binds tighter than OR, so the filter reads (HCD = chosen insurer AND g選択=0) OR
        ' (master SEL=1 AND g選択=1). The 300–887 range applies in both modes, so with g選択=0 and
        ' insurer 250 no row is returned. The year is placed in quotes and the codes are not,
        ' since all three values are concatenated straight into the SQL text.
        strSQL += " where tb1.NENDO='" & gﾈﾝﾄﾞ & "' AND tb1.TCD=" & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " AND ((tb1.HCD=" & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & " AND " & g選択 & "=0 OR (select SEL from 保険者マスタ where TCD=tb1.TCD AND HCD=tb1.HCD)=1 AND " & g選択 & "=1)) AND tb1.HCD between 300 AND 887 "
        H0903CHK = False

        Try
            ' The reader comes from dbj.ExecuteSql2. Everything below depends on that call
            ' returning an open reader for this SQL text.
            dbReader = dbj.ExecuteSql2(strSQL)

            ' With no rows the loop is skipped, the reader is disposed and the method still
            ' returns True with nothing appended.
            If dbReader.HasRows Then
                ' Read advances one row per pass and returns False after the last row, which ends
                ' the loop.
                Do Until dbReader.Read = False

                    Dim DATACHK = CDate(dbReader("tb1_NENDO"))

                    ' Index 30 is allocated and set to "0", but only indices 0–29 are filled.
                    ' Seeding every slot with "0" means a NULL tb2 column, including every column
                    ' when the join found no tb2 row, counts as zero.
                    Dim tb2_Erase(30) As String
                    For i = 0 To 30
                        tb2_Erase(i) = "0"
                    Next

                    If dbReader.HasRows Then
                        ' Each tb2 value is copied into the array only when it is not DBNull,
                        ' keeping the "0" default otherwise. Under Option Strict Off the Object is
                        ' implicitly converted to String on assignment.
                        If Not IsDBNull(dbReader("tb2_H1141")) Then '件数_査定減後()
                            tb2_Erase(0) = dbReader("tb2_H1141")
                        End If
                        If Not IsDBNull(dbReader("tb2_H1142")) Then '件数_再審査申立件数()
                            tb2_Erase(1) = dbReader("tb2_H1142")
                        End If
                        If Not IsDBNull(dbReader("tb2_H1143")) Then '件数_再審査済件数()
                            tb2_Erase(2) = dbReader("tb2_H1143")
                        End If
                        If Not IsDBNull(dbReader("tb2_H1144")) Then '件数_再審査による査定減件数()
                            tb2_Erase(3) = dbReader("tb2_H1144")
                        End If
                        If Not IsDBNull(dbReader("tb2_H1145")) Then '件数_再審査による査定減額（千円）()
                            tb2_Erase(4) = dbReader("tb2_H1145")
                        End If
                        If Not IsDBNull(dbReader("tb2_H1146")) Then '件数_再審査後件数()
                            tb2_Erase(5) = dbReader("tb2_H1146")
                        End If
                        If Not IsDBNull(dbReader("tb2_H1148")) Then '件数_再審査後費用額（千円）()
                            tb2_Erase(6) = dbReader("tb2_H1148")
                        End If
                        If Not IsDBNull(dbReader("tb2_H1149")) Then '件数_保険者負担額（千円）()
                            tb2_Erase(7) = dbReader("tb2_H1149")
                        End If
                        ' Indices 8–15 receive the H2xxx group, which pairs with tb1 H0041–H0048.
                        If Not IsDBNull(dbReader("tb2_H2141")) Then '請求額_査定減後()
                            tb2_Erase(8) = dbReader("tb2_H2141")
                        End If
                        If Not IsDBNull(dbReader("tb2_H2142")) Then '請求額_再審査申立請求額（百万円）()
                            tb2_Erase(9) = dbReader("tb2_H2142")
                        End If
                        If Not IsDBNull(dbReader("tb2_H2143")) Then '請求額_再審査済請求額（百万円）()
                            tb2_Erase(10) = dbReader("tb2_H2143")
                        End If
                        If Not IsDBNull(dbReader("tb2_H2144")) Then '請求額_再審査による査定減請求額（百万円）()
                            tb2_Erase(11) = dbReader("tb2_H2144")
                        End If
                        If Not IsDBNull(dbReader("tb2_H2145")) Then '請求額_再審査による査定減額（百万円）()
                            tb2_Erase(12) = dbReader("tb2_H2145")
                        End If
                        If Not IsDBNull(dbReader("tb2_H2146")) Then '請求額_再審査後請求額（百万円）()
                            tb2_Erase(13) = dbReader("tb2_H2146")
                        End If
                        If Not IsDBNull(dbReader("tb2_H2148")) Then '請求額_再審査後費用額（百万円）()
                            tb2_Erase(14) = dbReader("tb2_H2148")
                        End If
                        If Not IsDBNull(dbReader("tb2_H2149")) Then '請求額_保険者負担額（百万円）()
                            tb2_Erase(15) = dbReader("tb2_H2149")
                        End If
                        ' Indices 16–22 receive the H3xxx group, which pairs with tb1 H0081–H0088.
                        If Not IsDBNull(dbReader("tb2_H3141")) Then '再審査申立割合_件数．査定減後()
                            tb2_Erase(16) = dbReader("tb2_H3141")
                        End If
                        If Not IsDBNull(dbReader("tb2_H3142")) Then '再審査申立割合_請求額．査定減後()
                            tb2_Erase(17) = dbReader("tb2_H3142")
                        End If
                        If Not IsDBNull(dbReader("tb2_H3143")) Then '再審査による査定減割合_件数（分子）()
                            tb2_Erase(18) = dbReader("tb2_H3143")
                        End If
                        If Not IsDBNull(dbReader("tb2_H3144")) Then '再審査による査定減割合_件数（分母）()
                            tb2_Erase(19) = dbReader("tb2_H3144")
                        End If
                        If Not IsDBNull(dbReader("tb2_H3145")) Then '再審査による査定減割合_請求額（分子）()
                            tb2_Erase(20) = dbReader("tb2_H3145")
                        End If
                        If Not IsDBNull(dbReader("tb2_H3148")) Then '再審査による査定減割合_請求額（分母）()
                            tb2_Erase(21) = dbReader("tb2_H3148")
                        End If
                        If Not IsDBNull(dbReader("tb2_H3149")) Then '再審査による査定減割合_請求額（分母）()
                            tb2_Erase(22) = dbReader("tb2_H3149")
                        End If
                        ' Indices 23–29 receive the H4xxx group, which pairs with tb1 H0101–H0108.
                        If Not IsDBNull(dbReader("tb2_H4141")) Then '査定減控除後割合_件数．請求後()
                            tb2_Erase(23) = dbReader("tb2_H4141")
                        End If
                        If Not IsDBNull(dbReader("tb2_H4142")) Then '査定減控除後割合_請求額．審査後()
                            tb2_Erase(24) = dbReader("tb2_H4142")
                        End If
                        If Not IsDBNull(dbReader("tb2_H4143")) Then '査定減控除後割合_件数（分子）()
                            tb2_Erase(25) = dbReader("tb2_H4143")
                        End If
                        If Not IsDBNull(dbReader("tb2_H4144")) Then '査定減控除後割合_件数（分母）()
                            tb2_Erase(26) = dbReader("tb2_H4144")
                        End If
                        If Not IsDBNull(dbReader("tb2_H4145")) Then '査定減控除後割合_請求額（分子）()
                            tb2_Erase(27) = dbReader("tb2_H4145")
                        End If
                        If Not IsDBNull(dbReader("tb2_H4148")) Then '査定減控除後割合_請求額（分母）()
                            tb2_Erase(28) = dbReader("tb2_H4148")
                        End If
                        If Not IsDBNull(dbReader("tb2_H4149")) Then '査定減控除後割合_請求額（分母）()
                            tb2_Erase(29) = dbReader("tb2_H4149")
                        End If

                    End If

                    ' Despite the tb1_ prefix, these locals hold the tb2 side of each comparison,
                    ' taken from tb2_Erase by position. Val parses the string and the result is
                    ' stored as Decimal, so a default "0" becomes 0 and a tb1 value of 5 against a
                    ' missing tb2 row gives ×.
                    Dim tb1_H0021 As Decimal = Val(tb2_Erase(0))
                    Dim tb1_H0022 As Decimal = Val(tb2_Erase(1))
                    Dim tb1_H0023 As Decimal = Val(tb2_Erase(2))
                    Dim tb1_H0024 As Decimal = Val(tb2_Erase(3))
                    Dim tb1_H0025 As Decimal = Val(tb2_Erase(4))
                    Dim tb1_H0026 As Decimal = Val(tb2_Erase(5))
                    Dim tb1_H0027 As Decimal = Val(tb2_Erase(6))
                    Dim tb1_H0028 As Decimal = Val(tb2_Erase(7))

                    ' tb2_Erase(8)–(15) are the comparison values for tb1 H0041–H0048.
                    Dim tb1_H0041 As Decimal = Val(tb2_Erase(8))
                    Dim tb1_H0042 As Decimal = Val(tb2_Erase(9))
                    Dim tb1_H0043 As Decimal = Val(tb2_Erase(10))
                    Dim tb1_H0044 As Decimal = Val(tb2_Erase(11))
                    Dim tb1_H0045 As Decimal = Val(tb2_Erase(12))
                    Dim tb1_H0046 As Decimal = Val(tb2_Erase(13))
                    Dim tb1_H0047 As Decimal = Val(tb2_Erase(14))
                    Dim tb1_H0048 As Decimal = Val(tb2_Erase(15))

                    ' tb2_Erase(16)–(22) are the comparison values for the seven selected 計
                    ' columns.
                    Dim tb1_H0081 As Decimal = Val(tb2_Erase(16))
                    Dim tb1_H0082 As Decimal = Val(tb2_Erase(17))
                    Dim tb1_H0083 As Decimal = Val(tb2_Erase(18))
                    Dim tb1_H0084 As Decimal = Val(tb2_Erase(19))
                    Dim tb1_H0085 As Decimal = Val(tb2_Erase(20))
                    Dim tb1_H0087 As Decimal = Val(tb2_Erase(21))
                    Dim tb1_H0088 As Decimal = Val(tb2_Erase(22))

                    ' tb2_Erase(23)–(29) are the comparison values for the seven selected 再掲
                    ' columns.
                    Dim tb1_H0101 As Decimal = Val(tb2_Erase(23))
                    Dim tb1_H0102 As Decimal = Val(tb2_Erase(24))
                    Dim tb1_H0103 As Decimal = Val(tb2_Erase(25))
                    Dim tb1_H0104 As Decimal = Val(tb2_Erase(26))
                    Dim tb1_H0105 As Decimal = Val(tb2_Erase(27))
                    Dim tb1_H0107 As Decimal = Val(tb2_Erase(28))
                    Dim tb1_H0108 As Decimal = Val(tb2_Erase(29))

                    'エラーをセット
                    OUTCNT = OUTCNT + 1
                    ' Only the last dimension may change under ReDim Preserve, so the record count
                    ' is that dimension and each record has slots 0–400. OUTCNT and HJERRW persist
                    ' outside this method, so each call appends after records left by earlier
                    ' calls and never clears them.
                    ReDim Preserve HJERRW(400, OUTCNT)              'エラーレコード
                    ' Slots 0–3 carry the row's year, month, prefecture code and insurer code as
                    ' text, identifying which tb1 row the record describes.
                    HJERRW(0, OUTCNT) = CStr(dbReader("tb1_NENDO"))               '年度
                    ' Month is the only identifying column checked for NULL here. A missing month
                    ' is stored as an empty string.
                    If Not IsDBNull(dbReader("tb1_TUKI")) Then                      '月
                        HJERRW(1, OUTCNT) = CStr(dbReader("tb1_TUKI"))
                    Else
                        HJERRW(1, OUTCNT) = ""
                    End If
                    HJERRW(2, OUTCNT) = CStr(dbReader("tb1_TCD"))                 '都道府県コード
                    HJERRW(3, OUTCNT) = CStr(dbReader("tb1_HCD"))                 '保険者コード
                    ' Every record from this method gets the same form type and form name, so
                    ' these two slots identify its origin.
                    HJERRW(4, OUTCNT) = "17"                                        '帳票種類
                    HJERRW(5, OUTCNT) = "様式第９－３"                                        '帳票名
                    ' Each check k from 0 to 31 uses four slots 80 apart: its code at 6+k, the tb1
                    ' value at 86+k, the comparison value at 166+k and the verdict at 246+k. For
                    ' example, EH93001 uses slots 6, 86, 166 and 246, and EH93032 uses slots 37,
                    ' 117, 197 and 277.
                    HJERRW(6, OUTCNT) = "EH93001"                                       'エラーコード
                    ' Adding 0 makes late binding treat the Object as a number before Val and
                    ' formatting. "#,0" adds thousands separators and drops decimals, so 1234567
                    ' shows as "1,234,567".
                    HJERRW(86, OUTCNT) = Val(dbReader("tb1_H0021") + 0).ToString("#,0")
                    ' The comparison side is shown in the same "#,0" format, so the two display
                    ' slots line up side by side.
                    HJERRW(166, OUTCNT) = Val(tb1_H0021).ToString("#,0")
                    ' The test compares the unrounded values, while the display slots are rounded.
                    ' A tb1 value of 12.3 against 12 shows "12" on both sides and still gets ×.
                    HJERRW(246, OUTCNT) = If(dbReader("tb1_H0021") + 0 = tb1_H0021, "○", "×")
                    HJERRW(7, OUTCNT) = "EH93002"                                       'エラーコード
                    HJERRW(87, OUTCNT) = Val(dbReader("tb1_H0022") + 0).ToString("#,0")
                    HJERRW(167, OUTCNT) = Val(tb1_H0022).ToString("#,0")
                    HJERRW(247, OUTCNT) = If(dbReader("tb1_H0022") + 0 = tb1_H0022, "○", "×")
                    HJERRW(8, OUTCNT) = "EH93003"                                       'エラーコード
                    HJERRW(88, OUTCNT) = Val(dbReader("tb1_H0023") + 0).ToString("#,0")
                    HJERRW(168, OUTCNT) = Val(tb1_H0023).ToString("#,0")
                    HJERRW(248, OUTCNT) = If(dbReader("tb1_H0023") + 0 = tb1_H0023, "○", "×")
                    HJERRW(9, OUTCNT) = "EH93004"                                       'エラーコード
                    HJERRW(89, OUTCNT) = Val(dbReader("tb1_H0024") + 0).ToString("#,0")
                    HJERRW(169, OUTCNT) = Val(tb1_H0024).ToString("#,0")
                    HJERRW(249, OUTCNT) = If(dbReader("tb1_H0024") + 0 = tb1_H0024, "○", "×")
                    HJERRW(10, OUTCNT) = "EH93005"                                       'エラーコード
                    HJERRW(90, OUTCNT) = Val(dbReader("tb1_H0025") + 0).ToString("#,0")
                    HJERRW(170, OUTCNT) = Val(tb1_H0025).ToString("#,0")
                    HJERRW(250, OUTCNT) = If(dbReader("tb1_H0025") + 0 = tb1_H0025, "○", "×")
                    HJERRW(11, OUTCNT) = "EH93006"                                       'エラーコード
                    HJERRW(91, OUTCNT) = Val(dbReader("tb1_H0026") + 0).ToString("#,0")
                    HJERRW(171, OUTCNT) = Val(tb1_H0026).ToString("#,0")
                    HJERRW(251, OUTCNT) = If(dbReader("tb1_H0026") + 0 = tb1_H0026, "○", "×")
                    HJERRW(12, OUTCNT) = "EH93007"                                       'エラーコード
                    HJERRW(92, OUTCNT) = Val(dbReader("tb1_H0027") + 0).ToString("#,0")
                    HJERRW(172, OUTCNT) = Val(tb1_H0027).ToString("#,0")
                    HJERRW(252, OUTCNT) = If(dbReader("tb1_H0027") + 0 = tb1_H0027, "○", "×")
                    HJERRW(13, OUTCNT) = "EH93008"                                       'エラーコード
                    HJERRW(93, OUTCNT) = Val(dbReader("tb1_H0028") + 0).ToString("#,0")
                    HJERRW(173, OUTCNT) = Val(tb1_H0028).ToString("#,0")
                    HJERRW(253, OUTCNT) = If(dbReader("tb1_H0028") + 0 = tb1_H0028, "○", "×")
                    ' From here the same pattern covers the H0041–H0048 group against the
                    ' H2141–H2149 values.
                    HJERRW(14, OUTCNT) = "EH93009"                                       'エラーコード
                    HJERRW(94, OUTCNT) = Val(dbReader("tb1_H0041") + 0).ToString("#,0")
                    HJERRW(174, OUTCNT) = Val(tb1_H0041).ToString("#,0")
                    HJERRW(254, OUTCNT) = If(dbReader("tb1_H0041") + 0 = tb1_H0041, "○", "×")
                    HJERRW(15, OUTCNT) = "EH93010"                                       'エラーコード
                    HJERRW(95, OUTCNT) = Val(dbReader("tb1_H0042") + 0).ToString("#,0")
                    HJERRW(175, OUTCNT) = Val(tb1_H0042).ToString("#,0")
                    HJERRW(255, OUTCNT) = If(dbReader("tb1_H0042") + 0 = tb1_H0042, "○", "×")
                    HJERRW(16, OUTCNT) = "EH93011"                                       'エラーコード
                    HJERRW(96, OUTCNT) = Val(dbReader("tb1_H0043") + 0).ToString("#,0")
                    HJERRW(176, OUTCNT) = Val(tb1_H0043).ToString("#,0")
                    HJERRW(256, OUTCNT) = If(dbReader("tb1_H0043") + 0 = tb1_H0043, "○", "×")
                    HJERRW(17, OUTCNT) = "EH93012"                                       'エラーコード
                    HJERRW(97, OUTCNT) = Val(dbReader("tb1_H0044") + 0).ToString("#,0")
                    HJERRW(177, OUTCNT) = Val(tb1_H0044).ToString("#,0")
                    HJERRW(257, OUTCNT) = If(dbReader("tb1_H0044") + 0 = tb1_H0044, "○", "×")
                    HJERRW(18, OUTCNT) = "EH93013"                                       'エラーコード
                    HJERRW(98, OUTCNT) = Val(dbReader("tb1_H0045") + 0).ToString("#,0")
                    HJERRW(178, OUTCNT) = Val(tb1_H0045).ToString("#,0")
                    HJERRW(258, OUTCNT) = If(dbReader("tb1_H0045") + 0 = tb1_H0045, "○", "×")
                    HJERRW(19, OUTCNT) = "EH93014"                                       'エラーコード
                    HJERRW(99, OUTCNT) = Val(dbReader("tb1_H0046") + 0).ToString("#,0")
                    HJERRW(179, OUTCNT) = Val(tb1_H0046).ToString("#,0")
                    HJERRW(259, OUTCNT) = If(dbReader("tb1_H0046") + 0 = tb1_H0046, "○", "×")
                    HJERRW(20, OUTCNT) = "EH93015"                                       'エラーコード
                    HJERRW(100, OUTCNT) = Val(dbReader("tb1_H0047") + 0).ToString("#,0")
                    HJERRW(180, OUTCNT) = Val(tb1_H0047).ToString("#,0")
                    HJERRW(260, OUTCNT) = If(dbReader("tb1_H0047") + 0 = tb1_H0047, "○", "×")
                    HJERRW(21, OUTCNT) = "EH93016"                                       'エラーコード
                    HJERRW(101, OUTCNT) = Val(dbReader("tb1_H0048") + 0).ToString("#,0")
                    HJERRW(181, OUTCNT) = Val(tb1_H0048).ToString("#,0")
                    HJERRW(261, OUTCNT) = If(dbReader("tb1_H0048") + 0 = tb1_H0048, "○", "×")
                    ' EH93017–EH93023 cover the seven 計 columns against the H3xxx values.
                    HJERRW(22, OUTCNT) = "EH93017"                                       'エラーコード
                    HJERRW(102, OUTCNT) = Val(dbReader("tb1_H0081") + 0).ToString("#,0")
                    HJERRW(182, OUTCNT) = Val(tb1_H0081).ToString("#,0")
                    HJERRW(262, OUTCNT) = If(dbReader("tb1_H0081") + 0 = tb1_H0081, "○", "×")
                    HJERRW(23, OUTCNT) = "EH93018"                                       'エラーコード
                    HJERRW(103, OUTCNT) = Val(dbReader("tb1_H0082") + 0).ToString("#,0")
                    HJERRW(183, OUTCNT) = Val(tb1_H0082).ToString("#,0")
                    HJERRW(263, OUTCNT) = If(dbReader("tb1_H0082") + 0 = tb1_H0082, "○", "×")
                    HJERRW(24, OUTCNT) = "EH93019"                                       'エラーコード
                    HJERRW(104, OUTCNT) = Val(dbReader("tb1_H0083") + 0).ToString("#,0")
                    HJERRW(184, OUTCNT) = Val(tb1_H0083).ToString("#,0")
                    HJERRW(264, OUTCNT) = If(dbReader("tb1_H0083") + 0 = tb1_H0083, "○", "×")
                    HJERRW(25, OUTCNT) = "EH93020"                                       'エラーコード
                    HJERRW(105, OUTCNT) = Val(dbReader("tb1_H0084") + 0).ToString("#,0")
                    HJERRW(185, OUTCNT) = Val(tb1_H0084).ToString("#,0")
                    HJERRW(265, OUTCNT) = If(dbReader("tb1_H0084") + 0 = tb1_H0084, "○", "×")
                    HJERRW(26, OUTCNT) = "EH93021"                                       'エラーコード
                    HJERRW(106, OUTCNT) = Val(dbReader("tb1_H0085") + 0).ToString("#,0")
                    HJERRW(186, OUTCNT) = Val(tb1_H0085).ToString("#,0")
                    HJERRW(266, OUTCNT) = If(dbReader("tb1_H0085") + 0 = tb1_H0085, "○", "×")
                    HJERRW(27, OUTCNT) = "EH93022"                                       'エラーコード
                    HJERRW(107, OUTCNT) = Val(dbReader("tb1_H0087") + 0).ToString("#,0")
                    HJERRW(187, OUTCNT) = Val(tb1_H0087).ToString("#,0")
                    HJERRW(267, OUTCNT) = If(dbReader("tb1_H0087") + 0 = tb1_H0087, "○", "×")
                    HJERRW(28, OUTCNT) = "EH93023"                                       'エラーコード
                    HJERRW(108, OUTCNT) = Val(dbReader("tb1_H0088") + 0).ToString("#,0")
                    HJERRW(188, OUTCNT) = Val(tb1_H0088).ToString("#,0")
                    HJERRW(268, OUTCNT) = If(dbReader("tb1_H0088") + 0 = tb1_H0088, "○", "×")
                    ' EH93024–EH93030 cover the seven 再掲 columns against the H4xxx values.
                    HJERRW(29, OUTCNT) = "EH93024"                                       'エラーコード
                    HJERRW(109, OUTCNT) = Val(dbReader("tb1_H0101") + 0).ToString("#,0")
                    HJERRW(189, OUTCNT) = Val(tb1_H0101).ToString("#,0")
                    HJERRW(269, OUTCNT) = If(dbReader("tb1_H0101") + 0 = tb1_H0101, "○", "×")
                    HJERRW(30, OUTCNT) = "EH93025"                                       'エラーコード
                    HJERRW(110, OUTCNT) = Val(dbReader("tb1_H0102") + 0).ToString("#,0")
                    HJERRW(190, OUTCNT) = Val(tb1_H0102).ToString("#,0")
                    HJERRW(270, OUTCNT) = If(dbReader("tb1_H0102") + 0 = tb1_H0102, "○", "×")
                    HJERRW(31, OUTCNT) = "EH93026"                                       'エラーコード
                    HJERRW(111, OUTCNT) = Val(dbReader("tb1_H0103") + 0).ToString("#,0")
                    HJERRW(191, OUTCNT) = Val(tb1_H0103).ToString("#,0")
                    HJERRW(271, OUTCNT) = If(dbReader("tb1_H0103") + 0 = tb1_H0103, "○", "×")
                    HJERRW(32, OUTCNT) = "EH93027"                                       'エラーコード
                    HJERRW(112, OUTCNT) = Val(dbReader("tb1_H0104") + 0).ToString("#,0")
                    HJERRW(192, OUTCNT) = Val(tb1_H0104).ToString("#,0")
                    HJERRW(272, OUTCNT) = If(dbReader("tb1_H0104") + 0 = tb1_H0104, "○", "×")
                    HJERRW(33, OUTCNT) = "EH93028"                                       'エラーコード
                    HJERRW(113, OUTCNT) = Val(dbReader("tb1_H0105") + 0).ToString("#,0")
                    HJERRW(193, OUTCNT) = Val(tb1_H0105).ToString("#,0")
                    HJERRW(273, OUTCNT) = If(dbReader("tb1_H0105") + 0 = tb1_H0105, "○", "×")
                    HJERRW(34, OUTCNT) = "EH93029"                                       'エラーコード
                    HJERRW(114, OUTCNT) = Val(dbReader("tb1_H0107") + 0).ToString("#,0")
                    HJERRW(194, OUTCNT) = Val(tb1_H0107).ToString("#,0")
                    HJERRW(274, OUTCNT) = If(dbReader("tb1_H0107") + 0 = tb1_H0107, "○", "×")
                    HJERRW(35, OUTCNT) = "EH93030"                                       'エラーコード
                    HJERRW(115, OUTCNT) = Val(dbReader("tb1_H0108") + 0).ToString("#,0")
                    HJERRW(195, OUTCNT) = Val(tb1_H0108).ToString("#,0")
                    HJERRW(275, OUTCNT) = If(dbReader("tb1_H0108") + 0 = tb1_H0108, "○", "×")
                    ' The last two checks do not use tb2 at all. Each one compares a tb1 total
                    ' with the sum of four other tb1 columns in the same row.
                    HJERRW(36, OUTCNT) = "EH93031"                                       'エラーコード
                    HJERRW(116, OUTCNT) = Val(dbReader("tb1_H0191") + 0).ToString("#,0")
                    ' The four columns are added late-bound as Objects, then formatted. For
                    ' example, 10+20+30+40 is shown as "100".
                    HJERRW(196, OUTCNT) = Val(dbReader("tb1_H0061") + dbReader("tb1_H0121") + dbReader("tb1_H0151") + dbReader("tb1_H0181") + 0).ToString("#,0")
                    ' With the example sums, H0191=100 gives ○ and any other value gives ×. The
                    ' sum is recomputed here rather than reusing the formatted text, so no
                    ' rounding enters the comparison.
                    HJERRW(276, OUTCNT) = If(dbReader("tb1_H0191") + 0 = dbReader("tb1_H0061") + dbReader("tb1_H0121") + dbReader("tb1_H0151") + dbReader("tb1_H0181") + 0, "○", "×")
                    HJERRW(37, OUTCNT) = "EH93032"                                       'エラーコード
                    HJERRW(117, OUTCNT) = Val(dbReader("tb1_H0192") + 0).ToString("#,0")
                    ' This repeats the previous check for the amount columns, comparing H0192
                    ' against H0062+H0122+H0152+H0182.
                    HJERRW(197, OUTCNT) = Val(dbReader("tb1_H0062") + dbReader("tb1_H0122") + dbReader("tb1_H0152") + dbReader("tb1_H0182") + 0).ToString("#,0")
                    HJERRW(277, OUTCNT) = If(dbReader("tb1_H0192") + 0 = dbReader("tb1_H0062") + dbReader("tb1_H0122") + dbReader("tb1_H0152") + dbReader("tb1_H0182") + 0, "○", "×")

                Loop
            End If

            'クローズ
            dbReader.Dispose()
            ' The reader is set to Nothing after disposal so the Finally block does not dispose it
            ' a second time on the normal path.
            dbReader = Nothing

        Catch ex As Exception
            ' The original exception is kept as the inner exception. Only the message gets the
            ' method name prepended, so callers can see which check failed.
            Throw New Exception("H0903CHK " & ex.Message, ex)
        Finally
            ' On an exception the reader is still set, so it is disposed here. After a normal run
            ' it is already Nothing and this step is skipped.
            If Not dbReader Is Nothing Then
                dbReader.Dispose()
            End If

        End Try

        ' True is reached only when no exception occurred, regardless of how many ○ or × verdicts
        ' were written. Callers must read HJERRW to learn the check outcomes.
        Return True

    End Function


End Class
