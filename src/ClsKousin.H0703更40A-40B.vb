' Copies selected rows from two wide source tables into the work table HENY08WK2, one numbered
' slot of repeated columns at a time. H0703更40A reads HENY08012 and tags its copies with DIV 1,
' while H0703更40B reads HENY08022 and tags them with DIV 2. Otherwise the two methods follow the
' same steps. Each picks the slot with gIDX, filters rows by the shared values gﾈﾝﾄﾞ,
' gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ plus the mode gikbn1, then builds and issues one insert for each
' row read.
Option Strict Off
Option Explicit On
Imports System.Data.Odbc
Imports System.Web

Partial Public Class ClsKousin


    '
    ' データを更新する(変40A)
    '
    '*******************************************************************************
    Public Function H0703更40A(ByVal gikbn1 As Integer, ByVal gIDX As Integer) As Boolean

        ' Declared outside Try so the Finally block can dispose the reader whether the query
        ' succeeds, throws, or never runs.
        Dim rsx As OdbcDataReader = Nothing

        ' The result starts False and becomes True only after every row has been copied. Any
        ' failure is rethrown, so callers see True or an exception, never False.
        H0703更40A = False
        Try

            '******************************
            '* 追加
            '******************************
            Dim s As String

            '現在の変更を挿入
            s = "select "
            s += " tb1.NENDO as tb1_NENDO"
            s += ",tb1.TUKI as tb1_TUKI"
            s += ",tb1.TCD as tb1_TCD"
            s += ",tb1.HCD as tb1_HCD"
            ' gIDX picks which numbered slot of columns is read. Formatted as two digits, gIDX = 3
            ' turns HGYO4 into HGYO403 and H4001 into H400103. Each column is aliased back to a
            ' fixed name, so the row-reading code does not depend on the slot.
            s += ",tb1.HGYO4" & gIDX.ToString("d2") & " as tb1_HGYO4"
            s += ",tb1.CHKKEY as tb1_CHKKEY"
            s += ",tb1.H4001" & gIDX.ToString("d2") & " as tb1_H4001"
            s += ",tb1.H4002" & gIDX.ToString("d2") & " as tb1_H4002"
            s += ",tb1.H4003" & gIDX.ToString("d2") & " as tb1_H4003"
            s += ",tb1.H4004" & gIDX.ToString("d2") & " as tb1_H4004"
            s += ",tb1.H4040" & gIDX.ToString("d2") & " as tb1_H4040"
            s += ",tb1.H4041" & gIDX.ToString("d2") & " as tb1_H4041"
            s += ",tb1.H4043" & gIDX.ToString("d2") & " as tb1_H4043"
            s += ",tb1.H4047" & gIDX.ToString("d2") & " as tb1_H4047"

            s += " from HENY08012 as tb1"

            ' gﾈﾝﾄﾞ is embedded as a quoted literal, while gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ go in
            ' as bare numbers.
            s += "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "'"
            '現在のバージョン
            s += "  and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString()
            ' gikbn1 chooses the row filter. With 0, only rows whose HCD equals gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
            ' match. With 1, any row whose 保険者マスタ entry for the same TCD and HCD has SEL = 1
            ' matches. Any other value makes both branches false, so no rows are copied and the
            ' method still returns True.
            s += "  and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString()
            s += "  and   " & gikbn1.ToString() & " = 0) or ( (select SEL from 保険者マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD)  = 1"
            s += "  and   " & gikbn1.ToString() & " = 1))"

            ' Only slots whose first column holds a non-empty value are copied; a NULL there also
            ' fails the comparison under SQL rules. The "00" format yields the same two digits as
            ' "d2" above.
            s += "  and  tb1.H4001" & gIDX.ToString("00") & " <> ''"
            ' BETWEEN is inclusive, so HCD 300 and 887 both qualify.
            s += " And tb1.HCD between 300 And 887 "

            rsx = db.ExecuteSql2(s)
            ' With no matching rows the loop is skipped and nothing is inserted.
            If rsx.HasRows Then
                While rsx.Read()
                    '現在の変更を挿入
                    s = "insert into HENY08WK2("

                    s += "  NENDO"
                    s += " ,TUKI"
                    s += " ,TCD"
                    s += " ,HCD"
                    s += " ,DIV"
                    s += " ,GYO"
                    s += " ,CHKKEY"
                    s += " ,H0001"
                    s += " ,H0002"
                    s += " ,H0003"
                    s += " ,H0004"
                    s += " ,H0040"
                    s += " ,H0042"
                    s += " ,H0044"
                    s += " ,H0048"

                    s += ")"

                    s += " values("
                    '2008/11/13 仕様書から作成時に、更新時にいれる
                    s += " '" & Replace("" & rsx.Item("tb1_NENDO"), "'", "''") & "'"

                    ' TUKI is written as null even though tb1_TUKI is selected.
                    s += ",null"
                    ' TCD and HCD are written unquoted, as numbers.
                    s += "," & rsx.Item("tb1_TCD").ToString()
                    s += "," & rsx.Item("tb1_HCD").ToString()
                    ' The unquoted 01 is read by SQL as the number 1, marking rows that came from
                    ' HENY08012.
                    s += ",01"
                    ''修正20121003
                    s += ",'" & Replace("" & rsx.Item("tb1_HGYO4"), "'", "''") & "'"
                    s += ",'" & Replace("" & rsx.Item("tb1_CHKKEY"), "'", "''") & "'"
                    s += ",'" & Replace("" & rsx.Item("tb1_H4001"), "'", "''") & "'"
                    s += ",'" & Replace("" & rsx.Item("tb1_H4002"), "'", "''") & "'"
                    s += ",'" & Replace("" & rsx.Item("tb1_H4003"), "'", "''") & "'"
                    s += ",'" & Replace("" & rsx.Item("tb1_H4004"), "'", "''") & "'"
                    s += ",'" & Replace("" & rsx.Item("tb1_H4040"), "'", "''") & "'"
                    s += ",'" & Replace("" & rsx.Item("tb1_H4041"), "'", "''") & "'"
                    s += ",'" & Replace("" & rsx.Item("tb1_H4043"), "'", "''") & "'"
                    s += ",'" & Replace("" & rsx.Item("tb1_H4047"), "'", "''") & "'"

                    s += ");"

                    db.ExecuteSql(s)
                End While
            End If
            H0703更40A = True

        Catch ex As Exception
            ' The method name is prefixed and the original exception kept as inner exception, so
            ' the caller can tell which copy step failed without losing the underlying error.
            Throw New Exception("H0703更40A " & ex.Message, ex)
        Finally
            If rsx IsNot Nothing Then
                ' Disposing here releases the reader on both the success path and the error path.
                rsx.Dispose()
            End If
        End Try
    End Function

    '
    ' データを更新する(変40B)
    '
    '*******************************************************************************
    Public Function H0703更40B(ByVal gikbn1 As Integer, ByVal gIDX As Integer) As Boolean

        Dim rsx As OdbcDataReader = Nothing

        ' Same contract as H0703更40A: True after a full copy, otherwise an exception.
        H0703更40B = False
        Try

            '******************************
            '* 追加
            '******************************
            Dim s As String

            '現在の変更を挿入
            s = "select "
            s += " tb1.NENDO as tb1_NENDO"
            s += ",tb1.TUKI as tb1_TUKI"
            s += ",tb1.TCD as tb1_TCD"
            s += ",tb1.HCD as tb1_HCD"
            s += ",tb1.HGYO4" & gIDX.ToString("d2") & " as tb1_HGYO4"
            s += ",tb1.CHKKEY as tb1_CHKKEY"
            s += ",tb1.H4001" & gIDX.ToString("d2") & " as tb1_H4001"
            s += ",tb1.H4002" & gIDX.ToString("d2") & " as tb1_H4002"
            s += ",tb1.H4003" & gIDX.ToString("d2") & " as tb1_H4003"
            s += ",tb1.H4004" & gIDX.ToString("d2") & " as tb1_H4004"
            s += ",tb1.H4040" & gIDX.ToString("d2") & " as tb1_H4040"
            s += ",tb1.H4041" & gIDX.ToString("d2") & " as tb1_H4041"
            s += ",tb1.H4043" & gIDX.ToString("d2") & " as tb1_H4043"
            s += ",tb1.H4047" & gIDX.ToString("d2") & " as tb1_H4047"

            ' Reading HENY08022 instead of HENY08012 is the first of two differences from
            ' H0703更40A; slot selection, filters and column mapping are the same.
            s += " from HENY08022 as tb1"

            s += "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "'"
            '現在のバージョン
            s += "  and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString()
            ' Same gikbn1 rule: 0 matches on gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 1 matches on SEL = 1 in 保険者マスタ, and any
            ' other value matches nothing.
            s += "  and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString()
            s += "  and   " & gikbn1.ToString() & " = 0) or ( (select SEL from 保険者マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD)  = 1"
            s += "  and   " & gikbn1.ToString() & " = 1))"

            s += "  and  tb1.H4001" & gIDX.ToString("00") & " <> ''"
            s += " And tb1.HCD between 300 And 887 "

            rsx = db.ExecuteSql2(s)
            If rsx.HasRows Then
                While rsx.Read()
                    '現在の変更を挿入
                    s = "insert into HENY08WK2("

                    s += "  NENDO"
                    s += " ,TUKI"
                    s += " ,TCD"
                    s += " ,HCD"
                    s += " ,DIV"
                    s += " ,GYO"
                    s += " ,CHKKEY"
                    s += " ,H0001"
                    s += " ,H0002"
                    s += " ,H0003"
                    s += " ,H0004"
                    s += " ,H0040"
                    s += " ,H0042"
                    s += " ,H0044"
                    s += " ,H0048"

                    s += ")"

                    s += " values("
                    '2008/11/13 仕様書から作成時に、更新時にいれる
                    s += " '" & Replace("" & rsx.Item("tb1_NENDO"), "'", "''") & "'"

                    s += ",null"
                    s += "," & rsx.Item("tb1_TCD").ToString()
                    s += "," & rsx.Item("tb1_HCD").ToString()
                    ''修正20121003
                    s += ",02" '02固定
                    s += ",'" & Replace("" & rsx.Item("tb1_HGYO4"), "'", "''") & "'"
                    s += ",'" & Replace("" & rsx.Item("tb1_CHKKEY"), "'", "''") & "'"
                    s += ",'" & Replace("" & rsx.Item("tb1_H4001"), "'", "''") & "'"
                    s += ",'" & Replace("" & rsx.Item("tb1_H4002"), "'", "''") & "'"
                    s += ",'" & Replace("" & rsx.Item("tb1_H4003"), "'", "''") & "'"
                    s += ",'" & Replace("" & rsx.Item("tb1_H4004"), "'", "''") & "'"
                    s += ",'" & Replace("" & rsx.Item("tb1_H4040"), "'", "''") & "'"
                    s += ",'" & Replace("" & rsx.Item("tb1_H4041"), "'", "''") & "'"
                    s += ",'" & Replace("" & rsx.Item("tb1_H4043"), "'", "''") & "'"
                    s += ",'" & Replace("" & rsx.Item("tb1_H4047"), "'", "''") & "'"

                    s += ");"

                    db.ExecuteSql(s)
                End While
            End If
            H0703更40B = True

        Catch ex As Exception
            ' The prefix carries this method's name, so its errors are not confused with those
            ' from H0703更40A.
            Throw New Exception("H0703更40B " & ex.Message, ex)
        Finally
            If rsx IsNot Nothing Then
                rsx.Dispose()
            End If
        End Try
    End Function

End Class
