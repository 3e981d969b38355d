' Recomputes and rewrites rows of HENY01 for the year in gﾈﾝﾄﾞ and the TCD in gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ,
' limited to HCD 1 through 299. Each selected row is combined with three HENY12 values fetched
' through Refer2. Each difference is split into an excess part and a shortfall part. One UPDATE
' per row, keyed by PKSEQ, then zeroes or blanks many columns and stores the resulting totals and
' pairs. It also stores values copied from HENY11 and HENY08002. The select reader stays open
' while db runs each update, and it is disposed whether the pass succeeds or fails.
Imports System.Data.Odbc

Imports System.Data.Common
Imports System.Web

Imports iTextSharp.text
Imports iTextSharp.text.pdf


Partial Public Class ClsKousin

  ''' <summary>
  ''' gikbn1 picks the scope: 0 matches only the HCD in gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, and 1 matches every HCD whose
  ''' 保険者マスタ row has SEL = 1. Any other value matches no rows, because both OR branches compare
  ''' gikbn1 as a literal. The function either returns True or throws.
  ''' </summary>
  Public Function H01更1(gikbn1 As Integer) As Boolean

        Dim Rs As OdbcDataReader = Nothing
        Dim flg As Boolean = False

        Dim sCMD As String = "select "
        sCMD += " tb1.PKSEQ as tb1_PKSEQ"
        sCMD += ",tb1.NENDO as tb1_NENDO"
        sCMD += ",tb1.TUKI as tb1_TUKI"
        sCMD += ",tb1.TCD as tb1_TCD"
        sCMD += ",tb1.HCD as tb1_HCD"
        sCMD += ",tb1.DIV as tb1_DIV"
        sCMD += ",tb1.CHKKEY as tb1_CHKKEY"
        sCMD += ",tb1.H0012 as tb1_H0012"
        sCMD += ",tb1.H0021 as tb1_H0021"
        sCMD += ",tb1.H0022 as tb1_H0022"
        sCMD += ",tb1.H0031 as tb1_H0031"
        sCMD += ",tb1.H0038 as tb1_H0038"
        sCMD += ",tb1.H0039 as tb1_H0039"
        sCMD += ",tb1.H0040 as tb1_H0040"
        sCMD += ",tb1.H0041 as tb1_H0041"
        sCMD += ",tb1.H0042 as tb1_H0042"
        sCMD += ",tb1.H0043 as tb1_H0043"
        sCMD += ",tb1.H0044 as tb1_H0044"
        sCMD += ",tb1.H0051 as tb1_H0051"
        sCMD += ",tb1.H0052 as tb1_H0052"
        sCMD += ",tb1.H0053 as tb1_H0053"
        sCMD += ",tb1.H0061 as tb1_H0061"
        sCMD += ",tb1.H0062 as tb1_H0062"
        sCMD += ",tb1.H0063 as tb1_H0063"
        sCMD += ",tb1.H0064 as tb1_H0064"
        sCMD += ",tb1.H0065 as tb1_H0065"
        sCMD += ",tb1.H0066 as tb1_H0066"
        sCMD += ",tb1.H0071 as tb1_H0071"
        sCMD += ",tb1.H0073 as tb1_H0073"
        sCMD += ",tb1.H0074 as tb1_H0074"
        sCMD += ",tb1.H0075 as tb1_H0075"
        sCMD += ",tb1.H0081 as tb1_H0081"
        sCMD += ",tb1.H0082 as tb1_H0082"
        sCMD += ",tb1.H0083 as tb1_H0083"
        sCMD += ",tb1.H0084 as tb1_H0084"
        sCMD += ",tb1.H0085 as tb1_H0085"
        sCMD += ",tb1.H0091 as tb1_H0091"
        sCMD += ",tb1.H0092 as tb1_H0092"
        sCMD += ",tb1.H0093 as tb1_H0093"
        sCMD += ",tb1.H0094 as tb1_H0094"
        sCMD += ",tb1.H0095 as tb1_H0095"
        sCMD += ",tb1.H0101_A as tb1_H0101_A"
        sCMD += ",tb1.H0111 as tb1_H0111"
        sCMD += ",tb1.H0121 as tb1_H0121"
        sCMD += ",tb1.H0122 as tb1_H0122"
        sCMD += ",tb1.H0123 as tb1_H0123"
        sCMD += ",tb1.H0124 as tb1_H0124"
        sCMD += ",tb1.H0125 as tb1_H0125"
        sCMD += ",tb1.H0131 as tb1_H0131"
        sCMD += ",tb1.H0132 as tb1_H0132"
        sCMD += ",tb1.H0133 as tb1_H0133"
        sCMD += ",tb1.H0134 as tb1_H0134"
        sCMD += ",tb1.H0135 as tb1_H0135"
        sCMD += ",tb1.H0136 as tb1_H0136"
        sCMD += ",tb1.H0137 as tb1_H0137"
        sCMD += ",tb1.H0138 as tb1_H0138"
        sCMD += ",tb1.H0139 as tb1_H0139"
        sCMD += ",tb1.H0141 as tb1_H0141"
        sCMD += ",tb1.H0142 as tb1_H0142"
        sCMD += ",tb1.H0143 as tb1_H0143"
        sCMD += ",tb1.H0144 as tb1_H0144"
        sCMD += ",tb1.H0145 as tb1_H0145"
        sCMD += ",tb1.H0160 as tb1_H0160"
        sCMD += ",tb1.H0171 as tb1_H0171"
        sCMD += ",tb1.H0172 as tb1_H0172"
        sCMD += ",tb1.H0173 as tb1_H0173"
        sCMD += ",tb1.H0174 as tb1_H0174"
        sCMD += ",tb1.H0175 as tb1_H0175"
        sCMD += ",tb1.H0309 as tb1_H0309"
        sCMD += " from HENY01 as tb1"
        ' The SEL subquery is compared as a single value, so it needs at most one 保険者マスタ row per
        ' TCD and HCD pair. The HCD bounds are numeric and inclusive.
        sCMD += "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' " _
             & " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString _
             & "  and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & "  and   " _
             & gikbn1.ToString & " = 0) or " _
             & "( (select SEL from 保険者マスタ where  TCD = tb1.TCD " _
             & " and  HCD = tb1.HCD)  = 1 " _
             & " and   " & gikbn1.ToString & "= 1))" _
             & "  and  tb1.HCD between 001 and 299 "

        Try

            Rs = db.ExecuteSql2(sCMD)

      ' With no matching rows the loop is skipped and the function still returns True.
      If Rs.HasRows = True Then

        Do Until Not (Rs.Read)

          ' ウ1, ウ7 and ウ12 come from the HENY12 row with the same NENDO, TCD and HCD. Each is
          ' converted implicitly to Decimal, so a result that cannot convert raises an exception,
          ' which the Catch then wraps.
          Dim ウ1 As Decimal
          ウ1 = Refer2("HENY12", "H0062", "NENDO = '" & Rs("tb1_NENDO") & "'" & " And " & "TCD" & " = " & Rs("tb1_TCD") & " And " & "HCD" & " = " & Rs("tb1_HCD"), "")

          Dim ウ2 As Decimal
          ウ2 = Rs("tb1_H0092")
          Dim ウ3 As Decimal
          ウ3 = Rs("tb1_H0093")

          Dim ウ7 As Decimal
          ウ7 = Refer2("HENY12", "H0132", "NENDO = '" & Rs("tb1_NENDO") & "'" & " And " & "TCD" & " = " & Rs("tb1_TCD") & " And " & "HCD" & " = " & Rs("tb1_HCD"), "")

          Dim ウ8 As Decimal
          ウ8 = Rs("tb1_H0122")
          Dim ウ9 As Decimal
          ウ9 = Rs("tb1_H0123")
          Dim ウ12 As Decimal
          ウ12 = Refer2("HENY12", "H0152", "NENDO = '" & Rs("tb1_NENDO") & "'" & " And " & "TCD" & " = " & Rs("tb1_TCD") & " And " & "HCD" & " = " & Rs("tb1_HCD"), "")

          Dim ウ13 As Decimal
          ウ13 = Rs("tb1_H0142")
          Dim ウ14 As Decimal
          ウ14 = Rs("tb1_H0143")

          '計算された値をセット

          Dim Ｃ81 As Decimal
          Dim Ｃ82 As Decimal
          Dim Ｃ83 As Decimal
          Dim Ｃ84 As Decimal
          Dim Ｃ85 As Decimal
          Dim ｱ1 As Decimal
          Dim ｱ2 As Decimal
          Dim ｱ3 As Decimal
          Dim ｱ4 As Decimal
          Dim ｱ5 As Decimal
          Dim ｱ6 As Decimal

          Ｃ84 = If((ウ1 - ウ2) > 0, (ウ1 - ウ2), 0)
          Ｃ85 = If((ウ2 - ウ1) > 0, (ウ2 - ウ1), 0)
          ｱ1 = If((ウ12 - ウ13) > 0, (ウ12 - ウ13), 0)
          ｱ2 = If((ウ13 - ウ12) > 0, (ウ13 - ウ12), 0)
          ｱ3 = If((ウ7 - ウ8) > 0, (ウ7 - ウ8), 0)
          ｱ4 = If((ウ8 - ウ7) > 0, (ウ8 - ウ7), 0)


          Dim updSQL As String = "UPDATE HENY01 SET "
          updSQL += " H0012 =  " & 0
          updSQL += ",H0021 =  " & 0
          updSQL += ",H0022 =  " & 0
          updSQL += ",H0031 =  " & 0
          updSQL += ",H0038 =  " & 0
          updSQL += ",H0039 =  ''"
          updSQL += ",H0040 =  " & 0
          updSQL += ",H0041 =  ''"
          updSQL += ",H0042 =  " & 0
          updSQL += ",H0043 =  " & 0
          updSQL += ",H0044 =  " & 0
          updSQL += ",H0051 =  " & 0
          updSQL += ",H0052 =  " & 0
          updSQL += ",H0053 =  " & 0
          updSQL += ",H0061 =  " & 0
          updSQL += ",H0062 =  " & 0
          updSQL += ",H0063 =  " & 0
          updSQL += ",H0064 =  " & 0
          updSQL += ",H0065 =  " & 0
          updSQL += ",H0066 =  " & 0
          ' H0071 through H0075 are copied from HENY11 and HENY08002 for the same NENDO, TCD and
          ' HCD. The Refer2 results are concatenated into the SQL as they are, without quotes.
          updSQL += ",H0071 =  " & Refer2("HENY11", "H0535", "NENDO = '" & Rs("tb1_NENDO") & "'" & " And " & "TCD" & " = " & Rs("tb1_TCD") & " And " & "HCD" & " = " & Rs("tb1_HCD"), "")
          updSQL += ",H0073 =  " & Refer2("HENY08002", "H5244", "NENDO = '" & Rs("tb1_NENDO") & "'" & " And " & "TCD" & " = " & Rs("tb1_TCD") & " And " & "HCD" & " = " & Rs("tb1_HCD"), "")
          updSQL += ",H0074 =  " & Refer2("HENY08002", "H5214", "NENDO = '" & Rs("tb1_NENDO") & "'" & " And " & "TCD" & " = " & Rs("tb1_TCD") & " And " & "HCD" & " = " & Rs("tb1_HCD"), "")
          updSQL += ",H0075 =  " & Refer2("HENY11", "H0073", "NENDO = '" & Rs("tb1_NENDO") & "'" & " And " & "TCD" & " = " & Rs("tb1_TCD") & " And " & "HCD" & " = " & Rs("tb1_HCD"), "")
          ' H0081 through H0083 total the three sections column by column, and H0084 and H0085
          ' total the excess and shortfall parts. For example, ウ1 = 120, ウ2 = 100, ウ12 = 50, ウ13 =
          ' 70, with ウ7 and ウ8 at 0, give H0081 = 170, H0082 = 170, H0084 = 20 and H0085 = 20.
          updSQL += ",H0081 =  " & (ウ1 + ウ12 + ウ7 + Ｃ81)
          updSQL += ",H0082 =  " & (ウ2 + ウ13 + ウ8 + Ｃ82)
          updSQL += ",H0083 =  " & (ウ3 + ウ14 + ウ9 + Ｃ83)
          updSQL += ",H0084 =  " & (Ｃ84 + ｱ1 + ｱ3 + ｱ5)
          updSQL += ",H0085 =  " & (Ｃ85 + ｱ2 + ｱ4 + ｱ6)
          ' H0092, H0093, H0122, H0123, H0142 and H0143 are left out of the SET, so they keep the
          ' values that were read and used above.
          updSQL += ",H0091 =  " & ウ1
          updSQL += ",H0094 =  " & Ｃ84
          updSQL += ",H0095 =  " & Ｃ85
          updSQL += ",H0101_A =  " & 0
          updSQL += ",H0111 =  " & 0
          updSQL += ",H0121 =  " & ウ7
          updSQL += ",H0124 =  " & ｱ3
          updSQL += ",H0125 =  " & ｱ4
          updSQL += ",H0131 =  " & 0
          updSQL += ",H0132 =  ''"
          updSQL += ",H0133 =  " & 0
          updSQL += ",H0134 =  " & 0
          updSQL += ",H0135 =  ''"
          updSQL += ",H0136 =  " & 0
          updSQL += ",H0137 =  " & 0
          updSQL += ",H0138 =  " & 0
          updSQL += ",H0139 =  " & 0
          updSQL += ",H0141 =  " & ウ12
          updSQL += ",H0144 =  " & ｱ1
          updSQL += ",H0145 =  " & ｱ2
          updSQL += ",H0160 =  " & 0
          updSQL = updSQL & ",H0171 =  " & Ｃ81
          updSQL = updSQL & ",H0172 =  " & Ｃ82
          updSQL = updSQL & ",H0173 =  " & Ｃ83
          updSQL += ",H0174 =  " & ｱ5
          updSQL += ",H0175 =  " & ｱ6
          ' H0309 is the text '1' only when ウ1 is below ウ3. For example, 100 against 150 gives
          ' '1', while equal values give '0'.
          updSQL += ",H0309 =  '" & If(ウ1 < ウ3, "1", "0") & "'"

          ' PKSEQ targets exactly the row just read. Each row is written by its own ExecuteSql
          ' call, so an exception partway through leaves the rows before it already updated.
          updSQL += " where PKSEQ = " & Rs("tb1_PKSEQ") & ";"
          db.ExecuteSql(updSQL)
        Loop
      End If

      flg = True

    Catch ex As Exception
      ' The method name is prefixed to the message, and the original exception is kept as the
      ' inner exception.
      Throw New Exception("H01更1 " & ex.Message, ex)
    Finally
      ' Rs is still Nothing if ExecuteSql2 threw, so this check keeps Finally from failing in that
      ' case.
      If Rs IsNot Nothing Then
        Rs.Dispose()
      End If
    End Try

    ' flg becomes True only after every row has been read and updated.
    Return flg

  End Function

End Class
