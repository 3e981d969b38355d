' Fills in derived columns of HENY09F11 for the rows matching the current year and the two global
' numbers. For each row, DIV chooses a CD1nn or CD2nn column of 地単コード, which gives a code. The
' code is written whole to H0001 and in three two-character parts to H0002–H0004. The code also
' selects an adjustment rate from 附表事業名, which goes into H0017 rounded to four places. Each row is
' updated by its PKSEQ while the reader is still open.
Option Explicit On
Imports System
Imports System.Data.Odbc
Imports System.Web
Imports Microsoft.VisualBasic


Partial Public Class ClsKousin


    Public Function H081F更T() As Boolean

        Dim dr As OdbcDataReader = Nothing
        Dim K_SQL As String
        Dim UP_SQL As String


        ' The function either returns True or throws, because the Catch block rethrows rather than
        ' returning this False.
        H081F更T = False

        K_SQL = "select "
        K_SQL &= " tb1.PKSEQ as tb1_PKSEQ"
        K_SQL &= ",tb1.H0001 as tb1_H0001"
        K_SQL &= ",tb1.DIV as tb1_DIV"
        K_SQL &= ",tb1.NENDO as tb1_NENDO"
        K_SQL &= ",tb1.TCD as tb1_TCD"
        K_SQL &= ",tb1.HCD as tb1_HCD"
        K_SQL &= ",tb1.H0002 as tb1_H0002"
        K_SQL &= ",tb1.H0003 as tb1_H0003"
        K_SQL &= ",tb1.H0004 as tb1_H0004"
        K_SQL &= ",tb1.H0017 as tb1_H0017"
        K_SQL &= " from HENY09F11 as tb1"
        ' NENDO is compared as a quoted string, while TCD and HCD are put in unquoted, so those
        ' two globals must hold numbers.
        K_SQL &= "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' " _
               & " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() _
               & "  and  tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString()

        Try

            dr = db.ExecuteSql2(K_SQL)

            ' When no rows match, nothing is updated and the function still returns True.
            If dr.HasRows Then

                Do While dr.Read()

                    ' This is declared inside the loop, so each row starts with its own value. For
                    ' example, DIV "47" falls in the 46–60 band and reads column CD202, and DIV
                    ' "07" reads CD107. Every lookup adds the row's NENDO, TCD and HCD to the
                    ' fixed HJKBN = 1 and DIV = 1 conditions and passes "" as the fallback.
                    Dim WK_MADO As String

                    ' DIV is tested against two-digit string bounds in four bands. 01-15 and 31-45
                    ' read CD1nn, and 16-30 and 46-60 read CD2nn, where nn is DIV minus 00, 15, 30
                    ' or 45 (one below the band's lower edge). Any other DIV gives an empty code.
                    WK_MADO = If(dr("tb1_DIV") >= "01" And dr("tb1_DIV") <= "15" = True, Refer("地単コード", "CD1" & Format(dr("tb1_DIV") - 0, "00"), "NENDO" & " = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD") & " And " & "HJKBN" & " = " & "1" & " And " & "DIV" & " = " & "1", ""), If(dr("tb1_DIV") >= "16" And dr("tb1_DIV") <= "30" = True, Refer("地単コード", "CD2" & Format(dr("tb1_DIV") - 15, "00"), "NENDO" & " = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD") & " And " & "HJKBN" & " = " & "1" & " And " & "DIV" & " = " & "1", ""), If(dr("tb1_DIV") >= "31" And dr("tb1_DIV") <= "45" = True, Refer("地単コード", "CD1" & Format(dr("tb1_DIV") - 30, "00"), "NENDO" & " = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD") & " And " & "HJKBN" & " = " & "1" & " And " & "DIV" & " = " & "1", ""), If(dr("tb1_DIV") >= "46" And dr("tb1_DIV") <= "60" = True, Refer("地単コード", "CD2" & Format(dr("tb1_DIV") - 45, "00"), "NENDO" & " = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD") & " And " & "HJKBN" & " = " & "1" & " And " & "DIV" & " = " & "1", ""), ""))))

                    ' H0001 runs the same band choice and lookup again rather than reusing
                    ' WK_MADO, so it gets the same code as the split parts only if both lookups
                    ' agree.
                    UP_SQL = "UPDATE HENY09F11 SET "

                    UP_SQL &= " H0001 =  '" & If(dr("tb1_DIV") >= "01" And dr("tb1_DIV") <= "15" = True, Refer("地単コード", "CD1" & Format(dr("tb1_DIV") - 0, "00"), "NENDO" & " = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD") & " And " & "HJKBN" & " = " & "1" & " And " & "DIV" & " = " & "1", ""), If(dr("tb1_DIV") >= "16" And dr("tb1_DIV") <= "30" = True, Refer("地単コード", "CD2" & Format(dr("tb1_DIV") - 15, "00"), "NENDO" & " = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD") & " And " & "HJKBN" & " = " & "1" & " And " & "DIV" & " = " & "1", ""), If(dr("tb1_DIV") >= "31" And dr("tb1_DIV") <= "45" = True, Refer("地単コード", "CD1" & Format(dr("tb1_DIV") - 30, "00"), "NENDO" & " = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD") & " And " & "HJKBN" & " = " & "1" & " And " & "DIV" & " = " & "1", ""), If(dr("tb1_DIV") >= "46" And dr("tb1_DIV") <= "60" = True, Refer("地単コード", "CD2" & Format(dr("tb1_DIV") - 45, "00"), "NENDO" & " = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD") & " And " & "HJKBN" & " = " & "1" & " And " & "DIV" & " = " & "1", ""), "")))) & "'"
                    ' The parts are cut from the first character: for "123456" they are "12", "34"
                    ' and "56". An empty or shorter code gives empty or shorter parts.
                    UP_SQL &= ",H0002 =  '" & Mid(WK_MADO, 1, 2) & "'"
                    UP_SQL &= ",H0003 =  '" & Mid(WK_MADO, 3, 2) & "'"
                    UP_SQL &= ",H0004 =  '" & Mid(WK_MADO, 5, 2) & "'"
                    ' The rate comes from 附表事業名 under 区分 = 1 for this row's year and code. It is
                    ' passed on for rounding to four places, with midpoint cases going to the even
                    ' digit.
                    UP_SQL &= ",H0017 =  " & cm.Round(Refer2("附表事業名", "調整率", "NENDO" & " = '" & dr("tb1_NENDO") & "'" & " And " & "区分" & " = " & "1" & " And " & "CD" & " = " & "'" & WK_MADO & "'", ""), 4, MidpointRounding.ToEven)
                    ' The key is added to the update unquoted, and each matched row gets its own
                    ' statement.
                    UP_SQL = UP_SQL + " where PKSEQ = " & dr("tb1_PKSEQ") & ";"
                    db.ExecuteSql(UP_SQL)
                Loop

            End If

            H081F更T = True

            ' Leaving here still runs the Finally block, so the reader is disposed on success as
            ' well.
            Exit Function

        Catch ex As Exception
            ' The method name is prefixed to the message and the original exception is kept as the
            ' inner exception.
            Throw New Exception("H081F更T " & ex.Message, ex)
        Finally

            ' The reader is Nothing if the query call threw before returning one.
            If dr IsNot Nothing Then
                dr.Dispose()
            End If

        End Try

    End Function

End Class
