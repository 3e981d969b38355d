' Refreshes figures in HENK032 rows for the current year and prefecture from matching rows in
' HENY012 and HENK03. HK35更 selects HENK032 rows using the globals gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and
' gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, reads them through the ODBC reader returned by db.ExecuteSql2, and sends one
' UPDATE per row through db.ExecuteSql. Lookups through Refer2 and Refer use each row's own NENDO,
' TCD and HCD. The reader stays open while the updates run and is disposed in the Finally block.
Imports System.Data.SqlClient
Imports System.Data.Odbc
Imports System.Text.RegularExpressions.Regex

Partial Public Class ClsKousin

    ''' <summary>
    ''' gikbn1 sets the scope: 0 updates only the HCD in gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, and 1 updates every HCD whose
    ''' 保険者マスタ row has SEL = 1. Any other value matches neither branch, so nothing changes and the
    ''' result is still True. Only HCD values from 300 to 887 qualify.
    ''' </summary>
    Public Function HK35更(ByVal gikbn1 As Integer) As Boolean

        Dim dr As OdbcDataReader = Nothing
        ' The result stays False until the loop completes, and a failure is rethrown rather than
        ' returned as False.
        HK35更 = False

        'データ抽出SQL作成
        Dim sql As String = "select "

        sql = sql & " tb1.PKSEQ as tb1_PKSEQ"
        sql = sql & ",tb1.NENDO as tb1_NENDO"
        sql = sql & ",tb1.TUKI as tb1_TUKI"
        sql = sql & ",tb1.TCD as tb1_TCD"
        sql = sql & ",tb1.HCD as tb1_HCD"
        sql = sql & ",tb1.DIV as tb1_DIV"
        sql = sql & ",tb1.CHKKEY as tb1_CHKKEY"
        sql = sql & ",tb1.H0002 as tb1_H0002"
        sql = sql & ",tb1.H0003 as tb1_H0003"
        sql = sql & ",tb1.H0004 as tb1_H0004"
        sql = sql & ",tb1.H0011 as tb1_H0011"
        sql = sql & ",tb1.H0012 as tb1_H0012"
        sql = sql & ",tb1.H0013 as tb1_H0013"
        sql = sql & ",tb1.H0014 as tb1_H0014"
        sql = sql & ",tb1.H0021 as tb1_H0021"
        sql = sql & ",tb1.H0022 as tb1_H0022"
        sql = sql & ",tb1.H0023 as tb1_H0023"
        sql = sql & ",tb1.H0024 as tb1_H0024"
        sql = sql & ",tb1.H0031 as tb1_H0031"
        sql = sql & ",tb1.H0032 as tb1_H0032"
        sql = sql & ",tb1.H0033 as tb1_H0033"
        sql = sql & ",tb1.H0034 as tb1_H0034"

        sql = sql & ",tb1.H0041 as tb1_H0041"
        sql = sql & ",tb1.H0042 as tb1_H0042"
        sql = sql & ",tb1.H0043 as tb1_H0043"
        sql = sql & ",tb1.H0044 as tb1_H0044"
        sql = sql & ",tb1.H0081 as tb1_H0081"
        sql = sql & ",tb1.H0082 as tb1_H0082"
        sql = sql & ",tb1.H0083 as tb1_H0083"
        sql = sql & ",tb1.H0084 as tb1_H0084"
        sql = sql & ",tb1.H0091 as tb1_H0091"
        sql = sql & ",tb1.H0092 as tb1_H0092"
        sql = sql & ",tb1.H0093 as tb1_H0093"
        sql = sql & ",tb1.H0094 as tb1_H0094"

        sql = sql & ",tb1.H0101 as tb1_H0101"
        sql = sql & ",tb1.H0102 as tb1_H0102"
        sql = sql & ",tb1.H0103 as tb1_H0103"
        sql = sql & ",tb1.H0104 as tb1_H0104"
        sql = sql & ",tb1.H0111 as tb1_H0111"
        sql = sql & ",tb1.H0112 as tb1_H0112"
        sql = sql & ",tb1.H0113 as tb1_H0113"
        sql = sql & ",tb1.H0114 as tb1_H0114"
        sql = sql & ",tb1.H0121 as tb1_H0121"
        sql = sql & ",tb1.H0122 as tb1_H0122"
        sql = sql & ",tb1.H0123 as tb1_H0123"
        sql = sql & ",tb1.H0124 as tb1_H0124"

        sql = sql & ",tb1.H0131 as tb1_H0131"
        sql = sql & ",tb1.H0132 as tb1_H0132"
        sql = sql & ",tb1.H0133 as tb1_H0133"
        sql = sql & ",tb1.H0134 as tb1_H0134"

        sql = sql & ",tb1.H0151 as tb1_H0151"
        sql = sql & ",tb1.H0152 as tb1_H0152"
        sql = sql & ",tb1.H0153 as tb1_H0153"
        sql = sql & ",tb1.H0154 as tb1_H0154"

        sql = sql & ",tb1.H0161 as tb1_H0161"
        sql = sql & ",tb1.H0162 as tb1_H0162"
        sql = sql & ",tb1.H0163 as tb1_H0163"
        sql = sql & ",tb1.H0164 as tb1_H0164"

        sql = sql & ",tb1.H0171 as tb1_H0171"
        sql = sql & ",tb1.H0172 as tb1_H0172"
        sql = sql & ",tb1.H0173 as tb1_H0173"
        sql = sql & ",tb1.H0174 as tb1_H0174"

        sql = sql & ",tb1.H0181 as tb1_H0181"
        sql = sql & ",tb1.H0182 as tb1_H0182"
        sql = sql & ",tb1.H0183 as tb1_H0183"
        sql = sql & ",tb1.H0184 as tb1_H0184"

        ' gikbn1 is pasted into the SQL as a literal, so one OR branch becomes "0 = 0" or "1 = 1"
        ' and the other is false. For example, gikbn1 = 1 turns the first branch into "1 = 0".
        sql = sql & " from HENK032 as tb1"

        'WHERE句
        sql = sql & "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' " & _
              " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " " & _
              " and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & "  and   " & gikbn1.ToString & " = 0) or " & _
              "( (select SEL from 保険者マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD)  = 1  and   " & gikbn1.ToString & "= 1))  and  tb1.HCD between 300 and 887 "


        Try
            'SQL発行(データリーダー)
            dr = db.ExecuteSql2(sql)

            ' If no rows match, the loop is skipped and the function still returns True.
            If dr.HasRows Then

                Do While dr.Read

                    ' Nulls become empty strings, so H0002 and H0003 are written back as ''
                    ' instead of NULL; other values are written back unchanged.
                    Dim vH0002 As String = If(IsDBNull(dr("tb1_H0002")), "", dr("tb1_H0002"))
                    Dim vH0003 As String = If(IsDBNull(dr("tb1_H0003")), "", dr("tb1_H0003"))

                    ' Each Refer2 call reads one HENY012 column for the current row's NENDO,
                    ' quoted as text, and its TCD and HCD, written as numbers. The first two
                    ' columns of each group are kept in variables because they are used twice.
                    Dim vH0031 As Decimal = Refer2("HENY012", "H0081", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    Dim vH0032 As Decimal = Refer2("HENY012", "H0082", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")

                    Dim vH0091 As Decimal = Refer2("HENY012", "H0121", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    Dim vH0092 As Decimal = Refer2("HENY012", "H0122", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")

                    Dim vH0101 As Decimal = Refer2("HENY012", "H0141", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    Dim vH0102 As Decimal = Refer2("HENY012", "H0142", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")

                    Dim vH0111 As Decimal = Refer2("HENY012", "H0171", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    Dim vH0112 As Decimal = Refer2("HENY012", "H0172", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")

                    'UPDATE文作成
                    sql = "UPDATE HENK032 SET "

                    ' Single quotes are doubled so that a quote in the text cannot end the SQL
                    ' literal early.
                    sql = sql & " H0002 =  '" & Replace(vH0002, "'", "''") & "'"
                    sql = sql & ",H0003 =  '" & Replace(vH0003, "'", "''") & "'"

                    ' Each group of four takes three HENY012 values and stores the difference of
                    ' the first two in the fourth. For example, with H0081 = 120 and H0082 = 45,
                    ' H0031 = 120, H0032 = 45, H0033 takes H0083, and H0034 = 75.
                    sql = sql & ",H0031 =  " & vH0031
                    sql = sql & ",H0032 =  " & vH0032
                    sql = sql & ",H0033 =  " & Refer2("HENY012", "H0083", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    sql = sql & ",H0034 =  " & vH0031 - vH0032

                    sql = sql & ",H0091 =  " & vH0091
                    sql = sql & ",H0092 =  " & vH0092
                    sql = sql & ",H0093 =  " & Refer2("HENY012", "H0123", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    sql = sql & ",H0094 =  " & vH0091 - vH0092

                    ' The sources shift here: H0121 to H0123 come from HENY012 H0141 to H0143, not
                    ' from the columns with the same names.
                    sql = sql & ",H0121 =  " & vH0101
                    sql = sql & ",H0122 =  " & vH0102
                    sql = sql & ",H0123 =  " & Refer2("HENY012", "H0143", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    sql = sql & ",H0124 =  " & vH0101 - vH0102

                    ' This group sets only H0173 and H0174; HENY012 H0171 and H0172 feed the
                    ' difference but are not stored.
                    sql = sql & ",H0173 =  " & Refer2("HENY012", "H0173", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    sql = sql & ",H0174 =  " & vH0111 - vH0112

                    ' These four text columns are copied from HENK03 through Refer, with quotes
                    ' doubled as above.
                    sql = sql & ",H0151 =  '" & Replace(Refer("HENK03", "H0151", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), ""), "'", "''") & "'"
                    sql = sql & ",H0152 =  '" & Replace(Refer("HENK03", "H0152", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), ""), "'", "''") & "'"
                    sql = sql & ",H0153 =  '" & Replace(Refer("HENK03", "H0153", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), ""), "'", "''") & "'"
                    sql = sql & ",H0154 =  '" & Replace(Refer("HENK03", "H0154", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), ""), "'", "''") & "'"

                    ' The UPDATE targets the row just read, found by its PKSEQ.
                    sql += " where PKSEQ = " & dr("tb1_PKSEQ") & ";"

                    'SQL発行
                    db.ExecuteSql(sql)

                Loop

            End If

            ' This line is reached only if every row's UPDATE ran without an exception.
            HK35更 = True

        Catch ex As Exception
            ' The method name is prefixed to the message and the original exception is kept as the
            ' inner exception. This method opens no transaction, so rows updated before a failure
            ' are not undone here.
            Throw New Exception("HK35更" & " " & ex.Message, ex)

        Finally
            ' dr is Nothing if ExecuteSql2 threw before assigning it, so the check lets the reader
            ' be closed on both success and failure.
            If dr IsNot Nothing Then
                dr.Dispose()
            End If

        End Try

    End Function

End Class
