' Runs five near-identical checks, each reading one table for the current year, prefecture and
' either a single insurer or every insurer flagged SEL=1 in 保険者マスタ, and appending one record per
' row to the shared HJERRW array. They share class state: gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
' supply the filter, dbj runs the query, and OUTCNT counts records across calls, so results from
' several checks accumulate in one array in call order. Each record carries the year, a value from
' HIdukeWA, the prefecture and insurer numbers, a form code and name, an error code, the two
' checked fields and a status mark. Any failure is rethrown with the function name prefixed to the
' message.
Imports System
Imports System.Data.Odbc
Imports Microsoft.Reporting.WebForms
Imports System.Web

Partial Public Class ClsCheck

    ''' <summary>
    ''' Checks HENY09F11 rows with HCD 001 to 887, writing form code 1 and error code EH81F01.
    ''' </summary>
    Public Function H081FCHK(
        ByVal g選択 As Integer
        ) As Boolean

        Dim dr As OdbcDataReader = Nothing
        Dim SQL As String

        SQL = ""
        SQL = "SELECT "
        SQL += " tb1.NENDO As tb1_NENDO"
        SQL += ", tb1.CHKKEY As tb1_CHKKEY"
        SQL += ", tb1.TCD As tb1_TCD"
        SQL += ", tb1.HCD As tb1_HCD"
        SQL += ", tb1.H0010 As tb1_H0010"
        SQL += ", tb1.H0011 As tb1_H0011"
        SQL += " FROM HENY09F11 As tb1 "

        ' g選択 is inlined as a literal, so the SQL itself picks the branch. AND binds tighter than
        ' OR, so g選択=0 gives "(HCD=x AND 0=0 OR SEL=1 AND 0=1)", which keeps only the chosen
        ' insurer. g選択=1 keeps every insurer whose 保険者マスタ row has SEL=1, and any other value
        ' matches no rows. gﾈﾝﾄﾞ is quoted in the SQL, but the two codes are not.
        SQL += " where tb1.NENDO='" & gﾈﾝﾄﾞ & "'" _
             & " AND tb1.TCD=" & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString _
             & " AND ((tb1.HCD=" & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & " AND " & g選択 & "=0" & " OR" _
             & " (select SEL from 保険者マスタ where TCD=tb1.TCD AND HCD=tb1.HCD)=1 AND " & g選択 & "=1))" _
             & " AND tb1.HCD between 001 AND 887 "

        ' The function result is set here, but Return True replaces it, so a completed call always
        ' reports True and failures arrive only as exceptions.
        H081FCHK = False

        Try

            dr = dbj.ExecuteSql2(SQL)

            If dr.HasRows Then

                ' Reads until Read returns False. With no rows, the HasRows test skips the loop
                ' and HJERRW and OUTCNT stay unchanged.
                Do Until dr.Read() = False
                    Dim nendo As Date = dr("tb1_NENDO")
                    ' DCHK1 flags an empty H0010 with a nonzero H0011, and DCHK2 flags the
                    ' reverse. VB's And evaluates both sides, and at most one of the two flags can
                    ' be 1 for a row.
                    Dim DCHK1 As Decimal = If(dr("tb1_H0010") = "" And dr("tb1_H0011") <> 0, 1, 0)
                    Dim DCHK2 As Decimal = If(dr("tb1_H0010") <> "" And dr("tb1_H0011") = 0, 1, 0)

                    ' Incremented before writing, so each record goes into the column after the
                    ' last one written by any of these functions.
                    OUTCNT += 1

                    ' ReDim Preserve can only resize the last dimension, which is why records are
                    ' columns and the 401 fields are rows. Each row read grows the array by one
                    ' column.
                    ReDim Preserve HJERRW(400, OUTCNT)
                    HJERRW(0, OUTCNT) = dr("tb1_NENDO") '2017/07/06
                    ' Passes the year as yyyyMMdd plus the number in CHKKEY characters 16 and 17
                    ' (Substring(15, 2)). A CHKKEY shorter than 17 characters, or a gﾈﾝﾄﾞ that
                    ' Date.Parse cannot read, throws and is rethrown below.
                    HJERRW(1, OUTCNT) = HIdukeWA(Date.Parse(gﾈﾝﾄﾞ).ToString("yyyyMMdd"), Val(dr("tb1_CHKKEY").SubString(15, 2)), "D")  '[1]処理日
                    HJERRW(2, OUTCNT) = dr("tb1_TCD")  '[2]都道府県番号
                    HJERRW(3, OUTCNT) = dr("tb1_HCD")  '[3]保険者番号
                    HJERRW(4, OUTCNT) = 1   '[4]帳票コード
                    HJERRW(5, OUTCNT) = "様式第８－１附表"   '[5]帳票名

                    ' The error code is blank only when H0010 is empty and H0011 is zero. For
                    ' H0010="" with H0011=5, or for both filled, it is EH81F01.
                    HJERRW(6, OUTCNT) = If(dr("tb1_H0010") = "" And dr("tb1_H0011") = 0, "", "EH81F01")

                    HJERRW(86, OUTCNT) = dr("tb1_H0010")   'キー情報（年度）
                    ' Val reads the leading number and gives 0 for non-numeric text, then "#,0"
                    ' groups thousands, so 1234567 becomes "1,234,567".
                    HJERRW(166, OUTCNT) = Val(dr("tb1_H0011")).ToString("#,0")   'キー情報（取得年月日）
                    ' Traced: H0010="" with H0011=5 gives DCHK1=1 and "×"; a filled H0010 with
                    ' H0011=0 gives DCHK2=1 and "△". Both filled or both empty give "○", so a
                    ' record with a blank error code also shows "○".
                    HJERRW(246, OUTCNT) = If(DCHK1 + DCHK2 = 0, "○", If(DCHK1 = 1, "×", If(DCHK2 = 1, "△", "")))   '訂正前

                Loop


            End If

            ' Setting dr to Nothing after disposing stops the Finally block from disposing it
            ' again; on an exception, the Finally block does the cleanup instead.
            dr.Dispose()
            dr = Nothing

        Catch ex As Exception
            ' Prefixes the function name and keeps the original as InnerException, so the failing
            ' check can be told apart from the others.
            Throw New Exception("H081FCHK " & ex.Message, ex)
        Finally
            If dr IsNot Nothing Then
                dr.Dispose()
                dr = Nothing
            End If
        End Try

        Return True
    End Function
    ''' <summary>
    ''' Same check on HENY092F11, with form code 2 and error code EH81F02.
    ''' </summary>
    Public Function H081FZCHK(
        ByVal g選択 As Integer
        ) As Boolean

        Dim dr As OdbcDataReader = Nothing
        Dim SQL As String

        SQL = ""
        SQL = "SELECT "
        SQL += " tb1.NENDO As tb1_NENDO"
        SQL += ", tb1.CHKKEY As tb1_CHKKEY"
        SQL += ", tb1.TCD As tb1_TCD"
        SQL += ", tb1.HCD As tb1_HCD"
        SQL += ", tb1.H0010 As tb1_H0010"
        SQL += ", tb1.H0011 As tb1_H0011"
        SQL += " FROM HENY092F11 As tb1 "

        ' Unlike the other four checks, the insurer range stops at 299, so rows in this table with
        ' HCD above 299 are never reported.
        SQL += " where tb1.NENDO='" & gﾈﾝﾄﾞ & "'" _
             & " AND tb1.TCD=" & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString _
             & " AND ((tb1.HCD=" & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & " AND " & g選択 & "=0" & " OR" _
             & " (select SEL from 保険者マスタ where TCD=tb1.TCD AND HCD=tb1.HCD)=1 AND " & g選択 & "=1))" _
             & " AND tb1.HCD between 001 AND 299 "

        H081FZCHK = False

        Try

            dr = dbj.ExecuteSql2(SQL)

            If dr.HasRows Then

                Do Until dr.Read() = False
                    Dim nendo As Date = dr("tb1_NENDO")
                    Dim DCHK1 As Decimal = If(dr("tb1_H0010") = "" And dr("tb1_H0011") <> 0, 1, 0)
                    Dim DCHK2 As Decimal = If(dr("tb1_H0010") <> "" And dr("tb1_H0011") = 0, 1, 0)

                    ' OUTCNT continues from wherever the previous check left it, so calling order
                    ' decides where these records sit in HJERRW.
                    OUTCNT += 1

                    ReDim Preserve HJERRW(400, OUTCNT)
                    HJERRW(0, OUTCNT) = dr("tb1_NENDO") '2017/07/06
                    HJERRW(1, OUTCNT) = HIdukeWA(Date.Parse(gﾈﾝﾄﾞ).ToString("yyyyMMdd"), Val(dr("tb1_CHKKEY").SubString(15, 2)), "D")  '[1]処理日
                    HJERRW(2, OUTCNT) = dr("tb1_TCD")  '[2]都道府県番号
                    HJERRW(3, OUTCNT) = dr("tb1_HCD")  '[3]保険者番号
                    HJERRW(4, OUTCNT) = 2   '[4]帳票コード
                    HJERRW(5, OUTCNT) = "様式第８－１附表（続紙）"   '[5]帳票名

                    HJERRW(6, OUTCNT) = If(dr("tb1_H0010") = "" And dr("tb1_H0011") = 0, "", "EH81F02")

                    HJERRW(86, OUTCNT) = dr("tb1_H0010")   'キー情報（年度）
                    HJERRW(166, OUTCNT) = Val(dr("tb1_H0011")).ToString("#,0")   'キー情報（取得年月日）
                    HJERRW(246, OUTCNT) = If(DCHK1 + DCHK2 = 0, "○", If(DCHK1 = 1, "×", If(DCHK2 = 1, "△", "")))   '訂正前

                Loop

            End If

            dr.Dispose()
            dr = Nothing

        Catch ex As Exception
            Throw New Exception("H081FZCHK " & ex.Message, ex)
        Finally
            If dr IsNot Nothing Then
                dr.Dispose()
                dr = Nothing
            End If
        End Try

        Return True
    End Function
    ''' <summary>
    ''' Same check on HENY09F21 for HCD 001 to 887, with form code 4 and error code EH82F01.
    ''' </summary>
    Public Function H082FCHK(
        ByVal g選択 As Integer
        ) As Boolean

        Dim dr As OdbcDataReader = Nothing
        Dim SQL As String

        SQL = ""
        SQL = "SELECT "
        SQL += " tb1.NENDO As tb1_NENDO"
        SQL += ", tb1.CHKKEY As tb1_CHKKEY"
        SQL += ", tb1.TCD As tb1_TCD"
        SQL += ", tb1.HCD As tb1_HCD"
        SQL += ", tb1.H0010 As tb1_H0010"
        SQL += ", tb1.H0011 As tb1_H0011"
        SQL += " FROM HENY09F21 As tb1 "

        SQL += " where tb1.NENDO='" & gﾈﾝﾄﾞ & "'" _
             & " AND tb1.TCD=" & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString _
             & " AND ((tb1.HCD=" & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & " AND " & g選択 & "=0" & " OR" _
             & " (select SEL from 保険者マスタ where TCD=tb1.TCD AND HCD=tb1.HCD)=1 AND " & g選択 & "=1))" _
             & " AND tb1.HCD between 001 AND 887 "

        H082FCHK = False

        Try

            dr = dbj.ExecuteSql2(SQL)

            If dr.HasRows Then

                Do Until dr.Read() = False
                    Dim nendo As Date = dr("tb1_NENDO")
                    Dim DCHK1 As Decimal = If(dr("tb1_H0010") = "" And dr("tb1_H0011") <> 0, 1, 0)
                    Dim DCHK2 As Decimal = If(dr("tb1_H0010") <> "" And dr("tb1_H0011") = 0, 1, 0)

                    OUTCNT += 1

                    ReDim Preserve HJERRW(400, OUTCNT)
                    HJERRW(0, OUTCNT) = dr("tb1_NENDO") '2017/07/06
                    HJERRW(1, OUTCNT) = HIdukeWA(Date.Parse(gﾈﾝﾄﾞ).ToString("yyyyMMdd"), Val(dr("tb1_CHKKEY").SubString(15, 2)), "D")  '[1]処理日
                    HJERRW(2, OUTCNT) = dr("tb1_TCD")  '[2]都道府県番号
                    HJERRW(3, OUTCNT) = dr("tb1_HCD")  '[3]保険者番号
                    HJERRW(4, OUTCNT) = 4   '[4]帳票コード
                    HJERRW(5, OUTCNT) = "様式第８－２附表"   '[5]帳票名

                    HJERRW(6, OUTCNT) = If(dr("tb1_H0010") = "" And dr("tb1_H0011") = 0, "", "EH82F01")

                    HJERRW(86, OUTCNT) = dr("tb1_H0010")   'キー情報（年度）
                    HJERRW(166, OUTCNT) = Val(dr("tb1_H0011")).ToString("#,0")   'キー情報（取得年月日）
                    HJERRW(246, OUTCNT) = If(DCHK1 + DCHK2 = 0, "○", If(DCHK1 = 1, "×", If(DCHK2 = 1, "△", "")))   '訂正前

                Loop

            End If

            dr.Dispose()
            dr = Nothing

        Catch ex As Exception
            Throw New Exception("H082FCHK " & ex.Message, ex)
        Finally
            If dr IsNot Nothing Then
                dr.Dispose()
                dr = Nothing
            End If
        End Try

        Return True
    End Function
    ''' <summary>
    ''' Same check on HENY092F21, with form code 5 and error code EH82F02. Its range is HCD 001 to
    ''' 887, not the 299 limit used by H081FZCHK.
    ''' </summary>
    Public Function H082FZCHK(
        ByVal g選択 As Integer
        ) As Boolean

        Dim dr As OdbcDataReader = Nothing
        Dim SQL As String

        SQL = ""
        SQL = "SELECT "
        SQL += " tb1.NENDO As tb1_NENDO"
        SQL += ", tb1.CHKKEY As tb1_CHKKEY"
        SQL += ", tb1.TCD As tb1_TCD"
        SQL += ", tb1.HCD As tb1_HCD"
        SQL += ", tb1.H0010 As tb1_H0010"
        SQL += ", tb1.H0011 As tb1_H0011"
        SQL += " FROM HENY092F21 As tb1 "

        SQL += " where tb1.NENDO='" & gﾈﾝﾄﾞ & "'" _
             & " AND tb1.TCD=" & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString _
             & " AND ((tb1.HCD=" & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & " AND " & g選択 & "=0" & " OR" _
             & " (select SEL from 保険者マスタ where TCD=tb1.TCD AND HCD=tb1.HCD)=1 AND " & g選択 & "=1))" _
             & " AND tb1.HCD between 001 AND 887 "

        H082FZCHK = False

        Try

            dr = dbj.ExecuteSql2(SQL)

            If dr.HasRows Then

                Do Until dr.Read() = False
                    Dim nendo As Date = dr("tb1_NENDO")
                    Dim DCHK1 As Decimal = If(dr("tb1_H0010") = "" And dr("tb1_H0011") <> 0, 1, 0)
                    Dim DCHK2 As Decimal = If(dr("tb1_H0010") <> "" And dr("tb1_H0011") = 0, 1, 0)

                    OUTCNT += 1

                    ReDim Preserve HJERRW(400, OUTCNT)
                    HJERRW(0, OUTCNT) = dr("tb1_NENDO") '2017/07/06
                    HJERRW(1, OUTCNT) = HIdukeWA(Date.Parse(gﾈﾝﾄﾞ).ToString("yyyyMMdd"), Val(dr("tb1_CHKKEY").SubString(15, 2)), "D")  '[1]処理日
                    HJERRW(2, OUTCNT) = dr("tb1_TCD")  '[2]都道府県番号
                    HJERRW(3, OUTCNT) = dr("tb1_HCD")  '[3]保険者番号
                    HJERRW(4, OUTCNT) = 5   '[4]帳票コード
                    HJERRW(5, OUTCNT) = "様式第８－２附表（続紙）"   '[5]帳票名

                    HJERRW(6, OUTCNT) = If(dr("tb1_H0010") = "" And dr("tb1_H0011") = 0, "", "EH82F02")

                    HJERRW(86, OUTCNT) = dr("tb1_H0010")   'キー情報（年度）
                    HJERRW(166, OUTCNT) = Val(dr("tb1_H0011")).ToString("#,0")   'キー情報（取得年月日）
                    HJERRW(246, OUTCNT) = If(DCHK1 + DCHK2 = 0, "○", If(DCHK1 = 1, "×", If(DCHK2 = 1, "△", "")))   '訂正前

                Loop

            End If

            dr.Dispose()
            dr = Nothing

        Catch ex As Exception
            Throw New Exception("H082FZCHK " & ex.Message, ex)
        Finally
            If dr IsNot Nothing Then
                dr.Dispose()
                dr = Nothing
            End If
        End Try

        Return True
    End Function
    ''' <summary>
    ''' Same check on HENY09F31 for HCD 001 to 887, with form code 7 and error code EH83F01.
    ''' </summary>
    Public Function H083FCHK(
        ByVal g選択 As Integer
        ) As Boolean

        Dim dr As OdbcDataReader = Nothing
        Dim SQL As String

        SQL = ""
        SQL = "SELECT "
        SQL += " tb1.NENDO As tb1_NENDO"
        SQL += ", tb1.CHKKEY As tb1_CHKKEY"
        SQL += ", tb1.TCD As tb1_TCD"
        SQL += ", tb1.HCD As tb1_HCD"
        SQL += ", tb1.H0010 As tb1_H0010"
        SQL += ", tb1.H0011 As tb1_H0011"
        SQL += " FROM HENY09F31 As tb1 "

        SQL += " where tb1.NENDO='" & gﾈﾝﾄﾞ & "'" _
             & " AND tb1.TCD=" & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString _
             & " AND ((tb1.HCD=" & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & " AND " & g選択 & "=0" & " OR" _
             & " (select SEL from 保険者マスタ where TCD=tb1.TCD AND HCD=tb1.HCD)=1 AND " & g選択 & "=1))" _
             & " AND tb1.HCD between 001 AND 887 "

        H083FCHK = False

        Try

            dr = dbj.ExecuteSql2(SQL)

            If dr.HasRows Then

                Do Until dr.Read() = False
                    Dim nendo As Date = dr("tb1_NENDO")
                    Dim DCHK1 As Decimal = If(dr("tb1_H0010") = "" And dr("tb1_H0011") <> 0, 1, 0)
                    Dim DCHK2 As Decimal = If(dr("tb1_H0010") <> "" And dr("tb1_H0011") = 0, 1, 0)

                    OUTCNT += 1

                    ReDim Preserve HJERRW(400, OUTCNT)
                    HJERRW(0, OUTCNT) = dr("tb1_NENDO") '2017/07/06
                    HJERRW(1, OUTCNT) = HIdukeWA(Date.Parse(gﾈﾝﾄﾞ).ToString("yyyyMMdd"), Val(dr("tb1_CHKKEY").SubString(15, 2)), "D")  '[1]処理日
                    HJERRW(2, OUTCNT) = dr("tb1_TCD")  '[2]都道府県番号
                    HJERRW(3, OUTCNT) = dr("tb1_HCD")  '[3]保険者番号
                    HJERRW(4, OUTCNT) = 7   '[4]帳票コード
                    HJERRW(5, OUTCNT) = "様式第８－３附表"   '[5]帳票名

                    HJERRW(6, OUTCNT) = If(dr("tb1_H0010") = "" And dr("tb1_H0011") = 0, "", "EH83F01")

                    HJERRW(86, OUTCNT) = dr("tb1_H0010")   'キー情報（年度）
                    HJERRW(166, OUTCNT) = Val(dr("tb1_H0011")).ToString("#,0")   'キー情報（取得年月日）
                    HJERRW(246, OUTCNT) = If(DCHK1 + DCHK2 = 0, "○", If(DCHK1 = 1, "×", If(DCHK2 = 1, "△", "")))   '訂正前

                Loop

            End If

            dr.Dispose()
            dr = Nothing

        Catch ex As Exception
            Throw New Exception("H083FCHK " & ex.Message, ex)
        Finally
            If dr IsNot Nothing Then
                dr.Dispose()
                dr = Nothing
            End If
        End Try

        ' Reached only when the query and every row succeed. A failure mid-loop leaves the records
        ' already appended in HJERRW, with OUTCNT already advanced.
        Return True
    End Function

End Class
