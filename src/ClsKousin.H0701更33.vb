' Recalculates, for one year and one TCD, how the amount from HENY071.H0284 is split across each
' selected HENY08012 row, then writes the results back to that row. Each row read by the reader
' drives two Refer2 lookups on HENY0913 and one on HENY071. Shares and amounts are then derived
' for three parts: the H0711 part, the H0713 part and seven counted slots. A remainder step sends
' rounding differences to one part so that totals stay exact. Each row is saved by its PKSEQ
' before the next row is read.
Option Strict Off
Option Explicit On

Imports System.Data.SqlClient
Imports System.Web
Imports System.Data.Odbc
Imports System.Net.Mail
Imports iTextSharp.text
Imports iTextSharp.text.pdf

Partial Public Class ClsKousin

#Region "集計処理33(D07012更)"
    ''' <summary>
    ''' gikbn1 = 0 processes only the row whose HCD equals gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, and 1 processes every row
    ''' whose 保険者マスタ SEL is 1. Any other value matches no rows, so the function still returns True.
    ''' Errors are rethrown instead of returning False.
    ''' </summary>
    Function H0701更33(ByVal gikbn1 As Integer) As Boolean

        ' This stays Nothing if ExecuteSql2 throws, which is why the Finally block checks it
        ' before disposing.
        Dim Dr As OdbcDataReader
        Dim H0711 As Decimal
        Dim H0713 As Decimal
        Dim H0721, H0722, H0723, H0724, H0725, H0726, H0727 As Decimal
        Dim h4601, h4602, h4603, h4604, h4605, h4606, h4607 As Decimal
        Dim K11, K12, K13, K14, K15, K16, K17, K7 As Decimal
        Dim K22, K23, K24, K25, K26, K27 As Decimal
        Dim K31, K32, K33, K34, K35, K36, K37 As Decimal
        Dim K41, K42, K43, K44, K45, K46, K47 As Decimal
        Dim K52, K53, K54, K55, K56, K57 As Decimal
        Dim K61, K62, K63, K64, K65, K66, K67 As Decimal
        Dim K71, K72, K73, K74, K75, K76, K77 As Decimal
        Dim H0751, H0753 As Decimal
        Dim H0761, H0762, H0763 As Decimal
        Dim H0771, H0773, H0774 As Decimal
        Dim gH0781 As Decimal
        Dim sql, sqlw As String
        H0701更33 = False

        sql = "select "
        sql += " tb1.PKSEQ as tb1_PKSEQ"
        sql += ",tb1.NENDO as tb1_NENDO"
        sql += ",tb1.TUKI as tb1_TUKI"
        sql += ",tb1.TCD as tb1_TCD"
        sql += ",tb1.HCD as tb1_HCD"
        sql += ",tb1.DIV as tb1_DIV"
        sql += ",tb1.CHKKEY as tb1_CHKKEY"
        sql += ",tb1.H3021 as tb1_H3021"
        sql += ",tb1.H3022 as tb1_H3022"
        sql += ",tb1.H3023 as tb1_H3023"
        sql += ",tb1.H3031 as tb1_H3031"
        sql += ",tb1.H3032 as tb1_H3032"
        sql += ",tb1.H3033 as tb1_H3033"
        sql += ",tb1.H304101 as tb1_H304101"
        sql += ",tb1.H304102 as tb1_H304102"
        sql += ",tb1.H304103 as tb1_H304103"
        sql += ",tb1.H304104 as tb1_H304104"
        sql += ",tb1.H304105 as tb1_H304105"
        sql += ",tb1.H304106 as tb1_H304106"
        sql += ",tb1.H304107 as tb1_H304107"
        sql += ",tb1.H304201 as tb1_H304201"
        sql += ",tb1.H304202 as tb1_H304202"
        sql += ",tb1.H304203 as tb1_H304203"
        sql += ",tb1.H304204 as tb1_H304204"
        sql += ",tb1.H304205 as tb1_H304205"
        sql += ",tb1.H304206 as tb1_H304206"
        sql += ",tb1.H304207 as tb1_H304207"
        sql += ",tb1.H304301 as tb1_H304301"
        sql += ",tb1.H304302 as tb1_H304302"
        sql += ",tb1.H304303 as tb1_H304303"
        sql += ",tb1.H304304 as tb1_H304304"
        sql += ",tb1.H304305 as tb1_H304305"
        sql += ",tb1.H304306 as tb1_H304306"
        sql += ",tb1.H304307 as tb1_H304307"
        sql += ",tb1.H304601 as tb1_H304601"
        sql += ",tb1.H304602 as tb1_H304602"
        sql += ",tb1.H304603 as tb1_H304603"
        sql += ",tb1.H304604 as tb1_H304604"
        sql += ",tb1.H304605 as tb1_H304605"
        sql += ",tb1.H304606 as tb1_H304606"
        sql += ",tb1.H304607 as tb1_H304607"
        sql += ",tb1.H304701 as tb1_H304701"
        sql += ",tb1.H304702 as tb1_H304702"
        sql += ",tb1.H304703 as tb1_H304703"
        sql += ",tb1.H304704 as tb1_H304704"
        sql += ",tb1.H304705 as tb1_H304705"
        sql += ",tb1.H304706 as tb1_H304706"
        sql += ",tb1.H304707 as tb1_H304707"
        sql += ",tb1.H3171 as tb1_H3171"
        sql += ",tb1.H3173 as tb1_H3173"
        sql += ",tb1.H3177 as tb1_H3177"
        sql += ",tb1.H3181 as tb1_H3181"
        sql += ",tb1.H3183 as tb1_H3183"
        sql += ",tb1.H3187 as tb1_H3187"
        sql += " from HENY08012 as tb1"
        ' Both gikbn1 tests are inlined as literal comparisons such as "0 = 0", so the database
        ' picks the branch. Both branches are limited to HCD 300 through 887.
        sql += "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "'  and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() &
            "  and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() &
            "  and   " & gikbn1.ToString() & " = 0) or ( (select SEL from 保険者マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD)  = 1 " &
            " and   " & gikbn1.ToString() & "= 1)) " &
            " and  tb1.HCD between 300 and 887 "
        Try
            Dr = db.ExecuteSql2(sql)
            If Dr.HasRows = True Then
                Do While Dr.Read
                    ' H0711 and H0713 are combined column expressions from HENY0913, for the same
                    ' NENDO, TCD and HCD as the current row.
                    H0711 = Refer2("HENY0913", "H0011-H0014+H0071-H0074+H0171-H0174", "NENDO = '" & Dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & Dr("tb1_TCD") & " And " & "HCD" & " = " & Dr("tb1_HCD"), "")
                    H0713 = Refer2("HENY0913", "H0031-H0034+H0051-H0054+H0091-H0094+H0111-H0114+H0161-H0164", "NENDO = '" & Dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & Dr("tb1_TCD") & " And " & "HCD" & " = " & Dr("tb1_HCD"), "")

                    '被保険者数
                    H0721 = Dr("tb1_H304101") : H0722 = Dr("tb1_H304102") : H0723 = Dr("tb1_H304103") : H0724 = Dr("tb1_H304104") : H0725 = Dr("tb1_H304105") : H0726 = Dr("tb1_H304106") : H0727 = Dr("tb1_H304107")

                    '所得額総額
                    h4601 = Dr("tb1_H304601") : h4602 = Dr("tb1_H304602") : h4603 = Dr("tb1_H304603") : h4604 = Dr("tb1_H304604") : h4605 = Dr("tb1_H304605") : h4606 = Dr("tb1_H304606") : h4607 = Dr("tb1_H304607")

                    ' H0761 is the total of the seven slot counts, and H0751 adds the two HENY0913
                    ' values to it to give the base for every share.
                    H0761 = H0721 + H0722 + H0723 + H0724 + H0725 + H0726 + H0727

                    H0751 = H0711 + H0713 + H0761

                    ' gH0781 is the amount that is split across the H0711 part, the H0713 part and
                    ' the seven slots.
                    gH0781 = Refer2("HENY071", "H0284", "NENDO = '" & Dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & Dr("tb1_TCD") & " And " & "HCD" & " = " & Dr("tb1_HCD"), "")

                    '所得額按分～5段階按分まで計算
                    K11 = cm.Round(If(H0751 = 0, 0, H0721 / H0751), 4, MidpointRounding.AwayFromZero)
                    ' Each K1x is slot count / H0751, passed to cm.Round at 4 digits. It is forced
                    ' to 0 when H0751 is 0, which avoids dividing by zero.
                    K12 = cm.Round(If(H0751 = 0, 0, H0722 / H0751), 4, MidpointRounding.AwayFromZero)
                    K13 = cm.Round(If(H0751 = 0, 0, H0723 / H0751), 4, MidpointRounding.AwayFromZero)
                    K14 = cm.Round(If(H0751 = 0, 0, H0724 / H0751), 4, MidpointRounding.AwayFromZero)
                    K15 = cm.Round(If(H0751 = 0, 0, H0725 / H0751), 4, MidpointRounding.AwayFromZero)
                    K16 = cm.Round(If(H0751 = 0, 0, H0726 / H0751), 4, MidpointRounding.AwayFromZero)
                    K17 = cm.Round(If(H0751 = 0, 0, H0727 / H0751), 4, MidpointRounding.AwayFromZero)

                    ' K7 is the remainder share for slot 1, so that slots 1–7 total exactly 1
                    ' after the other six are rounded.
                    K7 = 1 - (K12 + K13 + K14 + K15 + K16 + K17)

                    K22 = K12
                    K23 = K13
                    K24 = K14
                    K25 = K15
                    K26 = K16
                    K27 = K17

                    ' When H0711 and H0713 are both 0, slot 1 takes the remainder K7. Otherwise
                    ' the rounded K11 is kept, and one of the two outer parts absorbs the
                    ' difference. Example: counts 1, 1, 2 give H0751 = 4, so K31 = 1 − (0.25 +
                    ' 0.5) = 0.25.
                    K31 = If(H0751 = 0, 0, If(H0711 <> 0 Or H0713 <> 0, K11, K7))
                    K32 = If(H0751 = 0, 0, If(H0711 <> 0 Or H0713 <> 0, K12, K22))
                    K33 = If(H0751 = 0, 0, If(H0711 <> 0 Or H0713 <> 0, K13, K23))
                    K34 = If(H0751 = 0, 0, If(H0711 <> 0 Or H0713 <> 0, K14, K24))
                    K35 = If(H0751 = 0, 0, If(H0711 <> 0 Or H0713 <> 0, K15, K25))
                    K36 = If(H0751 = 0, 0, If(H0711 <> 0 Or H0713 <> 0, K16, K26))
                    K37 = If(H0751 = 0, 0, If(H0711 <> 0 Or H0713 <> 0, K17, K27))

                    ' A zero share falls back to the raw slot count, not zero. Otherwise the slot
                    ' amount is gH0781 × share, passed to cm.Round at 0 digits.
                    K41 = cm.Round(If(K31 = 0, H0721, gH0781 * K31), 0, MidpointRounding.AwayFromZero)
                    K42 = cm.Round(If(K32 = 0, H0722, gH0781 * K32), 0, MidpointRounding.AwayFromZero)
                    K43 = cm.Round(If(K33 = 0, H0723, gH0781 * K33), 0, MidpointRounding.AwayFromZero)
                    K44 = cm.Round(If(K34 = 0, H0724, gH0781 * K34), 0, MidpointRounding.AwayFromZero)
                    K45 = cm.Round(If(K35 = 0, H0725, gH0781 * K35), 0, MidpointRounding.AwayFromZero)
                    K46 = cm.Round(If(K36 = 0, H0726, gH0781 * K36), 0, MidpointRounding.AwayFromZero)
                    K47 = cm.Round(If(K37 = 0, H0727, gH0781 * K37), 0, MidpointRounding.AwayFromZero)

                    ' H0753 is the amount left for slot 1 after the other six slot amounts. Slot 1
                    ' uses it only when both H0711 and H0713 are 0, so that the slot amounts total
                    ' exactly gH0781.
                    H0753 = gH0781 - (K42 + K43 + K44 + K45 + K46 + K47)

                    K52 = K42
                    K53 = K43
                    K54 = K44
                    K55 = K45
                    K56 = K46
                    K57 = K47

                    K61 = If(H0711 <> 0 Or H0713 <> 0, K41, H0753)
                    K62 = If(H0711 <> 0 Or H0713 <> 0, K42, K52)
                    K63 = If(H0711 <> 0 Or H0713 <> 0, K43, K53)
                    K64 = If(H0711 <> 0 Or H0713 <> 0, K44, K54)
                    K65 = If(H0711 <> 0 Or H0713 <> 0, K45, K55)
                    K66 = If(H0711 <> 0 Or H0713 <> 0, K46, K56)
                    K67 = If(H0711 <> 0 Or H0713 <> 0, K47, K57)

                    ' Each K7x is the slot amount times the matching H3046xx value, passed to
                    ' cm.Round at 0 digits.
                    K71 = cm.Round(K61 * h4601, 0, MidpointRounding.AwayFromZero)
                    K72 = cm.Round(K62 * h4602, 0, MidpointRounding.AwayFromZero)
                    K73 = cm.Round(K63 * h4603, 0, MidpointRounding.AwayFromZero)
                    K74 = cm.Round(K64 * h4604, 0, MidpointRounding.AwayFromZero)
                    K75 = cm.Round(K65 * h4605, 0, MidpointRounding.AwayFromZero)
                    K76 = cm.Round(K66 * h4606, 0, MidpointRounding.AwayFromZero)
                    K77 = cm.Round(K67 * h4607, 0, MidpointRounding.AwayFromZero)

                    ' H0762 is the total slot amount and H0763 the total of the K7x products. Both
                    ' are used later in the remainder formulas and in H3187.
                    H0762 = K61 + K62 + K63 + K64 + K65 + K66 + K67
                    H0763 = K71 + K72 + K73 + K74 + K75 + K76 + K77

                    ' If H0711 is nonzero, the H0713 share is its own ratio to H0751. If only
                    ' H0713 is nonzero, it takes whatever the seven slot shares leave. If both are
                    ' 0, the share is 0.
                    H0771 = cm.Round(If(H0711 <> 0, If(H0751 <> 0, H0713 / H0751, 0), If(H0713 = 0, 0, 1 - (K31 + K32 + K33 + K34 + K35 + K36 + K37))), 4, MidpointRounding.AwayFromZero)
                    ' The H0713 amount follows the same pattern. If H0711 is nonzero, it is gH0781
                    ' × H0771, or H0713 itself when that share is 0. Otherwise it is the remainder
                    ' after the slot amounts.
                    H0773 = cm.Round(If(H0711 <> 0, If(H0771 = 0, H0713, gH0781 * H0771), If(H0713 = 0, 0, gH0781 - H0762)), 0, MidpointRounding.AwayFromZero)
                    ' Example with gH0781 = 1000, H0711 = 1, H0713 = 1 and H0721 = 2 (other counts
                    ' 0): H0751 = 4, K31 = 0.5, K61 = 500, H0771 = 0.25, H0773 = 250, so H0774 =
                    ' 1000 − 250 − 500 = 250.
                    H0774 = If(H0711 = 0, 0, gH0781 - H0773 - H0762)

                    ' The row is updated by PKSEQ. NENDO, TCD, HCD, DIV and CHKKEY are written
                    ' back with the values just read, so they do not change.
                    sqlw = "UPDATE HENY08012 SET "
                    sqlw += " NENDO =  '" & Dr("tb1_NENDO") & "'"
                    sqlw += ",TCD =  " & Dr("tb1_TCD") & ""
                    sqlw += ",HCD =  " & Dr("tb1_HCD") & ""
                    sqlw += ",DIV =  " & Dr("tb1_DIV") & ""
                    sqlw += ",CHKKEY =  '" & Dr("tb1_CHKKEY") & "'"
                    sqlw += ",H3021 =  " & H0711 & ""
                    ' The share for the H0711 part is the remainder after the H0713 share and the
                    ' seven slot shares. In the example above, this is 1 − 0.25 − 0.5 = 0.25.
                    sqlw += ",H3022 =  " & If(H0711 = 0, 0, 1 - H0771 - (K31 + K32 + K33 + K34 + K35 + K36 + K37)) & ""
                    sqlw += ",H3023 =  " & H0774 & ""
                    sqlw += ",H3031 =  " & H0713 & ""
                    sqlw += ",H3032 =  " & H0771 & ""
                    sqlw += ",H3033 =  " & H0773 & ""
                    sqlw += ",H304101 =  " & H0721 & ""
                    sqlw += ",H304102 =  " & H0722 & ""
                    sqlw += ",H304103 =  " & H0723 & ""
                    sqlw += ",H304104 =  " & H0724 & ""
                    sqlw += ",H304105 =  " & H0725 & ""
                    sqlw += ",H304106 =  " & H0726 & ""
                    sqlw += ",H304107 =  " & H0727 & ""
                    sqlw += ",H304201 =  " & K31 & ""
                    sqlw += ",H304202 =  " & K32 & ""
                    sqlw += ",H304203 =  " & K33 & ""
                    sqlw += ",H304204 =  " & K34 & ""
                    sqlw += ",H304205 =  " & K35 & ""
                    sqlw += ",H304206 =  " & K36 & ""
                    sqlw += ",H304207 =  " & K37 & ""
                    sqlw += ",H304301 =  " & K61 & ""
                    sqlw += ",H304302 =  " & K62 & ""
                    sqlw += ",H304303 =  " & K63 & ""
                    sqlw += ",H304304 =  " & K64 & ""
                    sqlw += ",H304305 =  " & K65 & ""
                    sqlw += ",H304306 =  " & K66 & ""
                    sqlw += ",H304307 =  " & K67 & ""
                    sqlw += ",H304601 =  " & h4601 & ""
                    sqlw += ",H304602 =  " & h4602 & ""
                    sqlw += ",H304603 =  " & h4603 & ""
                    sqlw += ",H304604 =  " & h4604 & ""
                    sqlw += ",H304605 =  " & h4605 & ""
                    sqlw += ",H304606 =  " & h4606 & ""
                    sqlw += ",H304607 =  " & h4607 & ""
                    sqlw += ",H304701 =  " & K71 & ""
                    sqlw += ",H304702 =  " & K72 & ""
                    sqlw += ",H304703 =  " & K73 & ""
                    sqlw += ",H304704 =  " & K74 & ""
                    sqlw += ",H304705 =  " & K75 & ""
                    sqlw += ",H304706 =  " & K76 & ""
                    sqlw += ",H304707 =  " & K77 & ""
                    sqlw += ",H3171 =  " & H0761 & ""
                    sqlw += ",H3173 =  " & H0762 & ""
                    sqlw += ",H3177 =  " & H0763 & ""
                    sqlw += ",H3181 =  " & H0751 & ""
                    sqlw += ",H3183 =  " & gH0781 & ""
                    ' Here + binds tighter than &, so the three amounts are summed numerically
                    ' before being appended to the SQL text.
                    sqlw += ",H3187 =  " & H0774 + H0773 + H0763 & ""
                    sqlw += " where PKSEQ = " & Dr("tb1_PKSEQ") & ";"
                    db.ExecuteSql(sqlw)

                Loop
            End If

            H0701更33 = True
        Catch ex As Exception
            ' The original message gets the function name as a prefix, and the exception is kept
            ' as the inner exception.
            Throw New Exception("H0701更33 " & ex.Message, ex)
        Finally
            If Dr IsNot Nothing Then Dr.Dispose()
        End Try
    End Function
#End Region

End Class
