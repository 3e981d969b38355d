' Recalculates the amount and share columns of HENY12 rows for the NENDO in gﾈﾝﾄﾞ and the TCD in
' gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ. One query selects the target rows. For each row, the base amounts are looked up
' with Refer2 from HENY11 and HENY08002, using that row's NENDO, TCD and HCD. Each base is taken
' at 32 percent, or at 40 percent for i12, and the bases, shares and totals are written back to
' the same row by PKSEQ. The function either returns True or throws.
Imports System.Data.SqlClient
Imports System.Data.Odbc
Imports System.Math
Partial Public Class ClsKousin

    ''' <summary>
    ''' gikbn1 picks the HCD scope. A value of 0 limits the update to the HCD in gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, and 1
    ''' covers every HCD whose 保険者マスタ row has SEL = 1. Any other value matches no row, so nothing is
    ''' updated and True is still returned.
    ''' </summary>
    Public Function H11更(ByVal gikbn1 As Integer) As Boolean
        Dim dr As OdbcDataReader = Nothing
        Dim resbl As Boolean = False
        Dim sqlstr As String
        Dim sqlstr2 As String
        ' The i variables hold base amounts looked up for the current row, and the s variables
        ' hold the shares and totals derived from them. All are reassigned on every row.
        Dim i11 As Decimal
        Dim i12 As Decimal
        Dim i221 As Decimal
        Dim i222 As Decimal
        Dim i231 As Decimal
        Dim i232 As Decimal
        Dim i241 As Decimal

        Dim s1 As Decimal
        Dim s2 As Decimal
        Dim s3 As Decimal
        Dim s4 As Decimal
        Dim s5 As Decimal

        Dim s6 As Decimal
        Dim s7 As Decimal
        Dim s8 As Decimal

        Dim s11 As Decimal
        Dim s12 As Decimal

        sqlstr = "select "
        sqlstr += " tb1.PKSEQ as tb1_PKSEQ"
        sqlstr += ",tb1.NENDO as tb1_NENDO"
        sqlstr += ",tb1.TUKI as tb1_TUKI"
        sqlstr += ",tb1.TCD as tb1_TCD"
        sqlstr += ",tb1.HCD as tb1_HCD"
        sqlstr += ",tb1.DIV as tb1_DIV"
        sqlstr += ",tb1.CHKKEY as tb1_CHKKEY"
        sqlstr += ",tb1.H0011 as tb1_H0011"
        sqlstr += ",tb1.H0021 as tb1_H0021"
        sqlstr += ",tb1.H0031 as tb1_H0031"
        sqlstr += ",tb1.H0041 as tb1_H0041"
        sqlstr += ",tb1.H0042 as tb1_H0042"
        sqlstr += ",tb1.H0051 as tb1_H0051"
        sqlstr += ",tb1.H0052 as tb1_H0052"
        sqlstr += ",tb1.H0061 as tb1_H0061"
        sqlstr += ",tb1.H0062 as tb1_H0062"
        sqlstr += ",tb1.H0091 as tb1_H0091"
        sqlstr += ",tb1.H0092 as tb1_H0092"
        sqlstr += ",tb1.H0121 as tb1_H0121"
        sqlstr += ",tb1.H0122 as tb1_H0122"
        sqlstr += ",tb1.H0131 as tb1_H0131"
        sqlstr += ",tb1.H0132 as tb1_H0132"
        sqlstr += ",tb1.H0141 as tb1_H0141"
        sqlstr += ",tb1.H0142 as tb1_H0142"
        sqlstr += ",tb1.H0151 as tb1_H0151"
        sqlstr += ",tb1.H0152 as tb1_H0152"
        sqlstr += ",tb1.H0171 as tb1_H0171"
        sqlstr += ",tb1.H0172 as tb1_H0172"
        '2020.07.30
        sqlstr += ",tb1.H0301 as tb1_H0301"
        sqlstr += ",tb1.H0302 as tb1_H0302"
        sqlstr += " from HENY12 as tb1"
        ' gikbn1 is pasted in as a literal, so each OR branch becomes a constant test such as "1 =
        ' 0" or "1= 1", and only one branch can hold. The HCD range of 1 to 299 applies in both
        ' modes, because 001 is a numeric literal.
        sqlstr += "  where tb1.NENDO = " _
            & " '" & gﾈﾝﾄﾞ & "' " _
            & " and " _
            & " tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " " _
            & " and " _
            & " ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & "  and   " & gikbn1.ToString & " = 0)" _
            & " or " _
            & "( (select SEL from 保険者マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD)  = 1  and   " & gikbn1.ToString & "= 1)) " _
            & " and " _
            & " tb1.HCD between 001 and 299 "

        Try
            dr = db.ExecuteSql2(sqlstr)

            ' When no row matches, the loop is skipped and the method still reaches the True
            ' result.
            If dr.HasRows Then      'レコードが有る

                While dr.Read()

                    ' i11 combines four lookups with the same NENDO/TCD/HCD condition:
                    ' HENY11.H0535 minus HENY08002.H5303, plus HENY08002.H5313, minus
                    ' HENY11.H0082. NENDO is quoted and TCD and HCD are not, matching the main
                    ' query.
                    i11 = Me.Refer2("HENY11", "H0535", "NENDO = " & "'" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " _
                             & "HCD" & " = " & dr("tb1_HCD"), "") - Me.Refer2("HENY08002", "H5303", "NENDO = " & "'" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " _
                                    & "HCD" & " = " & dr("tb1_HCD"), "") + Me.Refer2("HENY08002", "H5313", "NENDO = " & "'" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " _
                                & "HCD" & " = " & dr("tb1_HCD"), "") - Me.Refer2("HENY11", "H0082", "NENDO = " & "'" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " _
                                    & "HCD" & " = " & dr("tb1_HCD"), "")
                    ' i12 is a single lookup and is the only base taken at 40 percent below.
                    i12 = Me.Refer2("HENY11", "H0073", "NENDO = " & "'" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " _
                                & "HCD" & " = " & dr("tb1_HCD"), "")

                    ' i221 through i241 are single column lookups, each using the same condition
                    ' as i11.
                    i221 = Me.Refer2("HENY08002", "H5211", "NENDO = " & "'" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " _
                                & "HCD" & " = " & dr("tb1_HCD"), "")
                    i222 = Me.Refer2("HENY08002", "H5272", "NENDO = " & "'" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " _
                                & "HCD" & " = " & dr("tb1_HCD"), "")
                    i231 = Me.Refer2("HENY08002", "H5241", "NENDO = " & "'" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " _
                                & "HCD" & " = " & dr("tb1_HCD"), "")
                    i232 = Me.Refer2("HENY08002", "H5252", "NENDO = " & "'" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " _
                                & "HCD" & " = " & dr("tb1_HCD"), "")
                    i241 = Me.Refer2("HENY11", "H0561", "NENDO = " & "'" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " _
                                & "HCD" & " = " & dr("tb1_HCD"), "")

                    '2023.08.25
                    '小数点第1位四捨五入（第上げ）
                    s1 = cm.Round(i11 * 32 / 100, 0, MidpointRounding.AwayFromZero)
                    ' For example, i12 = 1001 gives 400.4 and i11 = 1234 gives 394.88 before the
                    ' call with MidpointRounding.AwayFromZero; a value of exactly x.5 goes away
                    ' from zero.
                    s2 = cm.Round(i12 * 40 / 100, 0, MidpointRounding.AwayFromZero)
                    s3 = cm.Round(i221 * 32 / 100, 0, MidpointRounding.AwayFromZero)
                    s4 = cm.Round(i222 * 32 / 100, 0, MidpointRounding.AwayFromZero)
                    s5 = s3 + s4

                    s6 = cm.Round(i231 * 32 / 100, 0, MidpointRounding.AwayFromZero)
                    s7 = cm.Round(i232 * 32 / 100, 0, MidpointRounding.AwayFromZero)
                    s8 = s6 + s7

                    ' s11 sums only the 32 percent shares (s1, s5 and s8), and s12 is the 40
                    ' percent share alone. The i241 share is not included in either.
                    s11 = s1 + s8 + s5
                    s12 = s2

                    'UPDATE
                    sqlstr2 = "UPDATE HENY12 SET "
                    sqlstr2 += " H0011 =  " & s11
                    sqlstr2 += ",H0021 =  " & s12
                    ' H0031 is the grand total of both share groups. Below it, each base/share
                    ' column pair is followed by a column for their sum.
                    sqlstr2 += ",H0031 =  " & (s11 + s12)
                    sqlstr2 += ",H0041 =  " & i11
                    sqlstr2 += ",H0042 =  " & cm.Round(s1, 0, MidpointRounding.AwayFromZero)
                    sqlstr2 += ",H0051 =  " & i12
                    sqlstr2 += ",H0052 =  " & cm.Round(s2, 0, MidpointRounding.AwayFromZero)
                    sqlstr2 += ",H0061 =  " & (i11 + i12)
                    sqlstr2 += ",H0062 =  " & (s1 + s2)
                    sqlstr2 += ",H0091 =  " & i221
                    sqlstr2 += ",H0092 =  " & cm.Round(s3, 0, MidpointRounding.AwayFromZero)
                    sqlstr2 += ",H0121 =  " & i222
                    sqlstr2 += ",H0122 =  " & cm.Round(s4, 0, MidpointRounding.AwayFromZero)
                    sqlstr2 += ",H0131 =  " & (i221 + i222)
                    sqlstr2 += ",H0132 =  " & s5
                    sqlstr2 += ",H0141 =  " & i231
                    sqlstr2 += ",H0142 =  " & cm.Round(s6, 0, MidpointRounding.AwayFromZero)
                    ' H0151/H0152 hold the totals of the i231/i232 pair. The i232 pair itself is
                    ' written afterwards to H0171/H0172.
                    sqlstr2 += ",H0151 =  " & (i231 + i232)
                    sqlstr2 += ",H0152 =  " & s8
                    sqlstr2 += ",H0171 =  " & i232
                    sqlstr2 += ",H0172 =  " & cm.Round(s7, 0, MidpointRounding.AwayFromZero)

                    '20200730
                    sqlstr2 += ",H0301 =  " & i241
                    ' The H0302 share is computed inline from i241 at 32 percent and is not kept
                    ' in an s variable.
                    sqlstr2 += ",H0302 =  " & cm.Round(i241 * 32 / 100, 0, MidpointRounding.AwayFromZero)

                    ' PKSEQ ties each UPDATE to the row just read, so each selected row receives
                    ' exactly one statement.
                    sqlstr2 += " where PKSEQ = " & dr("tb1_PKSEQ") & ";"
                    db.ExecuteSql(sqlstr2)

                End While
            End If

            ' This is reached only after every row has been updated. Since the Catch always
            ' rethrows, the method never returns False.
            resbl = True

        Catch ex As Exception
            ' The method name is prefixed to the message, and the original exception is kept as
            ' InnerException.
            Throw New Exception("H11更 " + ex.Message, ex)
        Finally
            ' dr stays Nothing if the query call throws before assignment, so it is checked before
            ' Dispose.
            If dr IsNot Nothing Then
                dr.Dispose()
            End If
        End Try

        Return resbl

    End Function
End Class
