' Recomputes derived amounts for each HENY10114 row of the current year and prefecture that passes
' an insurer filter, then writes them back one row at a time. H0904更 selects the rows with
' db.ExecuteSql2. For each row it reads base amounts, fetches extra figures from HENY101F42
' through Refer2 keyed by that row's NENDO, TCD and HCD, and fetches one rate from 基礎率 that is the
' same for all rows. Ten input flags each choose, for a pair of outputs, either a formula over the
' row's fields or the values already stored; sub-totals feed four group totals, then a grand pair
' and its ratio. Each row is written by one UPDATE keyed on PKSEQ, issued while the reader is
' still open, and the function either returns True or throws a wrapped exception.
Imports System.Data.Odbc

Partial Public Class ClsKousin
    ''' <summary>
    ''' ヘンリツハン数値更新
    ''' </summary>
    Public Function H0904更(gikbn1 As Integer) As Boolean
        ' Declared outside Try so Finally can dispose it; it stays Nothing if the query call
        ' throws, which the Finally check allows for.
        Dim dtHENY10114 As OdbcDataReader = Nothing
        ' Set to True only after the whole loop finishes; because the Catch always rethrows, the
        ' function never actually returns False.
        Dim flgSeigyo As Boolean = False

        ' Every column is aliased with a tb1_ prefix, and the loop reads values only through these
        ' alias names, so a column added here must be read back as "tb1_" plus its name.
        Dim strSQL As String = "select "

        ' PKSEQ keys each row's UPDATE, while NENDO, TCD and HCD are used below to build the
        ' Refer2 conditions for that row.
        strSQL += " tb1.PKSEQ as tb1_PKSEQ"
        strSQL += ",tb1.NENDO as tb1_NENDO"
        strSQL += ",tb1.TUKI as tb1_TUKI"
        strSQL += ",tb1.TCD as tb1_TCD"
        strSQL += ",tb1.HCD as tb1_HCD"
        strSQL += ",tb1.DIV as tb1_DIV"
        strSQL += ",tb1.CHKKEY as tb1_CHKKEY"
        strSQL += ",tb1.H0001 as tb1_H0001"
        strSQL += ",tb1.H0011 as tb1_H0011"
        strSQL += ",tb1.H0012 as tb1_H0012"
        strSQL += ",tb1.H0013 as tb1_H0013"
        strSQL += ",tb1.H0014 as tb1_H0014"
        strSQL += ",tb1.H0015 as tb1_H0015"
        strSQL += ",tb1.H0016 as tb1_H0016"
        strSQL += ",tb1.H0017 as tb1_H0017"
        strSQL += ",tb1.H0018 as tb1_H0018"
        strSQL += ",tb1.H0021 as tb1_H0021"
        strSQL += ",tb1.H0022 as tb1_H0022"
        strSQL += ",tb1.H0023 as tb1_H0023"
        strSQL += ",tb1.H0024 as tb1_H0024"
        strSQL += ",tb1.H0025 as tb1_H0025"
        strSQL += ",tb1.H0026 as tb1_H0026"
        strSQL += ",tb1.H0027 as tb1_H0027"
        strSQL += ",tb1.H0028 as tb1_H0028"
        strSQL += ",tb1.H0031 as tb1_H0031"
        strSQL += ",tb1.H0032 as tb1_H0032"
        strSQL += ",tb1.H0033 as tb1_H0033"
        strSQL += ",tb1.H0034 as tb1_H0034"
        strSQL += ",tb1.H0035 as tb1_H0035"
        strSQL += ",tb1.H0036 as tb1_H0036"
        strSQL += ",tb1.H0037 as tb1_H0037"
        strSQL += ",tb1.H0038 as tb1_H0038"
        strSQL += ",tb1.H0041 as tb1_H0041"
        strSQL += ",tb1.H0042 as tb1_H0042"
        strSQL += ",tb1.H0043 as tb1_H0043"
        strSQL += ",tb1.H0044 as tb1_H0044"
        strSQL += ",tb1.H0045 as tb1_H0045"
        strSQL += ",tb1.H0046 as tb1_H0046"
        strSQL += ",tb1.H0047 as tb1_H0047"
        strSQL += ",tb1.H0048 as tb1_H0048"
        strSQL += ",tb1.H0051 as tb1_H0051"
        strSQL += ",tb1.H0052 as tb1_H0052"
        strSQL += ",tb1.H0053 as tb1_H0053"
        strSQL += ",tb1.H0054 as tb1_H0054"
        strSQL += ",tb1.H0055 as tb1_H0055"
        strSQL += ",tb1.H0056 as tb1_H0056"
        strSQL += ",tb1.H0057 as tb1_H0057"
        strSQL += ",tb1.H0058 as tb1_H0058"
        strSQL += ",tb1.H0061 as tb1_H0061"
        strSQL += ",tb1.H0062 as tb1_H0062"
        strSQL += ",tb1.H0071 as tb1_H0071"
        strSQL += ",tb1.H0072 as tb1_H0072"
        strSQL += ",tb1.H0073 as tb1_H0073"
        strSQL += ",tb1.H0074 as tb1_H0074"
        strSQL += ",tb1.H0075 as tb1_H0075"
        strSQL += ",tb1.H0077 as tb1_H0077"
        strSQL += ",tb1.H0078 as tb1_H0078"
        strSQL += ",tb1.H0081 as tb1_H0081"
        strSQL += ",tb1.H0082 as tb1_H0082"
        strSQL += ",tb1.H0083 as tb1_H0083"
        strSQL += ",tb1.H0084 as tb1_H0084"
        strSQL += ",tb1.H0085 as tb1_H0085"
        strSQL += ",tb1.H0087 as tb1_H0087"
        strSQL += ",tb1.H0088 as tb1_H0088"
        strSQL += ",tb1.H0091 as tb1_H0091"
        strSQL += ",tb1.H0092 as tb1_H0092"
        strSQL += ",tb1.H0093 as tb1_H0093"
        strSQL += ",tb1.H0094 as tb1_H0094"
        strSQL += ",tb1.H0095 as tb1_H0095"
        strSQL += ",tb1.H0097 as tb1_H0097"
        strSQL += ",tb1.H0098 as tb1_H0098"
        strSQL += ",tb1.H0101 as tb1_H0101"
        strSQL += ",tb1.H0102 as tb1_H0102"
        strSQL += ",tb1.H0103 as tb1_H0103"
        strSQL += ",tb1.H0104 as tb1_H0104"
        strSQL += ",tb1.H0105 as tb1_H0105"
        strSQL += ",tb1.H0107 as tb1_H0107"
        strSQL += ",tb1.H0108 as tb1_H0108"
        strSQL += ",tb1.H0111 as tb1_H0111"
        strSQL += ",tb1.H0112 as tb1_H0112"
        strSQL += ",tb1.H0113 as tb1_H0113"
        strSQL += ",tb1.H0114 as tb1_H0114"
        strSQL += ",tb1.H0115 as tb1_H0115"
        strSQL += ",tb1.H0117 as tb1_H0117"
        strSQL += ",tb1.H0118 as tb1_H0118"
        strSQL += ",tb1.H0121 as tb1_H0121"
        strSQL += ",tb1.H0122 as tb1_H0122"
        strSQL += ",tb1.H0131 as tb1_H0131"
        strSQL += ",tb1.H0132 as tb1_H0132"
        strSQL += ",tb1.H0133 as tb1_H0133"
        strSQL += ",tb1.H0134 as tb1_H0134"
        strSQL += ",tb1.H0135 as tb1_H0135"
        strSQL += ",tb1.H0136 as tb1_H0136"
        strSQL += ",tb1.H0137 as tb1_H0137"
        strSQL += ",tb1.H0138 as tb1_H0138"
        strSQL += ",tb1.H0141 as tb1_H0141"
        strSQL += ",tb1.H0142 as tb1_H0142"
        strSQL += ",tb1.H0143 as tb1_H0143"
        strSQL += ",tb1.H0144 as tb1_H0144"
        strSQL += ",tb1.H0145 as tb1_H0145"
        strSQL += ",tb1.H0146 as tb1_H0146"
        strSQL += ",tb1.H0147 as tb1_H0147"
        strSQL += ",tb1.H0148 as tb1_H0148"
        strSQL += ",tb1.H0151 as tb1_H0151"
        strSQL += ",tb1.H0152 as tb1_H0152"
        strSQL += ",tb1.H0161 as tb1_H0161"
        strSQL += ",tb1.H0162 as tb1_H0162"
        strSQL += ",tb1.H0163 as tb1_H0163"
        strSQL += ",tb1.H0164 as tb1_H0164"
        strSQL += ",tb1.H0165 as tb1_H0165"
        strSQL += ",tb1.H0166 as tb1_H0166"
        strSQL += ",tb1.H0167 as tb1_H0167"
        strSQL += ",tb1.H0168 as tb1_H0168"
        strSQL += ",tb1.H0171 as tb1_H0171"
        strSQL += ",tb1.H0172 as tb1_H0172"
        strSQL += ",tb1.H0173 as tb1_H0173"
        strSQL += ",tb1.H0174 as tb1_H0174"
        strSQL += ",tb1.H0175 as tb1_H0175"
        strSQL += ",tb1.H0176 as tb1_H0176"
        strSQL += ",tb1.H0177 as tb1_H0177"
        strSQL += ",tb1.H0178 as tb1_H0178"
        strSQL += ",tb1.H0181 as tb1_H0181"
        strSQL += ",tb1.H0182 as tb1_H0182"
        strSQL += ",tb1.H0191 as tb1_H0191"
        strSQL += ",tb1.H0192 as tb1_H0192"
        strSQL += ",tb1.H0193 as tb1_H0193"
        ' The ten input flags are each compared to 0 below to choose between computing an output
        ' pair and keeping the stored pair; for example 入力フラグ01 governs H0017/H0018 and 入力フラグ10
        ' governs H0177/H0178.
        strSQL += ",tb1.入力フラグ01 as tb1_入力フラグ01"
        strSQL += ",tb1.入力フラグ02 as tb1_入力フラグ02"
        strSQL += ",tb1.入力フラグ03 as tb1_入力フラグ03"
        strSQL += ",tb1.入力フラグ04 as tb1_入力フラグ04"
        strSQL += ",tb1.入力フラグ05 as tb1_入力フラグ05"
        strSQL += ",tb1.入力フラグ06 as tb1_入力フラグ06"
        strSQL += ",tb1.入力フラグ07 as tb1_入力フラグ07"
        strSQL += ",tb1.入力フラグ08 as tb1_入力フラグ08"
        strSQL += ",tb1.入力フラグ09 as tb1_入力フラグ09"
        strSQL += ",tb1.入力フラグ10 as tb1_入力フラグ10"

        ' The WHERE clause appended next fixes NENDO to gﾈﾝﾄﾞ (quoted as text) and TCD to
        ' gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, and limits HCD to 300..887 inclusive. gikbn1 is inlined as a literal:
        ' with 0 only the single HCD gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ matches, with 1 each HCD whose 保険者マスタ row for
        ' the same TCD and HCD has SEL = 1 matches (HCD 250 stays out even with SEL = 1), and any
        ' other value matches no row, so the loop is empty and the result is True.
        strSQL += " from HENY10114 as tb1"

        '2019/01/23 「HD>=300」を「HCD between 300 and 887」に変更_S
        strSQL +=
              "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' " _
            & " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " " _
            & " and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & " " _
            & " and   " & gikbn1.ToString & " = 0)" _
            & " or ( (select SEL from 保険者マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD)  = 1 " _
            & " and   " & gikbn1.ToString & "= 1))" _
            & " and  tb1.HCD between 300 and 887 "
        '2019/01/23 「HD>=300」を「HCD between 300 and 887」に変更_E
        Try

            ' The whole select text goes out in one call; the returned reader drives the loop and
            ' is disposed in Finally.
            dtHENY10114 = db.ExecuteSql2(strSQL)

            ' With no matching rows the loop is skipped and nothing is updated, yet the result is
            ' still True.
            If dtHENY10114.HasRows() Then
                ' All calculation and the UPDATE for the current row finish before the next Read
                ' advances the reader.
                Do While dtHENY10114.Read()
                    '''''''''''''''''''''''''''
                    'NO.1:①-1 事業勘定保険料収納額（来年度被保険者分）
                    Dim H0011 As Decimal = dtHENY10114("tb1_H0011")
                    ' Reader values are converted to Decimal implicitly; a DBNull in any of these
                    ' columns fails the conversion and ends the run through the Catch, after
                    ' earlier rows have already been updated.
                    Dim H0012 As Decimal = dtHENY10114("tb1_H0012")
                    Dim H0014 As Decimal = dtHENY10114("tb1_H0014")
                    Dim H0015 As Decimal = dtHENY10114("tb1_H0015")
                    Dim H0016 As Decimal = dtHENY10114("tb1_H0016")
                    ' Refer2 is given the table HENY101F42, a column name, a condition built from
                    ' this row's NENDO (quoted), TCD and HCD, and an empty last argument.
                    ' H1148/H1149 become H0027/H0028, which are summed into the ⑥－1 totals and
                    ' also written back to columns H0027/H0028.
                    Dim H0027 As Decimal = Refer2("HENY101F42", "H1148", "NENDO = '" & dtHENY10114("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dtHENY10114("tb1_TCD") & " And " & "HCD" & " = " & dtHENY10114("tb1_HCD"), "")
                    Dim H0028 As Decimal = Refer2("HENY101F42", "H1149", "NENDO = '" & dtHENY10114("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dtHENY10114("tb1_TCD") & " And " & "HCD" & " = " & dtHENY10114("tb1_HCD"), "")

                    '''''''''''''''''''''''''''
                    '② 事業勘定保険料収納額（過年度被保険者分）
                    Dim H0031 As Decimal = dtHENY10114("tb1_H0031")
                    Dim H0032 As Decimal = dtHENY10114("tb1_H0032")
                    Dim H0034 As Decimal = dtHENY10114("tb1_H0034")
                    Dim H0035 As Decimal = dtHENY10114("tb1_H0035")
                    Dim H0036 As Decimal = dtHENY10114("tb1_H0036")
                    ' Same lookup pattern with H2148/H2149; these join the same ⑥－1 totals as
                    ' H0027/H0028 and are written to columns H0047/H0048.
                    Dim H0047 As Decimal = Refer2("HENY101F42", "H2148", "NENDO = '" & dtHENY10114("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dtHENY10114("tb1_TCD") & " And " & "HCD" & " = " & dtHENY10114("tb1_HCD"), "")
                    Dim H0048 As Decimal = Refer2("HENY101F42", "H2149", "NENDO = '" & dtHENY10114("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dtHENY10114("tb1_TCD") & " And " & "HCD" & " = " & dtHENY10114("tb1_HCD"), "")

                    '''''''''''''''''''''''''''
                    '③ 事業勘定保険料収納額（滞納繰越分）
                    Dim H0051 As Decimal = dtHENY10114("tb1_H0051")
                    Dim H0052 As Decimal = dtHENY10114("tb1_H0052")
                    Dim H0054 As Decimal = dtHENY10114("tb1_H0054")
                    Dim H0055 As Decimal = dtHENY10114("tb1_H0055")
                    Dim H0056 As Decimal = dtHENY10114("tb1_H0056")

                    '''''''''''''''''''''''''''
                    '④－1 事業勘定保険料収納額（過年度サービス準備基金運用益（別表第一の１③⑧⑬分）)
                    Dim H0071 As Decimal = dtHENY10114("tb1_H0071")
                    Dim H0072 As Decimal = dtHENY10114("tb1_H0072")
                    Dim H0074 As Decimal = dtHENY10114("tb1_H0074")
                    Dim H0075 As Decimal = dtHENY10114("tb1_H0075")
                    ' Local names here do not match their target columns: H0067/H0068 come from
                    ' H3148/H3149, are written to columns H0087/H0088, and feed the ⑥－2 totals
                    ' rather than ⑥－1.
                    Dim H0067 As Decimal = Refer2("HENY101F42", "H3148", "NENDO = '" & dtHENY10114("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dtHENY10114("tb1_TCD") & " And " & "HCD" & " = " & dtHENY10114("tb1_HCD"), "")
                    Dim H0068 As Decimal = Refer2("HENY101F42", "H3149", "NENDO = '" & dtHENY10114("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dtHENY10114("tb1_TCD") & " And " & "HCD" & " = " & dtHENY10114("tb1_HCD"), "")
                    '''''''''''''''''''''''''''
                    '⑤－1 事業勘定保険料収納額（現年度サービス準備基金運用益（別表第一の１③⑧⑬分）)
                    Dim H0091 As Decimal = dtHENY10114("tb1_H0091")
                    Dim H0092 As Decimal = dtHENY10114("tb1_H0092")
                    Dim H0094 As Decimal = dtHENY10114("tb1_H0094")
                    Dim H0095 As Decimal = dtHENY10114("tb1_H0095")
                    ' H4148/H4149 become locals H0083/H0084, which are written to columns
                    ' H0107/H0108 and added into the ⑥－2 totals; the local H0107 below is a
                    ' different value that goes to column H0017.
                    Dim H0083 As Decimal = Refer2("HENY101F42", "H4148", "NENDO = '" & dtHENY10114("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dtHENY10114("tb1_TCD") & " And " & "HCD" & " = " & dtHENY10114("tb1_HCD"), "")
                    Dim H0084 As Decimal = Refer2("HENY101F42", "H4149", "NENDO = '" & dtHENY10114("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dtHENY10114("tb1_TCD") & " And " & "HCD" & " = " & dtHENY10114("tb1_HCD"), "")
                    '''''''''''''''''''''''''''
                    '④－2 事業勘定保険料収納額（過年度その他）
                    Dim H0111 As Decimal = dtHENY10114("tb1_H0111")
                    Dim H0112 As Decimal = dtHENY10114("tb1_H0112")
                    Dim H0114 As Decimal = dtHENY10114("tb1_H0114")
                    Dim H0115 As Decimal = dtHENY10114("tb1_H0115")
                    '⑤－2 事業勘定保険料収納額（現年度その他）
                    Dim H0131 As Decimal = dtHENY10114("tb1_H0131")
                    Dim H0132 As Decimal = dtHENY10114("tb1_H0132")
                    Dim H0134 As Decimal = dtHENY10114("tb1_H0134")
                    Dim H0135 As Decimal = dtHENY10114("tb1_H0135")
                    Dim H0136 As Decimal = dtHENY10114("tb1_H0136")

                    '''''''''''''''''''''''''''
                    'No.16:介護予防・日常生活支援総合事業費（第一号被保険者負担分相当額）(現年度）
                    Dim H0141 As Decimal = dtHENY10114("tb1_H0141")
                    Dim H0142 As Decimal = dtHENY10114("tb1_H0142")
                    Dim H0144 As Decimal = dtHENY10114("tb1_H0144")
                    Dim H0145 As Decimal = dtHENY10114("tb1_H0145")
                    Dim H0146 As Decimal = dtHENY10114("tb1_H0146")

                    '''''''''''''''''''''''''''
                    'No.18 心身障害者扶養共済制度負担金（事業
                    Dim H0161 As Decimal = dtHENY10114("tb1_H0161")
                    Dim H0162 As Decimal = dtHENY10114("tb1_H0162")
                    Dim H0164 As Decimal = dtHENY10114("tb1_H0164")
                    Dim H0165 As Decimal = dtHENY10114("tb1_H0165")
                    Dim H0166 As Decimal = dtHENY10114("tb1_H0166")
                    '''''''''''''''''''''''''''
                    'No.19:市町村特別給付費等負担金
                    Dim H0171 As Decimal = dtHENY10114("tb1_H0171")
                    Dim H0172 As Decimal = dtHENY10114("tb1_H0172")
                    Dim H0174 As Decimal = dtHENY10114("tb1_H0174")
                    Dim H0175 As Decimal = dtHENY10114("tb1_H0175")
                    Dim H0176 As Decimal = dtHENY10114("tb1_H0176")
                    '===============================================================================================================================

                    '===計算式============================================================================================================================

                    '計算に必要な基礎データを取得 

                    Dim cmbritu As Decimal
                    ' The rate depends only on gﾈﾝﾄﾞ and the fixed code 05, so every row gets the
                    ' same value although it is fetched again on each pass. It goes through
                    ' cm.Round with 4 digits and ToEven, is used in H0268 and H0308, and is
                    ' written to H0001.
                    cmbritu = cm.Round(Refer2("基礎率", "率", "年度 = '" & gﾈﾝﾄﾞ & "' And 区分コード = 05", ""), 4, MidpointRounding.ToEven)

                    Dim H0107 As Decimal
                    ' Pattern for all ten flags: 0 means compute the pair from this row's amounts,
                    ' anything else means reuse the stored pair (here tb1_H0017/tb1_H0018). Either
                    ' way the pair is written back, so a flagged row keeps its manual values
                    ' across runs. Example with flag 0: H0011 = 5000 and H0014 = 200 give 4800.
                    If dtHENY10114("tb1_入力フラグ01") = 0 Then
                        H0107 = H0011 - H0014
                    Else
                        H0107 = dtHENY10114("tb1_H0017")
                    End If

                    Dim H0108 As Decimal
                    If dtHENY10114("tb1_入力フラグ01") = 0 Then
                        ' This output adds H0016 to H0012 instead of subtracting; for example
                        ' H0012 = 300 and H0016 = 50 give 350.
                        H0108 = H0012 + H0016
                    Else
                        H0108 = dtHENY10114("tb1_H0018")
                    End If

                    Dim H0117 As Decimal
                    If dtHENY10114("tb1_入力フラグ02") = 0 Then
                        ' Flag 02 covers ②; this net feeds the rounded H0118 below, so with a
                        ' non-zero flag both values come from stored H0037/H0038 and no cm.Round
                        ' call is made.
                        H0117 = H0031 - H0034
                    Else
                        H0117 = dtHENY10114("tb1_H0037")
                    End If

                    Dim H0118 As Decimal
                    If dtHENY10114("tb1_入力フラグ02") = 0 Then
                        ' 80% of the net amount is rounded to a whole number with AwayFromZero, and
                        ' H0036 is added on top. For example, H0117 = 1001 gives 800.8 before
                        ' rounding.
                        H0118 = cm.Round(H0117 * 8 / 10, 0, MidpointRounding.AwayFromZero) + H0036
                    Else
                        H0118 = dtHENY10114("tb1_H0038")
                    End If

                    Dim H0153 As Decimal
                    If dtHENY10114("tb1_入力フラグ03") = 0 Then
                        ' Same shape as the ② pair, with H0153 feeding H0154; for example H0153 =
                        ' 1250 gives a product of 1000 before cm.Round, and H0056 = 40 is added on
                        ' top.
                        H0153 = H0051 - H0054
                    Else
                        H0153 = dtHENY10114("tb1_H0057")
                    End If

                    Dim H0154 As Decimal
                    If dtHENY10114("tb1_入力フラグ03") = 0 Then
                        H0154 = cm.Round(H0153 * 8 / 10, 0, MidpointRounding.AwayFromZero) + H0056
                    Else
                        H0154 = dtHENY10114("tb1_H0058")
                    End If

                    Dim H0157 As Decimal '⑥－1 諸収入（延滞金・法人負担金・貸付金・その他）[ 計 ]
                    Dim H0158 As Decimal

                    ' The ⑥－1 totals take the three flag-chosen nets of ①, ② and ③ plus the
                    ' HENY101F42 values H0027 and H0047, so a manual pair flows into the totals
                    ' unchanged.
                    H0157 = H0107 + H0027 + _
                            H0117 + H0047 + _
                            H0153

                    ' Mirrors H0157 term by term with the second member of each pair: H0108,
                    ' H0028, H0118, H0048 and H0154.
                    H0158 = H0108 + H0028 + _
                            H0118 + H0048 + _
                            H0154

                    Dim H0181 As Decimal
                    If dtHENY10114("tb1_入力フラグ04") = 0 Then
                        ' Flags 04 to 06 take the second value of their pair straight from the row
                        ' (H0072, H0092, H0112), with no cm.Round call or added column, unlike
                        ' flags 01 to 03.
                        H0181 = H0071 - H0074
                    Else
                        H0181 = dtHENY10114("tb1_H0077")
                    End If

                    Dim H0182 As Decimal
                    If dtHENY10114("tb1_入力フラグ04") = 0 Then
                        H0182 = H0072
                    Else
                        H0182 = dtHENY10114("tb1_H0078")
                    End If

                    Dim H0202 As Decimal
                    If dtHENY10114("tb1_入力フラグ05") = 0 Then
                        ' Flag 05 covers ⑤－1 (H0091..H0095), and its pair is written to columns
                        ' H0097/H0098.
                        H0202 = H0091 - H0094
                    Else
                        H0202 = dtHENY10114("tb1_H0097")
                    End If

                    Dim H0203 As Decimal
                    If dtHENY10114("tb1_入力フラグ05") = 0 Then
                        H0203 = H0092
                    Else
                        H0203 = dtHENY10114("tb1_H0098")
                    End If

                    Dim H0223 As Decimal
                    If dtHENY10114("tb1_入力フラグ06") = 0 Then
                        ' Flag 06 covers ④－2. Its pair goes to columns H0117/H0118, names that
                        ' match the ② locals H0117/H0118, which were written to H0037/H0038.
                        H0223 = H0111 - H0114
                    Else
                        H0223 = dtHENY10114("tb1_H0117")
                    End If

                    Dim H0224 As Decimal
                    If dtHENY10114("tb1_入力フラグ06") = 0 Then
                        H0224 = H0112
                    Else
                        H0224 = dtHENY10114("tb1_H0118")
                    End If

                    Dim H0227 As Decimal '⑥－2 諸収入（延滞金・法人負担金・貸付金・その他）[ 計 ]
                    Dim H0228 As Decimal

                    ' The ⑥－2 totals combine the ④－1, ⑤－1 and ④－2 nets with the H3/H4 lookups;
                    ' H0067 and H0083 here are the HENY101F42 values, not columns of those names.
                    H0227 = H0181 + H0067 + _
                            H0202 + H0083 + _
                            H0223

                    H0228 = H0182 + H0068 + _
                            H0203 + H0084 + _
                            H0224

                    Dim H0267 As Decimal
                    If dtHENY10114("tb1_入力フラグ07") = 0 Then
                        ' Flag 07 covers ⑤－2 (H0131..H0136).
                        H0267 = H0131 - H0134
                    Else
                        H0267 = dtHENY10114("tb1_H0137")
                    End If

                    Dim H0268 As Decimal
                    If dtHENY10114("tb1_入力フラグ07") = 0 Then
                        ' Two separate cm.Round results are added here. Example: H0267 = 1000 with
                        ' a rate of 0.2345 gives the parts 800 and 234.5 before rounding; H0308
                        ' below instead uses one product with a combined factor.
                        H0268 = cm.Round(H0267 * 8 / 10, 0, MidpointRounding.AwayFromZero) + cm.Round(H0267 * cmbritu, 0, MidpointRounding.AwayFromZero)
                    Else
                        H0268 = dtHENY10114("tb1_H0138")
                    End If

                    Dim H0277 As Decimal
                    If dtHENY10114("tb1_入力フラグ08") = 0 Then
                        ' Flag 08 covers No.16 (H0141..H0146), written to H0147/H0148.
                        H0277 = H0141 - H0144
                    Else
                        H0277 = dtHENY10114("tb1_H0147")
                    End If

                    Dim H0278 As Decimal
                    If dtHENY10114("tb1_入力フラグ08") = 0 Then
                        ' Same add form as H0108: the second value plus the extra column H0146.
                        H0278 = H0142 + H0146
                    Else
                        H0278 = dtHENY10114("tb1_H0148")
                    End If

                    Dim H0281 As Decimal '⑥－3 諸収入（その他）[ 計 ]
                    Dim H0282 As Decimal
                    ' The ⑥－3 totals add only the ⑤－2 and No.16 pairs; no HENY101F42 values enter
                    ' them.
                    H0281 = H0267 + H0277
                    H0282 = H0268 + H0278

                    Dim H0307 As Decimal
                    If dtHENY10114("tb1_入力フラグ09") = 0 Then
                        ' Flag 09 covers No.18 (H0161..H0166), written to H0167/H0168.
                        H0307 = H0161 - H0164
                    Else
                        H0307 = dtHENY10114("tb1_H0167")
                    End If

                    Dim H0308 As Decimal
                    If dtHENY10114("tb1_入力フラグ09") = 0 Then
                        ' One product with the factor 0.8 plus the rate; with H0307 = 1000 and
                        ' rate 0.2345 the product is 1034.5 before cm.Round.
                        H0308 = cm.Round(H0307 * (0.8 + cmbritu), 0, MidpointRounding.AwayFromZero)
                    Else
                        H0308 = dtHENY10114("tb1_H0168")
                    End If

                    Dim H0317 As Decimal
                    If dtHENY10114("tb1_入力フラグ10") = 0 Then
                        ' Flag 10 covers No.19 (H0171..H0176) and uses the same add form as flag
                        ' 08 for its second value.
                        H0317 = H0171 - H0174
                    Else
                        H0317 = dtHENY10114("tb1_H0177")
                    End If

                    Dim H0318 As Decimal
                    If dtHENY10114("tb1_入力フラグ10") = 0 Then
                        H0318 = H0172 + H0176
                    Else
                        H0318 = dtHENY10114("tb1_H0178")
                    End If

                    Dim H0321 As Decimal '⑥－4 諸収入（その他）[ 計 ]
                    Dim H0322 As Decimal
                    ' The ⑥－4 totals add the No.18 and No.19 pairs.
                    H0321 = H0307 + H0317
                    H0322 = H0308 + H0318

                    Dim H0381 As Decimal
                    Dim H0382 As Decimal
                    ' Grand totals over the four group totals; H0381 becomes the divisor of the
                    ' H0193 ratio. Example: group firsts of 4000, 3000, 2000 and 1000 give 10000.
                    H0381 = H0157 + H0227 + H0281 + H0321
                    H0382 = H0158 + H0228 + H0282 + H0322
                    '===更新文生成========================================================
                    strSQL = "UPDATE HENY10114 SET "
                    ' The select text is no longer needed once the reader is open, so strSQL is
                    ' reused for this row's UPDATE. H0001 receives the shared rate, passed through
                    ' cm.Round again with the same 4 digits and ToEven.
                    strSQL += " H0001 =  " & cm.Round(cmbritu, 4, MidpointRounding.ToEven)
                    ' The plain-difference columns H0013, H0033, H0053, H0073, H0093, H0113,
                    ' H0133, H0143, H0163 and H0173 are recomputed from the row whatever the flags
                    ' say. Example: H0011 = 1000, H0012 = 100, H0014 = 50 and H0015 = 30 give 820.
                    strSQL += ",H0013 =  " & ((H0011 - H0012) - H0014 - H0015) '事業勘定保険料収納額（来被）
                    strSQL += ",H0017 =  " & H0107
                    strSQL += ",H0018 =  " & H0108
                    ' Columns H0021..H0026 are copied from HENY101F42 H1141..H1146, each through
                    ' its own Refer2 call with the same row condition; they are written only and
                    ' enter no total.
                    strSQL += ",H0021 =  " & Refer2("HENY101F42", "H1141", "NENDO = '" & dtHENY10114("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dtHENY10114("tb1_TCD") & " And " & "HCD" & " = " & dtHENY10114("tb1_HCD"), "")
                    strSQL += ",H0022 =  " & Refer2("HENY101F42", "H1142", "NENDO = '" & dtHENY10114("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dtHENY10114("tb1_TCD") & " And " & "HCD" & " = " & dtHENY10114("tb1_HCD"), "")
                    strSQL += ",H0023 =  " & Refer2("HENY101F42", "H1143", "NENDO = '" & dtHENY10114("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dtHENY10114("tb1_TCD") & " And " & "HCD" & " = " & dtHENY10114("tb1_HCD"), "")
                    strSQL += ",H0024 =  " & Refer2("HENY101F42", "H1144", "NENDO = '" & dtHENY10114("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dtHENY10114("tb1_TCD") & " And " & "HCD" & " = " & dtHENY10114("tb1_HCD"), "")
                    strSQL += ",H0025 =  " & Refer2("HENY101F42", "H1145", "NENDO = '" & dtHENY10114("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dtHENY10114("tb1_TCD") & " And " & "HCD" & " = " & dtHENY10114("tb1_HCD"), "")
                    strSQL += ",H0026 =  " & Refer2("HENY101F42", "H1146", "NENDO = '" & dtHENY10114("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dtHENY10114("tb1_TCD") & " And " & "HCD" & " = " & dtHENY10114("tb1_HCD"), "")
                    strSQL += ",H0027 =  " & H0027
                    strSQL += ",H0028 =  " & H0028
                    strSQL += ",H0033 =  " & ((H0031 - H0032) - H0034 - H0035) '事業勘定保険料収納額（過被）
                    strSQL += ",H0037 =  " & H0117
                    strSQL += ",H0038 =  " & H0118
                    ' H0041..H0046 likewise take H2141..H2146 from HENY101F42.
                    strSQL += ",H0041 =  " & Refer2("HENY101F42", "H2141", "NENDO = '" & dtHENY10114("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dtHENY10114("tb1_TCD") & " And " & "HCD" & " = " & dtHENY10114("tb1_HCD"), "")
                    strSQL += ",H0042 =  " & Refer2("HENY101F42", "H2142", "NENDO = '" & dtHENY10114("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dtHENY10114("tb1_TCD") & " And " & "HCD" & " = " & dtHENY10114("tb1_HCD"), "")
                    strSQL += ",H0043 =  " & Refer2("HENY101F42", "H2143", "NENDO = '" & dtHENY10114("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dtHENY10114("tb1_TCD") & " And " & "HCD" & " = " & dtHENY10114("tb1_HCD"), "")
                    strSQL += ",H0044 =  " & Refer2("HENY101F42", "H2144", "NENDO = '" & dtHENY10114("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dtHENY10114("tb1_TCD") & " And " & "HCD" & " = " & dtHENY10114("tb1_HCD"), "")
                    strSQL += ",H0045 =  " & Refer2("HENY101F42", "H2145", "NENDO = '" & dtHENY10114("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dtHENY10114("tb1_TCD") & " And " & "HCD" & " = " & dtHENY10114("tb1_HCD"), "")
                    strSQL += ",H0046 =  " & Refer2("HENY101F42", "H2146", "NENDO = '" & dtHENY10114("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dtHENY10114("tb1_TCD") & " And " & "HCD" & " = " & dtHENY10114("tb1_HCD"), "")
                    strSQL += ",H0047 =  " & H0047
                    strSQL += ",H0048 =  " & H0048
                    strSQL += ",H0053 =  " & ((H0051 - H0052) - H0054 - H0055) '事業勘定保険料収納額（滞納）
                    strSQL += ",H0057 =  " & H0153
                    strSQL += ",H0058 =  " & H0154
                    strSQL += ",H0061 =  " & H0157
                    strSQL += ",H0062 =  " & H0158
                    strSQL += ",H0073 =  " & ((H0071 - H0072) - H0074 - H0075)
                    strSQL += ",H0077 =  " & H0181
                    strSQL += ",H0078 =  " & H0182
                    ' H0081..H0085 take H3141..H3145. Columns H0083/H0084 therefore receive
                    ' H3143/H3144, while the locals named H0083/H0084 hold H4148/H4149 and go to
                    ' columns H0107/H0108.
                    strSQL += ",H0081 =  " & Refer2("HENY101F42", "H3141", "NENDO = '" & dtHENY10114("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dtHENY10114("tb1_TCD") & " And " & "HCD" & " = " & dtHENY10114("tb1_HCD"), "")
                    strSQL += ",H0082 =  " & Refer2("HENY101F42", "H3142", "NENDO = '" & dtHENY10114("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dtHENY10114("tb1_TCD") & " And " & "HCD" & " = " & dtHENY10114("tb1_HCD"), "")
                    strSQL += ",H0083 =  " & Refer2("HENY101F42", "H3143", "NENDO = '" & dtHENY10114("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dtHENY10114("tb1_TCD") & " And " & "HCD" & " = " & dtHENY10114("tb1_HCD"), "")
                    strSQL += ",H0084 =  " & Refer2("HENY101F42", "H3144", "NENDO = '" & dtHENY10114("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dtHENY10114("tb1_TCD") & " And " & "HCD" & " = " & dtHENY10114("tb1_HCD"), "")
                    strSQL += ",H0085 =  " & Refer2("HENY101F42", "H3145", "NENDO = '" & dtHENY10114("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dtHENY10114("tb1_TCD") & " And " & "HCD" & " = " & dtHENY10114("tb1_HCD"), "")
                    strSQL += ",H0087 =  " & H0067
                    strSQL += ",H0088 =  " & H0068
                    strSQL += ",H0093 =  " & ((H0091 - H0092) - H0094 - H0095)
                    strSQL += ",H0097 =  " & H0202
                    strSQL += ",H0098 =  " & H0203
                    ' H0101..H0105 take H4141..H4145 from HENY101F42.
                    strSQL += ",H0101 =  " & Refer2("HENY101F42", "H4141", "NENDO = '" & dtHENY10114("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dtHENY10114("tb1_TCD") & " And " & "HCD" & " = " & dtHENY10114("tb1_HCD"), "")
                    strSQL += ",H0102 =  " & Refer2("HENY101F42", "H4142", "NENDO = '" & dtHENY10114("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dtHENY10114("tb1_TCD") & " And " & "HCD" & " = " & dtHENY10114("tb1_HCD"), "")
                    strSQL += ",H0103 =  " & Refer2("HENY101F42", "H4143", "NENDO = '" & dtHENY10114("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dtHENY10114("tb1_TCD") & " And " & "HCD" & " = " & dtHENY10114("tb1_HCD"), "")
                    strSQL += ",H0104 =  " & Refer2("HENY101F42", "H4144", "NENDO = '" & dtHENY10114("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dtHENY10114("tb1_TCD") & " And " & "HCD" & " = " & dtHENY10114("tb1_HCD"), "")
                    strSQL += ",H0105 =  " & Refer2("HENY101F42", "H4145", "NENDO = '" & dtHENY10114("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dtHENY10114("tb1_TCD") & " And " & "HCD" & " = " & dtHENY10114("tb1_HCD"), "")
                    ' Column H0107 gets the H4148 lookup and column H0108 the H4149 lookup, not
                    ' the flag-driven locals H0107/H0108, which went to H0017/H0018.
                    strSQL += ",H0107 =  " & H0083
                    strSQL += ",H0108 =  " & H0084
                    strSQL += ",H0113 =  " & ((H0111 - H0112) - H0114 - H0115)
                    strSQL += ",H0117 =  " & H0223
                    strSQL += ",H0118 =  " & H0224
                    strSQL += ",H0121 =  " & H0227
                    strSQL += ",H0122 =  " & H0228
                    strSQL += ",H0133 =  " & ((H0131 - H0132) - H0134 - H0135) '現行
                    ' H0136, like H0166 below, is written back with the value just read, so this
                    ' update leaves it unchanged.
                    strSQL += ",H0136 =  " & H0136
                    strSQL += ",H0137 =  " & H0267
                    strSQL += ",H0138 =  " & H0268
                    strSQL += ",H0143 =  " & ((H0141 - H0142) - H0144 - H0145) '現行
                    strSQL += ",H0147 =  " & H0277
                    strSQL += ",H0148 =  " & H0278
                    strSQL += ",H0151 =  " & H0281
                    strSQL += ",H0152 =  " & H0282
                    strSQL += ",H0163 =  " & ((H0161 - H0162) - H0164 - H0165) '現行
                    strSQL += ",H0166 =  " & H0166
                    strSQL += ",H0167 =  " & H0307
                    ' H0308 is rounded again on write. When 入力フラグ09 is set, the manually stored
                    ' H0168 is therefore also saved as a whole number under AwayFromZero.
                    strSQL += ",H0168 =  " & cm.Round(H0308, 0, MidpointRounding.AwayFromZero)
                    strSQL += ",H0173 =  " & ((H0171 - H0172) - H0174 - H0175) '現行
                    strSQL += ",H0177 =  " & H0317
                    strSQL += ",H0178 =  " & H0318
                    ' Columns H0181/H0182 receive the ⑥－4 totals H0321/H0322; the locals named
                    ' H0181/H0182 hold the ④－1 pair, written earlier to H0077/H0078.
                    strSQL += ",H0181 =  " & H0321
                    strSQL += ",H0182 =  " & H0322
                    ' The grand totals H0381/H0382 are stored here, and H0193 follows as their
                    ' ratio.
                    strSQL += ",H0191 =  " & H0381
                    strSQL += ",H0192 =  " & H0382
                    ' The ratio falls back to 0 when H0381 is 0. If() evaluates only the chosen
                    ' branch, so the division never runs on a zero total. For example, H0382 = 850
                    ' and H0381 = 1000 give 0.85, stored to 4 decimal places with cm.Round AwayFromZero.
                    strSQL += ",H0193 =  " & cm.Round(If(H0381 <> 0, H0382 / H0381, 0), _
                                                      4, _
                                                      MidpointRounding.AwayFromZero) '保険者別補正係数
                    '================================================================

                    '実行
                    strSQL += " where PKSEQ = " & dtHENY10114("tb1_PKSEQ") & ";"
                    'SQL実行
                    db.ExecuteSql(strSQL)

                Loop
            End If

            ' Reached only when every selected row has been updated without an exception.
            flgSeigyo = True 'データ取得でエラーが発生しない場合
        Catch ex As Exception
            ' Any failure, whether in the select, a Decimal conversion, a Refer2 call or an
            ' UPDATE, is rethrown with the prefix "H0904更 " and the original exception kept as the
            ' inner exception.
            Throw New Exception("H0904更 " & ex.Message, ex)
        Finally
            ' Runs on both success and failure; the Nothing check covers a failure in
            ' db.ExecuteSql2 before any reader exists.
            If dtHENY10114 IsNot Nothing Then
                dtHENY10114.Dispose()
            End If
        End Try

        ' Only True can reach this line, since the Catch always throws.
        Return flgSeigyo
    End Function

End Class
