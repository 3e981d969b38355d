' Copies per-division values from the HENY08WK work table into numbered slot columns of
' HENY08031A, for one year and one prefecture. H0703Z更22 builds a single SELECT from the shared
' values gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, then walks the reader and sends one UPDATE per
' joined row through db.ExecuteSql. Those globals and db must be set before the call. Option
' Strict Off lets the code do arithmetic and concatenation directly on the Object values the
' reader returns.
Option Strict Off
Imports System.Data.SqlClient
Imports System.Data.Odbc

Partial Public Class ClsKousin
#Region "都道府県単位即計算(H0703Z更22)"
    ''' <summary>
    ''' Returns True when the loop finishes, including when nothing matches, and throws on any
    ''' failure, so callers get either True or an exception. gikbn1 chooses between one insurer (0)
    ''' and all insurers whose master SEL is 1 (1); any other value satisfies neither branch of the
    ''' WHERE clause and matches no rows.
    ''' </summary>
    Public Function H0703Z更22(ByVal gikbn1 As Integer) As Boolean
        '合計データ更新処理
        '**********************************************************************************
        '   処 理 名: 合計データ更新処理
        '   関 数 名: H0703Z更22
        '   処理説明: 合計データの更新を行う
        '      引数 : gikbn1    : 0:指定保険者のみ 1:選択済保険者すべて
        '           : gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ    : 都道府県番号
        '   　      : gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ    : 保険者番号
        '           : gﾈﾝﾄﾞ:年度
        '      戻値 : True    : 正常終了
        '**********************************************************************************
        Dim rs As OdbcDataReader = Nothing '戻り値

        Dim strSQL As String = ""
        Dim strUpSQL As String = ""
        ' i holds the slot number (1 to 9) taken from the work row's DIV and used to pick the
        ' target column names.
        Dim i As Integer = 0

        '票ベースの件数に合計結果を設定
        strSQL = "select "
        ' Every column gets a tb1_ or tb2_ prefix so that names present in both tables, such as
        ' DIV, can be read separately from the reader.
        strSQL += " tb1.PKSEQ as tb1_PKSEQ"
        strSQL += ",tb1.NENDO as tb1_NENDO"
        strSQL += ",tb1.TUKI as tb1_TUKI"
        strSQL += ",tb1.TCD as tb1_TCD"
        strSQL += ",tb1.HCD as tb1_HCD"
        strSQL += ",tb1.DIV as tb1_DIV"
        strSQL += ",tb1.CHKKEY as tb1_CHKKEY"
        strSQL += ",tb1.H0013 as tb1_H0013"
        strSQL += ",tb1.H0020 as tb1_H0020"
        strSQL += ",tb1.H200101 as tb1_H200101"
        strSQL += ",tb1.H200102 as tb1_H200102"
        strSQL += ",tb1.H200103 as tb1_H200103"
        strSQL += ",tb1.H200104 as tb1_H200104"
        strSQL += ",tb1.H200105 as tb1_H200105"
        strSQL += ",tb1.H200106 as tb1_H200106"
        strSQL += ",tb1.H200107 as tb1_H200107"
        strSQL += ",tb1.H200108 as tb1_H200108"
        strSQL += ",tb1.H200109 as tb1_H200109"
        strSQL += ",tb1.H200201 as tb1_H200201"
        strSQL += ",tb1.H200202 as tb1_H200202"
        strSQL += ",tb1.H200203 as tb1_H200203"
        strSQL += ",tb1.H200204 as tb1_H200204"
        strSQL += ",tb1.H200205 as tb1_H200205"
        strSQL += ",tb1.H200206 as tb1_H200206"
        strSQL += ",tb1.H200207 as tb1_H200207"
        strSQL += ",tb1.H200208 as tb1_H200208"
        strSQL += ",tb1.H200209 as tb1_H200209"
        strSQL += ",tb1.H200301 as tb1_H200301"
        strSQL += ",tb1.H200302 as tb1_H200302"
        strSQL += ",tb1.H200303 as tb1_H200303"
        strSQL += ",tb1.H200304 as tb1_H200304"
        strSQL += ",tb1.H200305 as tb1_H200305"
        strSQL += ",tb1.H200306 as tb1_H200306"
        strSQL += ",tb1.H200307 as tb1_H200307"
        strSQL += ",tb1.H200308 as tb1_H200308"
        strSQL += ",tb1.H200309 as tb1_H200309"
        strSQL += ",tb1.H200401 as tb1_H200401"
        strSQL += ",tb1.H200402 as tb1_H200402"
        strSQL += ",tb1.H200403 as tb1_H200403"
        strSQL += ",tb1.H200404 as tb1_H200404"
        strSQL += ",tb1.H200405 as tb1_H200405"
        strSQL += ",tb1.H200406 as tb1_H200406"
        strSQL += ",tb1.H200407 as tb1_H200407"
        strSQL += ",tb1.H200408 as tb1_H200408"
        strSQL += ",tb1.H200409 as tb1_H200409"
        strSQL += ",tb1.H204001 as tb1_H204001"
        strSQL += ",tb1.H204002 as tb1_H204002"
        strSQL += ",tb1.H204003 as tb1_H204003"
        strSQL += ",tb1.H204004 as tb1_H204004"
        strSQL += ",tb1.H204005 as tb1_H204005"
        strSQL += ",tb1.H204006 as tb1_H204006"
        strSQL += ",tb1.H204007 as tb1_H204007"
        strSQL += ",tb1.H204008 as tb1_H204008"
        strSQL += ",tb1.H204009 as tb1_H204009"
        strSQL += ",tb1.H204101 as tb1_H204101"
        strSQL += ",tb1.H204102 as tb1_H204102"
        strSQL += ",tb1.H204103 as tb1_H204103"
        strSQL += ",tb1.H204104 as tb1_H204104"
        strSQL += ",tb1.H204105 as tb1_H204105"
        strSQL += ",tb1.H204106 as tb1_H204106"
        strSQL += ",tb1.H204107 as tb1_H204107"
        strSQL += ",tb1.H204108 as tb1_H204108"
        strSQL += ",tb1.H204109 as tb1_H204109"
        strSQL += ",tb1.H204301 as tb1_H204301"
        strSQL += ",tb1.H204302 as tb1_H204302"
        strSQL += ",tb1.H204303 as tb1_H204303"
        strSQL += ",tb1.H204304 as tb1_H204304"
        strSQL += ",tb1.H204305 as tb1_H204305"
        strSQL += ",tb1.H204306 as tb1_H204306"
        strSQL += ",tb1.H204307 as tb1_H204307"
        strSQL += ",tb1.H204308 as tb1_H204308"
        strSQL += ",tb1.H204309 as tb1_H204309"
        strSQL += ",tb1.H204401 as tb1_H204401"
        strSQL += ",tb1.H204402 as tb1_H204402"
        strSQL += ",tb1.H204403 as tb1_H204403"
        strSQL += ",tb1.H204404 as tb1_H204404"
        strSQL += ",tb1.H204405 as tb1_H204405"
        strSQL += ",tb1.H204406 as tb1_H204406"
        strSQL += ",tb1.H204407 as tb1_H204407"
        strSQL += ",tb1.H204408 as tb1_H204408"
        strSQL += ",tb1.H204409 as tb1_H204409"
        strSQL += ",tb1.H204601 as tb1_H204601"
        strSQL += ",tb1.H204602 as tb1_H204602"
        strSQL += ",tb1.H204603 as tb1_H204603"
        strSQL += ",tb1.H204604 as tb1_H204604"
        strSQL += ",tb1.H204605 as tb1_H204605"
        strSQL += ",tb1.H204606 as tb1_H204606"
        strSQL += ",tb1.H204607 as tb1_H204607"
        strSQL += ",tb1.H204608 as tb1_H204608"
        strSQL += ",tb1.H204609 as tb1_H204609"
        strSQL += ",tb1.H204701 as tb1_H204701"
        strSQL += ",tb1.H204702 as tb1_H204702"
        strSQL += ",tb1.H204703 as tb1_H204703"
        strSQL += ",tb1.H204704 as tb1_H204704"
        strSQL += ",tb1.H204705 as tb1_H204705"
        strSQL += ",tb1.H204706 as tb1_H204706"
        strSQL += ",tb1.H204707 as tb1_H204707"
        strSQL += ",tb1.H204708 as tb1_H204708"
        strSQL += ",tb1.H204709 as tb1_H204709"
        strSQL += ",tb1.H204801 as tb1_H204801"
        strSQL += ",tb1.H204802 as tb1_H204802"
        strSQL += ",tb1.H204803 as tb1_H204803"
        strSQL += ",tb1.H204804 as tb1_H204804"
        strSQL += ",tb1.H204805 as tb1_H204805"
        strSQL += ",tb1.H204806 as tb1_H204806"
        strSQL += ",tb1.H204807 as tb1_H204807"
        strSQL += ",tb1.H204808 as tb1_H204808"
        strSQL += ",tb1.H204809 as tb1_H204809"
        strSQL += ",tb1.H204901 as tb1_H204901"
        strSQL += ",tb1.H204902 as tb1_H204902"
        strSQL += ",tb1.H204903 as tb1_H204903"
        strSQL += ",tb1.H204904 as tb1_H204904"
        strSQL += ",tb1.H204905 as tb1_H204905"
        strSQL += ",tb1.H204906 as tb1_H204906"
        strSQL += ",tb1.H204907 as tb1_H204907"
        strSQL += ",tb1.H204908 as tb1_H204908"
        strSQL += ",tb1.H204909 as tb1_H204909"
        strSQL += ",tb1.H2171 as tb1_H2171"
        strSQL += ",tb1.H2173 as tb1_H2173"
        strSQL += ",tb1.H2174 as tb1_H2174"
        strSQL += ",tb1.H2177 as tb1_H2177"
        strSQL += ",tb1.H2178 as tb1_H2178"
        strSQL += ",tb1.H2179 as tb1_H2179"
        ' The tb2 fields are the source values to copy, and tb2.DIV decides which slot of the tb1
        ' row receives them.
        strSQL += ",tb2.DIV as tb2_DIV"
        strSQL += ",tb2.H0001 as tb2_H0001"
        strSQL += ",tb2.H0002 as tb2_H0002"
        strSQL += ",tb2.H0003 as tb2_H0003"
        strSQL += ",tb2.H0004 as tb2_H0004"
        strSQL += ",tb2.H0040 as tb2_H0040"
        strSQL += ",tb2.H0042 as tb2_H0042"
        strSQL += ",tb2.H0044 as tb2_H0044"
        strSQL += ",tb2.H0047 as tb2_H0047"
        strSQL += ",tb2.H0048 as tb2_H0048"
        strSQL += " from HENY08031A as tb1"
        ' The join returns one row per matching tb2 row, so the same tb1 row can come back several
        ' times, once per division, with each pass filling a different slot.
        strSQL += " inner join HENY08WK as tb2 on tb1.NENDO =  tb2.NENDO and tb1.TCD =  tb2.TCD and tb1.HCD =  tb2.HCD"
        ' gikbn1 is written into the SQL as a literal, so each OR branch turns into a constant
        ' test. With 0, "0 = 0" is true and "0= 1" is false, leaving only the given insurer
        ' number; with 1 the reverse holds and the 保険者マスタ subquery picks insurers with SEL = 1.
        ' The year is quoted as text, and the prefecture and insurer numbers go in unquoted. DIV
        ' 10 to 18 limits slots to 01 to 09.
        strSQL += "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' " & _
                " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " " & _
                " and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & " " & _
                " and   " & gikbn1.ToString & " = 0) " & _
                "or ( " & _
                "(select SEL from 保険者マスタ where  TCD = tb1.TCD " & _
                " and  HCD = tb1.HCD)  = 1 " & _
                " and   " & gikbn1.ToString & "= 1))" & _
                " and  " & _
                "tb1.NENDO = tb2.NENDO  and  tb1.TCD = tb2.TCD  and  tb1.HCD = tb2.HCD " & _
                " and  tb2.DIV >= 10  and  tb2.DIV <= 18"

        Try
            ' rs is assigned here so that the Finally block can dispose it. Before this point it
            ' stays Nothing.
            rs = CType(db.ExecuteSql2(strSQL), OdbcDataReader)

            'データ取得
            If rs.HasRows Then
                ' With an empty result the loop is skipped and the function still returns True.
                While rs.Read
                    ' NENDO, TCD, HCD, DIV and CHKKEY are set to the values just read from the
                    ' same row, so they stay unchanged. Text values go through SqlText inside
                    ' single quotes, and numbers are inserted as they are.
                    strUpSQL = "UPDATE HENY08031A SET "
                    strUpSQL += " NENDO =  '" & SqlText(rs("tb1_NENDO")) & "'"
                    strUpSQL += ",TCD =  " & rs("tb1_TCD")

                    strUpSQL += ",HCD =  " & rs("tb1_HCD")

                    strUpSQL += ",DIV =  " & rs("tb1_DIV")

                    strUpSQL += ",CHKKEY =  '" & SqlText(rs("tb1_CHKKEY")) & "'"
                    ' Example: DIV 10 gives 10 - 9 = 1, which "d2" formats as "01", so tb2 H0001
                    ' goes to H200101. DIV 18 gives 09 and targets H200109. The subtraction on the
                    ' reader's Object value depends on Option Strict Off.
                    i = CInt(rs("tb2_DIV") - 9)
                    ' H0001 to H0004 and H0040 map to H2001nn to H2004nn and H2040nn as quoted
                    ' text.
                    strUpSQL += ",H2001" & i.ToString("d2") & "='" & SqlText(rs("tb2_H0001")) & "'"
                    strUpSQL += ",H2002" & i.ToString("d2") & "='" & SqlText(rs("tb2_H0002")) & "'"
                    strUpSQL += ",H2003" & i.ToString("d2") & "='" & SqlText(rs("tb2_H0003")) & "'"
                    strUpSQL += ",H2004" & i.ToString("d2") & "='" & SqlText(rs("tb2_H0004")) & "'"
                    strUpSQL += ",H2040" & i.ToString("d2") & "='" & SqlText(rs("tb2_H0040")) & "'"
                    ' The source and target numbers differ here: H0042 goes to H2041nn, H0044 to
                    ' H2043nn, H0047 to H2046nn and H0048 to H2047nn. These four are concatenated
                    ' without quotes, so the SQL is only valid when they hold numeric text.
                    strUpSQL += ",H2041" & i.ToString("d2") & "=" & rs("tb2_H0042")
                    strUpSQL += ",H2043" & i.ToString("d2") & "=" & rs("tb2_H0044")
                    strUpSQL += ",H2046" & i.ToString("d2") & "=" & rs("tb2_H0047")
                    strUpSQL += ",H2047" & i.ToString("d2") & "=" & rs("tb2_H0048")

                    ' H2171 to H2179 are written back with the values just read for this row.
                    strUpSQL += ",H2171 =  " & rs("tb1_H2171")

                    strUpSQL += ",H2173 =  " & rs("tb1_H2173")

                    strUpSQL += ",H2174 =  " & rs("tb1_H2174")

                    strUpSQL += ",H2177 =  " & rs("tb1_H2177")

                    strUpSQL += ",H2178 =  " & rs("tb1_H2178")

                    strUpSQL += ",H2179 =  " & rs("tb1_H2179")

                    ' PKSEQ identifies the single tb1 row, so each statement updates exactly the
                    ' row that produced this result row.
                    strUpSQL += " where PKSEQ = " & rs("tb1_PKSEQ") & ";"

                    ' Updates run one at a time inside the read loop while the reader is still
                    ' open. If a later statement throws, the updates already executed are not
                    ' rolled back by this method.
                    db.ExecuteSql(strUpSQL)

                End While

            End If
            H0703Z更22 = True
        Catch ex As Exception
            ' The function name is prefixed to the message and the original exception is kept as
            ' InnerException.
            Throw New Exception("H0703Z更22 " & ex.Message, ex)
        Finally
            ' Disposing in Finally releases the reader on both success and failure. The Nothing
            ' check covers a failure that happens before rs was assigned.
            If rs IsNot Nothing Then rs.Dispose()
        End Try
    End Function
#End Region
End Class
