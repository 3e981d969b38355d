' Recomputes summary columns of table HENY012 for the rows chosen by the public filter fields and
' writes each row back by its key. A caller gives a connection, either by passing an existing
' wrapper to the constructor or by calling Open, then calls H0102更, then Close. Each row's four
' other/own column pairs are summed and split into one-sided differences, while some columns are
' filled from Refer2 lookups keyed on the row's NENDO, TCD and HCD. Option Strict Off allows the
' late-bound calls on db, which is declared as Object.
Option Strict Off
Option Explicit On

Imports System.Data.Odbc
Imports Microsoft.VisualBasic

Partial Public Class ClsKousin
    ''' <summary>
    ''' Together with gﾈﾝﾄﾞ and gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, this is read only when H0102更 builds its WHERE clause,
    ''' so it must be set before that call.
    ''' </summary>
    Public gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As Integer
    Public gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As Integer
    Public gﾈﾝｹﾞﾂ As Date
    Public gﾈﾝﾄﾞ As Date
    Public gdiv As Integer
    ''' <summary>
    ''' Inside H0102更 this field is hidden by the parameter of the same name, so the query uses the
    ''' argument and not this field.
    ''' </summary>
    Public gikbn1 As Integer
    Dim gchkkey As String
    Dim cm As New ClsCommon
    ''' <summary>
    ''' Holds either an OdbcDbIf or an OdbcDbIf2; every call on it is resolved at run time.
    ''' </summary>
    Dim db As Object
    ''' <summary>
    ''' Picks the wrapper that Open creates and whether Close disposes it, so it must be set before
    ''' Open is called.
    ''' </summary>
    Public gBack As Boolean = False
    Private ConFlg As Boolean = False

    ''' <summary>
    ''' コンストラクタ
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()

    End Sub

    ''' <summary>
    ''' コンストラクタ
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New(ByVal _db As OdbcDbIf)
        ' A wrapper that is passed in is used as it is, with no connect call. Passing Nothing
        ' makes the constructor call Open, and gBack is still False then, so an OdbcDbIf is
        ' created.
        If _db IsNot Nothing Then
            db = _db
            ConFlg = True
        Else
            Open()
        End If
    End Sub


    ''' <summary>
    ''' DB接続
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Open() As Boolean

        ' Each call puts a new wrapper in db, replacing whatever object was held before.
        If gBack Then
            db = New OdbcDbIf2
        Else
            db = New OdbcDbIf
        End If

        Dim rtn As Boolean = False
        Try
            ' A failure is rethrown with an "Open " prefix and the original exception as inner, so
            ' this method either returns True or throws.
            db.Connect()
            ConFlg = True
            rtn = True

        Catch ex As Exception
            Throw New Exception("Open " & ex.Message, ex)
        End Try

        Return rtn
    End Function

    ''' <summary>
    ''' DB接続
    ''' </summary>
    ''' <param name="pDsn"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Open(ByVal pDsn As String) As Boolean

        If gBack Then
            db = New OdbcDbIf2
        Else
            db = New OdbcDbIf
        End If

        Dim rtn As Boolean = False
        Try
            ' Works like Open() but hands the given DSN to the wrapper's Connect.
            db.Connect(pDsn)
            ConFlg = True
            rtn = True

        Catch ex As Exception
            Throw New Exception("Open " & ex.Message, ex)
        End Try

        Return rtn
    End Function


    ''' <summary>
    ''' DB切断
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Close() As Boolean
        Dim rtn As Boolean = False
        Try
            ' If Open was never called and no wrapper was passed in, db is Nothing here and the
            ' late-bound call throws, which is wrapped as "Close ...". When gBack is True the
            ' wrapper is disconnected but not disposed.
            db.Disconnect()
            If gBack = False Then
                db.Dispose()
            End If
            ConFlg = False
            rtn = True

        Catch ex As Exception
            Throw New Exception("Close " & ex.Message, ex)
        End Try

        Return rtn
    End Function


    ''' <summary>
    ''' 保険者更新
    ''' </summary>
    ''' <param name="gikbn1"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function H0102更(gikbn1 As Integer) As Boolean

        Dim dr As OdbcDataReader = Nothing
        Dim rtn As Boolean = False
        Dim sql As String

        ' Reads every needed column from HENY012, with aliases prefixed tb1_ that the loop uses to
        ' index the reader.
        sql = "select "
        sql = sql + " tb1.PKSEQ as tb1_PKSEQ"
        sql = sql + ",tb1.NENDO as tb1_NENDO"
        sql = sql + ",tb1.TUKI as tb1_TUKI"
        sql = sql + ",tb1.TCD as tb1_TCD"
        sql = sql + ",tb1.HCD as tb1_HCD"
        sql = sql + ",tb1.DIV as tb1_DIV"
        sql = sql + ",tb1.CHKKEY as tb1_CHKKEY"
        sql = sql + ",tb1.H0061 as tb1_H0061"
        sql = sql + ",tb1.H0063 as tb1_H0063"
        sql = sql + ",tb1.H0064 as tb1_H0064"
        sql = sql + ",tb1.H0065 as tb1_H0065"
        sql = sql + ",tb1.H0066 as tb1_H0066"
        sql = sql + ",tb1.H0071 as tb1_H0071"
        sql = sql + ",tb1.H0072 as tb1_H0072"
        sql = sql + ",tb1.H0073 as tb1_H0073"
        sql = sql + ",tb1.H0074 as tb1_H0074"
        sql = sql + ",tb1.H0075 as tb1_H0075"
        sql = sql + ",tb1.H0081 as tb1_H0081"
        sql = sql + ",tb1.H0082 as tb1_H0082"
        sql = sql + ",tb1.H0083 as tb1_H0083"
        sql = sql + ",tb1.H0084 as tb1_H0084"
        sql = sql + ",tb1.H0085 as tb1_H0085"

        sql = sql + ",tb1.H0121 as tb1_H0121"
        sql = sql + ",tb1.H0122 as tb1_H0122"
        sql = sql + ",tb1.H0123 as tb1_H0123"
        sql = sql + ",tb1.H0124 as tb1_H0124"
        sql = sql + ",tb1.H0125 as tb1_H0125"

        sql = sql + ",tb1.H0141 as tb1_H0141"
        sql = sql + ",tb1.H0142 as tb1_H0142"
        sql = sql + ",tb1.H0143 as tb1_H0143"
        sql = sql + ",tb1.H0144 as tb1_H0144"
        sql = sql + ",tb1.H0145 as tb1_H0145"

        sql = sql + ",tb1.H0171 as tb1_H0171"
        sql = sql + ",tb1.H0172 as tb1_H0172"
        sql = sql + ",tb1.H0173 as tb1_H0173"
        sql = sql + ",tb1.H0174 as tb1_H0174"
        sql = sql + ",tb1.H0175 as tb1_H0175"

        sql = sql + " from HENY012 as tb1"
        ' The Date field is turned into text by VB's implicit conversion before it goes into the
        ' quoted literal.
        sql = sql + "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' "
        sql = sql + " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString
        sql = sql + "  and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString
        ' The gikbn1 argument picks the mode. With 0, only the row whose HCD equals gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
        ' matches. With 1, every row whose 保険者マスタ entry has SEL = 1 matches. Any other value makes
        ' both branches false, so no row matches.
        sql = sql + "  and   " & gikbn1.ToString & " = 0)"
        sql = sql + " or ( (select SEL from 保険者マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD)  = 1 "
        sql = sql + " and   " & gikbn1.ToString & "= 1))"
        ' In both modes HCD must lie from 300 to 887, both ends included.
        sql = sql + "  and  tb1.HCD between 300 and 887 "

        Try
            ' The reader is walked one row at a time while updates are sent through the same db
            ' object.
            dr = db.ExecuteSql2(sql)

            If dr.HasRows = True Then
                Do Until dr.Read = False

                    ' Each value is implicitly converted to Decimal. A DBNull in any of these
                    ' columns makes the conversion throw, and the whole run ends through the
                    ' Catch.
                    Dim tb1_Add1 As Decimal = dr("tb1_H0081") '保険者+厚生労働省-他計
                    Dim tb1_Val1 As Decimal = dr("tb1_H0082") '保険者+厚生労働省-自計
                    Dim tb1_Val2 As Decimal = dr("tb1_H0083") '保険者+厚生労働省-総計
                    Dim tb1_Val21 As Decimal = dr("tb1_H0121") '保険者+全て-他計
                    Dim tb1_Val22 As Decimal = dr("tb1_H0122") '保険者+全て-自計
                    Dim tb1_Val23 As Decimal = dr("tb1_H0123") '保険者+全て-総計
                    Dim tb1_Val31 As Decimal = dr("tb1_H0141") '保険者+その他-他計
                    Dim tb1_Val32 As Decimal = dr("tb1_H0142") '保険者+その他-自計
                    Dim tb1_Val33 As Decimal = dr("tb1_H0143") '保険者+その他-総計
                    Dim tb1_Val4 As Decimal = dr("tb1_H0171") '保険者+生保-他計
                    Dim tb1_Val5 As Decimal = dr("tb1_H0172") '保険者+生保-自計
                    Dim tb1_Val6 As Decimal = dr("tb1_H0173") '保険者+生保-総計

                    Dim tb1_Val81 As Decimal
                    Dim tb1_Val82 As Decimal
                    ' Each pair splits a difference into two non-negative parts. For example,
                    ' H0081=500 and H0082=300 give Val81=200 and Val82=0; swapping the values
                    ' gives 0 and 200, and equal values give 0 for both.
                    If tb1_Add1 > tb1_Val1 Then
                        tb1_Val81 = tb1_Add1 - tb1_Val1
                    Else
                        tb1_Val81 = 0
                    End If
                    If tb1_Val1 > tb1_Add1 Then
                        tb1_Val82 = tb1_Val1 - tb1_Add1
                    Else
                        tb1_Val82 = 0
                    End If

                    Dim tb1_Val84 As Decimal
                    Dim tb1_Val85 As Decimal
                    If tb1_Val21 > tb1_Val22 Then
                        tb1_Val84 = tb1_Val21 - tb1_Val22
                    Else
                        tb1_Val84 = 0
                    End If
                    If tb1_Val22 > tb1_Val21 Then
                        tb1_Val85 = tb1_Val22 - tb1_Val21
                    Else
                        tb1_Val85 = 0
                    End If

                    Dim tb1_Val87 As Decimal
                    Dim tb1_Val88 As Decimal
                    If tb1_Val31 > tb1_Val32 Then
                        tb1_Val87 = tb1_Val31 - tb1_Val32
                    Else
                        tb1_Val87 = 0
                    End If
                    If tb1_Val32 > tb1_Val31 Then
                        tb1_Val88 = tb1_Val32 - tb1_Val31
                    Else
                        tb1_Val88 = 0
                    End If
                    Dim tb1_Val90 As Decimal
                    Dim tb1_Val91 As Decimal
                    If tb1_Val4 > tb1_Val5 Then
                        tb1_Val90 = tb1_Val4 - tb1_Val5
                    Else
                        tb1_Val90 = 0
                    End If
                    If tb1_Val5 > tb1_Val4 Then
                        tb1_Val91 = tb1_Val5 - tb1_Val4
                    Else
                        tb1_Val91 = 0
                    End If

                    sql = ""
                    sql = sql & "UPDATE HENY012 SET "
                    ' The lookup key comes from the current row, not from the filter fields.
                    ' Whatever Refer2 returns is placed directly into the SQL text.
                    sql = sql & " H0061 =  " & Refer2("HENY111", "H0535", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "") + Refer2("HENY112", "H0535", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    sql = sql & ",H0063 =  " & Refer2("HENY08032", "H5311+H5312", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    sql = sql & ",H0064 =  " & Refer2("HENY08032", "H5271+H5272", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    sql = sql & ",H0065 =  " & Refer2("HENY111", "H0073", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    sql = sql & ",H0066 =  " & Refer2("HENY08032", "H5531", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    ' In VB, + binds tighter than &, so the four Decimals are added before the
                    ' result is appended. H0071 to H0073 sum the four groups' other, own and total
                    ' columns.
                    sql = sql & ",H0071 =  " & tb1_Add1 + tb1_Val31 + tb1_Val21 + tb1_Val4
                    sql = sql & ",H0072 =  " & tb1_Val1 + tb1_Val32 + tb1_Val22 + tb1_Val5
                    sql = sql & ",H0073 =  " & tb1_Val2 + tb1_Val33 + tb1_Val23 + tb1_Val6
                    ' H0074 and H0075 sum the one-sided differences of the four groups. For
                    ' example, Val81=200, Val84=50 and Val87=Val90=0 give H0074 = 250.
                    sql = sql & ",H0074 =  " & tb1_Val81 + tb1_Val87 + tb1_Val84 + tb1_Val90
                    sql = sql & ",H0075 =  " & tb1_Val82 + tb1_Val88 + tb1_Val85 + tb1_Val91
                    ' The per-group differences are also stored in the matching column of each
                    ' group.
                    sql = sql & ",H0084 =  " & tb1_Val81
                    sql = sql & ",H0085 =  " & tb1_Val82
                    sql = sql & ",H0124 =  " & tb1_Val84
                    sql = sql & ",H0125 =  " & tb1_Val85
                    sql = sql & ",H0144 =  " & tb1_Val87
                    sql = sql & ",H0145 =  " & tb1_Val88
                    sql = sql & ",H0174 =  " & tb1_Val90
                    sql = sql & ",H0175 =  " & tb1_Val91
                    ' Each update changes exactly the read row, found by PKSEQ, and one statement
                    ' runs per row.
                    sql = sql & " where PKSEQ = " & dr("tb1_PKSEQ") & ";"

                    db.ExecuteSql(sql)

                Loop
            End If

            ' This is reached with True even when no row matched, because an empty result just
            ' skips the loop.
            rtn = True

        Catch ex As Exception
            ' The method name is prefixed to the message so the caller can tell which step failed,
            ' and the original exception is kept as inner.
            Throw New Exception("H0102更 " & ex.Message, ex)
        Finally
            ' The reader is disposed whether the loop finishes or throws.
            If dr IsNot Nothing Then
                dr.Dispose()
            End If
        End Try

        Return rtn
    End Function

End Class
