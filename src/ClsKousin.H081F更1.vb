' Recalculates derived columns of HENY09F11 for the current year and prefecture, then writes them
' back row by row. One select picks rows either by the current insurer code or by insurers flagged
' in 保険者マスタ. For each row it looks up rates with Refer2 and computes counts, or takes stored
' counts when the input flag is set. An UPDATE keyed on PKSEQ then goes through db.ExecuteSql. The
' reader is disposed whether or not an error occurs.
Option Explicit On
Imports System.Data.Odbc
Imports Microsoft.VisualBasic
Partial Public Class ClsKousin

    ''' <summary>
    ''' Returns True once every matching row has been updated, including when no rows match.
    ''' Failures are raised as exceptions rather than returned as False.
    ''' </summary>
    Public Function H081F更1(gikbn1 As Integer) As Boolean
        Dim rs As Odbc.OdbcDataReader = Nothing
        Dim sql As String
        sql = "select "
        sql = sql & " tb1.PKSEQ as tb1_PKSEQ"
        sql = sql & ",tb1.NENDO as tb1_NENDO"
        sql = sql & ",tb1.TUKI as tb1_TUKI"
        sql = sql & ",tb1.TCD as tb1_TCD"
        sql = sql & ",tb1.HCD as tb1_HCD"
        sql = sql & ",tb1.DIV as tb1_DIV"
        sql = sql & ",tb1.CHKKEY as tb1_CHKKEY"
        sql = sql & ",tb1.H0001 as tb1_H0001"
        sql = sql & ",tb1.H0002 as tb1_H0002"
        sql = sql & ",tb1.H0003 as tb1_H0003"
        sql = sql & ",tb1.H0004 as tb1_H0004"
        sql = sql & ",tb1.H0010 as tb1_H0010"
        sql = sql & ",tb1.H0011 as tb1_H0011"
        sql = sql & ",tb1.H0012 as tb1_H0012"
        sql = sql & ",tb1.H0013 as tb1_H0013"
        sql = sql & ",tb1.H0161 as tb1_H0161"
        sql = sql & ",tb1.H0014 as tb1_H0014"
        sql = sql & ",tb1.H0015 as tb1_H0015"
        sql = sql & ",tb1.H0016 as tb1_H0016"
        sql = sql & ",tb1.H0017 as tb1_H0017"
        sql = sql & ",tb1.H0018 as tb1_H0018"
        sql = sql & ",tb1.H0019 as tb1_H0019"
        sql = sql & ",tb1.入力フラグ as tb1_入力フラグ"
        sql = sql & " from HENY09F11 as tb1"
        ' gikbn1 is inlined into both OR branches, so only one can hold. With gikbn1 = 0, rows
        ' match the current insurer code. With gikbn1 = 1, "1 = 0" is false and rows match
        ' insurers whose master SEL is 1.
        sql = sql & "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' " & " and " & " tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & " " & " and " & " (" & "(tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & " " & " and " & " " & gikbn1.ToString() & " = 0)" & " or " & "( " & "(select SEL from 保険者マスタ where " & " TCD = tb1.TCD " & " and " & " HCD = tb1.HCD)" & " = 1 " & " and " & " " & gikbn1.ToString() & "= 1))" & " and " & " tb1.HCD between 001 and 887 "

        Try
            rs = db.ExecuteSql2(sql)

            If rs.HasRows = True Then

                Do While rs.Read = True

                    Dim rTuki As DateTime = rs("tb1_NENDO")
                    Dim r整理番号 As Decimal = rs("tb1_DIV")
                    Dim r事業所記号 As String
                    If IsDBNull(rs("tb1_H0001")) = True Then
                        r事業所記号 = ""
                    Else
                        r事業所記号 = rs("tb1_H0001")
                    End If
                    Dim rBKNO As Decimal
                    ' An empty or null office code forces rBKNO to 0, so every value is
                    ' recomputed. Otherwise the stored 入力フラグ decides, and any nonzero value keeps
                    ' the stored H0018/H0019.
                    If r事業所記号 = "" Then
                        rBKNO = 0
                    Else
                        rBKNO = rs("tb1_入力フラグ")
                    End If
                    Dim r介護資格者数 As Decimal = rs("tb1_H0011")
                    Dim r認定審査数 As Decimal = rs("tb1_H0012")
                    Dim r保険者内入所待機者数 As Decimal = rs("tb1_H0161")
                    Dim r介護支援1号該当者数 As Decimal = rs("tb1_H0014")
                    Dim r要支援１該当者数 As Decimal = rs("tb1_H0015")
                    Dim r要支援２該当者数 As Decimal = rs("tb1_H0016")


                    'r事業所番号（一般・療養のみ）
                    Dim r事業所番号 As Decimal
                    ' HCD is compared as text. "001"–"299" takes the 区分コード 01 rate and "300"–"887"
                    ' takes 05. The query already limits HCD to 001–887, so the zero branch is
                    ' only a fallback.
                    If rs("tb1_HCD") >= "001" And rs("tb1_HCD") <= "299" Then
                        r事業所番号 = Refer2("基礎率", "率", "年度 = '" & gﾈﾝﾄﾞ & "' And " & "区分コード = 01", "")
                    ElseIf rs("tb1_HCD") >= "300" And rs("tb1_HCD") <= "887" Then
                        r事業所番号 = Refer2("基礎率", "率", "年度 = '" & gﾈﾝﾄﾞ & "' And " & "区分コード = 05", "")
                    Else
                        r事業所番号 = 0
                    End If
                    r事業所番号 = cm.Round(r事業所番号, 4, MidpointRounding.ToEven)
                    '地域等別補正係数
                    Dim r地域等別補正係数 As Decimal = cm.Round(Refer2("附表事業名", "調整率", "NENDO = '" & rTuki & "' And 区分 = 1 And CD = '" & SqlText(r事業所記号) & "'", ""), 4, MidpointRounding.ToEven)

                    '対象人数
                    Dim r対象人数 As Decimal
                    If rBKNO = 0 Then
                        ' Example: 120 qualified minus 20 first-category gives 100, and 100 ×
                        ' 1.0500 gives 105.
                        r対象人数 = cm.Round((r介護資格者数 - r介護支援1号該当者数) * r地域等別補正係数, 0, MidpointRounding.AwayFromZero)
                    Else
                        r対象人数 = rs("tb1_H0018")
                    End If

                    '請求人数
                    Dim r請求人数 As Decimal
                    If rBKNO = 0 Then
                        ' Example with 対象人数 105: 105 × 7 / 10 = 73.5 rounds away from zero to 74.
                        ' Subtract 3 × 1.05 = 3.15, which rounds to 3. Add 105 × 0.0200 = 2.1,
                        ' which rounds to 2. The result is 73.
                        r請求人数 = cm.Round(r対象人数 * 7 / 10, 0, MidpointRounding.AwayFromZero) _
                        - cm.Round(r保険者内入所待機者数 * r地域等別補正係数, 0, MidpointRounding.AwayFromZero) _
                        + cm.Round(r対象人数 * r事業所番号, 0, MidpointRounding.AwayFromZero)
                    Else
                        r請求人数 = rs("tb1_H0019")
                    End If

                    '介護資格調整癸
                    Dim r介護資格調整癸 As Decimal
                    If rBKNO = 0 Then
                        ' Guards the division below when the two counts are equal.
                        If r介護資格者数 - r介護支援1号該当者数 <> 0 Then
                            ' The ratio is rounded to four places before it is multiplied by 対象人数,
                            ' and the product is then rounded to a whole number.
                            r介護資格調整癸 = cm.Round(cm.Round((cm.Round((r介護資格者数 - r介護支援1号該当者数) * 7 / 10, 0, MidpointRounding.AwayFromZero) - r保険者内入所待機者数 + r要支援２該当者数) / (r介護資格者数 - r介護支援1号該当者数), 4, MidpointRounding.AwayFromZero) * r対象人数, 0, MidpointRounding.AwayFromZero)
                        Else
                            r介護資格調整癸 = 0
                        End If
                    Else
                        r介護資格調整癸 = rs("tb1_H0019")
                    End If

                    Dim r介護支援1号事業対象者数 As Decimal
                    If rBKNO = 0 Then
                        r介護支援1号事業対象者数 = cm.Round(r認定審査数 * r地域等別補正係数, 0, MidpointRounding.AwayFromZero)
                    Else
                        r介護支援1号事業対象者数 = rs("tb1_H0019")
                    End If

                    ' DIV is compared as text. "31"–"60" takes 介護支援1号事業対象者数, "16"–"30" takes
                    ' 介護資格調整癸, and anything else takes 請求人数. Only the chosen value is written to
                    ' H0019.
                    Dim r対象人数調整 As Decimal = If(rs("tb1_DIV") >= "31" And rs("tb1_DIV") <= "60", r介護支援1号事業対象者数, If(rs("tb1_DIV") >= "16" And rs("tb1_DIV") <= "30", r介護資格調整癸, r請求人数))

                    'HENY09F11テーブルの更新
                    sql = "UPDATE HENY09F11 SET "
                    sql = sql & " H0001 = " & " '" & SqlText(r事業所記号) & "'"
                    If r事業所記号 = "" Then
                        sql = sql & ",H0002 = " & " ''"
                        sql = sql & ",H0003 = " & " ''"
                        sql = sql & ",H0004 = " & " ''"
                    Else
                        ' Splits the office code into three two-character parts. A non-empty code
                        ' shorter than six characters makes Substring throw, which aborts the
                        ' whole run through the Catch.
                        sql = sql & ",H0002 = " & " '" & SqlText(r事業所記号.Substring(0, 2)) & "'"
                        sql = sql & ",H0003 = " & " '" & SqlText(r事業所記号.Substring(2, 2)) & "'"
                        sql = sql & ",H0004 = " & " '" & SqlText(r事業所記号.Substring(4, 2)) & "'"
                    End If
                    sql = sql & ",H0010 = " & " '" & SqlText(Refer("附表事業名", "中名称", "NENDO = '" & rTuki & "' And 区分 = 1 And CD = '" & SqlText(r事業所記号) & "'", "")) & "'"
                    ' H0013 is always recomputed from the four counts, even when stored values are
                    ' kept.
                    sql = sql & ",H0013 = " & " " & r介護資格者数 - r認定審査数 - r介護支援1号該当者数 - r要支援１該当者数
                    sql = sql & ",H0017 = " & " " & cm.Round(r地域等別補正係数, 4, MidpointRounding.ToEven)
                    sql = sql & ",H0018 = " & " " & cm.Round(r対象人数, 0, MidpointRounding.AwayFromZero)
                    sql = sql & ",H0019 = " & " " & r対象人数調整
                    sql = sql & ",入力フラグ = " & " " & rBKNO
                    ' PKSEQ ties the update to the row just read.
                    sql += " where PKSEQ = " & rs("tb1_PKSEQ") & ";"
                    db.ExecuteSql(sql)


                Loop

            End If

            H081F更1 = True

        Catch ex As Exception
            ' Prefixes the function name to the message and keeps the original exception as the
            ' inner exception.
            Throw New Exception("H081F更1 " & ex.Message, ex)
        Finally
            ' rs stays Nothing if ExecuteSql2 itself failed, so it is checked before disposal.
            If rs IsNot Nothing Then
                rs.Dispose()
            End If
        End Try

    End Function


End Class
