' Rebuilds the HENY08WK work table from HENY09F21 rows for the current year and prefecture. The
' table is emptied first. A single query then picks the qualifying rows. Each row read is written
' back as one insert, which copies the key columns and computes a combined H0011-minus-H0014
' amount. That amount includes the row paired with the same HCD at DIV+30.
Imports SELNETIX.ClsKousin_shien_v01
Imports iTextSharp.text.pdf
Imports iTextSharp.text
Partial Public Class ClsKousin

    ''' <summary>
    ''' gikbn1 chooses the insurer scope. With 0, only the insurer in gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ is used. With 1,
    ''' every insurer whose 保険者マスタ SEL is 1 is used. Any other value matches neither branch, so no
    ''' rows are inserted.
    ''' </summary>
    Public Function H07更21(ByVal gikbn1 As Integer) As Boolean
        Dim OdrKari As System.Data.Odbc.OdbcDataReader = Nothing
        Dim blnRtn As Boolean = False
        Dim WW_BIKOU As String

        ' HENY08WK初期化
        db.ExecuteSql("Delete From HENY08WK")

        Try

            WW_BIKOU = "select "
            WW_BIKOU += " tb1.NENDO as tb1_NENDO"
            WW_BIKOU += ",tb1.TUKI as tb1_TUKI"
            WW_BIKOU += ",tb1.TCD as tb1_TCD"
            WW_BIKOU += ",tb1.HCD as tb1_HCD"
            WW_BIKOU += ",tb1.DIV as tb1_DIV"
            WW_BIKOU += ",tb1.CHKKEY as tb1_CHKKEY"
            WW_BIKOU += ",tb1.H0001 as tb1_H0001"
            WW_BIKOU += ",tb1.H0002 as tb1_H0002"
            WW_BIKOU += ",tb1.H0003 as tb1_H0003"
            WW_BIKOU += ",tb1.H0004 as tb1_H0004"
            WW_BIKOU += ",tb1.H0010 as tb1_H0010"
            WW_BIKOU += ",tb1.H0011 as tb1_H0011"
            WW_BIKOU += ",tb1.H0014 as tb1_H0014"
            WW_BIKOU += ",tb1.H0017 as tb1_H0017"

            WW_BIKOU += " from HENY09F21 as tb1"

            ' The year and prefecture come from the shared fields gﾈﾝﾄﾞ and gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, which
            ' must be set before calling.
            WW_BIKOU += "  where tb1.NENDO = " & " '" & gﾈﾝﾄﾞ & "' "
            WW_BIKOU += " and  tb1.TCD = " & " " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " "
            WW_BIKOU += " and  " & "("
            WW_BIKOU += "("
            WW_BIKOU += "tb1.HCD = " & " " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & " "
            ' gikbn1 is spliced in as a literal, so this becomes a constant test such as "0 = 0"
            ' that switches the branch on or off.
            WW_BIKOU += " and   " & gikbn1.ToString & " = 0"
            WW_BIKOU += ")"
            WW_BIKOU += " or "
            WW_BIKOU += "("
            WW_BIKOU += " (select SEL from 保険者マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD)  = 1"
            WW_BIKOU += "  and   " & gikbn1.ToString & "= 1" & ")"
            WW_BIKOU += ")"
            WW_BIKOU += "  and  tb1.H0010<>''"
            WW_BIKOU += "  and  tb1.HCD between 001 and 299"
            WW_BIKOU += "  and  tb1.DIV between 01 and 30"
            ' A row is kept if its own H0011 is nonzero or the paired row's H0011 is nonzero.
            WW_BIKOU += "  and  (tb1.H0011<>0 or "
            WW_BIKOU += "("
            ' The paired row has the same NENDO, TCD and HCD, with DIV raised by 30. For example,
            ' DIV 05 pairs with DIV 35.
            WW_BIKOU += " (select H0011 from HENY09F21 where  NENDO = tb1.NENDO  and  TCD = tb1.TCD  and  HCD = tb1.HCD  and  DIV = tb1.DIV+30"
            WW_BIKOU += ") "
            WW_BIKOU += "<>0)"

            WW_BIKOU += ") "


            OdrKari = db.ExecuteSql2(WW_BIKOU)

            If OdrKari.HasRows Then
                While OdrKari.Read

                    WW_BIKOU = "insert into HENY08WK("
                    WW_BIKOU += "  NENDO"
                    WW_BIKOU += " ,TUKI"
                    WW_BIKOU += " ,TCD"
                    WW_BIKOU += " ,HCD"
                    WW_BIKOU += " ,DIV"
                    WW_BIKOU += " ,CHKKEY"
                    WW_BIKOU += " ,H0001"
                    WW_BIKOU += " ,H0002"
                    WW_BIKOU += " ,H0003"
                    WW_BIKOU += " ,H0004"
                    WW_BIKOU += " ,H0040"
                    WW_BIKOU += " ,H0042"
                    WW_BIKOU += " ,H0043"
                    WW_BIKOU += " ,H0044"
                    WW_BIKOU += " ,H0045"
                    WW_BIKOU += " ,H0047"
                    WW_BIKOU += " ,H0048"
                    WW_BIKOU += ")"

                    WW_BIKOU += " values("
                    WW_BIKOU += " '" & SqlText(OdrKari("tb1_NENDO")) & "'"
                    ' TUKI is not carried over and is stored as null.
                    WW_BIKOU += ",null"
                    WW_BIKOU += "," & OdrKari("tb1_TCD").ToString
                    WW_BIKOU += "," & OdrKari("tb1_HCD").ToString
                    WW_BIKOU += ",'" & SqlText(OdrKari("tb1_DIV")) & "'"
                    WW_BIKOU += ",'" & SqlText(OdrKari("tb1_CHKKEY")) & "'"
                    WW_BIKOU += ",'" & SqlText(OdrKari("tb1_H0001")) & "'"
                    WW_BIKOU += ",'" & SqlText(OdrKari("tb1_H0002")) & "'"
                    WW_BIKOU += ",'" & SqlText(OdrKari("tb1_H0003")) & "'"
                    WW_BIKOU += ",'" & SqlText(OdrKari("tb1_H0004")) & "'"
                    WW_BIKOU += ",'" & SqlText(OdrKari("tb1_H0010")) & "'"
                    ' The paired row's H0011-H0014 is added to this row's difference. For example,
                    ' if this row has 500 and 120 and the paired row gives 200, then H0042 = 500 -
                    ' 120 + 200 = 580.
                    WW_BIKOU += "," & OdrKari("tb1_H0011") - OdrKari("tb1_H0014") + Refer2("HENY09F21", "H0011-H0014", "NENDO = '" & SqlText(OdrKari("tb1_NENDO")) & "'" & " And " & "TCD" & " = " & OdrKari("tb1_TCD") & " And " & "HCD" & " = " & OdrKari("tb1_HCD") & " And " & "DIV" & " = " & OdrKari("tb1_DIV") + 30, "") + 0
                    WW_BIKOU += ",0"
                    WW_BIKOU += ",0"
                    WW_BIKOU += ",0"
                    ' H0017 is written as a quoted value into H0047.
                    WW_BIKOU += ",'" & OdrKari("tb1_H0017") + 0 & "'"
                    WW_BIKOU += ",0"
                    WW_BIKOU += ");"

                    db.ExecuteSql(WW_BIKOU)
                End While
            End If

            ' This line is reached only after every insert has succeeded. Any failure is rethrown
            ' with the "H07更21" prefix, so callers see either True or an exception.
            blnRtn = True

        Catch ex As Exception
            Throw New Exception("H07更21 " + ex.Message, ex)
        Finally
            ' The reader is disposed in both the success and failure paths.
            If OdrKari IsNot Nothing Then OdrKari.Dispose()
        End Try

        Return blnRtn
    End Function


End Class
