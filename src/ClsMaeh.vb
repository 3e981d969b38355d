' Creates missing per-insurer rows in a caller-named table over an ODBC connection that this class
' opens and closes itself or receives ready-made. Both insert methods run the same steps: read
' matching TCD/HCD pairs from 保険者マスタ, check the target table for an existing row for each pair,
' and insert a row only where none is found. The two methods differ only in the extra DIV8 column
' that HEN前09 fills. Open (or assigning DbIf) must come before either insert method, because both
' use the shared db instance.
Imports System.Data.Odbc

Public Class ClsMaeh
    Private cm As New ClsCommon
    Private db As New OdbcDbIf
    ''' <summary>
    ''' Connection state flag: Open and the DbIf setter set it, Close clears it, and callers may
    ''' overwrite it through IsDbConnected.
    ''' </summary>
    Private ConFlg As Boolean = False

    ''' <summary>
    ''' DBインターフェース
    ''' </summary>
    ''' <returns>OdbcDbIf</returns>
    Public Property DbIf() As OdbcDbIf
        Get
            Return db
        End Get
        Set(ByVal Value As OdbcDbIf)
            db = Value
            ' Assigning an interface marks the class as connected without calling Connect, so the
            ' assigned OdbcDbIf is expected to be open already.
            ConFlg = True
        End Set
    End Property
    ''' <summary>
    ''' DB接続フラグ
    ''' </summary>
    ''' <returns>Boolean</returns>
    ''' <remarks>True : 接続済み</remarks>
    Public Property IsDbConnected() As Boolean
        Get
            Return ConFlg
        End Get
        Set(ByVal Value As Boolean)
            ConFlg = Value
        End Set
    End Property

    ''' <summary>
    ''' Opne
    ''' </summary>
    ''' <returns>Boolean</returns>
    ''' <remarks>DB接続</remarks>
    Public Function Open() As Boolean
        Open = False
        Try
            ' Connects using the name "kokuho"; the flag is set only if Connect returns without
            ' throwing.
            db.Connect("kokuho")
            ConFlg = True

            Return True
        Catch ex As Exception
            ' Any failure is rethrown with an "Open " prefix on the message and the original as
            ' inner exception, so a False result is never returned.
            Throw New Exception("Open " & ex.Message, ex)
        End Try
    End Function

    ''' <summary>
    ''' Close
    ''' </summary>
    ''' <returns>Boolean</returns>
    ''' <remarks>DB切断</remarks>
    Public Function Close() As Boolean
        Close = False
        Try
            ' Disconnect runs before Dispose, and the same db instance is kept afterwards.
            db.Disconnect()
            db.Dispose()
            ConFlg = False

            Return True
        Catch ex As Exception
            Throw New Exception("Close " & ex.Message, ex)
        End Try
    End Function

    ''' <summary>
    ''' 変換前 Insert
    ''' </summary>
    ''' <returns>Boolean
    ''' <para>開始宛名番号～終了宛名番号の範囲を作成</para>
    ''' </returns>
    Public Function HEN前(gTBL As String, gNENDO As Date, gTCD As Integer, gHCD As Integer, gDIV As Integer, gSEL As Integer, gSHCD As Integer, gEHCD As Integer) As Boolean
        Dim Tcd As OdbcDataReader = Nothing
        Dim wReader As OdbcDataReader = Nothing

        HEN前 = False

        ' Selects the master pairs for one TCD, ordered by HCD so rows are created in ascending
        ' HCD order.
        Dim strSQL As String = "Select"
        strSQL &= " TCD"
        strSQL &= ",HCD"
        strSQL &= " From 保険者マスタ"
        strSQL &= " Where TCD =" & gTCD
        ' With gSEL = 0 only the single gHCD is taken, and it must also lie in gSHCD..gEHCD. Any
        ' other gSEL takes every HCD flagged SEL = 1 in that range.
        If gSEL = 0 Then
            strSQL &= " And HCD =" & gHCD
        Else
            strSQL &= " And SEL =1"
        End If
        strSQL &= " And HCD Between " & gSHCD & " And " & gEHCD
        strSQL &= " Order By HCD"
        strSQL &= ";"
        Try
            Tcd = db.ExecuteSql2(strSQL, -1)

            ' One existence check per master row; a second reader is opened while Tcd stays open,
            ' so the connection must allow several open readers at once.
            While (Tcd.Read())
                strSQL = "Select"
                strSQL &= " NENDO"
                strSQL &= ",TCD"
                strSQL &= ",HCD"
                strSQL &= " From " & gTBL
                ' NENDO is compared as the Date's default string conversion, the same form the
                ' insert writes, so an existing row is found only if it was stored in that form.
                strSQL &= " Where NENDO ='" & gNENDO & "'"
                strSQL &= "   And TCD =" & Tcd("TCD")
                strSQL &= "   And HCD =" & Tcd("HCD")
                strSQL &= "   And DIV =" & gDIV
                strSQL &= ";"

                wReader = db.ExecuteSql2(strSQL, -1)
                If Not wReader.HasRows Then
                    ' CHKKEY is the four-digit year, six zeros, TCD padded to 2 digits, HCD padded
                    ' to 3 and DIV padded to 2. For example, TCD 5, HCD 12 and DIV 3 give the year
                    ' followed by "000000", "05", "012" and "03".
                    Dim gKEY As String = gNENDO.ToString("yyyy") & "000000" & Format(Tcd("TCD"), "00") & Format(Tcd("HCD"), "000") & gDIV.ToString("d2")

                    strSQL = "Insert Into " & gTBL & " ("
                    strSQL &= " NENDO"
                    strSQL &= ",TUKI"
                    strSQL &= ",TCD"
                    strSQL &= ",HCD"
                    strSQL &= ",DIV"

                    strSQL &= ",CHKKEY"
                    strSQL &= ",SEL"
                    strSQL &= ",CDATE"
                    strSQL &= ")"

                    strSQL &= " Values("
                    ' New rows start with TUKI Null, SEL 0 and CDATE set to the database's now().
                    strSQL &= " '" & gNENDO & "'"
                    strSQL &= ", Null"
                    strSQL &= ", " & Tcd("TCD")
                    strSQL &= ", " & Tcd("HCD")
                    strSQL &= ", " & gDIV
                    strSQL &= ",'" & gKEY & "'"
                    strSQL &= ", 0"
                    strSQL &= ", now()"
                    strSQL &= ");"

                    db.ExecuteSql(strSQL, -1)
                End If

                ' The per-row reader is released before the next master row is checked.
                wReader.Dispose()

            End While

            Tcd.Dispose()

            HEN前 = True

            Exit Function

        Catch ex As Exception
            ' Errors are rethrown with the current method's name prefixed to the message.
            Throw New Exception(String.Format("{0} {1}", System.Reflection.MethodBase.GetCurrentMethod().Name, ex.Message), ex)
        Finally
            If wReader IsNot Nothing Then wReader.Dispose()
            If Tcd IsNot Nothing Then Tcd.Dispose()
        End Try

    End Function

    ''' <summary>
    ''' 変換前 Insert
    ''' </summary>
    ''' <returns>Boolean
    ''' <para>開始宛名番号～終了宛名番号の範囲を作成</para>
    ''' </returns>
    Public Function HEN前09(gTBL As String, gNENDO As Date, gTCD As Integer, gHCD As Integer, gDIV As Integer, gSEL As Integer, gSHCD As Integer, gEHCD As Integer) As Boolean
        ' Same flow as HEN前, but each inserted row also gets a DIV8 value derived from gDIV.
        Dim Tcd As OdbcDataReader = Nothing
        Dim wReader As OdbcDataReader = Nothing

        HEN前09 = False

        Dim strSQL As String = "Select"
        strSQL &= " TCD"
        strSQL &= ",HCD"
        strSQL &= " From 保険者マスタ"
        strSQL &= " Where TCD =" & gTCD
        If gSEL = 0 Then
            strSQL &= " And HCD =" & gHCD
        Else
            strSQL &= " And SEL =1"
        End If
        strSQL &= " And HCD Between " & gSHCD & " And " & gEHCD
        strSQL &= " Order By HCD"
        strSQL &= ";"
        Try
            Tcd = db.ExecuteSql2(strSQL, -1)

            While (Tcd.Read())
                strSQL = "Select"
                strSQL &= " NENDO"
                strSQL &= ",TCD"
                strSQL &= ",HCD"
                strSQL &= " From " & gTBL
                strSQL &= " Where NENDO ='" & gNENDO & "'"
                strSQL &= "   And TCD =" & Tcd("TCD")
                strSQL &= "   And HCD =" & Tcd("HCD")
                strSQL &= "   And DIV =" & gDIV
                strSQL &= ";"

                wReader = db.ExecuteSql2(strSQL, -1)
                If Not wReader.HasRows Then
                    Dim gKEY As String = gNENDO.ToString("yyyy") & "000000" & Format(Tcd("TCD"), "00") & Format(Tcd("HCD"), "000") & gDIV.ToString("d2")

                    Dim wDIV8 As Integer
                    ' DIV values in 1–6, 16–21, 31–36 and 46–51 are moved up by 9; any other value
                    ' is moved down by 6. For example, DIV 3 gives 12, DIV 10 gives 4, and DIV 1
                    ' gives 10. Values below 7 that fall outside those ranges, such as 0, come out
                    ' as zero or negative.
                    Select Case gDIV
                        Case 1 To 6, 16 To 21, 31 To 36, 46 To 51
                            wDIV8 = gDIV + 9
                        Case Else
                            wDIV8 = gDIV - 6
                    End Select

                    strSQL = "Insert Into " & gTBL & " ("
                    strSQL &= " NENDO"
                    strSQL &= ",TUKI"
                    strSQL &= ",TCD"
                    strSQL &= ",HCD"
                    strSQL &= ",DIV"
                    ' DIV8 is inserted between DIV and CHKKEY, matching the position of wDIV8 in
                    ' the Values list.
                    strSQL &= ",DIV8"
                    strSQL &= ",CHKKEY"
                    strSQL &= ",SEL"
                    strSQL &= ",CDATE"
                    strSQL &= ")"
                    strSQL &= " Values("
                    strSQL &= " '" & gNENDO & "'"
                    strSQL &= ", Null"
                    strSQL &= ", " & Tcd("TCD")
                    strSQL &= ", " & Tcd("HCD")
                    strSQL &= ", " & gDIV
                    strSQL &= ", " & wDIV8
                    strSQL &= ",'" & gKEY & "'"
                    strSQL &= ", 0"
                    strSQL &= ", now()"
                    strSQL &= ");"

                    db.ExecuteSql(strSQL, -1)
                End If

                wReader.Dispose()

            End While

            Tcd.Dispose()

            HEN前09 = True

            Exit Function

        Catch ex As Exception
            Throw New Exception(String.Format("{0} {1}", System.Reflection.MethodBase.GetCurrentMethod().Name, ex.Message), ex)
        Finally
            If wReader IsNot Nothing Then wReader.Dispose()
            If Tcd IsNot Nothing Then Tcd.Dispose()
        End Try

    End Function


End Class
