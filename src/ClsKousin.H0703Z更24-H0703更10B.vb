' Prepares unit-price work data for one year (gﾈﾝﾄﾞ) and one prefecture code (gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ),
' both read from shared fields, by building SQL text and running it through db. H0703Z更24 marks
' each HENY08031A row with SEL 1 or 0, based on how many matching rows HENY08WK holds. H0703Z更25
' then deletes the rows that still carry SEL = 1. H0703更10A and H0703更10B copy one numbered column
' set from HENY08011 and HENY08021 into HENY08WK2, tagged DIV 01 and 02. Each method returns True
' or throws, wrapping the error with its own name.
Option Strict Off
Imports System.Data.Odbc
Imports System.Web.HttpContext

Partial Public Class ClsKousin

    'ワーク挿入 --- H17.6.7 ↓
    Public Function H0703Z更24(ByVal gikbn1 As Integer) As Boolean
        'H0703単価設定用データの内、制度に関係する制度番号にONをたてる

        '抽出 SQL文の設定

        Dim myReader As OdbcDataReader = Nothing
        ' False is only a starting value. Every path either sets True or leaves through the
        ' rethrow in Catch, so callers never receive False.
        H0703Z更24 = False
        Dim SQLcmd As String

        SQLcmd = "select "
        SQLcmd = SQLcmd & " tb1.PKSEQ as tb1_PKSEQ"
        SQLcmd = SQLcmd & ",tb1.NENDO as tb1_NENDO"
        SQLcmd = SQLcmd & ",tb1.TCD as tb1_TCD"
        SQLcmd = SQLcmd & ",tb1.HCD as tb1_HCD"
        SQLcmd = SQLcmd & ",tb1.SEL as tb1_SEL"
        SQLcmd = SQLcmd & " from HENY08031A as tb1"

        ' The gikbn1 test is written into the SQL as a literal. For example, gikbn1 = 1 makes the
        ' first branch read "1 = 0", which is false, so only the 保険者マスタ.SEL = 1 branch can match.
        ' A value other than 0 or 1 makes both branches false, and nothing is selected.
        SQLcmd = SQLcmd & _
           "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' " & _
           " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " " & _
           " and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & " " & _
           " and   " & gikbn1.ToString & " = 0) or ( (select SEL from 保険者マスタ where  TCD = tb1.TCD " & _
           " and  HCD = tb1.HCD)  = 1  and   " & gikbn1.ToString & "= 1)) " & _
           " and  tb1.HCD between 300 and 887 "


        Try
            myReader = db.ExecuteSql2(SQLcmd)

            Dim SQLup As String
            ' When no rows match, nothing is updated and the method still returns True.
            If myReader.HasRows = True Then
                Do Until myReader.Read = False

                    Dim gCNT As Decimal
                    ' Counts HENY08WK rows with the same year, prefecture and insurer as the
                    ' current row. The year is quoted with its single quotes doubled, while TCD
                    ' and HCD go in as bare numbers.
                    gCNT = Refer2("HENY08WK", "count(NENDO) as cnt", "NENDO = '" & Replace(myReader("tb1_NENDO") & "", "'", "''") & "'" & _
                           " And " & "TCD" & " = " & myReader("tb1_TCD") & " And " & _
                           "HCD" & " = " & myReader("tb1_HCD"), "")

                    ' SEL becomes 1 when fewer than 10 work rows exist and 0 otherwise. For
                    ' example, a count of 9 gives 1 and a count of 10 gives 0.
                    SQLup = "UPDATE HENY08031A SET "
                    '１０行以内なら
                    SQLup = SQLup & " SEL =  " & If(gCNT < 10, 1, 0)

                    ' The update targets the row by its PKSEQ, so only the row just read is
                    ' changed.
                    SQLup += " where PKSEQ = " & myReader("tb1_PKSEQ") & ";"

                    ' Each update runs as its own statement while the reader is still open on the
                    ' select.
                    db.ExecuteSql(SQLup)

                Loop
            End If

            H0703Z更24 = True
            Exit Function
        Catch ex As Exception
            ' Prefixes the method name to the message and keeps the original error as the inner
            ' exception.
            Throw New Exception("H0703Z更24 " & ex.Message, ex)
        Finally
            ' Disposal sits in Finally so the reader is released on success, on the early exit and
            ' on a rethrown error.
            If myReader IsNot Nothing Then
                myReader.Dispose()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Deletes the rows still carrying SEL = 1, which after H0703Z更24 are those whose HENY08WK
    ''' count was below 10. Unlike the selects, it has no insurer or HCD 300–887 filter, so every
    ''' insurer in the prefecture is affected.
    ''' </summary>
    Public Function H0703Z更25() As Boolean
        'H0703単価設定用データの内、10行意内に属さない制度

        Dim SQLdlt As String
        H0703Z更25 = False

        SQLdlt = "  Delete From HENY08031A as tb1 "
        SQLdlt = SQLdlt & " where tb1.NENDO ='" & gﾈﾝﾄﾞ & "'" & " and tb1.TCD = " & _
            gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ & " and tb1.SEL = 1"
        Try
            db.ExecuteSql(SQLdlt)

            H0703Z更25 = True
            Exit Function
        Catch ex As Exception
            Throw New Exception("H0703Z更25 " & ex.Message, ex)
        End Try

    End Function

    ''' <summary>
    ''' Copies the column set numbered gIDX from HENY08011 into HENY08WK2, writing one insert per
    ''' source row that passes the filter.
    ''' </summary>
    Public Function H0703更10A(ByVal gikbn1 As Integer, ByVal gIDX As Integer) As Boolean
        'テーブル作成(HENY08011)から単価設定用ワークテーブル(HENY08WK2)に 
        '該当する制度番号、BANK(実施対象・予定)に関する項目を挿入する

        '抽出 SQL文の設定

        Dim myReader As OdbcDataReader = Nothing
        H0703更10A = False
        Dim SQLcmd As String

        SQLcmd = "select "
        SQLcmd = SQLcmd & " tb1.NENDO as tb1_NENDO"
        SQLcmd = SQLcmd & ",tb1.TUKI as tb1_TUKI"
        SQLcmd = SQLcmd & ",tb1.TCD as tb1_TCD"
        SQLcmd = SQLcmd & ",tb1.HCD as tb1_HCD"
        ' The set is chosen by gIDX padded to two digits. For example, gIDX = 3 reads HGYO103,
        ' H100103 and so on. The aliases drop the suffix, so the insert below reads the same names
        ' whatever gIDX is.
        SQLcmd = SQLcmd & ",tb1.HGYO1" & gIDX.ToString("d2") & " as tb1_HGYO1"
        SQLcmd = SQLcmd & ",tb1.CHKKEY as tb1_CHKKEY"
        SQLcmd = SQLcmd & ",tb1.H1001" & gIDX.ToString("d2") & " as tb1_H1001"
        SQLcmd = SQLcmd & ",tb1.H1002" & gIDX.ToString("d2") & " as tb1_H1002"
        SQLcmd = SQLcmd & ",tb1.H1003" & gIDX.ToString("d2") & " as tb1_H1003"
        SQLcmd = SQLcmd & ",tb1.H1004" & gIDX.ToString("d2") & " as tb1_H1004"
        SQLcmd = SQLcmd & ",tb1.H1040" & gIDX.ToString("d2") & " as tb1_H1040"
        SQLcmd = SQLcmd & ",tb1.H1041" & gIDX.ToString("d2") & " as tb1_H1041"
        SQLcmd = SQLcmd & ",tb1.H1043" & gIDX.ToString("d2") & " as tb1_H1043"
        SQLcmd = SQLcmd & ",tb1.H1047" & gIDX.ToString("d2") & " as tb1_H1047"

        SQLcmd = SQLcmd & " from HENY08011 as tb1"

        ' Uses the same insurer filter as H0703Z更24 and also requires H1001 of the chosen set to
        ' be non-empty. For gIDX from 0 to 99, the "00" format gives the same suffix as "d2"
        ' above.
        SQLcmd = SQLcmd & _
           "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' " & _
           " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " " & _
           " and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & " " & _
           " and   " & gikbn1.ToString & " = 0) or ( (select SEL from 保険者マスタ where  TCD = tb1.TCD " & _
           " and  HCD = tb1.HCD)  = 1  and   " & gikbn1.ToString & " = 1)) " & _
           " and  tb1.H1001" & gIDX.ToString("00") & " <> ''" & _
           " And tb1.HCD between 300 And 887 "


        Try
            myReader = db.ExecuteSql2(SQLcmd)

            Dim SQLins As String
            If myReader.HasRows = True Then
                Do Until myReader.Read = False
                    ' The values list must follow this column order. H1001–H1004 go to
                    ' H0001–H0004, H1040 to H0040, H1041 to H0042, H1043 to H0044 and H1047 to
                    ' H0048.
                    SQLins = "insert into HENY08WK2("
                    SQLins = SQLins & "  NENDO"
                    SQLins = SQLins & " ,TUKI"
                    SQLins = SQLins & " ,TCD"
                    SQLins = SQLins & " ,HCD"
                    SQLins = SQLins & " ,DIV"
                    SQLins = SQLins & " ,GYO"
                    SQLins = SQLins & " ,CHKKEY"
                    SQLins = SQLins & " ,H0001"
                    SQLins = SQLins & " ,H0002"
                    SQLins = SQLins & " ,H0003"
                    SQLins = SQLins & " ,H0004"
                    SQLins = SQLins & " ,H0040"
                    SQLins = SQLins & " ,H0042"
                    SQLins = SQLins & " ,H0044"
                    SQLins = SQLins & " ,H0048"
                    SQLins = SQLins & ")"
                    SQLins = SQLins & " values("

                    ' Text values are quoted with their single quotes doubled. A NULL field
                    ' concatenated with "" becomes an empty string, so a NULL source column
                    ' arrives as ''.
                    SQLins += " '" & Replace(myReader("tb1_NENDO") & "", "'", "''") & "'"          'NENDO
                    ' TUKI is read by the select but always stored as null.
                    SQLins = SQLins & ",null"
                    SQLins = SQLins & "," & myReader("tb1_TCD").ToString           'TCD
                    SQLins = SQLins & "," & myReader("tb1_HCD").ToString           'HCD
                    ' DIV is the only value that differs between rows written here and those from
                    ' H0703更10B.
                    SQLins = SQLins & ",01"                                        'DIV,01は実施対象
                    SQLins += ",'" & Replace(myReader("tb1_HGYO1") & "", "'", "''") & "'"      'GYO
                    SQLins += ",'" & Replace(myReader("tb1_CHKKEY") & "", "'", "''") & "'"
                    SQLins += ",'" & Replace(myReader("tb1_H1001") & "", "'", "''") & "'"
                    SQLins += ",'" & Replace(myReader("tb1_H1002") & "", "'", "''") & "'"
                    SQLins += ",'" & Replace(myReader("tb1_H1003") & "", "'", "''") & "'"
                    SQLins += ",'" & Replace(myReader("tb1_H1004") & "", "'", "''") & "'"
                    SQLins += ",'" & Replace(myReader("tb1_H1040") & "", "'", "''") & "'"
                    SQLins += ",'" & Replace(myReader("tb1_H1041") & "", "'", "''") & "'"
                    SQLins += ",'" & Replace(myReader("tb1_H1043") & "", "'", "''") & "'"
                    SQLins += ",'" & Replace(myReader("tb1_H1047") & "", "'", "''") & "'"

                    SQLins = SQLins & ");"

                    db.ExecuteSql(SQLins)

                Loop
            End If

            H0703更10A = True
            Exit Function
        Catch ex As Exception
            Throw New Exception("H0703更10A " & ex.Message, ex)
        Finally
            If myReader IsNot Nothing Then
                myReader.Dispose()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Works like H0703更10A but reads HENY08021 and writes DIV 02. The select, filter and column
    ''' mapping are otherwise identical, so a mapping change made in only one method leaves the two
    ''' DIV kinds inconsistent in HENY08WK2.
    ''' </summary>
    Public Function H0703更10B(ByVal gikbn1 As Integer, ByVal gIDX As Integer) As Boolean
        'テーブル作成(HENY08021)から単価設定用ワークテーブル(HENY08WK2)に 
        '該当する制度番号、BANK(実績)に関する項目を挿入する

        '抽出 SQL文の設定

        Dim myReader As OdbcDataReader = Nothing
        H0703更10B = False
        Dim SQLcmd As String

        SQLcmd = "select "
        SQLcmd = SQLcmd & " tb1.NENDO as tb1_NENDO"
        SQLcmd = SQLcmd & ",tb1.TUKI as tb1_TUKI"
        SQLcmd = SQLcmd & ",tb1.TCD as tb1_TCD"
        SQLcmd = SQLcmd & ",tb1.HCD as tb1_HCD"
        SQLcmd = SQLcmd & ",tb1.HGYO1" & gIDX.ToString("d2") & " as tb1_HGYO1"
        SQLcmd = SQLcmd & ",tb1.CHKKEY as tb1_CHKKEY"
        SQLcmd = SQLcmd & ",tb1.H1001" & gIDX.ToString("d2") & " as tb1_H1001"
        SQLcmd = SQLcmd & ",tb1.H1002" & gIDX.ToString("d2") & " as tb1_H1002"
        SQLcmd = SQLcmd & ",tb1.H1003" & gIDX.ToString("d2") & " as tb1_H1003"
        SQLcmd = SQLcmd & ",tb1.H1004" & gIDX.ToString("d2") & " as tb1_H1004"
        SQLcmd = SQLcmd & ",tb1.H1040" & gIDX.ToString("d2") & " as tb1_H1040"
        SQLcmd = SQLcmd & ",tb1.H1041" & gIDX.ToString("d2") & " as tb1_H1041"
        SQLcmd = SQLcmd & ",tb1.H1043" & gIDX.ToString("d2") & " as tb1_H1043"
        SQLcmd = SQLcmd & ",tb1.H1047" & gIDX.ToString("d2") & " as tb1_H1047"

        SQLcmd = SQLcmd & " from HENY08021 as tb1"

        ' Uses the same filter as H0703更10A: the gikbn1 literal picks a single insurer or the
        ' 保険者マスタ.SEL = 1 insurers, H1001 of the set must be non-empty, and HCD must lie between
        ' 300 and 887.
        SQLcmd = SQLcmd & _
           "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' " & _
           " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " " & _
           " and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & " " & _
           " and   " & gikbn1.ToString & " = 0) or ( (select SEL from 保険者マスタ where  TCD = tb1.TCD " & _
           " and  HCD = tb1.HCD)  = 1  and   " & gikbn1.ToString & " = 1)) " & _
           " and  tb1.H1001" & gIDX.ToString("00") & " <> ''" & _
           " And tb1.HCD between 300 And 887 "

        Try
            myReader = db.ExecuteSql2(SQLcmd)

            Dim SQLins As String
            If myReader.HasRows = True Then
                Do Until myReader.Read = False
                    SQLins = "insert into HENY08WK2("
                    SQLins = SQLins & "  NENDO"
                    SQLins = SQLins & " ,TUKI"
                    SQLins = SQLins & " ,TCD"
                    SQLins = SQLins & " ,HCD"
                    SQLins = SQLins & " ,DIV"
                    SQLins = SQLins & " ,GYO"
                    SQLins = SQLins & " ,CHKKEY"
                    SQLins = SQLins & " ,H0001"
                    SQLins = SQLins & " ,H0002"
                    SQLins = SQLins & " ,H0003"
                    SQLins = SQLins & " ,H0004"
                    SQLins = SQLins & " ,H0040"
                    SQLins = SQLins & " ,H0042"
                    SQLins = SQLins & " ,H0044"
                    SQLins = SQLins & " ,H0048"
                    SQLins = SQLins & ")"
                    SQLins = SQLins & " values("

                    SQLins += " '" & Replace(myReader("tb1_NENDO") & "", "'", "''") & "'"          'NENDO
                    ' As in H0703更10A, TUKI is stored as null, and TCD and HCD are written
                    ' unquoted.
                    SQLins = SQLins & ",null"
                    SQLins = SQLins & "," & myReader("tb1_TCD").ToString         'TCD
                    SQLins = SQLins & "," & myReader("tb1_HCD").ToString         'HCD
                    SQLins = SQLins & ",02"                                      'DIV,02は実績
                    SQLins += ",'" & Replace(myReader("tb1_HGYO1") & "", "'", "''") & "'"      'GYO
                    SQLins += ",'" & Replace(myReader("tb1_CHKKEY") & "", "'", "''") & "'"
                    SQLins += ",'" & Replace(myReader("tb1_H1001") & "", "'", "''") & "'"
                    SQLins += ",'" & Replace(myReader("tb1_H1002") & "", "'", "''") & "'"
                    SQLins += ",'" & Replace(myReader("tb1_H1003") & "", "'", "''") & "'"
                    SQLins += ",'" & Replace(myReader("tb1_H1004") & "", "'", "''") & "'"
                    SQLins += ",'" & Replace(myReader("tb1_H1040") & "", "'", "''") & "'"
                    SQLins += ",'" & Replace(myReader("tb1_H1041") & "", "'", "''") & "'"
                    SQLins += ",'" & Replace(myReader("tb1_H1043") & "", "'", "''") & "'"
                    SQLins += ",'" & Replace(myReader("tb1_H1047") & "", "'", "''") & "'"

                    SQLins = SQLins & ");"

                    db.ExecuteSql(SQLins)

                Loop
            End If

            ' Returns True even when no source row matched and nothing was inserted.
            H0703更10B = True
            Exit Function
        Catch ex As Exception
            Throw New Exception("H0703更10B " & ex.Message, ex)
        Finally
            If myReader IsNot Nothing Then
                myReader.Dispose()
            End If
        End Try

    End Function
    'ワーク挿入 --- H17.6.7 ↑

End Class
