' Builds a yearly summary row in the ODBC table HENY01公 from public selection fields. Open, or a
' db passed to the constructor, supplies the connection. Open picks OdbcDbIf2 when gBack is True
' and OdbcDbIf otherwise, and Close disposes it only when gBack is False. H01公集0 deletes every row
' for fiscal year gﾈﾝﾄﾞ. H01公集1 then inserts one aggregate row (HCD 999) for prefecture
' gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, so calling them in that order keeps a rerun from leaving an earlier row beside
' the new one.
Imports System.Data.Odbc

Partial Public Class ClsSum
    Public gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As Integer
    Public gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As Integer
    Public gﾈﾝｹﾞﾂ As Date
    ''' <summary>
    ''' Concatenated straight into SQL text as its default string form, so the NENDO comparisons
    ''' depend on the current culture's date format.
    ''' </summary>
    Public gﾈﾝﾄﾞ As Date
    Public gdiv As Integer
    ''' <summary>
    ''' Must be set before Open, because it is read only when the db object is created and again in
    ''' Close.
    ''' </summary>
    Public gBack As Boolean = False
    Dim gchkkey As String
    Dim cm As New ClsCommon

    ''' <summary>
    ''' Lets another instance hand over or take this object's connection instead of opening a second
    ''' one.
    ''' </summary>
    Public Property DbIf() As OdbcDbIf
        Get
            Return db
        End Get
        Set(ByVal value As OdbcDbIf)
            db = value
        End Set
    End Property
