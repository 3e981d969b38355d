' Recalculates the derived amounts for each HENY09F41 row that matches the current year,
' prefecture and insurer selection, and writes them back one row at a time. H084F更1 builds a
' SELECT and reads the rows through db.ExecuteSql2. It looks up rates with Refer2 and Refer,
' computes amounts with cm.Round, and sends one UPDATE per row through db.ExecuteSql while the
' reader is still open. The globals gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ must be set before the
' call.
Imports System.Data.Odbc

Partial Public Class ClsKousin

#Region "変数宣言"

#End Region

#Region "更新処理"
    ''' <summary>
    ''' 事業集計_高額医療試算データ
    ''' </summary>
    Public Function H084F更1(gikbn1 As Integer) As Boolean
        Dim reader As OdbcDataReader = Nothing
        Dim H084F更1Ret As Boolean = False

        Dim strSQL As String = "select "

        strSQL += " tb1.PKSEQ as tb1_PKSEQ"
        strSQL += ",tb1.NENDO as tb1_NENDO"
        strSQL += ",tb1.TUKI as tb1_TUKI"
        strSQL += ",tb1.TCD as tb1_TCD"
        strSQL += ",tb1.HCD as tb1_HCD"
        strSQL += ",tb1.DIV as tb1_DIV"
        strSQL += ",tb1.CHKKEY as tb1_CHKKEY"
        strSQL += ",tb1.H0001 as tb1_H0001"
        strSQL += ",tb1.H0002 as tb1_H0002"
        strSQL += ",tb1.H0003 as tb1_H0003"
        strSQL += ",tb1.H0004 as tb1_H0004"
        strSQL += ",tb1.H0010 as tb1_H0010"
        strSQL += ",tb1.H0011 as tb1_H0011"
        strSQL += ",tb1.H0012 as tb1_H0012"
        strSQL += ",tb1.H0013 as tb1_H0013"
        strSQL += ",tb1.H0014 as tb1_H0014"
        strSQL += ",tb1.H0015 as tb1_H0015"
        strSQL += ",tb1.H0016 as tb1_H0016"
        strSQL += ",tb1.H0017 as tb1_H0017"
        strSQL += ",tb1.H0018 as tb1_H0018"
        strSQL += ",tb1.H0019 as tb1_H0019"
        strSQL += ",tb1.入力フラグ as tb1_入力フラグ"
        strSQL += " from HENY09F41 as tb1"
        ' gikbn1 = 0 limits the rows to the single insurer in gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, and gikbn1 = 1 takes
        ' every insurer whose 保険者マスタ SEL is 1. Any other value matches no row, and HCD is further
        ' bounded to 001–887.
        strSQL = strSQL & "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "'" &
            "  and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() &
            "  and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() &
            "  and   " & gikbn1.ToString() & " = 0)" &
            " or ( (select SEL from 保険者マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD)" &
            "  = 1" &
            "  and   " & gikbn1.ToString() & "= 1))" &
            "  and  tb1.HCD between 001 and 887 "

        Try
            reader = db.ExecuteSql2(strSQL)
            If reader.HasRows = True Then
                'レコードが1以上あったときの処理
                Dim dNENDO As Date
                Dim dDIV As Decimal
                Dim dH0001 As String
                Dim dH0011 As Decimal
                Dim d率 As Decimal
                Dim d共同事業 As Decimal
                Dim d増減額 As Decimal
                Dim d確定事業 As Decimal
                Dim d前期事業 As Decimal
                Dim d総報酬額 As Decimal
                Dim d調整率 As Decimal
                Dim strSQLupdate As String
                Dim d元入れ金分 As Decimal
                Dim d基準額 As Decimal
                Dim d入力フラグ As Decimal

                Do Until reader.Read() = False
                    dNENDO = reader.Item("tb1_NENDO")
                    dDIV = reader.Item("tb1_DIV")
                    If IsDBNull(reader.Item("tb1_H0001")) = True Then
                        dH0001 = ""
                    Else
                        dH0001 = reader.Item("tb1_H0001")
                    End If
                    ' An empty H0001 forces 入力フラグ to 0, so that row is always recomputed instead
                    ' of keeping its stored H0018 and H0019.
                    If dH0001 = "" Then
                        d入力フラグ = 0
                    Else
                        d入力フラグ = reader.Item("tb1_入力フラグ")
                    End If
                    d基準額 = reader.Item("tb1_H0011")
                    d共同事業 = reader.Item("tb1_H0012")
                    d確定事業 = reader.Item("tb1_H0014")
                    d前期事業 = reader.Item("tb1_H0015")
                    d増減額 = reader.Item("tb1_H0016")
                    ' HCD is compared as a string: 001–299 takes the 基礎率 rate with 区分コード 01,
                    ' 300–887 takes 区分コード 05, and anything else gives 0.
                    d率 = cm.Round(If(reader.Item("tb1_HCD") >= "001" And reader.Item("tb1_HCD") <= "299", Refer2("基礎率", "率", "年度 = '" & gﾈﾝﾄﾞ & "' And 区分コード = 01", ""),
                          If(reader.Item("tb1_HCD") >= "300" And reader.Item("tb1_HCD") <= "887", Refer2("基礎率", "率", "年度 = '" & gﾈﾝﾄﾞ & "' And 区分コード = 05", ""), 0)), 4, MidpointRounding.ToEven)
                    d調整率 = cm.Round(Refer2("附表事業名", "調整率", "NENDO = '" & dNENDO & "' And 区分 = 1 And CD = '" & Replace(dH0001, "'", "''") & "'", ""), 4, MidpointRounding.ToEven)
                    ' With flag 0 this is (基準額 − 確定事業) × 調整率 rounded to a whole number, e.g. (1000
                    ' − 200) × 0.5 = 400. Otherwise the stored H0018 is kept.
                    d総報酬額 = If(d入力フラグ = 0, cm.Round((d基準額 - d確定事業) * d調整率, 0, MidpointRounding.AwayFromZero), reader.Item("tb1_H0018"))
                    ' Continuing the example with 率 0.1: round(400 × 8 / 10) = 320, plus round(400
                    ' × 0.1) = 40, gives 360.
                    d元入れ金分 = If(d入力フラグ = 0, cm.Round(d総報酬額 * 8 / 10, 0, MidpointRounding.AwayFromZero) + cm.Round(d総報酬額 * d率, 0, MidpointRounding.AwayFromZero), reader.Item("tb1_H0019"))
                    ' The ratio (round(800 × 0.8) + 増減額) / 800 is rounded to 4 places and then
                    ' multiplied by 総報酬額. With 増減額 80 this gives 720 / 800 = 0.9, and 0.9 × 400 =
                    ' 360. A zero difference yields 0, which avoids a division by zero.
                    d増減額 = If(d入力フラグ = 0, cm.Round(If(d基準額 - d確定事業 <> 0, cm.Round((cm.Round((d基準額 - d確定事業) * 8 / 10, 0, MidpointRounding.AwayFromZero) + d増減額) / (d基準額 - d確定事業), 4, MidpointRounding.AwayFromZero) * d総報酬額, 0), 0, MidpointRounding.AwayFromZero), reader.Item("tb1_H0019"))
                    dH0011 = If(d入力フラグ = 0, cm.Round(d共同事業 * d調整率, 0, MidpointRounding.AwayFromZero), reader.Item("tb1_H0019"))
                    ' DIV is compared as a string: 19–36 keeps 共同事業 × 調整率, 10–18 takes 増減額, and
                    ' anything else takes 元入れ金分. The chosen value is written to H0019.
                    dH0011 = If(reader.Item("tb1_DIV") >= "19" And reader.Item("tb1_DIV") <= "36", dH0011, If(reader.Item("tb1_DIV") >= "10" And reader.Item("tb1_DIV") <= "18", d増減額, d元入れ金分))

                    strSQLupdate = "UPDATE HENY09F41 SET "
                    strSQLupdate += " H0001 =  '" & Replace(dH0001, "'", "''") & "'"
                    If dH0001 = "" Then
                        strSQLupdate += ",H0002 =  ''"
                        strSQLupdate += ",H0003 =  ''"
                        strSQLupdate += ",H0004 =  ''"
                    Else
                        ' A non-empty H0001 is split into three 2-character parts. A value shorter
                        ' than 6 characters makes Substring throw, and the Catch block rewraps
                        ' that error.
                        strSQLupdate += ",H0002 =  '" & Replace(dH0001.Substring(0, 2), "'", "''") & "'"
                        strSQLupdate += ",H0003 =  '" & Replace(dH0001.Substring(2, 2), "'", "''") & "'"
                        strSQLupdate += ",H0004 =  '" & Replace(dH0001.Substring(4, 2), "'", "''") & "'"
                    End If

                    strSQLupdate += ",H0010 =  '" & Replace(Refer("附表事業名", "中名称", "NENDO = '" & dNENDO & "' And 区分 = 1 And CD = '" & Replace(dH0001, "'", "''") & "'", ""), "'", "''") & "'"
                    ' H0013 is what remains of 基準額 after the three amounts, e.g. 1000 − 150 − 200
                    ' − 300 = 350.
                    strSQLupdate += ",H0013 =  " & d基準額 - d共同事業 - d確定事業 - d前期事業
                    strSQLupdate += ",H0017 =  " & cm.Round(d調整率, 4, MidpointRounding.ToEven)
                    strSQLupdate += ",H0018 =  " & cm.Round(d総報酬額, 0, MidpointRounding.AwayFromZero)
                    strSQLupdate += ",H0019 =  " & dH0011
                    strSQLupdate += ",入力フラグ =  " & d入力フラグ
                    strSQLupdate += " where PKSEQ = " & reader.Item("tb1_PKSEQ") & ";"

                    db.ExecuteSql(strSQLupdate)

                Loop
            End If
            ' Reached after every row has been updated, and also when no rows match.
            H084F更1Ret = True
        Catch ex As Exception
            ' Any failure, including a failed update partway through the loop, is rethrown with
            ' the function name as a prefix.
            Throw New Exception("H084F更1 " & ex.Message, ex)
        Finally
            ' リーダーのクローズ
            If reader IsNot Nothing Then
                reader.Dispose()
            End If
        End Try

        Return H084F更1Ret
    End Function

#End Region

End Class
