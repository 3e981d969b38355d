' Resets selected rows of HENY08001A in place for one NENDO and TCD. The single function runs a
' SELECT whose row filter depends on gikbn1, then builds and runs one UPDATE for each row it
' reads, keyed on that row's PKSEQ. Each UPDATE blanks 75 text columns, zeroes 75 numeric columns
' and writes back 45 columns from the values just read, and it leaves PKSEQ and TUKI out of the
' SET list. The SELECT and the UPDATEs share the object db and read the globals gﾈﾝﾄﾞ,
' gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, which the caller must have set. The function either returns
' True or throws, and the reader is disposed on both paths.
Imports System.Data.Odbc

Partial Public Class ClsKousin

    '********************************************************
    ' 機能      : ＣＬファイル更新処理 
    ' 返り値    : TRUE  = 正常終了　FALSE　= エラー
    ' 機能説明  : 
    '
    ' 備考      :
    ' 　H07   ：保険者原票データ
    ' 　Z更   ：２色刷り更新
    ' 　CL1   ：eLTAX用中間サーバ以降標準レイアウトCLファイル
    '********************************************************
    Public Function H07Z更CL1(ByVal gikbn1 As Integer) As Boolean
        ' Declared outside the Try so that the Finally block can reach it.
        Dim rd As OdbcDataReader = Nothing

        ' This default is replaced by True only after every selected row has been updated. On any
        ' error the Catch rethrows instead, so callers see a failure as an exception and never as
        ' a returned False.
        H07Z更CL1 = False

        '異動CLの読込
        Dim strSQL As String
        ' Builds a SELECT of 201 columns: the six key and header columns, then 13 blocks of 15
        ' columns each, with suffixes 01 to 15. Every column gets a tb1_ alias, and the loop below
        ' reads values back only through these aliases, so renaming a column here means changing
        ' the matching rd(...) lookup too.
        strSQL = "select "
        ' PKSEQ is read only for the WHERE clause of the UPDATE. TUKI is read, but the UPDATE
        ' leaves it out of its SET list, so TUKI keeps its stored value.
        strSQL = strSQL & " tb1.PKSEQ as tb1_PKSEQ"
        strSQL = strSQL & ",tb1.NENDO as tb1_NENDO"
        strSQL = strSQL & ",tb1.TUKI as tb1_TUKI"
        strSQL = strSQL & ",tb1.TCD as tb1_TCD"
        strSQL = strSQL & ",tb1.HCD as tb1_HCD"
        strSQL = strSQL & ",tb1.DIV as tb1_DIV"
        ' Blocks H1001 to H1004 (60 columns) are read here, but the UPDATE overwrites all of them
        ' with '' without using the values read.
        strSQL = strSQL & ",tb1.H100101 as tb1_H100101"
        strSQL = strSQL & ",tb1.H100102 as tb1_H100102"
        strSQL = strSQL & ",tb1.H100103 as tb1_H100103"
        strSQL = strSQL & ",tb1.H100104 as tb1_H100104"
        strSQL = strSQL & ",tb1.H100105 as tb1_H100105"
        strSQL = strSQL & ",tb1.H100106 as tb1_H100106"
        strSQL = strSQL & ",tb1.H100107 as tb1_H100107"
        strSQL = strSQL & ",tb1.H100108 as tb1_H100108"
        strSQL = strSQL & ",tb1.H100109 as tb1_H100109"
        strSQL = strSQL & ",tb1.H100110 as tb1_H100110"
        strSQL = strSQL & ",tb1.H100111 as tb1_H100111"
        strSQL = strSQL & ",tb1.H100112 as tb1_H100112"
        strSQL = strSQL & ",tb1.H100113 as tb1_H100113"
        strSQL = strSQL & ",tb1.H100114 as tb1_H100114"
        strSQL = strSQL & ",tb1.H100115 as tb1_H100115"
        strSQL = strSQL & ",tb1.H100201 as tb1_H100201"
        strSQL = strSQL & ",tb1.H100202 as tb1_H100202"
        strSQL = strSQL & ",tb1.H100203 as tb1_H100203"
        strSQL = strSQL & ",tb1.H100204 as tb1_H100204"
        strSQL = strSQL & ",tb1.H100205 as tb1_H100205"
        strSQL = strSQL & ",tb1.H100206 as tb1_H100206"
        strSQL = strSQL & ",tb1.H100207 as tb1_H100207"
        strSQL = strSQL & ",tb1.H100208 as tb1_H100208"
        strSQL = strSQL & ",tb1.H100209 as tb1_H100209"
        strSQL = strSQL & ",tb1.H100210 as tb1_H100210"
        strSQL = strSQL & ",tb1.H100211 as tb1_H100211"
        strSQL = strSQL & ",tb1.H100212 as tb1_H100212"
        strSQL = strSQL & ",tb1.H100213 as tb1_H100213"
        strSQL = strSQL & ",tb1.H100214 as tb1_H100214"
        strSQL = strSQL & ",tb1.H100215 as tb1_H100215"
        strSQL = strSQL & ",tb1.H100301 as tb1_H100301"
        strSQL = strSQL & ",tb1.H100302 as tb1_H100302"
        strSQL = strSQL & ",tb1.H100303 as tb1_H100303"
        strSQL = strSQL & ",tb1.H100304 as tb1_H100304"
        strSQL = strSQL & ",tb1.H100305 as tb1_H100305"
        strSQL = strSQL & ",tb1.H100306 as tb1_H100306"
        strSQL = strSQL & ",tb1.H100307 as tb1_H100307"
        strSQL = strSQL & ",tb1.H100308 as tb1_H100308"
        strSQL = strSQL & ",tb1.H100309 as tb1_H100309"
        strSQL = strSQL & ",tb1.H100310 as tb1_H100310"
        strSQL = strSQL & ",tb1.H100311 as tb1_H100311"
        strSQL = strSQL & ",tb1.H100312 as tb1_H100312"
        strSQL = strSQL & ",tb1.H100313 as tb1_H100313"
        strSQL = strSQL & ",tb1.H100314 as tb1_H100314"
        strSQL = strSQL & ",tb1.H100315 as tb1_H100315"
        strSQL = strSQL & ",tb1.H100401 as tb1_H100401"
        strSQL = strSQL & ",tb1.H100402 as tb1_H100402"
        strSQL = strSQL & ",tb1.H100403 as tb1_H100403"
        strSQL = strSQL & ",tb1.H100404 as tb1_H100404"
        strSQL = strSQL & ",tb1.H100405 as tb1_H100405"
        strSQL = strSQL & ",tb1.H100406 as tb1_H100406"
        strSQL = strSQL & ",tb1.H100407 as tb1_H100407"
        strSQL = strSQL & ",tb1.H100408 as tb1_H100408"
        strSQL = strSQL & ",tb1.H100409 as tb1_H100409"
        strSQL = strSQL & ",tb1.H100410 as tb1_H100410"
        strSQL = strSQL & ",tb1.H100411 as tb1_H100411"
        strSQL = strSQL & ",tb1.H100412 as tb1_H100412"
        strSQL = strSQL & ",tb1.H100413 as tb1_H100413"
        strSQL = strSQL & ",tb1.H100414 as tb1_H100414"
        strSQL = strSQL & ",tb1.H100415 as tb1_H100415"
        ' H1040 to H1044 follow. Of these, only H1044 is written back from the read values, while
        ' the other four blocks get fixed values.
        strSQL = strSQL & ",tb1.H104001 as tb1_H104001"
        strSQL = strSQL & ",tb1.H104002 as tb1_H104002"
        strSQL = strSQL & ",tb1.H104003 as tb1_H104003"
        strSQL = strSQL & ",tb1.H104004 as tb1_H104004"
        strSQL = strSQL & ",tb1.H104005 as tb1_H104005"
        strSQL = strSQL & ",tb1.H104006 as tb1_H104006"
        strSQL = strSQL & ",tb1.H104007 as tb1_H104007"
        strSQL = strSQL & ",tb1.H104008 as tb1_H104008"
        strSQL = strSQL & ",tb1.H104009 as tb1_H104009"
        strSQL = strSQL & ",tb1.H104010 as tb1_H104010"
        strSQL = strSQL & ",tb1.H104011 as tb1_H104011"
        strSQL = strSQL & ",tb1.H104012 as tb1_H104012"
        strSQL = strSQL & ",tb1.H104013 as tb1_H104013"
        strSQL = strSQL & ",tb1.H104014 as tb1_H104014"
        strSQL = strSQL & ",tb1.H104015 as tb1_H104015"
        strSQL = strSQL & ",tb1.H104101 as tb1_H104101"
        strSQL = strSQL & ",tb1.H104102 as tb1_H104102"
        strSQL = strSQL & ",tb1.H104103 as tb1_H104103"
        strSQL = strSQL & ",tb1.H104104 as tb1_H104104"
        strSQL = strSQL & ",tb1.H104105 as tb1_H104105"
        strSQL = strSQL & ",tb1.H104106 as tb1_H104106"
        strSQL = strSQL & ",tb1.H104107 as tb1_H104107"
        strSQL = strSQL & ",tb1.H104108 as tb1_H104108"
        strSQL = strSQL & ",tb1.H104109 as tb1_H104109"
        strSQL = strSQL & ",tb1.H104110 as tb1_H104110"
        strSQL = strSQL & ",tb1.H104111 as tb1_H104111"
        strSQL = strSQL & ",tb1.H104112 as tb1_H104112"
        strSQL = strSQL & ",tb1.H104113 as tb1_H104113"
        strSQL = strSQL & ",tb1.H104114 as tb1_H104114"
        strSQL = strSQL & ",tb1.H104115 as tb1_H104115"
        strSQL = strSQL & ",tb1.H104201 as tb1_H104201"
        strSQL = strSQL & ",tb1.H104202 as tb1_H104202"
        strSQL = strSQL & ",tb1.H104203 as tb1_H104203"
        strSQL = strSQL & ",tb1.H104204 as tb1_H104204"
        strSQL = strSQL & ",tb1.H104205 as tb1_H104205"
        strSQL = strSQL & ",tb1.H104206 as tb1_H104206"
        strSQL = strSQL & ",tb1.H104207 as tb1_H104207"
        strSQL = strSQL & ",tb1.H104208 as tb1_H104208"
        strSQL = strSQL & ",tb1.H104209 as tb1_H104209"
        strSQL = strSQL & ",tb1.H104210 as tb1_H104210"
        strSQL = strSQL & ",tb1.H104211 as tb1_H104211"
        strSQL = strSQL & ",tb1.H104212 as tb1_H104212"
        strSQL = strSQL & ",tb1.H104213 as tb1_H104213"
        strSQL = strSQL & ",tb1.H104214 as tb1_H104214"
        strSQL = strSQL & ",tb1.H104215 as tb1_H104215"
        strSQL = strSQL & ",tb1.H104301 as tb1_H104301"
        strSQL = strSQL & ",tb1.H104302 as tb1_H104302"
        strSQL = strSQL & ",tb1.H104303 as tb1_H104303"
        strSQL = strSQL & ",tb1.H104304 as tb1_H104304"
        strSQL = strSQL & ",tb1.H104305 as tb1_H104305"
        strSQL = strSQL & ",tb1.H104306 as tb1_H104306"
        strSQL = strSQL & ",tb1.H104307 as tb1_H104307"
        strSQL = strSQL & ",tb1.H104308 as tb1_H104308"
        strSQL = strSQL & ",tb1.H104309 as tb1_H104309"
        strSQL = strSQL & ",tb1.H104310 as tb1_H104310"
        strSQL = strSQL & ",tb1.H104311 as tb1_H104311"
        strSQL = strSQL & ",tb1.H104312 as tb1_H104312"
        strSQL = strSQL & ",tb1.H104313 as tb1_H104313"
        strSQL = strSQL & ",tb1.H104314 as tb1_H104314"
        strSQL = strSQL & ",tb1.H104315 as tb1_H104315"
        ' H1044 is one of the three blocks whose read values are copied back into the UPDATE
        ' unchanged.
        strSQL = strSQL & ",tb1.H104401 as tb1_H104401"
        strSQL = strSQL & ",tb1.H104402 as tb1_H104402"
        strSQL = strSQL & ",tb1.H104403 as tb1_H104403"
        strSQL = strSQL & ",tb1.H104404 as tb1_H104404"
        strSQL = strSQL & ",tb1.H104405 as tb1_H104405"
        strSQL = strSQL & ",tb1.H104406 as tb1_H104406"
        strSQL = strSQL & ",tb1.H104407 as tb1_H104407"
        strSQL = strSQL & ",tb1.H104408 as tb1_H104408"
        strSQL = strSQL & ",tb1.H104409 as tb1_H104409"
        strSQL = strSQL & ",tb1.H104410 as tb1_H104410"
        strSQL = strSQL & ",tb1.H104411 as tb1_H104411"
        strSQL = strSQL & ",tb1.H104412 as tb1_H104412"
        strSQL = strSQL & ",tb1.H104413 as tb1_H104413"
        strSQL = strSQL & ",tb1.H104414 as tb1_H104414"
        strSQL = strSQL & ",tb1.H104415 as tb1_H104415"
        ' No H1045 column is named here or in the UPDATE, so this method neither reads nor writes
        ' any such column.
        strSQL = strSQL & ",tb1.H104601 as tb1_H104601"
        strSQL = strSQL & ",tb1.H104602 as tb1_H104602"
        strSQL = strSQL & ",tb1.H104603 as tb1_H104603"
        strSQL = strSQL & ",tb1.H104604 as tb1_H104604"
        strSQL = strSQL & ",tb1.H104605 as tb1_H104605"
        strSQL = strSQL & ",tb1.H104606 as tb1_H104606"
        strSQL = strSQL & ",tb1.H104607 as tb1_H104607"
        strSQL = strSQL & ",tb1.H104608 as tb1_H104608"
        strSQL = strSQL & ",tb1.H104609 as tb1_H104609"
        strSQL = strSQL & ",tb1.H104610 as tb1_H104610"
        strSQL = strSQL & ",tb1.H104611 as tb1_H104611"
        strSQL = strSQL & ",tb1.H104612 as tb1_H104612"
        strSQL = strSQL & ",tb1.H104613 as tb1_H104613"
        strSQL = strSQL & ",tb1.H104614 as tb1_H104614"
        strSQL = strSQL & ",tb1.H104615 as tb1_H104615"
        strSQL = strSQL & ",tb1.H104701 as tb1_H104701"
        strSQL = strSQL & ",tb1.H104702 as tb1_H104702"
        strSQL = strSQL & ",tb1.H104703 as tb1_H104703"
        strSQL = strSQL & ",tb1.H104704 as tb1_H104704"
        strSQL = strSQL & ",tb1.H104705 as tb1_H104705"
        strSQL = strSQL & ",tb1.H104706 as tb1_H104706"
        strSQL = strSQL & ",tb1.H104707 as tb1_H104707"
        strSQL = strSQL & ",tb1.H104708 as tb1_H104708"
        strSQL = strSQL & ",tb1.H104709 as tb1_H104709"
        strSQL = strSQL & ",tb1.H104710 as tb1_H104710"
        strSQL = strSQL & ",tb1.H104711 as tb1_H104711"
        strSQL = strSQL & ",tb1.H104712 as tb1_H104712"
        strSQL = strSQL & ",tb1.H104713 as tb1_H104713"
        strSQL = strSQL & ",tb1.H104714 as tb1_H104714"
        strSQL = strSQL & ",tb1.H104715 as tb1_H104715"
        ' H1048 and H1049 are, together with H1044, the blocks whose read values are written back.
        strSQL = strSQL & ",tb1.H104801 as tb1_H104801"
        strSQL = strSQL & ",tb1.H104802 as tb1_H104802"
        strSQL = strSQL & ",tb1.H104803 as tb1_H104803"
        strSQL = strSQL & ",tb1.H104804 as tb1_H104804"
        strSQL = strSQL & ",tb1.H104805 as tb1_H104805"
        strSQL = strSQL & ",tb1.H104806 as tb1_H104806"
        strSQL = strSQL & ",tb1.H104807 as tb1_H104807"
        strSQL = strSQL & ",tb1.H104808 as tb1_H104808"
        strSQL = strSQL & ",tb1.H104809 as tb1_H104809"
        strSQL = strSQL & ",tb1.H104810 as tb1_H104810"
        strSQL = strSQL & ",tb1.H104811 as tb1_H104811"
        strSQL = strSQL & ",tb1.H104812 as tb1_H104812"
        strSQL = strSQL & ",tb1.H104813 as tb1_H104813"
        strSQL = strSQL & ",tb1.H104814 as tb1_H104814"
        strSQL = strSQL & ",tb1.H104815 as tb1_H104815"
        strSQL = strSQL & ",tb1.H104901 as tb1_H104901"
        strSQL = strSQL & ",tb1.H104902 as tb1_H104902"
        strSQL = strSQL & ",tb1.H104903 as tb1_H104903"
        strSQL = strSQL & ",tb1.H104904 as tb1_H104904"
        strSQL = strSQL & ",tb1.H104905 as tb1_H104905"
        strSQL = strSQL & ",tb1.H104906 as tb1_H104906"
        strSQL = strSQL & ",tb1.H104907 as tb1_H104907"
        strSQL = strSQL & ",tb1.H104908 as tb1_H104908"
        strSQL = strSQL & ",tb1.H104909 as tb1_H104909"
        strSQL = strSQL & ",tb1.H104910 as tb1_H104910"
        strSQL = strSQL & ",tb1.H104911 as tb1_H104911"
        strSQL = strSQL & ",tb1.H104912 as tb1_H104912"
        strSQL = strSQL & ",tb1.H104913 as tb1_H104913"
        strSQL = strSQL & ",tb1.H104914 as tb1_H104914"
        strSQL = strSQL & ",tb1.H104915 as tb1_H104915"

        ' HENY08001A is the only table read, and the same table is then updated row by row, so the
        ' SELECT and every UPDATE work on one table.
        strSQL = strSQL & " from HENY08001A as tb1"
        ' gﾈﾝﾄﾞ is wrapped in single quotes and compared with NENDO as a string literal, while TCD
        ' on the next line is compared unquoted. Values are concatenated into the SQL text rather
        ' than passed as parameters, so their string form goes straight into the statement.
        strSQL = strSQL & "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' " & " and "
        ' Each appended piece ends with "and", so the HCD condition that follows is ANDed with the
        ' NENDO and TCD filters.
        strSQL = strSQL & " tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " " & " and "

        ' gikbn1 picks the insurer scope by being compared with a literal inside the SQL. With
        ' gikbn1 = 0 the text reads "(tb1.HCD = <gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ> and 0 = 0) or ( ... and 0= 1)", so
        ' only rows of that one HCD match. With gikbn1 = 1 the first branch becomes "1 = 0", so
        ' only the second branch can match. Any other value, for example 2, makes both branches
        ' false, so no row is read and the function still returns True.
        strSQL = strSQL & " ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & "  and " & "  " & gikbn1.ToString & " = 0) or" & " ( "
        ' In the second branch, a scalar subquery reads SEL from 保険者マスタ for the row's own TCD and
        ' HCD, and the row is kept when SEL is 1 and gikbn1 is 1. A row with no matching master
        ' row gets NULL from the subquery, the comparison is not true, and the row is skipped.
        ' Because the subquery is scalar, it expects at most one master row per TCD and HCD. The
        ' closing ")) " balances the two parentheses left open on the HCD line above.
        strSQL = strSQL & "(select SEL from 保険者マスタ where " & " TCD = tb1.TCD " & " and " & " HCD = tb1.HCD) " & " = 1 " & " and " & "  " & gikbn1.ToString & "= 1)) "

        ' Everything that touches the database runs inside this Try. A failure in the SELECT or in
        ' any UPDATE therefore goes through the Catch, and the reader is still disposed.
        Try
            ' ExecuteSql2 returns an open OdbcDataReader over the SELECT. The reader stays open
            ' while the loop below sends each UPDATE through db.ExecuteSql.
            rd = db.ExecuteSql2(strSQL)
            ' With no matching rows the loop is skipped and the function still ends with True, so
            ' an empty selection counts as success.
            If rd.HasRows Then

                ' 保険者毎にCLファイルの作成
                While rd.Read

                    ' The string is declared inside the loop and restarted from "UPDATE HENY08001A
                    ' SET " for each row, so no text carries over from the previous row's
                    ' statement.
                    Dim strHENY08001A As String

                    ' 異動CLのデータを変更CLのデータとして更新する
                    strHENY08001A = "UPDATE HENY08001A SET "

                    ' PKSEQ はコピーしない
                    strHENY08001A = strHENY08001A + " NENDO =  '" & rd("tb1_NENDO") & "'"
                    ' TUKI はコピーしない
                    strHENY08001A = strHENY08001A + ",TCD =  " & rd("tb1_TCD")
                    ' TCD, HCD and DIV, like NENDO above, are written back with the values read
                    ' from this same row, so these columns keep what they held when read. TCD, HCD
                    ' and DIV go in without quotes, while NENDO is quoted.
                    strHENY08001A = strHENY08001A + ",HCD =  " & rd("tb1_HCD")
                    strHENY08001A = strHENY08001A + ",DIV =  " & rd("tb1_DIV")
                    '--------------------------------------
                    strHENY08001A = strHENY08001A + ",H100101 =  ''"
                    ' Together with H100101 on the line above, this run sets the 60 columns of
                    ' blocks H1001 to H1004 to a quoted empty string '', discarding whatever the
                    ' SELECT read for them.
                    strHENY08001A = strHENY08001A + ",H100102 =  ''"
                    strHENY08001A = strHENY08001A + ",H100103 =  ''"
                    strHENY08001A = strHENY08001A + ",H100104 =  ''"
                    strHENY08001A = strHENY08001A + ",H100105 =  ''"
                    strHENY08001A = strHENY08001A + ",H100106 =  ''"
                    strHENY08001A = strHENY08001A + ",H100107 =  ''"
                    strHENY08001A = strHENY08001A + ",H100108 =  ''"
                    strHENY08001A = strHENY08001A + ",H100109 =  ''"
                    strHENY08001A = strHENY08001A + ",H100110 =  ''"
                    strHENY08001A = strHENY08001A + ",H100111 =  ''"
                    strHENY08001A = strHENY08001A + ",H100112 =  ''"
                    strHENY08001A = strHENY08001A + ",H100113 =  ''"
                    strHENY08001A = strHENY08001A + ",H100114 =  ''"
                    strHENY08001A = strHENY08001A + ",H100115 =  ''"
                    strHENY08001A = strHENY08001A + ",H100201 =  ''"
                    strHENY08001A = strHENY08001A + ",H100202 =  ''"
                    strHENY08001A = strHENY08001A + ",H100203 =  ''"
                    strHENY08001A = strHENY08001A + ",H100204 =  ''"
                    strHENY08001A = strHENY08001A + ",H100205 =  ''"
                    strHENY08001A = strHENY08001A + ",H100206 =  ''"
                    strHENY08001A = strHENY08001A + ",H100207 =  ''"
                    strHENY08001A = strHENY08001A + ",H100208 =  ''"
                    strHENY08001A = strHENY08001A + ",H100209 =  ''"
                    strHENY08001A = strHENY08001A + ",H100210 =  ''"
                    strHENY08001A = strHENY08001A + ",H100211 =  ''"
                    strHENY08001A = strHENY08001A + ",H100212 =  ''"
                    strHENY08001A = strHENY08001A + ",H100213 =  ''"
                    strHENY08001A = strHENY08001A + ",H100214 =  ''"
                    strHENY08001A = strHENY08001A + ",H100215 =  ''"
                    strHENY08001A = strHENY08001A + ",H100301 =  ''"
                    strHENY08001A = strHENY08001A + ",H100302 =  ''"
                    strHENY08001A = strHENY08001A + ",H100303 =  ''"
                    strHENY08001A = strHENY08001A + ",H100304 =  ''"
                    strHENY08001A = strHENY08001A + ",H100305 =  ''"
                    strHENY08001A = strHENY08001A + ",H100306 =  ''"
                    strHENY08001A = strHENY08001A + ",H100307 =  ''"
                    strHENY08001A = strHENY08001A + ",H100308 =  ''"
                    strHENY08001A = strHENY08001A + ",H100309 =  ''"
                    strHENY08001A = strHENY08001A + ",H100310 =  ''"
                    strHENY08001A = strHENY08001A + ",H100311 =  ''"
                    strHENY08001A = strHENY08001A + ",H100312 =  ''"
                    strHENY08001A = strHENY08001A + ",H100313 =  ''"
                    strHENY08001A = strHENY08001A + ",H100314 =  ''"
                    strHENY08001A = strHENY08001A + ",H100315 =  ''"
                    strHENY08001A = strHENY08001A + ",H100401 =  ''"
                    strHENY08001A = strHENY08001A + ",H100402 =  ''"
                    strHENY08001A = strHENY08001A + ",H100403 =  ''"
                    strHENY08001A = strHENY08001A + ",H100404 =  ''"
                    strHENY08001A = strHENY08001A + ",H100405 =  ''"
                    strHENY08001A = strHENY08001A + ",H100406 =  ''"
                    strHENY08001A = strHENY08001A + ",H100407 =  ''"
                    strHENY08001A = strHENY08001A + ",H100408 =  ''"
                    strHENY08001A = strHENY08001A + ",H100409 =  ''"
                    strHENY08001A = strHENY08001A + ",H100410 =  ''"
                    strHENY08001A = strHENY08001A + ",H100411 =  ''"
                    strHENY08001A = strHENY08001A + ",H100412 =  ''"
                    strHENY08001A = strHENY08001A + ",H100413 =  ''"
                    strHENY08001A = strHENY08001A + ",H100414 =  ''"
                    strHENY08001A = strHENY08001A + ",H100415 =  ''"
                    ' Block H1040 (15 columns) is also blanked with '', unlike the later H104
                    ' blocks, which all receive numeric literals.
                    strHENY08001A = strHENY08001A + ",H104001 =  ''"
                    strHENY08001A = strHENY08001A + ",H104002 =  ''"
                    strHENY08001A = strHENY08001A + ",H104003 =  ''"
                    strHENY08001A = strHENY08001A + ",H104004 =  ''"
                    strHENY08001A = strHENY08001A + ",H104005 =  ''"
                    strHENY08001A = strHENY08001A + ",H104006 =  ''"
                    strHENY08001A = strHENY08001A + ",H104007 =  ''"
                    strHENY08001A = strHENY08001A + ",H104008 =  ''"
                    strHENY08001A = strHENY08001A + ",H104009 =  ''"
                    strHENY08001A = strHENY08001A + ",H104010 =  ''"
                    strHENY08001A = strHENY08001A + ",H104011 =  ''"
                    strHENY08001A = strHENY08001A + ",H104012 =  ''"
                    strHENY08001A = strHENY08001A + ",H104013 =  ''"
                    strHENY08001A = strHENY08001A + ",H104014 =  ''"
                    strHENY08001A = strHENY08001A + ",H104015 =  ''"
                    '--------------------------------------
                    strHENY08001A = strHENY08001A + ",H104101 =  " & 0
                    ' From H104101 on the line above through H104315, the 45 columns of blocks
                    ' H1041, H1042 and H1043 are set to 0. Here & 0 appends the digit as unquoted
                    ' text, so these are numeric literals rather than ''.
                    strHENY08001A = strHENY08001A + ",H104102 =  " & 0
                    strHENY08001A = strHENY08001A + ",H104103 =  " & 0
                    strHENY08001A = strHENY08001A + ",H104104 =  " & 0
                    strHENY08001A = strHENY08001A + ",H104105 =  " & 0
                    strHENY08001A = strHENY08001A + ",H104106 =  " & 0
                    strHENY08001A = strHENY08001A + ",H104107 =  " & 0
                    strHENY08001A = strHENY08001A + ",H104108 =  " & 0
                    strHENY08001A = strHENY08001A + ",H104109 =  " & 0
                    strHENY08001A = strHENY08001A + ",H104110 =  " & 0
                    strHENY08001A = strHENY08001A + ",H104111 =  " & 0
                    strHENY08001A = strHENY08001A + ",H104112 =  " & 0
                    strHENY08001A = strHENY08001A + ",H104113 =  " & 0
                    strHENY08001A = strHENY08001A + ",H104114 =  " & 0
                    strHENY08001A = strHENY08001A + ",H104115 =  " & 0
                    strHENY08001A = strHENY08001A + ",H104201 =  " & 0
                    strHENY08001A = strHENY08001A + ",H104202 =  " & 0
                    strHENY08001A = strHENY08001A + ",H104203 =  " & 0
                    strHENY08001A = strHENY08001A + ",H104204 =  " & 0
                    strHENY08001A = strHENY08001A + ",H104205 =  " & 0
                    strHENY08001A = strHENY08001A + ",H104206 =  " & 0
                    strHENY08001A = strHENY08001A + ",H104207 =  " & 0
                    strHENY08001A = strHENY08001A + ",H104208 =  " & 0
                    strHENY08001A = strHENY08001A + ",H104209 =  " & 0
                    strHENY08001A = strHENY08001A + ",H104210 =  " & 0
                    strHENY08001A = strHENY08001A + ",H104211 =  " & 0
                    strHENY08001A = strHENY08001A + ",H104212 =  " & 0
                    strHENY08001A = strHENY08001A + ",H104213 =  " & 0
                    strHENY08001A = strHENY08001A + ",H104214 =  " & 0
                    strHENY08001A = strHENY08001A + ",H104215 =  " & 0
                    strHENY08001A = strHENY08001A + ",H104301 =  " & 0
                    strHENY08001A = strHENY08001A + ",H104302 =  " & 0
                    strHENY08001A = strHENY08001A + ",H104303 =  " & 0
                    strHENY08001A = strHENY08001A + ",H104304 =  " & 0
                    strHENY08001A = strHENY08001A + ",H104305 =  " & 0
                    strHENY08001A = strHENY08001A + ",H104306 =  " & 0
                    strHENY08001A = strHENY08001A + ",H104307 =  " & 0
                    strHENY08001A = strHENY08001A + ",H104308 =  " & 0
                    strHENY08001A = strHENY08001A + ",H104309 =  " & 0
                    strHENY08001A = strHENY08001A + ",H104310 =  " & 0
                    strHENY08001A = strHENY08001A + ",H104311 =  " & 0
                    strHENY08001A = strHENY08001A + ",H104312 =  " & 0
                    strHENY08001A = strHENY08001A + ",H104313 =  " & 0
                    strHENY08001A = strHENY08001A + ",H104314 =  " & 0
                    strHENY08001A = strHENY08001A + ",H104315 =  " & 0
                    ' Block H1044 is copied from the row just read rather than reset. Because the
                    ' WHERE clause targets this same PKSEQ, each of these 15 columns ends with the
                    ' value it had when read. Each value is turned into text by concatenation and
                    ' placed without quotes.
                    strHENY08001A = strHENY08001A + ",H104401 =  " & rd("tb1_H104401")
                    strHENY08001A = strHENY08001A + ",H104402 =  " & rd("tb1_H104402")
                    strHENY08001A = strHENY08001A + ",H104403 =  " & rd("tb1_H104403")
                    strHENY08001A = strHENY08001A + ",H104404 =  " & rd("tb1_H104404")
                    strHENY08001A = strHENY08001A + ",H104405 =  " & rd("tb1_H104405")
                    strHENY08001A = strHENY08001A + ",H104406 =  " & rd("tb1_H104406")
                    strHENY08001A = strHENY08001A + ",H104407 =  " & rd("tb1_H104407")
                    strHENY08001A = strHENY08001A + ",H104408 =  " & rd("tb1_H104408")
                    strHENY08001A = strHENY08001A + ",H104409 =  " & rd("tb1_H104409")
                    strHENY08001A = strHENY08001A + ",H104410 =  " & rd("tb1_H104410")
                    strHENY08001A = strHENY08001A + ",H104411 =  " & rd("tb1_H104411")
                    strHENY08001A = strHENY08001A + ",H104412 =  " & rd("tb1_H104412")
                    strHENY08001A = strHENY08001A + ",H104413 =  " & rd("tb1_H104413")
                    strHENY08001A = strHENY08001A + ",H104414 =  " & rd("tb1_H104414")
                    strHENY08001A = strHENY08001A + ",H104415 =  " & rd("tb1_H104415")
                    ' Blocks H1046 and H1047 (30 columns) are reset to 0, like H1041 to H1043,
                    ' bringing the zeroed columns to 75.
                    strHENY08001A = strHENY08001A + ",H104601 =  " & 0
                    strHENY08001A = strHENY08001A + ",H104602 =  " & 0
                    strHENY08001A = strHENY08001A + ",H104603 =  " & 0
                    strHENY08001A = strHENY08001A + ",H104604 =  " & 0
                    strHENY08001A = strHENY08001A + ",H104605 =  " & 0
                    strHENY08001A = strHENY08001A + ",H104606 =  " & 0
                    strHENY08001A = strHENY08001A + ",H104607 =  " & 0
                    strHENY08001A = strHENY08001A + ",H104608 =  " & 0
                    strHENY08001A = strHENY08001A + ",H104609 =  " & 0
                    strHENY08001A = strHENY08001A + ",H104610 =  " & 0
                    strHENY08001A = strHENY08001A + ",H104611 =  " & 0
                    strHENY08001A = strHENY08001A + ",H104612 =  " & 0
                    strHENY08001A = strHENY08001A + ",H104613 =  " & 0
                    strHENY08001A = strHENY08001A + ",H104614 =  " & 0
                    strHENY08001A = strHENY08001A + ",H104615 =  " & 0
                    strHENY08001A = strHENY08001A + ",H104701 =  " & 0
                    strHENY08001A = strHENY08001A + ",H104702 =  " & 0
                    strHENY08001A = strHENY08001A + ",H104703 =  " & 0
                    strHENY08001A = strHENY08001A + ",H104704 =  " & 0
                    strHENY08001A = strHENY08001A + ",H104705 =  " & 0
                    strHENY08001A = strHENY08001A + ",H104706 =  " & 0
                    strHENY08001A = strHENY08001A + ",H104707 =  " & 0
                    strHENY08001A = strHENY08001A + ",H104708 =  " & 0
                    strHENY08001A = strHENY08001A + ",H104709 =  " & 0
                    strHENY08001A = strHENY08001A + ",H104710 =  " & 0
                    strHENY08001A = strHENY08001A + ",H104711 =  " & 0
                    strHENY08001A = strHENY08001A + ",H104712 =  " & 0
                    strHENY08001A = strHENY08001A + ",H104713 =  " & 0
                    strHENY08001A = strHENY08001A + ",H104714 =  " & 0
                    strHENY08001A = strHENY08001A + ",H104715 =  " & 0
                    ' Blocks H1048 and H1049 are written back from the read values in the same way
                    ' as H1044, giving 45 copied columns in all.
                    strHENY08001A = strHENY08001A + ",H104801 =  " & rd("tb1_H104801")
                    strHENY08001A = strHENY08001A + ",H104802 =  " & rd("tb1_H104802")
                    strHENY08001A = strHENY08001A + ",H104803 =  " & rd("tb1_H104803")
                    strHENY08001A = strHENY08001A + ",H104804 =  " & rd("tb1_H104804")
                    strHENY08001A = strHENY08001A + ",H104805 =  " & rd("tb1_H104805")
                    strHENY08001A = strHENY08001A + ",H104806 =  " & rd("tb1_H104806")
                    strHENY08001A = strHENY08001A + ",H104807 =  " & rd("tb1_H104807")
                    strHENY08001A = strHENY08001A + ",H104808 =  " & rd("tb1_H104808")
                    strHENY08001A = strHENY08001A + ",H104809 =  " & rd("tb1_H104809")
                    strHENY08001A = strHENY08001A + ",H104810 =  " & rd("tb1_H104810")
                    strHENY08001A = strHENY08001A + ",H104811 =  " & rd("tb1_H104811")
                    strHENY08001A = strHENY08001A + ",H104812 =  " & rd("tb1_H104812")
                    strHENY08001A = strHENY08001A + ",H104813 =  " & rd("tb1_H104813")
                    strHENY08001A = strHENY08001A + ",H104814 =  " & rd("tb1_H104814")
                    strHENY08001A = strHENY08001A + ",H104815 =  " & rd("tb1_H104815")
                    strHENY08001A = strHENY08001A + ",H104901 =  " & rd("tb1_H104901")
                    strHENY08001A = strHENY08001A + ",H104902 =  " & rd("tb1_H104902")
                    strHENY08001A = strHENY08001A + ",H104903 =  " & rd("tb1_H104903")
                    strHENY08001A = strHENY08001A + ",H104904 =  " & rd("tb1_H104904")
                    strHENY08001A = strHENY08001A + ",H104905 =  " & rd("tb1_H104905")
                    strHENY08001A = strHENY08001A + ",H104906 =  " & rd("tb1_H104906")
                    strHENY08001A = strHENY08001A + ",H104907 =  " & rd("tb1_H104907")
                    strHENY08001A = strHENY08001A + ",H104908 =  " & rd("tb1_H104908")
                    strHENY08001A = strHENY08001A + ",H104909 =  " & rd("tb1_H104909")
                    strHENY08001A = strHENY08001A + ",H104910 =  " & rd("tb1_H104910")
                    strHENY08001A = strHENY08001A + ",H104911 =  " & rd("tb1_H104911")
                    strHENY08001A = strHENY08001A + ",H104912 =  " & rd("tb1_H104912")
                    strHENY08001A = strHENY08001A + ",H104913 =  " & rd("tb1_H104913")
                    strHENY08001A = strHENY08001A + ",H104914 =  " & rd("tb1_H104914")
                    strHENY08001A = strHENY08001A + ",H104915 =  " & rd("tb1_H104915")

                    ' The WHERE clause uses the row's PKSEQ, which never appears in the SET list,
                    ' so each statement updates exactly the row it was built from. Per statement,
                    ' the count is 4 header columns, 75 blanked, 75 zeroed and 45 copied, which
                    ' makes 199 assignments.
                    strHENY08001A = strHENY08001A + " where PKSEQ = " & rd("tb1_PKSEQ") & ";"
                    '異動CLのデータを変更CL用に更新する
                    db.ExecuteSql(strHENY08001A)
                End While
            End If
            ' This line is reached only when the SELECT and every UPDATE finished without an
            ' exception. With zero rows it is reached directly after the HasRows check.
            H07Z更CL1 = True
        Catch ex As Exception
            ' Wraps any failure in a new Exception whose message starts with the method name and
            ' keeps the original exception as InnerException. Updates already sent for earlier
            ' rows are not undone by this method.
            Throw New Exception("H07Z更CL1 " & ex.Message, ex)
        Finally
            ' Runs on both success and failure. The Nothing check covers the case where
            ' ExecuteSql2 threw before a reader was assigned.
            If rd IsNot Nothing Then rd.Dispose()
        End Try
    End Function

End Class
