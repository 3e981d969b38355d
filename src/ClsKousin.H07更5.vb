' Recalculates derived columns of HENY08002 for one year and prefecture. Each selected row is
' read, combined with values looked up under the same NENDO, TCD and HCD keys in HENY08001,
' HENY08003 and HENY071, and written back by its PKSEQ. Selection, lookups and updates happen in
' one pass, with one UPDATE sent per fetched row while the reader is still open. The year,
' prefecture and insurer come from gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, which are not
' parameters, so they must hold the target values before H07更5 is called.
Imports System.Data.Odbc

Partial Public Class ClsKousin
    '**********************************************************************************
    '   処理内容：H07更5 （価格起因差異 (医薬品E)) 4月診療分
    '      ＩＮ：gﾈﾝﾄﾞ    = 計算対象の年度
    '      ＩＮ：gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = 計算対象の都道府県
    '      ＩＮ：gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 計算対象の保険者
    '　　  ＩＮ：gikbn1      = 保険者集約区分
    '**********************************************************************************
    Public Function H07更5(ByVal gikbn1 As Integer) As Boolean
        ' dr starts as Nothing so the Finally block can tell whether a reader was ever obtained;
        ' it stays Nothing if ExecuteSql2 throws.
        Dim dr As OdbcDataReader = Nothing
        Dim sSQL As String
        Dim SQL As String

        ' The Catch block rethrows, so in practice the method either returns True or raises an
        ' exception; this False is only the starting value.
        H07更5 = False

        ' Every column is aliased with a tb1_ prefix, and the loop reads values through those
        ' aliases (dr("tb1_H3211") and so on), so renaming an alias means changing the matching
        ' read as well.
        sSQL = "select "
        sSQL = sSQL & " tb1.PKSEQ as tb1_PKSEQ"
        sSQL = sSQL & ",tb1.NENDO as tb1_NENDO"
        sSQL = sSQL & ",tb1.TUKI as tb1_TUKI"
        sSQL = sSQL & ",tb1.TCD as tb1_TCD"
        sSQL = sSQL & ",tb1.HCD as tb1_HCD"
        sSQL = sSQL & ",tb1.DIV as tb1_DIV"
        sSQL = sSQL & ",tb1.CHKKEY as tb1_CHKKEY"
        sSQL = sSQL & ",tb1.H0020 as tb1_H0020"
        sSQL = sSQL & ",tb1.H0023 as tb1_H0023"
        sSQL = sSQL & ",tb1.H3211 as tb1_H3211"
        sSQL = sSQL & ",tb1.H3213 as tb1_H3213"
        sSQL = sSQL & ",tb1.H3214 as tb1_H3214"
        sSQL = sSQL & ",tb1.H3217 as tb1_H3217"
        sSQL = sSQL & ",tb1.H3218 as tb1_H3218"
        sSQL = sSQL & ",tb1.H3219 as tb1_H3219"
        sSQL = sSQL & ",tb1.H4211 as tb1_H4211"
        sSQL = sSQL & ",tb1.H4213 as tb1_H4213"
        sSQL = sSQL & ",tb1.H4214 as tb1_H4214"
        sSQL = sSQL & ",tb1.H4217 as tb1_H4217"
        sSQL = sSQL & ",tb1.H4218 as tb1_H4218"
        sSQL = sSQL & ",tb1.H4219 as tb1_H4219"
        sSQL = sSQL & ",tb1.H4301 as tb1_H4301"
        sSQL = sSQL & ",tb1.H4303 as tb1_H4303"
        sSQL = sSQL & ",tb1.H4304 as tb1_H4304"
        sSQL = sSQL & ",tb1.H4305 as tb1_H4305"
        sSQL = sSQL & ",tb1.H4307 as tb1_H4307"
        sSQL = sSQL & ",tb1.H4308 as tb1_H4308"
        sSQL = sSQL & ",tb1.H4309 as tb1_H4309"
        sSQL = sSQL & ",tb1.H4310 as tb1_H4310"
        sSQL = sSQL & ",tb1.H4311 as tb1_H4311"
        sSQL = sSQL & ",tb1.H1191 as tb1_H1191"
        sSQL = sSQL & ",tb1.H2191 as tb1_H2191"
        sSQL = sSQL & ",tb1.H3191 as tb1_H3191"
        sSQL = sSQL & ",tb1.H4191 as tb1_H4191"
        sSQL = sSQL & ",tb1.H5191 as tb1_H5191"
        sSQL = sSQL & ",tb1.H5211 as tb1_H5211"
        sSQL = sSQL & ",tb1.H5214 as tb1_H5214"
        sSQL = sSQL & ",tb1.H5241 as tb1_H5241"
        sSQL = sSQL & ",tb1.H5244 as tb1_H5244"
        sSQL = sSQL & ",tb1.H5252 as tb1_H5252"
        sSQL = sSQL & ",tb1.H5272 as tb1_H5272"
        sSQL = sSQL & ",tb1.H5301 as tb1_H5301"
        sSQL = sSQL & ",tb1.H5302 as tb1_H5302"
        sSQL = sSQL & ",tb1.H5303 as tb1_H5303"
        sSQL = sSQL & ",tb1.H5311 as tb1_H5311"
        sSQL = sSQL & ",tb1.H5312 as tb1_H5312"
        sSQL = sSQL & ",tb1.H5313 as tb1_H5313"
        sSQL = sSQL & " from HENY08002 as tb1"
        ' The value of gikbn1 is written into the SQL as a literal comparison, so the database
        ' picks the branch. With gikbn1 = 0, "0 = 0" is true and only rows for the insurer
        ' gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ are kept. With gikbn1 = 1, only rows whose 保険者マスタ entry has SEL = 1 pass.
        ' Either way HCD is also limited to 1 through 299.
        sSQL = sSQL & "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' " & " and " & " tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " " & " and " & " " & "((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & " " & " and " & " " & " " & gikbn1.ToString & " = 0)" & _
                       " or (" & " " & "(select SEL from 保険者マスタ where " & " TCD = tb1.TCD " & " and " & " HCD = tb1.HCD)" & " " & " = 1 " & " and " & " " & " " & gikbn1.ToString & "= 1))" & " " & " and " & " tb1.HCD between 001 and 299 "
        Try
            ' If no rows match, the loop is skipped and the method still returns True, leaving the
            ' table unchanged.
            dr = db.ExecuteSql2(sSQL)

            If dr.HasRows Then
                Do Until dr.Read = False

                    ' Each lookup is keyed by the current row, with NENDO quoted as a string and
                    ' TCD and HCD as bare numbers. The same three-part condition is rebuilt for
                    ' every Refer2 call below.
                    Dim sum生保険者数 As Decimal = Refer2("HENY08001", "H0012", "NENDO = " & "'" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    Dim sum後保険者数 As Decimal = Refer2("HENY08001", "H0016", "NENDO = " & "'" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    ' This value is read straight from the current row and serves only as the
                    ' divisor for H4311.
                    Dim sum医藬費Ｅ被保険者数 As Decimal = dr("tb1_H0023")

                    Dim sum生電子件数 As Decimal = Refer2("HENY08001", "H1211", "NENDO = " & "'" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    Dim sum生紙件数 As Decimal = Refer2("HENY08001", "H1213", "NENDO = " & "'" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    Dim sum生10件数 As Decimal = Refer2("HENY08001", "H1214", "NENDO = " & "'" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    Dim sum後電子件数 As Decimal = Refer2("HENY08001", "H1217", "NENDO = " & "'" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    Dim sum後紙件数 As Decimal = Refer2("HENY08001", "H1218", "NENDO = " & "'" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    Dim sum後10件数 As Decimal = Refer2("HENY08001", "H1219", "NENDO = " & "'" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    Dim sum生金額 As Decimal = Refer2("HENY08003", "H2211", "NENDO = " & "'" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    Dim sum生高額金額 As Decimal = Refer2("HENY08003", "H2213", "NENDO = " & "'" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    Dim sum生負傷金額 As Decimal = Refer2("HENY08003", "H2214", "NENDO = " & "'" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    Dim sum後金額 As Decimal = Refer2("HENY08003", "H2217", "NENDO = " & "'" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    Dim sum後高額金額 As Decimal = Refer2("HENY08003", "H2218", "NENDO = " & "'" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    Dim sum後負傷金額 As Decimal = Refer2("HENY08003", "H2219", "NENDO = " & "'" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    ' Unlike the Refer2 values above, these come from HENY08002 itself, taken from
                    ' columns of the row being updated.
                    Dim sum生薬剤数 As Decimal = dr("tb1_H3211")
                    Dim sum生調剤数 As Decimal = dr("tb1_H3213")
                    Dim sum生併受数 As Decimal = dr("tb1_H3214")
                    Dim sum後薬剤数 As Decimal = dr("tb1_H3217")
                    Dim sum後調剤数 As Decimal = dr("tb1_H3218")
                    Dim sum後併受数 As Decimal = dr("tb1_H3219")
                    Dim sum生薬剤金額 As Decimal = dr("tb1_H4211")
                    Dim sum生調剤金額 As Decimal = dr("tb1_H4213")
                    Dim sum生併受金額 As Decimal = dr("tb1_H4214")
                    Dim sum後薬剤金額 As Decimal = dr("tb1_H4217")
                    Dim sum後調剤金額 As Decimal = dr("tb1_H4218")
                    Dim sum後併受金額 As Decimal = dr("tb1_H4219")
                    Dim sum医薬生件数 As Decimal = Refer2("HENY071", "H0351", "NENDO = " & "'" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    Dim sum医前件数 As Decimal = Refer2("HENY071", "H0352", "NENDO = " & "'" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    Dim sum医中件数 As Decimal = Refer2("HENY071", "H0353", "NENDO = " & "'" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    Dim sum医後件数 As Decimal = Refer2("HENY071", "H0354", "NENDO = " & "'" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    Dim sum高額点数 As Decimal = dr("tb1_H5211")
                    Dim sum高額負傷点数 As Decimal = dr("tb1_H5241")
                    Dim sum一般医療点数 As Decimal = dr("tb1_H5252")
                    Dim sum食事生活点数 As Decimal = dr("tb1_H5272")
                    Dim sum生保保険者負担額 As Decimal = dr("tb1_H5301")
                    Dim sum後保保険者負担額 As Decimal = dr("tb1_H5302")
                    Dim sum当報保険者負担額 As Decimal = dr("tb1_H5311")
                    Dim sum減報保険者負担額 As Decimal = dr("tb1_H5312")

                    ' Each total adds the same column suffix across four sources. For example,
                    ' w生総件数 adds H1214, H2214, H3214 and H4214, w後総件数 the *218 columns, and w総数
                    ' the *219 columns. H4301 and H4303 below follow the same pattern with the
                    ' *211 and *213 columns.
                    Dim w生総件数 As Decimal = sum生10件数 + sum生負傷金額 + sum生併受数 + sum生併受金額
                    Dim w後総件数 As Decimal = sum後紙件数 + sum後高額金額 + sum後調剤数 + sum後調剤金額
                    Dim w総数 As Decimal = sum後10件数 + sum後負傷金額 + sum後併受数 + sum後併受金額

                    ' Numeric values are concatenated straight into the statement text, so every
                    ' expression after each "=" must evaluate to a number.
                    SQL = "UPDATE HENY08002 SET "
                    SQL = SQL & " H4301 =  " & sum生電子件数 + sum生金額 + sum生薬剤数 + sum生薬剤金額
                    SQL = SQL & ",H4303 =  " & sum生紙件数 + sum生高額金額 + sum生調剤数 + sum生調剤金額
                    SQL = SQL & ",H4304 =  " & w生総件数
                    ' A zero divisor writes 0 instead of dividing. Otherwise the ratio goes to
                    ' cm.Round with 3 and AwayFromZero. For example, if w生総件数 = 20 and sum生保険者数 =
                    ' 8, the value passed is 2.5.
                    SQL = SQL & ",H4305 =  " & cm.Round(If(sum生保険者数 = 0, 0, w生総件数 / sum生保険者数), 3, MidpointRounding.AwayFromZero)
                    SQL = SQL & ",H4307 =  " & sum後電子件数 + sum後金額 + sum後薬剤数 + sum後薬剤金額
                    SQL = SQL & ",H4308 =  " & w後総件数
                    ' Same guard as H4305, dividing the 後 total by the 後 insurer count looked up
                    ' from HENY08001.H0016.
                    SQL = SQL & ",H4309 =  " & cm.Round(If(sum後保険者数 = 0, 0, w後総件数 / sum後保険者数), 3, MidpointRounding.AwayFromZero)
                    SQL = SQL & ",H4310 =  " & w総数
                    ' The divisor here is the row's own H0023 rather than a looked-up count, so a
                    ' zero in that column yields 0.
                    SQL = SQL & ",H4311 =  " & cm.Round(If(sum医藬費Ｅ被保険者数 = 0, 0, w総数 / sum医藬費Ｅ被保険者数), 3, MidpointRounding.AwayFromZero)
                    SQL = SQL & ",H1191 =  " & sum医薬生件数
                    SQL = SQL & ",H2191 =  " & sum医前件数
                    SQL = SQL & ",H3191 =  " & sum医中件数
                    SQL = SQL & ",H4191 =  " & sum医後件数
                    ' H5191 is the sum of the four HENY071 values that are also stored one by one
                    ' in H1191 to H4191, so the five columns stay consistent after each update.
                    SQL = SQL & ",H5191 =  " & sum医薬生件数 + sum医前件数 + sum医中件数 + sum医後件数
                    ' These four outputs each add two values read from the current row: H5211 and
                    ' H5272, H5241 and H5252, H5301 and H5302, H5311 and H5312.
                    SQL = SQL & ",H5214 =  " & sum高額点数 + sum食事生活点数
                    SQL = SQL & ",H5244 =  " & sum高額負傷点数 + sum一般医療点数
                    SQL = SQL & ",H5303 =  " & sum生保保険者負担額 + sum後保保険者負担額
                    SQL = SQL & ",H5313 =  " & sum当報保険者負担額 + sum減報保険者負担額
                    ' The update is keyed on the row's PKSEQ, so each iteration rewrites only the
                    ' row it just read.
                    SQL += " where PKSEQ = " & dr("tb1_PKSEQ") & ";"

                    ' Each row's update is executed right away, before the next Read, so rows
                    ' already processed keep their new values even if a later row throws.
                    Call db.ExecuteSql(SQL)
                Loop
            End If
            ' True is reached only after every fetched row has been updated.
            H07更5 = True
        Catch ex As Exception
            ' The message is prefixed with the method name, and the original exception is kept as
            ' the inner exception for callers that inspect it.
            Throw New Exception("H07更5 " & ex.Message & "", ex)
        Finally
            ' The reader is disposed whether the loop finished or threw.
            If dr IsNot Nothing Then
                dr.Dispose()
            End If
        End Try
    End Function
End Class
