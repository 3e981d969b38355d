' Recomputes the HENK03 rows for the current year (gﾈﾝﾄﾞ) and prefecture (gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ). Each
' matching row gets five groups of figures from HENY01 and two address lines from 保険者マスタ, and the
' rewritten row goes back by its PKSEQ. The path runs select, then one read per row, then Refer2
' and Refer lookups, then one UPDATE per row through the shared db object, so the reader stays
' open while the updates run. The gikbn1 argument chooses between updating just the global insurer
' (gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ) and updating every insurer marked SEL = 1 in the master.
Imports System.Data.Odbc

Partial Public Class ClsKousin

    '更新処理（HK34）
    Public Function HK34更(gikbn1 As Integer) As Boolean

        ' Declared without a value, so the Finally block checks for Nothing before disposing. This
        ' covers the case where ExecuteSql2 throws before a reader is assigned.
        Dim rsH As OdbcDataReader
        Dim Rireki As Boolean
        Dim wSQL As String, UpDate_SQL As String

        Rireki = False

        ' The select list is wider than the code needs. The loop reads only PKSEQ, NENDO, TCD,
        ' HCD, H0002, H0003, H0153 and H0154; the other columns are fetched but never read.
        wSQL = "select "
        wSQL += " tb1.PKSEQ as tb1_PKSEQ"
        wSQL += ",tb1.NENDO as tb1_NENDO"
        wSQL += ",tb1.TUKI as tb1_TUKI"
        wSQL += ",tb1.TCD as tb1_TCD"
        wSQL += ",tb1.HCD as tb1_HCD"
        wSQL += ",tb1.DIV as tb1_DIV"
        wSQL += ",tb1.CHKKEY as tb1_CHKKEY"
        wSQL += ",tb1.H0002 as tb1_H0002"
        wSQL += ",tb1.H0003 as tb1_H0003"
        wSQL += ",tb1.H0004 as tb1_H0004"
        wSQL += ",tb1.H0151 as tb1_H0151"
        wSQL += ",tb1.H0152 as tb1_H0152"
        wSQL += ",tb1.H0153 as tb1_H0153"
        wSQL += ",tb1.H0154 as tb1_H0154"
        wSQL += ",tb1.H0011 as tb1_H0011"
        wSQL += ",tb1.H0012 as tb1_H0012"
        wSQL += ",tb1.H0013 as tb1_H0013"
        wSQL += ",tb1.H0014 as tb1_H0014"
        wSQL += ",tb1.H0041 as tb1_H0041"
        wSQL += ",tb1.H0042 as tb1_H0042"
        wSQL += ",tb1.H0043 as tb1_H0043"
        wSQL += ",tb1.H0044 as tb1_H0044"
        wSQL += ",tb1.H0051 as tb1_H0051"
        wSQL += ",tb1.H0052 as tb1_H0052"
        wSQL += ",tb1.H0053 as tb1_H0053"
        wSQL += ",tb1.H0054 as tb1_H0054"
        wSQL += ",tb1.H0061 as tb1_H0061"
        wSQL += ",tb1.H0062 as tb1_H0062"
        wSQL += ",tb1.H0063 as tb1_H0063"
        wSQL += ",tb1.H0064 as tb1_H0064"
        wSQL += ",tb1.H0111 as tb1_H0111"
        wSQL += ",tb1.H0112 as tb1_H0112"
        wSQL += ",tb1.H0113 as tb1_H0113"
        wSQL += ",tb1.H0114 as tb1_H0114"
        wSQL += ",tb1.H0131 as tb1_H0131"
        wSQL += ",tb1.H0132 as tb1_H0132"
        wSQL += ",tb1.H0133 as tb1_H0133"
        wSQL += ",tb1.H0134 as tb1_H0134"
        wSQL += ",tb1.SEL as tb1_SEL"
        wSQL += ",tb1.CDATE as tb1_CDATE"
        wSQL += " from HENK03 as tb1"
        ' gikbn1 is spliced in as a literal, so one OR branch turns on. With gikbn1 = 0 the test
        ' becomes "0 = 0", and only the row whose HCD equals gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ matches. With gikbn1 =
        ' 1, every HCD whose 保険者マスタ SEL is 1 matches. Any other value matches nothing. The 300 to
        ' 887 HCD range applies in every case.
        wSQL += "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' " & _
                " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " " & _
                " and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & "  and   " & gikbn1.ToString & " = 0)" & _
                " or ( (select SEL from 保険者マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD)  = 1" & _
                "  and   " & gikbn1.ToString & "= 1)) " & _
                " and  tb1.HCD between 300 and 887 "

        Try
            rsH = db.ExecuteSql2(wSQL)
            ' When no row matches, the loop is skipped and the function still returns True.
            If rsH.HasRows = True Then
                While rsH.Read = True

                    Dim gH0002 As String
                    Dim gH0003 As String
                    Dim gH0153 As String
                    Dim gH0154 As String
                    Dim gH0011_1 As Decimal
                    Dim gH0011_2 As Decimal
                    Dim gH0011_3 As Decimal
                    Dim gH0011_4 As Decimal
                    Dim gH0011_5 As Decimal
                    Dim gH0012_1 As Decimal
                    Dim gH0012_2 As Decimal
                    Dim gH0012_3 As Decimal
                    Dim gH0012_4 As Decimal
                    Dim gH0012_5 As Decimal
                    Dim gH0013_1 As Decimal
                    Dim gH0013_2 As Decimal
                    Dim gH0013_3 As Decimal
                    Dim gH0013_4 As Decimal
                    Dim gH0013_5 As Decimal
                    Dim gH0014_1 As Decimal
                    Dim gH0014_2 As Decimal
                    Dim gH0014_3 As Decimal
                    Dim gH0014_4 As Decimal
                    Dim gH0014_5 As Decimal

                    ' NULL text columns become empty strings here. The UPDATE writes them back, so
                    ' after a run these four columns hold '' instead of NULL.
                    gH0002 = If(IsDBNull(rsH("tb1_H0002")), "", rsH("tb1_H0002"))
                    gH0003 = If(IsDBNull(rsH("tb1_H0003")), "", rsH("tb1_H0003"))
                    gH0153 = If(IsDBNull(rsH("tb1_H0153")), "", rsH("tb1_H0153"))
                    gH0154 = If(IsDBNull(rsH("tb1_H0154")), "", rsH("tb1_H0154"))
                    ' Every HENY01 lookup is keyed by the current row's own NENDO, TCD and HCD,
                    ' not by the globals. This matters when gikbn1 = 1 and many insurers are
                    ' processed. The suffix _1 to _5 names the source group: _1 comes from H0061
                    ' to H0063, _2 from H0091 to H0093, _3 from H0141 to H0143, _4 from H0121 to
                    ' H0123 and _5 from H0171 to H0173.
                    gH0011_1 = Refer2("HENY01", "H0061", "NENDO = '" & rsH("tb1_NENDO") & "'" & " And " &
                                                  "TCD" & " = " & rsH("tb1_TCD") & " And " &
                                                  "HCD" & " = " & rsH("tb1_HCD"), "")
                    gH0012_1 = Refer2("HENY01", "H0062", "NENDO = '" & rsH("tb1_NENDO") & "'" & " And " &
                                                  "TCD" & " = " & rsH("tb1_TCD") & " And " &
                                                  "HCD" & " = " & rsH("tb1_HCD"), "")
                    gH0013_1 = Refer2("HENY01", "H0063", "NENDO = '" & rsH("tb1_NENDO") & "'" & " And " &
                                                  "TCD" & " = " & rsH("tb1_TCD") & " And " &
                                                  "HCD" & " = " & rsH("tb1_HCD"), "")
                    gH0011_2 = Refer2("HENY01", "H0091", "NENDO = '" & rsH("tb1_NENDO") & "'" & " And " &
                                                  "TCD" & " = " & rsH("tb1_TCD") & " And " &
                                                  "HCD" & " = " & rsH("tb1_HCD"), "")
                    gH0012_2 = Refer2("HENY01", "H0092", "NENDO = '" & rsH("tb1_NENDO") & "'" & " And " &
                                                  "TCD" & " = " & rsH("tb1_TCD") & " And " &
                                                  "HCD" & " = " & rsH("tb1_HCD"), "")
                    gH0013_2 = Refer2("HENY01", "H0093", "NENDO = '" & rsH("tb1_NENDO") & "'" & " And " &
                                                  "TCD" & " = " & rsH("tb1_TCD") & " And " &
                                                  "HCD" & " = " & rsH("tb1_HCD"), "")
                    gH0011_3 = Refer2("HENY01", "H0141", "NENDO = '" & rsH("tb1_NENDO") & "'" & " And " &
                                                  "TCD" & " = " & rsH("tb1_TCD") & " And " &
                                                  "HCD" & " = " & rsH("tb1_HCD"), "")
                    gH0012_3 = Refer2("HENY01", "H0142", "NENDO = '" & rsH("tb1_NENDO") & "'" & " And " &
                                                  "TCD" & " = " & rsH("tb1_TCD") & " And " &
                                                  "HCD" & " = " & rsH("tb1_HCD"), "")
                    gH0013_3 = Refer2("HENY01", "H0143", "NENDO = '" & rsH("tb1_NENDO") & "'" & " And " &
                                                  "TCD" & " = " & rsH("tb1_TCD") & " And " &
                                                  "HCD" & " = " & rsH("tb1_HCD"), "")
                    gH0011_4 = Refer2("HENY01", "H0121", "NENDO = '" & rsH("tb1_NENDO") & "'" & " And " &
                                                  "TCD" & " = " & rsH("tb1_TCD") & " And " &
                                                  "HCD" & " = " & rsH("tb1_HCD"), "")
                    gH0012_4 = Refer2("HENY01", "H0122", "NENDO = '" & rsH("tb1_NENDO") & "'" & " And " &
                                                  "TCD" & " = " & rsH("tb1_TCD") & " And " &
                                                  "HCD" & " = " & rsH("tb1_HCD"), "")
                    gH0013_4 = Refer2("HENY01", "H0123", "NENDO = '" & rsH("tb1_NENDO") & "'" & " And " &
                                                  "TCD" & " = " & rsH("tb1_TCD") & " And " &
                                                  "HCD" & " = " & rsH("tb1_HCD"), "")
                    gH0011_5 = Refer2("HENY01", "H0171", "NENDO = '" & rsH("tb1_NENDO") & "'" & " And " &
                                                  "TCD" & " = " & rsH("tb1_TCD") & " And " &
                                                  "HCD" & " = " & rsH("tb1_HCD"), "")
                    gH0012_5 = Refer2("HENY01", "H0172", "NENDO = '" & rsH("tb1_NENDO") & "'" & " And " &
                                                  "TCD" & " = " & rsH("tb1_TCD") & " And " &
                                                  "HCD" & " = " & rsH("tb1_HCD"), "")
                    gH0013_5 = Refer2("HENY01", "H0173", "NENDO = '" & rsH("tb1_NENDO") & "'" & " And " &
                                                  "TCD" & " = " & rsH("tb1_TCD") & " And " &
                                                  "HCD" & " = " & rsH("tb1_HCD"), "")
                    ' The fourth figure of each group is not read from HENY01. It is the first
                    ' figure minus the second. For example, H0061 = 100 and H0062 = 30 give
                    ' gH0014_1 = 70.
                    gH0014_1 = gH0011_1 - gH0012_1
                    gH0014_2 = gH0011_2 - gH0012_2
                    gH0014_3 = gH0011_3 - gH0012_3
                    gH0014_4 = gH0011_4 - gH0012_4
                    gH0014_5 = gH0011_5 - gH0012_5

                    ' Text values have single quotes doubled before they are embedded. The numeric
                    ' values are concatenated directly.
                    UpDate_SQL = "UPDATE HENK03 SET " &
                             " H0002 =  '" & Replace(gH0002, "'", "''") & "'" &
                             ",H0003 =  '" & Replace(gH0003, "'", "''") & "'" &
                             ",H0153 =  '" & Replace(gH0153, "'", "''") & "'" &
                             ",H0154 =  '" & Replace(gH0154, "'", "''") & "'" &
                             ",H0151 =  '" & Replace(Refer("保険者マスタ", "ADD1", "TCD" & " = " & rsH("tb1_TCD") & " And " &
                                                  "HCD" & " = " & rsH("tb1_HCD"), ""), "'", "''") & "'" &
                             ",H0152 =  '" & Replace(Refer("保険者マスタ", "ADD2", "TCD" & " = " & rsH("tb1_TCD") & " And " &
                                                  "HCD" & " = " & rsH("tb1_HCD"), ""), "'", "''") & "'" &
                             ",H0011 =  " & gH0011_2 + gH0011_3 + gH0011_4 + gH0011_5 + gH0011_1 &
                             ",H0012 =  " & gH0012_2 + gH0012_3 + gH0012_4 + gH0012_5 + gH0012_1 &
                             ",H0013 =  " & gH0013_2 + gH0013_3 + gH0013_4 + gH0013_5 + gH0013_1 &
                             ",H0014 =  " & gH0014_2 + gH0014_3 + gH0014_4 + gH0014_5 + gH0014_1 &
                             ",H0041 =  " & gH0011_1 &
                             ",H0042 =  " & gH0012_1 &
                             ",H0043 =  " & gH0013_1 &
                             ",H0044 =  " & gH0014_1 &
                             ",H0051 =  " & gH0011_2 &
                             ",H0052 =  " & gH0012_2 &
                             ",H0053 =  " & gH0013_2 &
                             ",H0054 =  " & gH0014_2 &
                             ",H0061 =  " & gH0011_3 &
                             ",H0062 =  " & gH0012_3 &
                             ",H0063 =  " & gH0013_3 &
                             ",H0064 =  " & gH0014_3 &
                             ",H0111 =  " & gH0011_4 &
                             ",H0112 =  " & gH0012_4 &
                             ",H0113 =  " & gH0013_4 &
                             ",H0114 =  " & gH0014_4 &
                             ",H0131 =  " & gH0011_5 &
                             ",H0132 =  " & gH0012_5 &
                             ",H0133 =  " & gH0013_5 &
                             ",H0134 =  " & gH0014_5 &
                             " where PKSEQ = " & rsH("tb1_PKSEQ") & ";"
                    ' One UPDATE runs per row before the next Read. It targets only the single row
                    ' identified by PKSEQ.
                    db.ExecuteSql(UpDate_SQL)

                End While
            End If
            ' True is returned only after every matched row has been processed. A failure never
            ' returns False; it comes out as an exception instead.
            HK34更 = True
            Exit Function

        Catch ex As Exception
            ' The exception is rethrown with the method name prefixed to its message, and the
            ' original is kept as InnerException. Callers therefore see which update step failed.
            Throw New Exception("HK34更 " & ex.Message, ex)
        Finally
            ' The reader is disposed on every exit path, including the early Exit Function and the
            ' rethrow.
            If rsH IsNot Nothing Then
                rsH.Dispose()
            End If
        End Try

    End Function

End Class
