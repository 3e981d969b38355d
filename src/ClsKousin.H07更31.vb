' Rebuilds the work table HENY08WK from HENY09F31 rows for one year and one TCD, selected by the
' gikbn1 mode. The table is emptied first, then each qualifying row is read and copied in with one
' insert per row. The copied amount is H0011 minus H0014 plus the same figure looked up through
' Refer2 on the row whose DIV is 18 higher. The function returns True or throws; it never returns
' False.
Option Strict Off
Imports System.Data.Odbc
Imports System.Web


Partial Public Class ClsKousin

    ''' <summary>
    ''' gikbn1 picks the HCD filter: 0 keeps only the row whose HCD equals gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, and 1 keeps
    ''' rows whose 保険者マスタ SEL is 1. Any other value matches neither branch, so nothing is inserted.
    ''' </summary>
    Public Function H07更31(ByVal gikbn1 As Integer) As Boolean
        Dim dr As OdbcDataReader = Nothing
        ' This stays False only on paths that throw, so a returned value is always True.
        Dim rtn As Boolean = False

        'ﾌｧｲﾙ削除
        db.ExecuteSql("Delete From HENY08WK")

        'データ読込
        Dim sql As String = ""
        sql &= "select "
        sql &= " tb1.NENDO as tb1_NENDO"
        sql &= ",tb1.TUKI as tb1_TUKI"
        sql &= ",tb1.TCD as tb1_TCD"
        sql &= ",tb1.HCD as tb1_HCD"
        sql &= ",tb1.DIV as tb1_DIV"
        sql &= ",tb1.CHKKEY as tb1_CHKKEY"
        sql &= ",tb1.H0001 as tb1_H0001"
        sql &= ",tb1.H0002 as tb1_H0002"
        sql &= ",tb1.H0003 as tb1_H0003"
        sql &= ",tb1.H0004 as tb1_H0004"
        sql &= ",tb1.H0010 as tb1_H0010"
        sql &= ",tb1.H0011 as tb1_H0011"
        sql &= ",tb1.H0014 as tb1_H0014"
        sql &= ",tb1.H0017 as tb1_H0017"

        sql &= " from HENY09F31 as tb1"
        sql &= "  where tb1.NENDO = " & " '" & gﾈﾝﾄﾞ & "'"
        sql &= "  and  tb1.TCD =  " & Me.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString()
        sql &= "  and  ((tb1.HCD =  " & Me.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString()
        ' gikbn1 is written into the SQL as a literal, so only one side of the OR can hold for a
        ' given call.
        sql &= "  and   " & gikbn1.ToString() & " = 0) or ( (select SEL from 保険者マスタ where "
        sql &= " TCD = tb1.TCD "
        sql &= " and  HCD = tb1.HCD) "
        sql &= " = 1  and   " & gikbn1.ToString() & "= 1)) "
        sql &= " and " & " tb1.H0010<>''"
        sql &= "  and  tb1.HCD between 001 and 299"
        ' DIV 01–18 are the base rows, and each pairs with DIV+18 (19–36) in the subquery below.
        ' For example, DIV 5 checks DIV 23.
        sql &= "  and  tb1.DIV between 01 and 18"
        ' A base row is kept when its own H0011 is nonzero or its paired row's H0011 is nonzero,
        ' so a row with zero H0011 can still be copied.
        sql &= "  and " & " (tb1.H0011<>0 or ( (select H0011 from HENY09F31 where "
        sql &= " NENDO = tb1.NENDO "
        sql &= " and  TCD = tb1.TCD "
        sql &= " and  HCD = tb1.HCD "
        sql &= " and  DIV = tb1.DIV+18)"
        sql &= " <>0)) "
        Try
            dr = db.ExecuteSql2(sql)
            If dr.HasRows Then
                Dim sqlINS As String
                While dr.Read
                    'ﾃﾞｰﾀの追加
                    sqlINS = "insert into HENY08WK("
                    sqlINS &= "  NENDO"
                    sqlINS &= " ,TUKI"
                    sqlINS &= " ,TCD"
                    sqlINS &= " ,HCD"
                    sqlINS &= " ,DIV"
                    sqlINS &= " ,CHKKEY"
                    sqlINS &= " ,H0001"
                    sqlINS &= " ,H0002"
                    sqlINS &= " ,H0003"
                    sqlINS &= " ,H0004"
                    sqlINS &= " ,H0040"
                    sqlINS &= " ,H0042"
                    sqlINS &= " ,H0043"
                    sqlINS &= " ,H0044"
                    sqlINS &= " ,H0045"
                    sqlINS &= " ,H0047"
                    sqlINS &= " ,H0048"
                    sqlINS &= ")"
                    sqlINS &= " values("

                    sqlINS &= " '" & dr("tb1_NENDO") & "'"
                    ' TUKI is always stored as null; the selected tb1_TUKI is not used.
                    sqlINS &= ",null"
                    sqlINS &= "," & dr("tb1_TCD").ToString
                    sqlINS &= "," & dr("tb1_HCD").ToString
                    sqlINS &= ",'" & dr("tb1_DIV") & "'"
                    sqlINS &= ",'" & dr("tb1_CHKKEY") & "'"
                    sqlINS &= ",'" & dr("tb1_H0001").ToString.Replace("'", "''") & "'"                     'H04000
                    sqlINS &= ",'" & dr("tb1_H0002").ToString.Replace("'", "''") & "'"                        'H02000
                    sqlINS &= ",'" & dr("tb1_H0003").ToString.Replace("'", "''") & "'"                                'H03000
                    sqlINS &= ",'" & dr("tb1_H0004").ToString.Replace("'", "''") & "'"                                    'H04000
                    sqlINS &= ",'" & dr("tb1_H0010").ToString.Replace("'", "''") & "'"                                         '40
                    ' With H0011=500 and H0014=100, this gives 400 plus the Refer2 result for the
                    ' DIV+18 row, with "" passed as Refer2's last argument. Option Strict Off lets
                    ' the Object values be subtracted and added with late binding.
                    sqlINS &= "," & (dr("tb1_H0011") - dr("tb1_H0014")) _
                              + Refer2("HENY09F31",
                                       "H0011-H0014", "NENDO = '" & dr("tb1_NENDO") _
                                       & "'" & " And " & "TCD" _
                                       & " = " & dr("tb1_TCD") _
                                       & " And " & "HCD" _
                                       & " = " & dr("tb1_HCD") _
                                       & " And " & "DIV" _
                                       & " = " & (dr("tb1_DIV") + 18), "") + 0
                    ' H0043, H0044, H0045 and H0048 are inserted as fixed zeros, and H0047 takes
                    ' H0017.
                    sqlINS &= ",0" '移動者

                    sqlINS &= ",0" '後期
                    sqlINS &= ",0" '現年
                    sqlINS &= ",'" & (dr("tb1_H0017") + 0) & "'"                             '66 min0
                    sqlINS &= ",0" '収納すべき金額の合計

                    sqlINS &= ");"
                    db.ExecuteSql(sqlINS)

                End While

            End If
            rtn = True
        Catch ex As Exception
            ' The method name is prefixed to the message and the original exception is kept as the
            ' inner exception.
            Throw New Exception("H07更31 " & ex.Message, ex)
        Finally
            ' The reader is disposed whether the loop finishes or throws.
            If dr IsNot Nothing Then dr.Dispose()
        End Try

        Return rtn
    End Function

End Class