#Region "初期化"
    ''' <summary>
    ''' Does not connect; Open or DbIf must run before any query method.
    ''' </summary>
    Public Sub New()
    End Sub

    ''' <summary>
    ''' A supplied db is reused as is and marked connected without calling Connect; with Nothing,
    ''' Open runs with the default connection.
    ''' </summary>
    Public Sub New(ByVal _db As OdbcDbIf)
        If _db IsNot Nothing Then
            db = _db
            ConFlg = True
        Else
            Open()
        End If
    End Sub

    ''' <summary>
    ''' DBオープン
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Open() As Boolean
        If gBack = True Then
            db = New OdbcDbIf2()
        Else
            db = New OdbcDbIf()
        End If
        ' Any failure is rethrown with an "Open" prefix, so a returned value is always True.
        Open = False
        Try
            db.Connect()
            ConFlg = True
            Open = True
        Catch oExcept As Exception
            Throw New Exception("Open " & oExcept.Message, oExcept)
        End Try
    End Function
    ''' <summary>
    ''' DBオープン
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Open(pDsn As String) As Boolean
        If gBack = True Then
            db = New OdbcDbIf2()
        Else
            db = New OdbcDbIf()
        End If
        Open = False
        Try
            ' Same as Open except the data source name is passed to Connect.
            db.Connect(pDsn)
            ConFlg = True
            Open = True
        Catch oExcept As Exception
            Throw New Exception("Open " & oExcept.Message, oExcept)
        End Try
    End Function
    ''' <summary>
    ''' DBクロース
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Close() As Boolean
        Close = False
        Try
            db.Disconnect()
            ' In gBack mode the db object is only disconnected, not disposed.
            If gBack = False Then
                db.Dispose()
            End If
            ConFlg = False
            Close = True
        Catch oExcept As Exception
            Throw New Exception("Close " & oExcept.Message, oExcept)
        End Try
    End Function
#End Region

    Dim ConFlg As Boolean = False
    Public UpdFlg As Boolean = False

    Public Function H01公集0() As Boolean
        Dim sql As String
        H01公集0 = False
        ' No TCD or HCD filter, so every prefecture's rows for the year are removed.
        sql = "  Delete From HENY01公 as tb1 "
        sql &= "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' "
        Try

            db.ExecuteSql(sql)
            H01公集0 = True
        Catch oExcept As Exception
            Throw New Exception("H01公集0 " & oExcept.Message, oExcept)
        End Try
    End Function
    Public Function H01公集1() As Boolean
        Dim reader As OdbcDataReader = Nothing
        Dim sql As String

        H01公集1 = False

        ' Only checks that the prefecture exists; with no row nothing is inserted, yet the method
        ' still returns True.
        sql = "select "
        sql &= " TCD   as tb1_TCD "
        sql &= " from 都道府県ﾏｽﾀ as tb1"
        sql &= "  where tb1.TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ & ";"
        Try

            reader = CType(db.ExecuteSql2(sql), OdbcDataReader)
            If reader.HasRows = True Then
                reader.Read()
                ' The x2, x3 and 017x inputs stay zero, so each pair below reduces to a sign split
                ' of the x1 value: for 0081 = 500 this gives 0084 = 500 and 0085 = 0, and for 0081
                ' = -200 it gives 0084 = 0 and 0085 = 200.
                Dim tb1_0082 As Decimal = 0
                Dim tb1_0083 As Decimal = 0
                Dim tb1_0122 As Decimal = 0
                Dim tb1_0123 As Decimal = 0
                Dim tb1_0142 As Decimal = 0
                Dim tb1_0143 As Decimal = 0
                Dim tb1_0171 As Decimal = 0
                Dim tb1_0172 As Decimal = 0
                Dim tb1_0173 As Decimal = 0
                Dim tb1_TCD As Decimal = reader("tb1_TCD")
                ' HCD 999 marks the aggregate row and is the key used in every Refer2 filter and
                ' in the inserted row.
                Dim tb1_HCD As Decimal = 999
                Dim tb1_0081 As Decimal = Refer2("HENY12公", "H0062", "NENDO = '" & gﾈﾝﾄﾞ & "' And TCD = " & tb1_TCD & " And HCD = " & tb1_HCD, "")
                Dim tb1_0084 As Decimal = If(tb1_0081 > tb1_0082, tb1_0081 - tb1_0082, 0)
                Dim tb1_0085 As Decimal = If(tb1_0082 > tb1_0081, tb1_0082 - tb1_0081, 0)
                Dim tb1_0121 As Decimal = Refer2("HENY12公", "H0132", "NENDO = '" & gﾈﾝﾄﾞ & "' And TCD = " & tb1_TCD & " And HCD = " & tb1_HCD, "")
                Dim tb1_0124 As Decimal = If(tb1_0121 > tb1_0122, tb1_0121 - tb1_0122, 0)
                Dim tb1_0125 As Decimal = If(tb1_0122 > tb1_0121, tb1_0122 - tb1_0121, 0)
                Dim tb1_0141 As Decimal = Refer2("HENY12公", "H0152", "NENDO = '" & gﾈﾝﾄﾞ & "' And TCD = " & tb1_TCD & " And HCD = " & tb1_HCD, "")
                Dim tb1_0144 As Decimal = If(tb1_0141 > tb1_0142, tb1_0141 - tb1_0142, 0)
                Dim tb1_0145 As Decimal = If(tb1_0142 > tb1_0141, tb1_0142 - tb1_0141, 0)
                ' With 0171 and 0172 both zero, 0174 and 0175 are always zero.
                Dim tb1_0174 As Decimal = If(tb1_0171 > tb1_0172, tb1_0171 - tb1_0172, 0)
                Dim tb1_0175 As Decimal = If(tb1_0172 > tb1_0171, tb1_0172 - tb1_0171, 0)
                sql = "insert into HENY01公("
                sql += "  NENDO"
                sql += " ,TUKI"
                sql += " ,TCD"
                sql += " ,HCD"
                sql += " ,DIV"
                sql += " ,CHKKEY"
                sql += " ,H0061"
                sql += " ,H0063"
                sql += " ,H0064"
                sql += " ,H0065"
                sql += " ,H0066"
                sql += " ,H0071"
                sql += " ,H0072"
                sql += " ,H0073"
                sql += " ,H0074"
                sql += " ,H0075"
                sql += " ,H0081"
                sql += " ,H0082"
                sql += " ,H0083"
                sql += " ,H0084"
                sql += " ,H0085"
                sql += " ,H0121"
                sql += " ,H0122"
                sql += " ,H0123"
                sql += " ,H0124"
                sql += " ,H0125"
                sql += " ,H0141"
                sql += " ,H0142"
                sql += " ,H0143"
                sql += " ,H0144"
                sql += " ,H0145"
                sql += " ,H0171"
                sql += " ,H0172"
                sql += " ,H0173"
                sql += " ,H0174"
                sql += " ,H0175"
                sql += " ,H0309"
                sql += " ,SEL"
                sql += " ,CDATE"
                sql += ")"
                sql += " values("
                sql += " '" & gﾈﾝﾄﾞ & "'"
                ' TUKI is null and DIV is 0 for this aggregate row.
                sql += ",null"
                sql += "," & tb1_TCD
                sql += "," & 999
                sql += "," & 0
                '集計1行目はチェックキーは年度の年月と都道府県コードと保険者番号から審査支払区分コード
                sql += ",'" & gﾈﾝﾄﾞ.ToString.Substring(0, 4) & "000000" & tb1_TCD.ToString("00") & "99900'"
                ' These five values fill H0061 and H0063 to H0066 in column order.
                sql += "," & Refer2("HENY11公", "H0535", "NENDO = '" & gﾈﾝﾄﾞ & "' And TCD = " & tb1_TCD & " And HCD = " & tb1_HCD, "")
                sql += "," & Refer2("HENY08002公", "H5244", "NENDO = '" & gﾈﾝﾄﾞ & "' And TCD = " & tb1_TCD & " And HCD = " & tb1_HCD, "")
                sql += "," & Refer2("HENY08002公", "H5214", "NENDO = '" & gﾈﾝﾄﾞ & "' And TCD = " & tb1_TCD & " And HCD = " & tb1_HCD, "")
                sql += "," & Refer2("HENY11公", "H0073", "NENDO = '" & gﾈﾝﾄﾞ & "' And TCD = " & tb1_TCD & " And HCD = " & tb1_HCD, "")
                sql += "," & Refer2("HENY08002公", "H5331", "NENDO = '" & gﾈﾝﾄﾞ & "' And TCD = " & tb1_TCD & " And HCD = " & tb1_HCD, "")
                ' In VB, + binds tighter than &, so each group total is summed before being
                ' appended; H0071 here equals 0081 + 0141 + 0121.
                sql += "," & tb1_0081 + tb1_0141 + tb1_0121 + tb1_0171
                sql += "," & tb1_0082 + tb1_0142 + tb1_0122 + tb1_0172
                sql += "," & tb1_0083 + tb1_0143 + tb1_0123 + tb1_0173
                sql += "," & tb1_0084 + tb1_0144 + tb1_0124 + tb1_0174
                sql += "," & tb1_0085 + tb1_0145 + tb1_0125 + tb1_0175
                ' Per-group columns H0081 to H0085 follow, with the x2 and x3 positions written as
                ' literal zeros.
                sql += "," & tb1_0081
                sql += ",0"
                sql += ",0"
                sql += "," & tb1_0084
                sql += "," & tb1_0085
                sql += "," & tb1_0121
                sql += ",0"
                sql += ",0"
                sql += "," & tb1_0124
                sql += "," & tb1_0125
                sql += "," & tb1_0141
                sql += ",0"
                sql += ",0"
                sql += "," & tb1_0144
                sql += "," & tb1_0145
                sql += ",0"
                sql += ",0"
                sql += ",0"
                sql += "," & tb1_0174
                sql += "," & tb1_0175
                ' 0083 is zero, so H0309 is '1' only when 0081 is negative.
                sql += "," & If(tb1_0081 < tb1_0083, "'1'", "'0'")
                sql += "," & 0
                ' SEL is 0 and CDATE is the current time as culture-formatted text.
                sql += ",'" & Now() & "'"
                sql += ");"
                db.ExecuteSql(sql)
            End If
            H01公集1 = True
        Catch oExcept As Exception
            Throw New Exception("H01公集1 " & oExcept.Message, oExcept)
        Finally
            ' Runs even when the insert throws, so the reader is always released.
            If reader IsNot Nothing Then
                reader.Dispose()
            End If
        End Try
    End Function
End Class
