' Exports the rows of HENY12 for one year and one TCD to a CSV file: one header line, then one
' line per row, ordered by NENDO and HCD. HY11CV builds the SQL text and opens the writer. It
' writes each row read through DBJ.ExecuteSql2, then in Finally closes the writer and either
' deletes a file that got no data rows or adds the row count to HENCNT. The header names, the
' SELECT list and the per-row appends must keep the same column order.
Imports System.IO
Imports System.Text
Imports System.Data.SqlClient
Imports System.Data.Odbc



Partial Public Class FPDCLASShcsvH30

    ''' <summary>
    ''' g選択 picks the mode: 0 exports only the HCD given in pﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, and 1 exports every HCD
    ''' whose 保険者マスタ row has SEL=1. Returns True when it finishes; any failure inside the Try is
    ''' rethrown with an "HY11CV" prefix.
    ''' </summary>
    Public Function HY11CV(ByVal g選択 As Integer, ByVal pPATH As String, ByVal pﾈﾝﾄﾞ As String, ByVal pﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As String, ByVal pﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As String) As Boolean
        Dim dr As OdbcDataReader = Nothing

        Dim SQLcmd As String = ""
        Dim WW_Line As String = ""

        Dim fileOpen As Boolean = False
        Dim hcnt As Integer = 0
        '
        SQLcmd = ""
        SQLcmd = "SELECT "
        ' SELECT
        SQLcmd &= " tb1.TCD As tb1_TCD"
        SQLcmd &= ",tb1.NENDO As tb1_NENDO"
        SQLcmd &= ",tb1.HCD As tb1_HCD"
        SQLcmd &= ",tb1.H0011 As tb1_H0011"
        SQLcmd &= ",tb1.H0021 As tb1_H0021"
        SQLcmd &= ",tb1.H0031 As tb1_H0031"
        SQLcmd &= ",tb1.H0041 As tb1_H0041"
        SQLcmd &= ",tb1.H0042 As tb1_H0042"
        SQLcmd &= ",tb1.H0051 As tb1_H0051"
        SQLcmd &= ",tb1.H0052 As tb1_H0052"
        SQLcmd &= ",tb1.H0061 As tb1_H0061"
        SQLcmd &= ",tb1.H0062 As tb1_H0062"
        SQLcmd &= ",tb1.H0141 As tb1_H0141"
        SQLcmd &= ",tb1.H0142 As tb1_H0142"
        SQLcmd &= ",tb1.H0171 As tb1_H0171"
        SQLcmd &= ",tb1.H0172 As tb1_H0172"
        SQLcmd &= ",tb1.H0151 As tb1_H0151"
        SQLcmd &= ",tb1.H0152 As tb1_H0152"
        SQLcmd &= ",tb1.H0091 As tb1_H0091"
        SQLcmd &= ",tb1.H0092 As tb1_H0092"
        SQLcmd &= ",tb1.H0121 As tb1_H0121"
        SQLcmd &= ",tb1.H0122 As tb1_H0122"
        SQLcmd &= ",tb1.H0131 As tb1_H0131"
        SQLcmd &= ",tb1.H0132 As tb1_H0132"
        SQLcmd &= ",tb1.H0301 As tb1_H0301"
        SQLcmd &= ",tb1.H0302 As tb1_H0302"

        SQLcmd &= " from HENY12 As tb1 "
        ' The year is embedded as quoted text with single quotes doubled. TCD and HCD go through
        ' Val, so non-numeric text becomes 0 (e.g. "13" gives 13, "abc" gives 0).
        SQLcmd &= " where tb1.NENDO='" & Replace(pﾈﾝﾄﾞ, "'", "''") & "' "
        SQLcmd &= " and  tb1.TCD=" & Val(pﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ) & " "
        ' g選択 is inlined as a literal, so the database sees "0=0" or "1=1" and only one branch can
        ' match; any other value matches no rows. Both modes are also limited to HCD 1 through
        ' 299.
        SQLcmd &= " and  ((tb1.HCD=" & Val(pﾎｹﾝｼｬﾊﾞﾝｺﾞｳ) & "  and " & g選択 & "=0) or  ((select SEL from 保険者マスタ where TCD=tb1.TCD and HCD=tb1.HCD)=1 " & " and " & g選択 & "=1)) and tb1.HCD between 001 and 299 "


        SQLcmd &= " ORDER BY tb1.NENDO ASC , tb1.HCD ASC "


        HY11CV = False

        ' The False argument overwrites any existing file. The writer is created before the Try,
        ' so a failure to open it propagates unwrapped and skips the Finally cleanup.
        Dim sw As New System.IO.StreamWriter(pPATH, False, System.Text.Encoding.GetEncoding(932))
        ' fileOpen stays True until the normal close, so Finally closes the writer only when the Try
        ' block left early.
        fileOpen = True
        Try
            WW_Line = ""
            WW_Line &= """年度"""
            WW_Line &= ",""保険者番号"""
            WW_Line &= ",""保険者名"""
            WW_Line &= ",""H0011"""
            WW_Line &= ",""H0021"""
            WW_Line &= ",""H0031"""
            WW_Line &= ",""H0041"""
            WW_Line &= ",""H0042"""
            WW_Line &= ",""H0051"""
            WW_Line &= ",""H0052"""
            WW_Line &= ",""H0061"""
            WW_Line &= ",""H0062"""
            WW_Line &= ",""H0141"""
            WW_Line &= ",""H0142"""
            WW_Line &= ",""H0171"""
            WW_Line &= ",""H0172"""
            WW_Line &= ",""H0151"""
            WW_Line &= ",""H0152"""
            WW_Line &= ",""H0091"""
            WW_Line &= ",""H0092"""
            WW_Line &= ",""H0121"""
            WW_Line &= ",""H0122"""
            WW_Line &= ",""H0131"""
            WW_Line &= ",""H0132"""
            WW_Line &= ",""H0301"""
            WW_Line &= ",""H0302"""
            sw.WriteLine(WW_Line)
            dr = DBJ.ExecuteSql2(SQLcmd, -1)
            If dr.HasRows Then
                Do Until dr.Read = False
                    WW_Line = ""
                    ' A NENDO equal to "2019/01/01" is moved five months forward (to 2019/06/01)
                    ' before the era conversion; every other value is converted as stored.
                    If dr.Item("tb1_NENDO") = "2019/01/01" Then
                        WW_Line &= """" & GetWareki2(DateAdd("M", 5, dr.Item("tb1_NENDO")), "ggJJ年度") & """"
                    Else
                        WW_Line &= """" & GetWareki2(dr.Item("tb1_NENDO"), "ggJJ年度") & """"
                    End If
                    ' HCD is zero-padded to three digits, e.g. 7 becomes "007".
                    WW_Line &= "," & Val(dr.Item("tb1_HCD")).ToString("000")
                    ' The name comes from 保険者マスタ by TCD and HCD. DBNull or an empty name gives an
                    ' empty field; otherwise the name is wrapped in double quotes. Refer may be
                    ' called up to three times per row.
                    WW_Line &= "," & If(IsDBNull(Refer("保険者マスタ", "HNM", "TCD=" & dr.Item("tb1_TCD") & " AND " & "HCD" & "=" & dr.Item("tb1_HCD"))), "", If(Refer("保険者マスタ", "HNM", "TCD=" & dr.Item("tb1_TCD") & " AND " & "HCD" & "=" & dr.Item("tb1_HCD")) = "", "", """" & Refer("保険者マスタ", "HNM", "TCD=" & dr.Item("tb1_TCD") & " AND " & "HCD" & "=" & dr.Item("tb1_HCD")) & """"))
                    ' The remaining columns are appended unquoted, in the same order as the
                    ' header.
                    WW_Line &= "," & dr.Item("tb1_H0011")
                    WW_Line &= "," & dr.Item("tb1_H0021")
                    WW_Line &= "," & dr.Item("tb1_H0031")
                    WW_Line &= "," & dr.Item("tb1_H0041")
                    WW_Line &= "," & dr.Item("tb1_H0042")
                    WW_Line &= "," & dr.Item("tb1_H0051")
                    WW_Line &= "," & dr.Item("tb1_H0052")
                    WW_Line &= "," & dr.Item("tb1_H0061")
                    WW_Line &= "," & dr.Item("tb1_H0062")
                    WW_Line &= "," & dr.Item("tb1_H0141")
                    WW_Line &= "," & dr.Item("tb1_H0142")
                    WW_Line &= "," & dr.Item("tb1_H0171")
                    WW_Line &= "," & dr.Item("tb1_H0172")
                    WW_Line &= "," & dr.Item("tb1_H0151")
                    WW_Line &= "," & dr.Item("tb1_H0152")
                    WW_Line &= "," & dr.Item("tb1_H0091")
                    WW_Line &= "," & dr.Item("tb1_H0092")
                    WW_Line &= "," & dr.Item("tb1_H0121")
                    WW_Line &= "," & dr.Item("tb1_H0122")
                    WW_Line &= "," & dr.Item("tb1_H0131")
                    WW_Line &= "," & dr.Item("tb1_H0132")
                    WW_Line &= "," & dr.Item("tb1_H0301")
                    WW_Line &= "," & dr.Item("tb1_H0302")
                    sw.WriteLine(CNM_CUT(WW_Line))
                    ' hcnt counts only data lines, never the header.
                    hcnt = hcnt + 1
                Loop
            End If
            sw.Close()

            fileOpen = False
        Catch ex As Exception
            Throw New Exception("HY11CV " + ex.Message, ex)
        Finally
            If fileOpen = True Then
                sw.Close()
            End If

            ' This also runs after an exception, so a failure before the first row deletes the
            ' header-only file. Because And evaluates both sides, File.Exists is always checked.
            If hcnt = 0 And System.IO.File.Exists(pPATH) Then
                System.IO.File.Delete(pPATH)
            Else
                HENCNT = HENCNT + hcnt
            End If
            If dr IsNot Nothing Then
                dr.Dispose()
            End If
        End Try
        ' Reached only when no exception escaped, so it also returns True when the file was
        ' deleted for having no rows.
        HY11CV = True
    End Function

End Class
