' Computes a prefecture-level summary row for the year in gﾈﾝﾄﾞ, writes it to HENY12公, and
' separately clears HENY091公 for that year. H11公集1 first checks HENY12 against 報告マスタ for rows of
' the prefecture in gﾈﾝﾄﾞ's partner gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ with HCD 1–299 and H_ADD = 1. It then reads
' figures from the HCD 999 rows of HENY11公 and HENY08002公 through Refer2, takes 32% or 40% of them
' rounded by cm.Round, and inserts one HENY12公 row. H81公集0 deletes the year's HENY091公 rows. Both
' depend on the shared globals being set before the call.
Imports System

Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls

Imports System.Data.Sql
Imports System.Data.SqlClient

Imports Microsoft.Reporting.WebForms
Imports System.Data.Odbc

Partial Public Class ClsSum

    ''' <summary>
    ''' Returns True once the loop finishes; any failure is rethrown with the method name prefixed,
    ''' so a caller gets True or an exception, never False.
    ''' </summary>
    Public Function H11公集1() As Boolean
        H11公集1 = False
        Dim rd As OdbcDataReader = Nothing
        Dim strSQL As String

        Dim tb1_TCD As Decimal
        Dim tb1_HCD As Decimal

        Dim H11_0530 As Decimal
        Dim H11_0531 As Decimal

        Dim 見込納付額 As Decimal
        Dim 欠損繰戻額控除額 As Decimal
        Dim H8002_0525 As Decimal
        Dim H11_0556 As Decimal
        Dim 小計5051 As Decimal
        Dim H8002_0522 As Decimal
        Dim H8002_0523 As Decimal
        Dim H11_0526 As Decimal
        Dim 小計5152 As Decimal
        Dim H11_0023 As Decimal
        Dim H8002_0524 As Decimal
        Dim H8002_0526 As Decimal
        Dim H8002_0521_2 As Decimal
        Dim H11_0527 As Decimal
        Dim 小計5354 As Decimal

        strSQL = "select "
        strSQL += " tb1.TCD as tb1_TCD"
        strSQL += ",tb1.NENDO  as tb1_NENDO "

        strSQL += " from HENY12 as tb1"
        ' NENDO and TCD are both fixed here and the grouping is by those two columns, so the query
        ' yields at most one row. It yields none when no HCD in 1–299 has H_ADD = 1; then nothing
        ' is inserted and the method still returns True.
        strSQL += "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' " &
                  "  and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString &
                  "  and  tb1.HCD between 001 and 299 " &
                  " and   (select H_ADD from 報告マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD)  = 1 " &
                  " group by nendo, tcd;"

        Try

            rd = db.ExecuteSql2(strSQL)

            If rd.HasRows Then
                Do Until rd.Read = False
                    tb1_TCD = rd("tb1_TCD")
                    ' The sources are read from their HCD 999 rows, and the inserted row also gets
                    ' HCD 999, whatever HCDs matched the query.
                    tb1_HCD = 999

                    ' Base of the first item is H0535 minus H5303 plus H5313 minus H0082; for
                    ' example 1000 - 200 + 50 - 30 = 820, whose 32% is 262.4, rounded to 262.
                    H11_0530 = Refer2("HENY11公", "H0535", "NENDO = '" & rd("tb1_NENDO") & "'" & " And " & "TCD" & " = " & rd("tb1_TCD") & " And " & "HCD" & " = " & tb1_HCD, "") -
                        Refer2("HENY08002公", "H5303", "NENDO = '" & rd("tb1_NENDO") & "'" & " And " & "TCD" & " = " & rd("tb1_TCD") & " And " & "HCD" & " = " & tb1_HCD, "") +
                        Refer2("HENY08002公", "H5313", "NENDO = '" & rd("tb1_NENDO") & "'" & " And " & "TCD" & " = " & rd("tb1_TCD") & " And " & "HCD" & " = " & tb1_HCD, "") -
                        Refer2("HENY11公", "H0082", "NENDO = '" & rd("tb1_NENDO") & "'" & " And " & "TCD" & " = " & rd("tb1_TCD") & " And " & "HCD" & " = " & tb1_HCD, "")
                    ' For example, 12345 gives 12345 * 32 / 100 = 3950.4, which cm.Round then
                    ' takes to 0 decimals in mode AwayFromZero.
                    H11_0531 = cm.Round((H11_0530 * 32) / 100, 0, MidpointRounding.AwayFromZero)

                    H8002_0525 = Refer2("HENY11公", "H0073", "NENDO = '" & rd("tb1_NENDO") & "'" & " And " & "TCD" & " = " & rd("tb1_TCD") & " And " & "HCD" & " = " & tb1_HCD, "")

                    ' Only this item uses 40%; for example 1001 gives 400.4, rounded to 400. It
                    ' becomes 欠損繰戻額控除額 and is kept out of 見込納付額.
                    H11_0556 = cm.Round((H8002_0525 * 40) / 100, 0, MidpointRounding.AwayFromZero)
                    小計5051 = Refer2("HENY08002公", "H5211", "NENDO = '" & rd("tb1_NENDO") & "'" & " And " & "TCD" & " = " & rd("tb1_TCD") & " And " & "HCD" & " = " & tb1_HCD, "")
                    H8002_0522 = cm.Round((小計5051 * 32) / 100, 0, MidpointRounding.AwayFromZero)
                    H8002_0523 = Refer2("HENY08002公", "H5272", "NENDO = '" & rd("tb1_NENDO") & "'" & " And " & "TCD" & " = " & rd("tb1_TCD") & " And " & "HCD" & " = " & tb1_HCD, "")
                    ' Each 32% is rounded before being added into 小計5152, so the subtotal can
                    ' differ from rounding the sum: bases 1 and 1 give 0 + 0 = 0, while 2 * 32 /
                    ' 100 = 0.64 would round to 1.
                    H11_0526 = cm.Round((H8002_0523 * 32) / 100, 0, MidpointRounding.AwayFromZero)
                    小計5152 = H8002_0522 + H11_0526
                    H11_0023 = Refer2("HENY08002公", "H5241", "NENDO = '" & rd("tb1_NENDO") & "'" & " And " & "TCD" & " = " & rd("tb1_TCD") & " And " & "HCD" & " = " & tb1_HCD, "")
                    H8002_0524 = cm.Round((H11_0023 * 32) / 100, 0, MidpointRounding.AwayFromZero)
                    H8002_0526 = Refer2("HENY08002公", "H5252", "NENDO = '" & rd("tb1_NENDO") & "'" & " And " & "TCD" & " = " & rd("tb1_TCD") & " And " & "HCD" & " = " & tb1_HCD, "")
                    ' H0561 is not part of 見込納付額; it is only written, with its own rounded 32%, as
                    ' H0301 and H0302.
                    H8002_0521_2 = Refer2("HENY11公", "H0561", "NENDO = '" & rd("tb1_NENDO") & "'" & " And " & "TCD" & " = " & rd("tb1_TCD") & " And " & "HCD" & " = " & tb1_HCD, "")

                    ' Like 小計5152, 小計5354 adds the separately rounded 32% of H5241 and H5252.
                    ' 見込納付額 then adds the first item's 32% and both subtotals.
                    H11_0527 = cm.Round((H8002_0526 * 32) / 100, 0, MidpointRounding.AwayFromZero)
                    小計5354 = H8002_0524 + H11_0527

                    見込納付額 = H11_0531 + 小計5354 + 小計5152
                    欠損繰戻額控除額 = H11_0556

                    ' The column list and the value list below must stay in the same order; each
                    ' of the 31 columns gets exactly one value.
                    strSQL = "insert into HENY12公("
                    strSQL += "  NENDO"
                    strSQL += " ,TUKI"
                    strSQL += " ,TCD"
                    strSQL += " ,HCD"
                    strSQL += " ,DIV"
                    strSQL += " ,CHKKEY"
                    strSQL += " ,H0011"
                    strSQL += " ,H0021"
                    strSQL += " ,H0031"
                    strSQL += " ,H0041"
                    strSQL += " ,H0042"
                    strSQL += " ,H0051"
                    strSQL += " ,H0052"
                    strSQL += " ,H0061"
                    strSQL += " ,H0062"
                    strSQL += " ,H0091"
                    strSQL += " ,H0092"
                    strSQL += " ,H0121"
                    strSQL += " ,H0122"
                    strSQL += " ,H0131"
                    strSQL += " ,H0132"
                    strSQL += " ,H0141"
                    strSQL += " ,H0142"
                    strSQL += " ,H0151"
                    strSQL += " ,H0152"
                    strSQL += " ,H0171"
                    strSQL += " ,H0172"
                    strSQL += " ,H0301"
                    strSQL += " ,H0302"
                    strSQL += " ,SEL"
                    strSQL += " ,CDATE"

                    strSQL += ")"
                    strSQL += " values("

                    strSQL += " '" & gﾈﾝﾄﾞ & "'"
                    ' TUKI is left null and DIV is 0 for this summary row.
                    strSQL += ",null"
                    strSQL += "," & rd("tb1_TCD")
                    strSQL += "," & 999
                    strSQL += "," & 0
                    ' CHKKEY is the first four characters of gﾈﾝﾄﾞ, six zeros, TCD and HCD
                    ' unpadded, then 00. For TCD 13 the part after the first four characters is
                    ' 0000001399900, so the key length varies with TCD's digits. Substring throws
                    ' if gﾈﾝﾄﾞ has fewer than four characters.
                    strSQL += ",'" & gﾈﾝﾄﾞ.ToString.Substring(0, 4) & "000000" & CStr(tb1_TCD) & CStr(tb1_HCD) & "00'"
                    strSQL += "," & CStr(見込納付額)
                    strSQL += "," & CStr(欠損繰戻額控除額)
                    ' H0031 is the grand total; H0041 through H0062 pair each base with its
                    ' computed amount, and H0061 and H0062 sum the two pairs.
                    strSQL += "," & CStr(見込納付額 + 欠損繰戻額控除額)

                    strSQL += "," & CStr(H11_0530)
                    strSQL += "," & CStr(H11_0531)
                    strSQL += "," & CStr(H8002_0525)
                    strSQL += "," & CStr(H11_0556)
                    strSQL += "," & CStr(H11_0530 + H8002_0525)
                    strSQL += "," & CStr(H11_0531 + H11_0556)

                    strSQL += "," & CStr(小計5051)
                    strSQL += "," & CStr(H8002_0522)
                    strSQL += "," & CStr(H8002_0523)
                    strSQL += "," & CStr(H11_0526)
                    ' H0131 sums the two bases of 小計5152 and H0132 is the subtotal itself; H0151
                    ' and H0152 do the same for 小計5354.
                    strSQL += "," & CStr(小計5051 + H8002_0523)
                    strSQL += "," & CStr(小計5152)

                    strSQL += "," & CStr(H11_0023)
                    strSQL += "," & CStr(H8002_0524)
                    strSQL += "," & CStr(H11_0023 + H8002_0526)
                    strSQL += "," & CStr(小計5354)

                    strSQL += "," & CStr(H8002_0526)
                    strSQL += "," & CStr(H11_0527)
                    strSQL += "," & CStr(H8002_0521_2)
                    ' H0302 is computed inline with the same 32% rounding and is not kept in any
                    ' variable.
                    strSQL += "," & CStr(cm.Round((H8002_0521_2 * 32) / 100, 0, MidpointRounding.AwayFromZero))
                    strSQL += "," & "0"
                    ' CDATE is Now converted to text in the current culture's format.
                    strSQL += ",'" & Now & "'"
                    strSQL += ");"

                    Call db.ExecuteSql(strSQL)

                Loop

            End If

            H11公集1 = True

        Catch ex As Exception
            Throw New Exception("H11公集1 " & ex.Message, ex)
        Finally
            ' The reader is disposed whether the loop completed or threw.
            If rd IsNot Nothing Then rd.Dispose()
        End Try
    End Function

    Public Function H81公集0() As Boolean
        H81公集0 = False
        Dim strSQL As String

        ' Removes every HENY091公 row for gﾈﾝﾄﾞ, of any TCD. Like H11公集1, it returns True or
        ' rethrows with its name prefixed.
        strSQL = "  Delete From HENY091公 as tb1 "
        strSQL += "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' "

        Try

            Call db.ExecuteSql(strSQL)

            H81公集0 = True

        Catch ex As Exception
            Throw New Exception("H81公集0 " & ex.Message, ex)
        End Try
    End Function


End Class
