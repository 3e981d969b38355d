' Rebuilds the HENY08WK work table and keeps the SEL flags of HENY08003A for one NENDO (gﾈﾝﾄﾞ) and
' one TCD (gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ), using SQL built as strings and run through db. H07更11 empties HENY08WK
' and refills it from HENY09F11, combining each DIV 1–30 row with its DIV+30 row. H07Z更24 counts
' those work rows per HCD to set SEL, so it depends on H07更11 having run first. H07Z更25 and
' H07Z更55 then delete the SEL = 1 rows, the latter together with matching HENY08001A rows.
Option Explicit On

Imports System.Web.UI
Imports SELNETIX.ClsReport_CRYSTAL
Imports SELNETIX.ClsCrystal.clsCrystal
Imports System.Runtime.InteropServices.Marshal

Partial Public Class ClsKousin

    'パラメータ取得用変数------------------------------------------------------

    ''' <summary>
    ''' H04計画データの選択フラグ更新
    ''' </summary>
    ''' <param name="gikbn1"></param>
    ''' <returns></returns>
    Public Function H07Z更24(gikbn1 As Integer) As Boolean

        H07Z更24 = False

        Dim odr As Odbc.OdbcDataReader = Nothing

        Dim Strsql As String = "select "
        Strsql &= " tb1.PKSEQ as tb1_PKSEQ"
        Strsql &= ",tb1.NENDO as tb1_NENDO"
        Strsql &= ",tb1.TCD as tb1_TCD"
        Strsql &= ",tb1.HCD as tb1_HCD"
        Strsql &= ",tb1.SEL as tb1_SEL"
        Strsql &= " from HENY08003A as tb1"
        Strsql &= "  where tb1.NENDO = "
        ' NENDO is compared as a quoted string, while TCD and HCD are inlined as bare numbers.
        Strsql &= " " & "'" & gﾈﾝﾄﾞ & "'" & " "
        Strsql &= " and "
        Strsql &= " tb1.TCD = "
        Strsql &= " " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " "
        ' gikbn1 picks the scope: 0 keeps only the HCD in gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, and 1 keeps every HCD
        ' whose 保険者マスタ row has SEL = 1. Any other value matches no row, so nothing is updated.
        Strsql &= " and " & " ((" & "tb1.HCD = " & " " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & " " & " and " & "  " & gikbn1.ToString & " = 0)"
        Strsql &= " or " & "( " & "(select SEL from 保険者マスタ where" & " " & " TCD = tb1.TCD " & " and " & " HCD = tb1.HCD)" & " " & " = 1 " & " and " & "  " & gikbn1.ToString & "= 1)) "

        Strsql &= " and "
        ' The numeric literals make this HCD 1 through 299.
        Strsql &= " tb1.HCD between 001 and 299 "
        Try

            odr = db.ExecuteSql2(Strsql)

            If odr.HasRows Then

                Do Until odr.Read() = False

                    Dim cnt As Decimal
                    ' Counts the HENY08WK rows that H07更11 wrote for this NENDO, TCD and HCD; the
                    ' count alone decides the flag below.
                    cnt = Refer2("HENY08WK", "count(NENDO) as cnt", "NENDO = '" & odr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & odr("tb1_TCD") & " And " & "HCD" & " = " & odr("tb1_HCD"), "")

                    Strsql = "UPDATE HENY08003A SET "
                    ' Fewer than 16 work rows sets SEL to 1, otherwise 0. For example, 12 rows
                    ' give SEL = 1, while 16 or 20 give SEL = 0.
                    Strsql &= " SEL =  " & If(cnt < 16, 1, 0)
                    ' PKSEQ pins the update to the row just read, and it runs while the reader is
                    ' still open.
                    Strsql += " where PKSEQ = " & odr("tb1_PKSEQ") & ";"
                    db.ExecuteSql(Strsql)

                Loop

            End If

            Return True

        Catch ex As Exception
            ' The original exception stays as the inner exception; only the method name is
            ' prefixed to the message.
            Throw New Exception("H07Z更24 " & ex.Message, ex)
        Finally
            ' Disposing in Finally closes the reader on both success and error.
            If odr IsNot Nothing Then odr.Dispose()
        End Try

        Return H07Z更24
    End Function


    ''' <summary>
    ''' H07Z更25　H05平均給付費テーブルのﾃﾞｰﾀを、削除する関数
    ''' </summary>
    ''' <returns></returns>
    Public Function H07Z更25() As Boolean

        H07Z更25 = False
        Dim Strsql As String

        Strsql = "  Delete From HENY08003A as tb1 "
        Strsql &= " where"
        Strsql &= " tb1.NENDO ='" & gﾈﾝﾄﾞ & "'"
        Strsql &= " and" & " tb1.TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ & ""
        ' There is no HCD or gikbn1 filter here, so every SEL = 1 row for the year and TCD goes.
        ' After H07Z更24 that means each HCD with fewer than 16 work rows.
        Strsql &= " and" & " tb1.SEL = 1"


        Try
            db.ExecuteSql(Strsql)

            Return True
        Catch ex As Exception
            Throw New Exception("H07Z更25 " & ex.Message, ex)
        End Try
        Return H07Z更25

    End Function

    '' <summary>
    '' H04計画データの保険者データにて選択フラグ="1"の場合にのみ、取込データの選択を有効にする
    '' </summary>
    '' <returns></returns>
    Public Function H07Z更55() As Boolean
        H07Z更55 = False

        Dim odr As Odbc.OdbcDataReader = Nothing
        Dim strsqlsel As String = ""
        Dim Strsql As String = ""


        Strsql = "select "
        Strsql = Strsql & " tb1.PKSEQ as tb1_PKSEQ"
        Strsql = Strsql & ",tb1.NENDO as tb1_NENDO"
        Strsql = Strsql & ",tb1.TCD as tb1_TCD"
        Strsql = Strsql & ",tb1.HCD as tb1_HCD"
        Strsql = Strsql & ",tb1.SEL as tb1_SEL"
        Strsql = Strsql & ",tb2.PKSEQ as tb2_PKSEQ"
        Strsql = Strsql & ",tb2.SEL as tb2_SEL"
        Strsql = Strsql & " from HENY08001A as tb1"
        ' Rows pair up on the full NENDO, TCD and HCD key, so each result row carries one
        ' HENY08001A row and one HENY08003A row.
        Strsql = Strsql & " inner join HENY08003A as tb2 on tb1.NENDO = tb2.NENDO and tb1.TCD = tb2.TCD and tb1.HCD = tb2.HCD"

        Strsql = Strsql & "  where tb1.NENDO = "
        Strsql = Strsql & " " & "'" & gﾈﾝﾄﾞ & "'" & " "
        Strsql = Strsql & " and "
        Strsql = Strsql & " tb1.TCD = "
        Strsql = Strsql & " " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " "
        Strsql = Strsql & " and " & " ((" & "tb1.HCD = " & " " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & " " & " and " & "  " & gikbn1.ToString & " = 0)"
        Strsql = Strsql & " or " & "( " & "(select SEL from 保険者マスタ where" & " " & " TCD = tb1.TCD " & " and " & " HCD = tb1.HCD)" & " " & " = 1 " & " and " & "  " & gikbn1.ToString & "= 1)) "

        Strsql = Strsql & " and "
        Strsql = Strsql & " tb1.HCD between 001 and 299 "
        Strsql = Strsql & ";"

        Try

            odr = db.ExecuteSql2(Strsql)

            If odr.HasRows Then

                Do Until odr.Read() = False

                    ' Both flags must be 1, and VB's And evaluates both sides. A row with either
                    ' SEL at 0 is left untouched.
                    If odr("tb1_SEL") = 1 And odr("tb2_SEL") = 1 Then

                        ' The two deletes are sent as one batch, so the HENY08001A row and its
                        ' HENY08003A partner go together.
                        Strsqlsel = " Delete From HENY08001A Where PKSEQ = " & odr("tb1_PKSEQ") & ";"
                        Strsqlsel &= " Delete From HENY08003A Where PKSEQ = " & odr("tb2_PKSEQ") & ";"

                        db.ExecuteSql(Strsqlsel)

                    End If

                Loop
            End If

            Return True

        Catch ex As Exception
            Throw New Exception("H07Z更55 " & ex.Message, ex)
        Finally
            If odr IsNot Nothing Then odr.Dispose()
        End Try

        Return H07Z更55
    End Function

    ''' <summary>
    ''' 審査月・契約月のデータを事前に取り込む為の作成更新関数
    ''' </summary>
    ''' <returns></returns>
    Function H07更11(gikbn1 As Integer) As Boolean

        H07更11 = False
        Dim odr As Odbc.OdbcDataReader = Nothing

        ' The whole work table is cleared before refilling. This runs outside the Try, so an error
        ' here reaches the caller without the method-name prefix.
        db.ExecuteSql("Delete From HENY08WK")
        Dim Strsql As String = "Select "
        Strsql &= " tb1.NENDO As tb1_NENDO"
        Strsql &= ",tb1.TUKI As tb1_TUKI"
        Strsql &= ",tb1.TCD As tb1_TCD"
        Strsql &= ",tb1.HCD As tb1_HCD"
        Strsql &= ",tb1.DIV As tb1_DIV"
        Strsql &= ",tb1.CHKKEY As tb1_CHKKEY"
        Strsql &= ",tb1.H0001 As tb1_H0001"
        Strsql &= ",tb1.H0002 As tb1_H0002"
        Strsql &= ",tb1.H0003 As tb1_H0003"
        Strsql &= ",tb1.H0004 As tb1_H0004"
        Strsql &= ",tb1.H0010 As tb1_H0010" '給付費総額
        Strsql &= ",tb1.H0011 As tb1_H0011" '給付費請求額
        Strsql &= ",tb1.H0014 As tb1_H0014"
        Strsql &= ",tb1.H0017 As tb1_H0017"

        Strsql &= " from HENY09F11 As tb1"

        Strsql &= "  where tb1.NENDO = "
        Strsql &= " " & "'" & gﾈﾝﾄﾞ & "'" & " "
        Strsql &= " and "
        Strsql &= " tb1.TCD = "
        Strsql &= " " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " "
        Strsql &= " and " & " ((" & "tb1.HCD = " & " " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & " " & " and " & "  " & gikbn1.ToString & " = 0)"
        Strsql &= " or " & "( " & "(select SEL from 保険者マスタ where" & " " & " TCD = tb1.TCD " & " and " & " HCD = tb1.HCD)" & " " & " = 1 " & " and " & "  " & gikbn1.ToString & "= 1)) "

        ' Rows with an empty H0010 are skipped.
        Strsql &= " and  tb1.H0010<>''"
        Strsql &= "  and " & " tb1.HCD between 001 and 299 "
        ' Only DIV 1–30 rows are read directly; their DIV+30 partners are reached through the
        ' subquery and Refer2 below.
        Strsql &= " and " & " tb1.DIV between 01 and 30 "
        ' A row passes when its own H0011 or its DIV+30 partner's H0011 is nonzero. For example,
        ' DIV 5 with H0011 = 0 still passes if DIV 35 has H0011 = 300.
        Strsql &= " and " & " (tb1.H0011<>0 or ( " & "(select H0011 from HENY09F11 where" & " " & " NENDO = tb1.NENDO " & " and " & " TCD = tb1.TCD " & " and " & " HCD = tb1.HCD " & " and " & " DIV = tb1.DIV+30)" & " " & "<>0)) "

        Try
            odr = db.ExecuteSql2(Strsql)

            Dim LSQL As String

            If odr.HasRows Then

                Do Until odr.Read() = False

                    LSQL = "insert into HENY08WK("
                    LSQL &= "  NENDO"
                    LSQL &= " ,TUKI"
                    LSQL &= " ,TCD"
                    LSQL &= " ,HCD"
                    LSQL &= " ,DIV"
                    LSQL &= " ,CHKKEY"
                    LSQL &= " ,H0001"
                    LSQL &= " ,H0002"
                    LSQL &= " ,H0003"
                    LSQL &= " ,H0004"
                    LSQL &= " ,H0040" '給付費請求額
                    LSQL &= " ,H0042"
                    LSQL &= " ,H0043"
                    LSQL &= " ,H0044"
                    LSQL &= " ,H0045"
                    LSQL &= " ,H0047"
                    LSQL &= " ,H0048"

                    LSQL &= ")"
                    LSQL &= " values("
                    ' Values follow the column list by position, so the count and order here must
                    ' match the list above.
                    LSQL += " " & "'" & odr("tb1_NENDO") & "'"

                    ' TUKI is left null for every row inserted here.
                    LSQL &= "," & "null"
                    LSQL &= "," & odr("tb1_TCD").ToString
                    LSQL &= "," & odr("tb1_HCD").ToString
                    LSQL += "," & "'" & odr("tb1_DIV") & "'"

                    ' Doubling single quotes keeps text values from ending the SQL literal early;
                    ' & "" turns a null field into an empty string first.
                    LSQL += "," & "'" & Replace(odr("tb1_CHKKEY") & "", "'", "''") & "'" 'チェックキー

                    LSQL += "," & "'" & Replace(odr("tb1_H0001") & "", "'", "''") & "'"
                    LSQL += "," & "'" & Replace(odr("tb1_H0002") & "", "'", "''") & "'"
                    LSQL += "," & "'" & Replace(odr("tb1_H0003") & "", "'", "''") & "'"
                    LSQL += "," & "'" & Replace(odr("tb1_H0004") & "", "'", "''") & "'"
                    ' By position, H0010 fills the H0040 column.
                    LSQL += "," & "'" & Replace(odr("tb1_H0010") & "", "'", "''") & "'"

                    ' This fills H0042 with H0011 - H0014 of this row plus the same difference
                    ' from its DIV+30 partner via Refer2. For example, 1000 - 200 plus 300 - 50
                    ' gives 1050.
                    LSQL += "," & odr("tb1_H0011") - odr("tb1_H0014") + Refer2("HENY09F11", "H0011-H0014", "NENDO = '" & odr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & odr("tb1_TCD") & " And " & "HCD" & " = " & odr("tb1_HCD") & " And " & "DIV" & " = " & odr("tb1_DIV") + 30, "") + 0
                    ' H0043 through H0045 are set to zero.
                    LSQL &= "," & "0"
                    LSQL &= "," & "0"
                    LSQL &= "," & "0"
                    ' H0017 goes into H0047 as a quoted value, and H0048 gets zero next.
                    LSQL += "," & "'" & odr("tb1_H0017") + 0 & "'"
                    LSQL &= "," & "0"
                    LSQL &= ");"
                    db.ExecuteSql(LSQL)
                Loop
            End If

            ' True is returned only after every selected row has been inserted.
            Return True

        Catch ex As Exception
            Throw New Exception("H07更11 " & ex.Message, ex)
        Finally
            If odr IsNot Nothing Then odr.Dispose()
        End Try

        Return H07更11
    End Function

End Class
