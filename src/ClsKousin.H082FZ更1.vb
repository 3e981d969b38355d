' Recalculates the stored amounts of each selected HENY092F21 row for the current year and
' prefecture, then writes them back one row at a time. The SELECT picks which insurer codes take
' part, and the reader stays open while the loop runs an UPDATE keyed by PKSEQ for each row. Rows
' with an input flag keep their stored H0018/H0019 figures; other rows have them derived from the
' H00xx amounts and from rates looked up by year and business code.
Imports System.Data.Odbc

Partial Public Class ClsKousin

    Public Function H082FZ更1(ByVal gikbn1 As Integer) As Boolean
        Dim dc As OdbcDataReader = Nothing
        Dim rtn As Boolean = False

        Dim strSQL As String

        ' SELECT分作成
        strSQL = "select "
        strSQL &= " tb1.PKSEQ as tb1_PKSEQ"
        strSQL &= ",tb1.NENDO as tb1_NENDO"
        strSQL &= ",tb1.TUKI as tb1_TUKI"
        strSQL &= ",tb1.TCD as tb1_TCD"
        strSQL &= ",tb1.HCD as tb1_HCD"
        strSQL &= ",tb1.DIV as tb1_DIV"
        strSQL &= ",tb1.CHKKEY as tb1_CHKKEY"
        strSQL &= ",tb1.H0001 as tb1_H0001"
        strSQL &= ",tb1.H0002 as tb1_H0002"
        strSQL &= ",tb1.H0003 as tb1_H0003"
        strSQL &= ",tb1.H0004 as tb1_H0004"
        strSQL &= ",tb1.H0010 as tb1_H0010"
        strSQL &= ",tb1.H0011 as tb1_H0011"
        strSQL &= ",tb1.H0012 as tb1_H0012"
        strSQL &= ",tb1.H0013 as tb1_H0013"
        strSQL &= ",tb1.H0161 as tb1_H0161"
        strSQL &= ",tb1.H0014 as tb1_H0014"
        strSQL &= ",tb1.H0015 as tb1_H0015"
        strSQL &= ",tb1.H0016 as tb1_H0016"
        strSQL &= ",tb1.H0017 as tb1_H0017"
        strSQL &= ",tb1.H0018 as tb1_H0018"
        strSQL &= ",tb1.H0019 as tb1_H0019"
        strSQL &= ",tb1.入力フラグ as tb1_入力フラグ"
        strSQL &= " from HENY092F21 as tb1"
        ' 郡市全体の基礎率を使用するケース（保険者選択機能を使用しない場合、選択機能を使用する場合で選択された保険者等を除く）
        strSQL &= "  where tb1.NENDO = " & " '" & gﾈﾝﾄﾞ & "'"
        strSQL &= " " & " and  " & "tb1.TCD = " & " " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString
        ' When gikbn1 is 0, only the current insurer code is kept; when it is 1, only insurers
        ' whose 保険者マスタ SEL is 1 are kept.
        strSQL &= " " & " and  " & "((tb1.HCD = " & " " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & " " & " and  " & " " & gikbn1.ToString & " = 0)"
        strSQL &= " " & "or" & " (" & " " & "(select SEL from 保険者マスタ where" & " " & " TCD = tb1.TCD" & " " & " and " & " HCD = tb1.HCD" & ")" & " " & " = 1 " & " and  " & " " & gikbn1.ToString & "= 1" & ")" & ")" & " "
        strSQL &= " and  " & "tb1.HCD between 001 and 887" & " "

        Try
            dc = db.ExecuteSql2(strSQL)
            If dc.HasRows Then
                While dc.Read

                    Dim NENDO As Date = dc("tb1_NENDO")
                    Dim DIV As Decimal = dc("tb1_DIV")
                    Dim H0001 As String
                    If IsDBNull(dc("tb1_H0001")) Then
                        H0001 = ""
                    Else
                        H0001 = CStr(dc("tb1_H0001"))
                    End If

                    ' An empty H0001 forces the flag to 0, so blank-code rows are always
                    ' recomputed whatever 入力フラグ holds.
                    Dim nyuuryoku As Decimal
                    If H0001 = "" Then
                        nyuuryoku = 0
                    Else
                        nyuuryoku = CDec(dc("tb1_入力フラグ"))
                    End If

                    Dim H0011 As Decimal = CDec(dc("tb1_H0011"))
                    Dim H0012 As Decimal = CDec(dc("tb1_H0012"))
                    Dim H0014 As Decimal = CDec(dc("tb1_H0014"))
                    Dim H0015 As Decimal = CDec(dc("tb1_H0015"))
                    Dim H0016 As Decimal = CDec(dc("tb1_H0016"))

                    '国保
                    '出力
                    Dim H19 As Decimal

                    ' HCD 001–299 takes the 区分コード 01 rate, 300–887 takes 05, and any other code
                    ' gets 0. The result is rounded to 4 places with banker's rounding.
                    Dim 老人調整率 As Decimal = cm.Round(If((dc("tb1_HCD") >= "001" And dc("tb1_HCD") <= "299"), Refer2("基礎率", "率", "年度 = '" & gﾈﾝﾄﾞ & "' And 区分コード = 01", ""), If((dc("tb1_HCD") >= "300" And dc("tb1_HCD") <= "887"), Refer2("基礎率", "率", "年度 = '" & gﾈﾝﾄﾞ & "' And 区分コード = 05", ""), 0)), 4, MidpointRounding.ToEven)
                    Dim 係数1 As Decimal = cm.Round(Refer2("附表事業名", "調整率", "NENDO = '" & NENDO & "' And 区分 = 1 And CD = '" & Replace(H0001, "'", "''") & "'", ""), 4, MidpointRounding.ToEven)
                    ' Example: H0011=1000, H0014=200 and 係数1=0.5 give (1000-200)*0.5 = 400.
                    Dim m本算定調定額 As Decimal = If(nyuuryoku = 0, cm.Round((H0011 - H0014) * 係数1, 0, MidpointRounding.AwayFromZero), dc("tb1_H0018"))

                    ' With 400 and a rate of 0.1, this gives round(320) + round(40) = 360.
                    Dim m本算定療養給付費等 As Decimal = If(nyuuryoku = 0, cm.Round(m本算定調定額 * 8 / 10, 0, MidpointRounding.AwayFromZero) + cm.Round(m本算定調定額 * 老人調整率, 0, MidpointRounding.AwayFromZero), dc("tb1_H0019"))

                    ' The ratio (round(base*0.8)+H0016)/base is rounded to 4 places before it is
                    ' applied. Example: base 800 and H0016=80 give (640+80)/800 = 0.9, and 0.9*400
                    ' = 360. A zero base yields 0 instead of dividing by zero.
                    Dim m本算定一般被保険者の負担分 As Decimal = If(nyuuryoku = 0, cm.Round(If((H0011 - H0014) <> 0, cm.Round((cm.Round((H0011 - H0014) * 8 / 10, 0, MidpointRounding.AwayFromZero) + H0016) / (H0011 - H0014), 4, MidpointRounding.AwayFromZero) * m本算定調定額, 0), 0, MidpointRounding.AwayFromZero), dc("tb1_H0019"))

                    Dim m交付金概算額 As Decimal = If(nyuuryoku = 0, cm.Round(H0012 * 係数1, 0, MidpointRounding.AwayFromZero), dc("tb1_H0019"))

                    ' DIV 31–60 takes the grant estimate, 16–30 the general-insured share, and any
                    ' other DIV the medical-benefit total. Flagged rows end up with the stored
                    ' H0019 in every case.
                    H19 = If((dc("tb1_DIV") >= "31" And dc("tb1_DIV") <= "60"), m交付金概算額, If((dc("tb1_DIV") >= "16" And dc("tb1_DIV") <= "30"), m本算定一般被保険者の負担分, m本算定療養給付費等))

                    strSQL = "UPDATE HENY092F21 SET "
                    strSQL &= " H0001 = " & " '" & Replace(H0001, "'", "''") & "'"
                    If H0001 = "" Then
                        strSQL &= ",H0002 = " & " ''"
                        strSQL &= ",H0003 = " & " ''"
                        strSQL &= ",H0004 = " & " ''"
                    Else
                        ' H0001 is split into three 2-character parts at offsets 0, 2 and 4. A
                        ' non-empty code shorter than 6 characters throws here and stops the whole
                        ' run.
                        strSQL &= ",H0002 = " & " '" & Replace(H0001.Substring(0, 2), "'", "''") & "'"
                        strSQL &= ",H0003 = " & " '" & Replace(H0001.Substring(2, 2), "'", "''") & "'"
                        strSQL &= ",H0004 = " & " '" & Replace(H0001.Substring(4, 2), "'", "''") & "'"
                    End If
                    strSQL &= ",H0010 = " & " '" & Replace(Refer("附表事業名", "中名称", "NENDO = '" & NENDO & "' And 区分 = 1 And CD = '" & Replace(H0001, "'", "''") & "'", ""), "'", "''") & "'"
                    ' Example: H0011=1000, H0012=300, H0014=200 and H0015=50 store 450.
                    strSQL &= ",H0013 =  " & CStr(H0011 - H0012 - H0014 - H0015)
                    strSQL &= ",H0017 =  " & cm.Round(係数1, 4, MidpointRounding.ToEven)
                    strSQL &= ",H0018 =  " & cm.Round(m本算定調定額, 0, MidpointRounding.AwayFromZero)
                    strSQL &= ",H0019 =  " & H19
                    strSQL &= ",入力フラグ =  " & nyuuryoku
                    strSQL += " where PKSEQ = " & dc("tb1_PKSEQ") & ";"

                    ' Each row is updated as soon as it is read, so rows already written stay
                    ' changed if a later row fails.
                    db.ExecuteSql(strSQL)

                End While
            End If

            ' True is returned only after every row is processed. Failures are rethrown with the
            ' method name added in front, so they never produce False.
            rtn = True
        Catch ex As Exception
            Throw New Exception("H082FZ更1 " & ex.Message, ex)
        Finally
            ' The reader is disposed on both the success path and the error path.
            If dc IsNot Nothing Then
                dc.Dispose()
            End If
        End Try

        Return rtn

    End Function

End Class
