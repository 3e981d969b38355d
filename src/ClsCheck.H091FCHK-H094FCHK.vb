' Five checks run the same steps against five different source tables. Each builds a query for the
' year gﾈﾝﾄﾞ and prefecture gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, reads the matching rows through dbj.ExecuteSql2, and
' adds one result column per row to the class-level array HJERRW, advancing the shared counter
' OUTCNT as it goes. Every method grows the same array from the current OUTCNT, so calling several
' in sequence stacks their results one after another instead of replacing them. Each row pairs
' field H0010 (a name) with H0011 (an amount) to get a ○, × or △ mark and an error code. Any
' failure is rethrown with the method name added, so a call that returns at all returns True.
Imports System.Data.OleDb
Imports System.Data.Odbc
Imports System.Data.SqlClient
Imports System.IO.TextReader
Imports System.IO.TextWriter
Imports System.IO.StreamReader
Imports System.IO.StreamWriter

Partial Public Class ClsCheck

    ''' <summary>
    ''' Checks rows of HENY101F11. g選択 = 0 limits the rows to the single insurer gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, and
    ''' g選択 = 1 takes every insurer whose 保険者マスタ SEL is 1.
    ''' </summary>
    Public Function H091FCHK(g選択 As Integer) As Boolean
        Dim reader As OdbcDataReader = Nothing
        Dim SQL As String = ""
        Dim CHK_NENDO As Date
        Dim CHK_JIGYO_KBN As Decimal
        Dim CHK_SYANYUKA As Decimal

        SQL = "SELECT "
        SQL = SQL & " tb1.NENDO As tb1_NENDO"
        SQL = SQL & ", tb1.CHKKEY As tb1_CHKKEY"
        SQL = SQL & ", tb1.TCD As tb1_TCD"
        SQL = SQL & ", tb1.HCD As tb1_HCD"
        SQL = SQL & ", tb1.H0010 As tb1_H0010"
        SQL = SQL & ", tb1.H0011 As tb1_H0011"
        SQL = SQL & " FROM HENY101F11 As tb1 "
        ' SQL AND binds tighter than OR, so the filter reads (HCD = own insurer AND g選択=0) OR
        ' (SEL=1 AND g選択=1), with g選択 written in as a literal. For g選択=0 the text becomes "0=0"
        ' and "0=1", so only the own-insurer branch can match. Any value other than 0 or 1 makes
        ' both branches false and returns no rows. HCD must also fall between 300 and 887
        ' inclusive.
        SQL = SQL & " where tb1.NENDO='" & gﾈﾝﾄﾞ & "' AND tb1.TCD=" & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & " AND ((tb1.HCD=" & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & " AND " & g選択 & "=0 OR (select SEL from 保険者マスタ where TCD=tb1.TCD AND HCD=tb1.HCD)=1 AND " & g選択 & "=1)) AND tb1.HCD between 300 AND 887 "
        ' The Catch rethrows, so the True at the end is reached only after every row has been
        ' stored.
        H091FCHK = False
        Try
            reader = dbj.ExecuteSql2(SQL)
            ' With no rows, nothing is appended and OUTCNT is left unchanged.
            If reader.HasRows = True Then
                Do Until reader.Read = False
                    CHK_NENDO = reader.Item("tb1_NENDO")                                                    '年度
                    ' The two flags can't both be 1. They stay 0 when the name and amount are both
                    ' filled, or when the name is empty and the amount is 0.
                    CHK_JIGYO_KBN = If(reader.Item("tb1_H0010") = "" And reader.Item("tb1_H0011") <> 0, 1, 0)  '空と0以外
                    CHK_SYANYUKA = If(reader.Item("tb1_H0010") <> "" And reader.Item("tb1_H0011") = 0, 1, 0)    '空以外と0
                    OUTCNT += 1
                    ' ReDim Preserve may change only the last dimension, so each result is a
                    ' column. The first index (0 to 400) selects the field, and the second is
                    ' OUTCNT, which grows by one per row while earlier columns are kept.
                    ReDim Preserve HJERRW(400, OUTCNT)
                    HJERRW(0, OUTCNT) = reader.Item("tb1_NENDO")
                    ' The number comes from CHKKEY's characters at zero-based offsets 15 and 16,
                    ' so "…07" gives 7. A CHKKEY shorter than 17 characters, or a gﾈﾝﾄﾞ that
                    ' Date.Parse rejects, throws and ends the check through the Catch.
                    HJERRW(1, OUTCNT) = HIdukeWA(Date.Parse(gﾈﾝﾄﾞ).ToString("yyyyMMdd"), Val(reader.Item("tb1_CHKKEY").SubString(15, 2)), "D")
                    HJERRW(2, OUTCNT) = reader.Item("tb1_TCD")
                    HJERRW(3, OUTCNT) = reader.Item("tb1_HCD")
                    ' This fixed value is different in each of the five checks (11, 13, 14, 16,
                    ' 18), which separates this check's columns from the others'.
                    HJERRW(4, OUTCNT) = "11"
                    'エラーメッセージ編集に必要な項目をセット
                    HJERRW(5, OUTCNT) = "様式第９－１附表"
                    ' The code is blank only for an empty name with amount 0. Every other
                    ' combination carries EH91F01, including a fully filled row that is marked ○.
                    HJERRW(6, OUTCNT) = If(reader.Item("tb1_H0010") = "" And reader.Item("tb1_H0011") = 0, "", "EH91F01")
                    HJERRW(86, OUTCNT) = reader.Item("tb1_H0010") 'サービス種類名
                    ' "#,0" adds thousands separators and drops decimals, so 1234567 becomes
                    ' "1,234,567" and 0 stays "0".
                    HJERRW(166, OUTCNT) = Val(reader.Item("tb1_H0011")).ToString("#,0")
                    ' Worked cases: name "A" with amount 500 gives 0+0 and ○, and an empty name
                    ' with 0 also gives ○. An empty name with 500 sets JIGYO and gives ×. Name "A"
                    ' with 0 sets SYANYUKA and gives △. The final "" can't be reached, because at
                    ' most one flag is 1.
                    HJERRW(246, OUTCNT) = If(CHK_JIGYO_KBN + CHK_SYANYUKA = 0, "○", If(CHK_JIGYO_KBN = 1, "×", If(CHK_SYANYUKA = 1, "△", "")))
                Loop
            End If
            ' Clearing the reader after disposing it on success keeps Finally from disposing it
            ' again. On an error, Finally alone releases it.
            reader.Dispose()
            reader = Nothing
        Catch ex As Exception
            ' The message gains the failing check's name, and the original exception is kept as
            ' InnerException.
            Throw New Exception("H091FCHK " & ex.Message, ex)
        Finally
            If Not reader Is Nothing Then
                reader.Dispose()
                reader = Nothing
            End If
        End Try
        H091FCHK = True
    End Function

    ''' <summary>
    ''' Same steps as H091FCHK, run against HENY101F21 and storing 13 and EH92F01.
    ''' </summary>
    Public Function H092FCHK(g選択 As Integer) As Boolean
        Dim reader As OdbcDataReader = Nothing
        Dim SQL As String = ""
        Dim CHK_NENDO As Date
        Dim CHK_JIGYO_KBN As Decimal
        Dim CHK_SYANYUKA As Decimal

        SQL = "SELECT "
        SQL = SQL & " tb1.NENDO As tb1_NENDO"
        SQL = SQL & ", tb1.CHKKEY As tb1_CHKKEY"
        SQL = SQL & ", tb1.TCD As tb1_TCD"
        SQL = SQL & ", tb1.HCD As tb1_HCD"
        SQL = SQL & ", tb1.H0010 As tb1_H0010"
        SQL = SQL & ", tb1.H0011 As tb1_H0011"
        SQL = SQL & " FROM HENY101F21 As tb1 "
        ' Same insurer selection as the first check. Here too, only g選択 values of 0 or 1 return
        ' rows.
        SQL = SQL & " where tb1.NENDO='" & gﾈﾝﾄﾞ & "' AND tb1.TCD=" & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & " AND ((tb1.HCD=" & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & " AND " & g選択 & "=0 OR (select SEL from 保険者マスタ where TCD=tb1.TCD AND HCD=tb1.HCD)=1 AND " & g選択 & "=1)) AND tb1.HCD between 300 AND 887 "
        H092FCHK = False
        Try
            reader = dbj.ExecuteSql2(SQL)
            If reader.HasRows = True Then
                Do Until reader.Read = False
                    CHK_NENDO = reader.Item("tb1_NENDO")                                                    '年度
                    CHK_JIGYO_KBN = If(reader.Item("tb1_H0010") = "" And reader.Item("tb1_H0011") <> 0, 1, 0)  '空と0以外
                    CHK_SYANYUKA = If(reader.Item("tb1_H0010") <> "" And reader.Item("tb1_H0011") = 0, 1, 0)    '空以外と0
                    OUTCNT += 1
                    ' Columns keep growing from wherever an earlier check left OUTCNT.
                    ReDim Preserve HJERRW(400, OUTCNT)
                    HJERRW(0, OUTCNT) = reader.Item("tb1_NENDO")
                    HJERRW(1, OUTCNT) = HIdukeWA(Date.Parse(gﾈﾝﾄﾞ).ToString("yyyyMMdd"), Val(reader.Item("tb1_CHKKEY").SubString(15, 2)), "D")
                    HJERRW(2, OUTCNT) = reader.Item("tb1_TCD")
                    HJERRW(3, OUTCNT) = reader.Item("tb1_HCD")
                    HJERRW(4, OUTCNT) = "13"
                    'エラーメッセージ編集に必要な項目をセット
                    HJERRW(5, OUTCNT) = "様式第９－２附表"
                    ' As in the first check, only an empty name with amount 0 leaves the code
                    ' blank. Otherwise EH92F01 is stored.
                    HJERRW(6, OUTCNT) = If(reader.Item("tb1_H0010") = "" And reader.Item("tb1_H0011") = 0, "", "EH92F01")
                    HJERRW(86, OUTCNT) = reader.Item("tb1_H0010") 'サービス種類名
                    HJERRW(166, OUTCNT) = Val(reader.Item("tb1_H0011")).ToString("#,0")
                    ' The marks follow the same rules as the first check: ○ for a consistent pair,
                    ' × for an amount without a name, △ for a name without an amount.
                    HJERRW(246, OUTCNT) = If(CHK_JIGYO_KBN + CHK_SYANYUKA = 0, "○", If(CHK_JIGYO_KBN = 1, "×", If(CHK_SYANYUKA = 1, "△", "")))
                Loop
            End If
            reader.Dispose()
            reader = Nothing
        Catch ex As Exception
            ' The H092FCHK prefix identifies this check in the rethrown message.
            Throw New Exception("H092FCHK " & ex.Message, ex)
        Finally
            If Not reader Is Nothing Then
                reader.Dispose()
                reader = Nothing
            End If
        End Try
        H092FCHK = True
    End Function

    ''' <summary>
    ''' Same steps against HENY102F21, the only 102-series table here, storing 14 and EH92F02 under
    ''' the 続紙 label.
    ''' </summary>
    Public Function H092FZCHK(g選択 As Integer) As Boolean
        Dim reader As OdbcDataReader = Nothing
        Dim SQL As String = ""
        Dim CHK_NENDO As Date
        Dim CHK_JIGYO_KBN As Decimal
        Dim CHK_SYANYUKA As Decimal

        SQL = "SELECT "
        SQL = SQL & " tb1.NENDO As tb1_NENDO"
        SQL = SQL & ", tb1.CHKKEY As tb1_CHKKEY"
        SQL = SQL & ", tb1.TCD As tb1_TCD"
        SQL = SQL & ", tb1.HCD As tb1_HCD"
        SQL = SQL & ", tb1.H0010 As tb1_H0010"
        SQL = SQL & ", tb1.H0011 As tb1_H0011"
        SQL = SQL & " FROM HENY102F21 As tb1 "
        SQL = SQL & " where tb1.NENDO='" & gﾈﾝﾄﾞ & "' AND tb1.TCD=" & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & " AND ((tb1.HCD=" & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & " AND " & g選択 & "=0 OR (select SEL from 保険者マスタ where TCD=tb1.TCD AND HCD=tb1.HCD)=1 AND " & g選択 & "=1)) AND tb1.HCD between 300 AND 887 "
        H092FZCHK = False
        Try
            reader = dbj.ExecuteSql2(SQL)
            If reader.HasRows = True Then
                Do Until reader.Read = False
                    CHK_NENDO = reader.Item("tb1_NENDO")                                                    '年度
                    ' Uses the same flag rules. An empty H0010 with a nonzero H0011 is the only
                    ' case that sets this flag.
                    CHK_JIGYO_KBN = If(reader.Item("tb1_H0010") = "" And reader.Item("tb1_H0011") <> 0, 1, 0)  '空と0以外
                    CHK_SYANYUKA = If(reader.Item("tb1_H0010") <> "" And reader.Item("tb1_H0011") = 0, 1, 0)    '空以外と0
                    OUTCNT += 1
                    ' The first dimension stays at 400 and only the column count grows.
                    ReDim Preserve HJERRW(400, OUTCNT)
                    HJERRW(0, OUTCNT) = reader.Item("tb1_NENDO")
                    HJERRW(1, OUTCNT) = HIdukeWA(Date.Parse(gﾈﾝﾄﾞ).ToString("yyyyMMdd"), Val(reader.Item("tb1_CHKKEY").SubString(15, 2)), "D")
                    HJERRW(2, OUTCNT) = reader.Item("tb1_TCD")
                    HJERRW(3, OUTCNT) = reader.Item("tb1_HCD")
                    HJERRW(4, OUTCNT) = "14"
                    'エラーメッセージ編集に必要な項目をセット
                    HJERRW(5, OUTCNT) = "様式第９－２附表（続紙）"
                    ' EH92F02 sets this check's codes apart from H092FCHK's EH92F01.
                    HJERRW(6, OUTCNT) = If(reader.Item("tb1_H0010") = "" And reader.Item("tb1_H0011") = 0, "", "EH92F02")
                    HJERRW(86, OUTCNT) = reader.Item("tb1_H0010") 'サービス種類名
                    HJERRW(166, OUTCNT) = Val(reader.Item("tb1_H0011")).ToString("#,0")
                    HJERRW(246, OUTCNT) = If(CHK_JIGYO_KBN + CHK_SYANYUKA = 0, "○", If(CHK_JIGYO_KBN = 1, "×", If(CHK_SYANYUKA = 1, "△", "")))
                Loop
            End If
            reader.Dispose()
            reader = Nothing
        Catch ex As Exception
            ' The prefix is H092FZCHK, so a failure here is not confused with one from H092FCHK.
            Throw New Exception("H092FZCHK " & ex.Message, ex)
        Finally
            If Not reader Is Nothing Then
                reader.Dispose()
                reader = Nothing
            End If
        End Try
        H092FZCHK = True
    End Function

    ''' <summary>
    ''' Same steps against HENY101F31, storing 16 and EH93F01.
    ''' </summary>
    Public Function H093FCHK(g選択 As Integer) As Boolean
        Dim reader As OdbcDataReader = Nothing
        Dim SQL As String = ""
        Dim CHK_NENDO As Date
        Dim CHK_JIGYO_KBN As Decimal
        Dim CHK_SYANYUKA As Decimal

        SQL = "SELECT "
        SQL = SQL & " tb1.NENDO As tb1_NENDO"
        SQL = SQL & ", tb1.CHKKEY As tb1_CHKKEY"
        SQL = SQL & ", tb1.TCD As tb1_TCD"
        SQL = SQL & ", tb1.HCD As tb1_HCD"
        SQL = SQL & ", tb1.H0010 As tb1_H0010"
        SQL = SQL & ", tb1.H0011 As tb1_H0011"
        SQL = SQL & " FROM HENY101F31 As tb1 "
        ' The HCD range of 300 to 887 applies in both branches of the insurer filter.
        SQL = SQL & " where tb1.NENDO='" & gﾈﾝﾄﾞ & "' AND tb1.TCD=" & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & " AND ((tb1.HCD=" & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & " AND " & g選択 & "=0 OR (select SEL from 保険者マスタ where TCD=tb1.TCD AND HCD=tb1.HCD)=1 AND " & g選択 & "=1)) AND tb1.HCD between 300 AND 887 "
        H093FCHK = False
        Try
            reader = dbj.ExecuteSql2(SQL)
            If reader.HasRows = True Then
                Do Until reader.Read = False
                    CHK_NENDO = reader.Item("tb1_NENDO")                                                    '年度
                    CHK_JIGYO_KBN = If(reader.Item("tb1_H0010") = "" And reader.Item("tb1_H0011") <> 0, 1, 0)  '空と0以外
                    CHK_SYANYUKA = If(reader.Item("tb1_H0010") <> "" And reader.Item("tb1_H0011") = 0, 1, 0)    '空以外と0
                    OUTCNT += 1
                    ReDim Preserve HJERRW(400, OUTCNT)
                    HJERRW(0, OUTCNT) = reader.Item("tb1_NENDO")
                    ' Uses the same CHKKEY offsets 15 and 16, so this table's keys also need at
                    ' least 17 characters.
                    HJERRW(1, OUTCNT) = HIdukeWA(Date.Parse(gﾈﾝﾄﾞ).ToString("yyyyMMdd"), Val(reader.Item("tb1_CHKKEY").SubString(15, 2)), "D")
                    HJERRW(2, OUTCNT) = reader.Item("tb1_TCD")
                    HJERRW(3, OUTCNT) = reader.Item("tb1_HCD")
                    HJERRW(4, OUTCNT) = "16"
                    'エラーメッセージ編集に必要な項目をセット
                    HJERRW(5, OUTCNT) = "様式第９－３附表"
                    ' The code is blank only when both the name and the amount are empty or zero.
                    HJERRW(6, OUTCNT) = If(reader.Item("tb1_H0010") = "" And reader.Item("tb1_H0011") = 0, "", "EH93F01")
                    HJERRW(86, OUTCNT) = reader.Item("tb1_H0010") 'サービス種類名
                    HJERRW(166, OUTCNT) = Val(reader.Item("tb1_H0011")).ToString("#,0")
                    HJERRW(246, OUTCNT) = If(CHK_JIGYO_KBN + CHK_SYANYUKA = 0, "○", If(CHK_JIGYO_KBN = 1, "×", If(CHK_SYANYUKA = 1, "△", "")))
                Loop
            End If
            reader.Dispose()
            reader = Nothing
        Catch ex As Exception
            ' The prefix names H093FCHK, and the original exception is kept inside.
            Throw New Exception("H093FCHK " & ex.Message, ex)
        Finally
            If Not reader Is Nothing Then
                reader.Dispose()
                reader = Nothing
            End If
        End Try
        H093FCHK = True
    End Function

    ''' <summary>
    ''' Same steps against HENY101F41, storing 18 and EH94F01.
    ''' </summary>
    Public Function H094FCHK(g選択 As Integer) As Boolean
        Dim reader As OdbcDataReader = Nothing
        Dim SQL As String = ""
        Dim CHK_NENDO As Date
        Dim CHK_JIGYO_KBN As Decimal
        Dim CHK_SYANYUKA As Decimal

        SQL = "SELECT "
        SQL = SQL & " tb1.NENDO As tb1_NENDO"
        SQL = SQL & ", tb1.CHKKEY As tb1_CHKKEY"
        SQL = SQL & ", tb1.TCD As tb1_TCD"
        SQL = SQL & ", tb1.HCD As tb1_HCD"
        SQL = SQL & ", tb1.H0010 As tb1_H0010"
        SQL = SQL & ", tb1.H0011 As tb1_H0011"
        SQL = SQL & " FROM HENY101F41 As tb1 "
        SQL = SQL & " where tb1.NENDO='" & gﾈﾝﾄﾞ & "' AND tb1.TCD=" & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & " AND ((tb1.HCD=" & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & " AND " & g選択 & "=0 OR (select SEL from 保険者マスタ where TCD=tb1.TCD AND HCD=tb1.HCD)=1 AND " & g選択 & "=1)) AND tb1.HCD between 300 AND 887 "
        H094FCHK = False
        Try
            reader = dbj.ExecuteSql2(SQL)
            If reader.HasRows = True Then
                Do Until reader.Read = False
                    CHK_NENDO = reader.Item("tb1_NENDO")                                                    '年度
                    CHK_JIGYO_KBN = If(reader.Item("tb1_H0010") = "" And reader.Item("tb1_H0011") <> 0, 1, 0)  '空と0以外
                    CHK_SYANYUKA = If(reader.Item("tb1_H0010") <> "" And reader.Item("tb1_H0011") = 0, 1, 0)    '空以外と0
                    OUTCNT += 1
                    ' Uses the same layout as the other checks, so fields 86, 166 and 246 line up
                    ' across all five.
                    ReDim Preserve HJERRW(400, OUTCNT)
                    HJERRW(0, OUTCNT) = reader.Item("tb1_NENDO")
                    HJERRW(1, OUTCNT) = HIdukeWA(Date.Parse(gﾈﾝﾄﾞ).ToString("yyyyMMdd"), Val(reader.Item("tb1_CHKKEY").SubString(15, 2)), "D")
                    HJERRW(2, OUTCNT) = reader.Item("tb1_TCD")
                    HJERRW(3, OUTCNT) = reader.Item("tb1_HCD")
                    HJERRW(4, OUTCNT) = "18"
                    'エラーメッセージ編集に必要な項目をセット
                    HJERRW(5, OUTCNT) = "様式第９－４附表"
                    ' EH94F01 is stored for every row except an empty name with amount 0.
                    HJERRW(6, OUTCNT) = If(reader.Item("tb1_H0010") = "" And reader.Item("tb1_H0011") = 0, "", "EH94F01")
                    HJERRW(86, OUTCNT) = reader.Item("tb1_H0010") 'サービス種類名
                    HJERRW(166, OUTCNT) = Val(reader.Item("tb1_H0011")).ToString("#,0")
                    ' A name with amount 0 gives △, and an empty name with a nonzero amount gives
                    ' ×.
                    HJERRW(246, OUTCNT) = If(CHK_JIGYO_KBN + CHK_SYANYUKA = 0, "○", If(CHK_JIGYO_KBN = 1, "×", If(CHK_SYANYUKA = 1, "△", "")))
                Loop
            End If
            reader.Dispose()
            reader = Nothing
        Catch ex As Exception
            ' The prefix names H094FCHK in the rethrown message.
            Throw New Exception("H094FCHK " & ex.Message, ex)
        Finally
            If Not reader Is Nothing Then
                reader.Dispose()
                reader = Nothing
            End If
        End Try
        ' Reached only when every row was read and stored without an exception.
        H094FCHK = True
    End Function

End Class
