' Builds the work table HENY08WK from HENY101F21 and then copies its rows into per-slot columns of
' HENY08021. H0702更21 clears HENY08WK and selects qualifying HENY101F21 rows for the current year,
' prefecture and insurer selection. It inserts one work row per qualifying row, with an amount
' that combines the row with its DIV+30 companion. H0702更22 joins HENY08021 to that work table and
' writes each work row into the column set numbered by its DIV. 更22 reads only what 更21 left in
' HENY08WK, so 更21 must run first in the same pass. Both methods build SQL by string
' concatenation, using the shared globals gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.
Option Strict Off
Option Explicit On

Imports SELNETIX.ModHenkan
Imports SELNETIX.ModMain
Imports SELNETIX.SharedModule
Partial Public Class ClsKousin

    ' ********************************************************************************************************
    '　処理      : H0702更21
    '
    '　機能      : 事後点検表作成
    '　            引数：(in)gikbn1
    '              (out)True(正常)
    '
    '　履歴      : 1.00  2020/11/13
    '********************************************************************************************************
    Public Function H0702更21(ByVal gikbn1 As Integer) As Boolean
        ' Returns True after every selected row has been inserted; any failure is rethrown, so the
        ' caller never receives False.
        Dim dA As Odbc.OdbcDataReader = Nothing
        Dim yRtn As Boolean = False
        ' The work table is emptied first so that rows from an earlier run cannot survive into the
        ' join done by H0702更22.
        Dim mySQL As String
        'ワークテーブル削除
        db.ExecuteSql("Delete From HENY08WK")

        'セレクトSQL作成
        mySQL = ""
        ' Only these columns are carried over: the key fields, the text fields H0001–H0004 and
        ' H0010, and the amounts H0011, H0014 and H0017.
        mySQL = "select "
        mySQL = mySQL + " tb1.NENDO as tb1_NENDO"
        mySQL = mySQL + ",tb1.TUKI as tb1_TUKI"
        mySQL = mySQL + ",tb1.TCD as tb1_TCD"
        mySQL = mySQL + ",tb1.HCD as tb1_HCD"
        mySQL = mySQL + ",tb1.DIV as tb1_DIV"
        mySQL = mySQL + ",tb1.CHKKEY as tb1_CHKKEY"
        mySQL = mySQL + ",tb1.H0001 as tb1_H0001"
        mySQL = mySQL + ",tb1.H0002 as tb1_H0002"
        mySQL = mySQL + ",tb1.H0003 as tb1_H0003"
        mySQL = mySQL + ",tb1.H0004 as tb1_H0004"
        mySQL = mySQL + ",tb1.H0010 as tb1_H0010"
        mySQL = mySQL + ",tb1.H0011 as tb1_H0011"
        mySQL = mySQL + ",tb1.H0014 as tb1_H0014"
        mySQL = mySQL + ",tb1.H0017 as tb1_H0017"

        mySQL = mySQL + " from HENY101F21 as tb1"
        ' The year is compared as a quoted string, while the prefecture number is embedded as a
        ' bare number.
        mySQL = mySQL + "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "'"
        mySQL = mySQL + "  and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString
        ' gikbn1 is pasted in as a literal, so "0 = 0" or "1 = 1" acts as a switch. With 0, only
        ' the current insurer gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ qualifies. With 1, every insurer whose master row has
        ' SEL = 1 qualifies. Any other value matches no rows.
        mySQL = mySQL + "  and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & "  and   " & gikbn1.ToString & " = 0)"
        ' When an insurer has no row in 保険者マスタ, the subquery yields NULL and the comparison is not
        ' true, so that insurer is excluded.
        mySQL = mySQL + " or ( (select SEL from 保険者マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD)  = 1 "
        mySQL = mySQL + " and   " & gikbn1.ToString & "= 1))"
        mySQL = mySQL + "  and  tb1.H0010<>''"
        ' HCD is limited to 300–887, and only the base rows with DIV 1–30 are read. Rows with DIV
        ' 31–60 are reached only as companions.
        mySQL = mySQL + "  and  tb1.HCD between 300 and 887"
        mySQL = mySQL + "  and  tb1.DIV between 01 and 30"
        ' A row qualifies if its own H0011 is nonzero or its companion at DIV+30 has a nonzero
        ' H0011. For example, DIV 4 looks at DIV 34. If there is no companion row, the subquery is
        ' NULL and only the row's own H0011 decides.
        mySQL = mySQL + "  and  (tb1.H0011<>0 or"
        mySQL = mySQL + " ( (select H0011 from HENY101F21 where  NENDO = tb1.NENDO  and  TCD = tb1.TCD  and  HCD = tb1.HCD  and  DIV = tb1.DIV+30) <>0)"
        mySQL = mySQL + ") "

        Try
            dA = db.ExecuteSql2(mySQL)
            If dA.HasRows = True Then
                ' Read is called until it returns False, giving one INSERT per selected row.
                Do Until dA.Read <> True
                    Dim updSQL As String
                    ' Column mapping in the work table: H0010 goes to H0040, the combined amount
                    ' goes to H0042, and H0017 goes to H0047. H0043–H0045 and H0048 start at zero.
                    updSQL = "insert into HENY08WK("
                    updSQL = updSQL & "  NENDO"
                    updSQL = updSQL & " ,TUKI"
                    updSQL = updSQL & " ,TCD"
                    updSQL = updSQL & " ,HCD"
                    updSQL = updSQL & " ,DIV"
                    updSQL = updSQL & " ,GYO"
                    updSQL = updSQL & " ,CHKKEY"
                    updSQL = updSQL & " ,H0001"
                    updSQL = updSQL & " ,H0002"
                    updSQL = updSQL & " ,H0003"
                    updSQL = updSQL & " ,H0004"
                    updSQL = updSQL & " ,H0040"
                    updSQL = updSQL & " ,H0042"
                    updSQL = updSQL & " ,H0043"
                    updSQL = updSQL & " ,H0044"
                    updSQL = updSQL & " ,H0045"
                    updSQL = updSQL & " ,H0047"
                    updSQL = updSQL & " ,H0048"
                    updSQL = updSQL & ")"
                    updSQL = updSQL & " values("
                    updSQL = updSQL & " '" & dA("tb1_NENDO") & "'"
                    ' TUKI is always left null. GYO receives the same DIV value as the DIV column,
                    ' which 更22 later copies into the HGYO2nn columns.
                    updSQL = updSQL & ",null"
                    updSQL = updSQL & "," & dA("tb1_TCD").ToString
                    updSQL = updSQL & "," & dA("tb1_HCD").ToString
                    updSQL = updSQL & ",'" & dA("tb1_DIV") & "'"
                    updSQL = updSQL & ",'" & dA("tb1_DIV") & "'"
                    updSQL = updSQL & ",'" & SqlText(dA("tb1_CHKKEY")) & "'"
                    updSQL = updSQL & ",'" & SqlText(dA("tb1_H0001")) & "'"
                    updSQL = updSQL & ",'" & SqlText(dA("tb1_H0002")) & "'"
                    updSQL = updSQL & ",'" & SqlText(dA("tb1_H0003")) & "'"
                    updSQL = updSQL & ",'" & SqlText(dA("tb1_H0004")) & "'"
                    updSQL = updSQL & ",'" & SqlText(dA("tb1_H0010")) & "'"
                    ' Because + and - bind tighter than &, the arithmetic is finished before it is
                    ' concatenated. The result is H0011 minus H0014 plus whatever Refer2 gives for
                    ' the expression H0011-H0014 on the companion row. The companion condition is
                    ' also built with DIV+30 computed first, so DIV 5 produces "DIV = 35". For
                    ' example, H0011 1000 and H0014 200 contribute 800 before the companion part
                    ' is added.
                    updSQL = updSQL & "," & dA("tb1_H0011") - dA("tb1_H0014") + Refer2("HENY101F21", "H0011-H0014", "NENDO = '" & dA("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dA("tb1_TCD") & " And " & "HCD" & " = " & dA("tb1_HCD") & " And " & "DIV" & " = " & dA("tb1_DIV") + 30, "") + 0
                    updSQL = updSQL & ",0"
                    updSQL = updSQL & ",0"
                    updSQL = updSQL & ",0"
                    ' Adding 0 turns the late-bound H0017 value into a number before it is
                    ' concatenated and quoted.
                    updSQL = updSQL & ",'" & dA("tb1_H0017") + 0 & "'"
                    updSQL = updSQL & ",0"
                    updSQL = updSQL & ");"
                    db.ExecuteSql(updSQL)
                Loop
            End If
            ' yRtn is set only after the loop finishes. Exit Try passes through Finally and then
            ' reaches the Return.
            yRtn = True
            Exit Try
        Catch ex As Exception
            ' The method name is prefixed to the message, and the original exception is kept as
            ' the inner exception.
            Throw New Exception("H0702更21 " & ex.Message, ex)
        Finally
            ' The reader is disposed on both the success path and the error path.
            If dA IsNot Nothing Then dA.Dispose()
        End Try
        Return yRtn
    End Function

    ' ********************************************************************************************************
    '　処理      : H0702更22
    '
    '　機能      : 事後点検表作成
    '　            引数：(in)gikbn1
    '              (out)True(正常)
    '
    '　履歴      : 1.00  2020/11/13
    '********************************************************************************************************
    Public Function H0702更22(ByVal gikbn1 As Integer) As Boolean
        ' Returns True after every joined row has been written back; any failure is rethrown with
        ' the method name, as in H0702更21.
        Dim dA As Odbc.OdbcDataReader = Nothing
        Dim yRtn As Boolean = False
        Dim mySQL As String

        'セレクトSQL作成
        mySQL = ""
        mySQL = "select "
        ' PKSEQ is selected only to target the later UPDATE at exactly the row it came from.
        mySQL = mySQL + " tb1.PKSEQ as tb1_PKSEQ"
        mySQL = mySQL + ",tb1.NENDO as tb1_NENDO"
        mySQL = mySQL + ",tb1.TUKI as tb1_TUKI"
        mySQL = mySQL + ",tb1.TCD as tb1_TCD"
        mySQL = mySQL + ",tb1.HCD as tb1_HCD"
        mySQL = mySQL + ",tb1.DIV as tb1_DIV"
        mySQL = mySQL + ",tb1.CHKKEY as tb1_CHKKEY"
        mySQL = mySQL + ",tb1.H2021 as tb1_H2021"
        mySQL = mySQL + ",tb1.H2022 as tb1_H2022"
        mySQL = mySQL + ",tb1.H2023 as tb1_H2023"
        mySQL = mySQL + ",tb1.H2031 as tb1_H2031"
        mySQL = mySQL + ",tb1.H2032 as tb1_H2032"
        mySQL = mySQL + ",tb1.H2033 as tb1_H2033"
        ' HENY08021 holds nine numbered slots, suffixes 01–09, for each group of fields:
        ' H2001nn–H2004nn, H2040nn, HGYO2nn, H2041nn and H2046nn.
        mySQL = mySQL + ",tb1.H200101 as tb1_H200101"
        mySQL = mySQL + ",tb1.H200102 as tb1_H200102"
        mySQL = mySQL + ",tb1.H200103 as tb1_H200103"
        mySQL = mySQL + ",tb1.H200104 as tb1_H200104"
        mySQL = mySQL + ",tb1.H200105 as tb1_H200105"
        mySQL = mySQL + ",tb1.H200106 as tb1_H200106"
        mySQL = mySQL + ",tb1.H200107 as tb1_H200107"
        mySQL = mySQL + ",tb1.H200108 as tb1_H200108"
        mySQL = mySQL + ",tb1.H200109 as tb1_H200109"
        mySQL = mySQL + ",tb1.H200201 as tb1_H200201"
        mySQL = mySQL + ",tb1.H200202 as tb1_H200202"
        mySQL = mySQL + ",tb1.H200203 as tb1_H200203"
        mySQL = mySQL + ",tb1.H200204 as tb1_H200204"
        mySQL = mySQL + ",tb1.H200205 as tb1_H200205"
        mySQL = mySQL + ",tb1.H200206 as tb1_H200206"
        mySQL = mySQL + ",tb1.H200207 as tb1_H200207"
        mySQL = mySQL + ",tb1.H200208 as tb1_H200208"
        mySQL = mySQL + ",tb1.H200209 as tb1_H200209"
        mySQL = mySQL + ",tb1.H200301 as tb1_H200301"
        mySQL = mySQL + ",tb1.H200302 as tb1_H200302"
        mySQL = mySQL + ",tb1.H200303 as tb1_H200303"
        mySQL = mySQL + ",tb1.H200304 as tb1_H200304"
        mySQL = mySQL + ",tb1.H200305 as tb1_H200305"
        mySQL = mySQL + ",tb1.H200306 as tb1_H200306"
        mySQL = mySQL + ",tb1.H200307 as tb1_H200307"
        mySQL = mySQL + ",tb1.H200308 as tb1_H200308"
        mySQL = mySQL + ",tb1.H200309 as tb1_H200309"
        mySQL = mySQL + ",tb1.H200401 as tb1_H200401"
        mySQL = mySQL + ",tb1.H200402 as tb1_H200402"
        mySQL = mySQL + ",tb1.H200403 as tb1_H200403"
        mySQL = mySQL + ",tb1.H200404 as tb1_H200404"
        mySQL = mySQL + ",tb1.H200405 as tb1_H200405"
        mySQL = mySQL + ",tb1.H200406 as tb1_H200406"
        mySQL = mySQL + ",tb1.H200407 as tb1_H200407"
        mySQL = mySQL + ",tb1.H200408 as tb1_H200408"
        mySQL = mySQL + ",tb1.H200409 as tb1_H200409"
        mySQL = mySQL + ",tb1.H204001 as tb1_H204001"
        mySQL = mySQL + ",tb1.H204002 as tb1_H204002"
        mySQL = mySQL + ",tb1.H204003 as tb1_H204003"
        mySQL = mySQL + ",tb1.H204004 as tb1_H204004"
        mySQL = mySQL + ",tb1.H204005 as tb1_H204005"
        mySQL = mySQL + ",tb1.H204006 as tb1_H204006"
        mySQL = mySQL + ",tb1.H204007 as tb1_H204007"
        mySQL = mySQL + ",tb1.H204008 as tb1_H204008"
        mySQL = mySQL + ",tb1.H204009 as tb1_H204009"
        mySQL = mySQL + ",tb1.HGYO201 as tb1_HGYO201"
        mySQL = mySQL + ",tb1.HGYO202 as tb1_HGYO202"
        mySQL = mySQL + ",tb1.HGYO203 as tb1_HGYO203"
        mySQL = mySQL + ",tb1.HGYO204 as tb1_HGYO204"
        mySQL = mySQL + ",tb1.HGYO205 as tb1_HGYO205"
        mySQL = mySQL + ",tb1.HGYO206 as tb1_HGYO206"
        mySQL = mySQL + ",tb1.HGYO207 as tb1_HGYO207"
        mySQL = mySQL + ",tb1.HGYO208 as tb1_HGYO208"
        mySQL = mySQL + ",tb1.HGYO209 as tb1_HGYO209"
        mySQL = mySQL + ",tb1.H204101 as tb1_H204101"
        mySQL = mySQL + ",tb1.H204102 as tb1_H204102"
        mySQL = mySQL + ",tb1.H204103 as tb1_H204103"
        mySQL = mySQL + ",tb1.H204104 as tb1_H204104"
        mySQL = mySQL + ",tb1.H204105 as tb1_H204105"
        mySQL = mySQL + ",tb1.H204106 as tb1_H204106"
        mySQL = mySQL + ",tb1.H204107 as tb1_H204107"
        mySQL = mySQL + ",tb1.H204108 as tb1_H204108"
        mySQL = mySQL + ",tb1.H204109 as tb1_H204109"
        mySQL = mySQL + ",tb1.H204201 as tb1_H204201"
        mySQL = mySQL + ",tb1.H204202 as tb1_H204202"
        mySQL = mySQL + ",tb1.H204203 as tb1_H204203"
        mySQL = mySQL + ",tb1.H204204 as tb1_H204204"
        mySQL = mySQL + ",tb1.H204205 as tb1_H204205"
        mySQL = mySQL + ",tb1.H204206 as tb1_H204206"
        mySQL = mySQL + ",tb1.H204207 as tb1_H204207"
        mySQL = mySQL + ",tb1.H204208 as tb1_H204208"
        mySQL = mySQL + ",tb1.H204209 as tb1_H204209"
        mySQL = mySQL + ",tb1.H204301 as tb1_H204301"
        mySQL = mySQL + ",tb1.H204302 as tb1_H204302"
        mySQL = mySQL + ",tb1.H204303 as tb1_H204303"
        mySQL = mySQL + ",tb1.H204304 as tb1_H204304"
        mySQL = mySQL + ",tb1.H204305 as tb1_H204305"
        mySQL = mySQL + ",tb1.H204306 as tb1_H204306"
        mySQL = mySQL + ",tb1.H204307 as tb1_H204307"
        mySQL = mySQL + ",tb1.H204308 as tb1_H204308"
        mySQL = mySQL + ",tb1.H204309 as tb1_H204309"
        mySQL = mySQL + ",tb1.H204601 as tb1_H204601"
        mySQL = mySQL + ",tb1.H204602 as tb1_H204602"
        mySQL = mySQL + ",tb1.H204603 as tb1_H204603"
        mySQL = mySQL + ",tb1.H204604 as tb1_H204604"
        mySQL = mySQL + ",tb1.H204605 as tb1_H204605"
        mySQL = mySQL + ",tb1.H204606 as tb1_H204606"
        mySQL = mySQL + ",tb1.H204607 as tb1_H204607"
        mySQL = mySQL + ",tb1.H204608 as tb1_H204608"
        mySQL = mySQL + ",tb1.H204609 as tb1_H204609"
        mySQL = mySQL + ",tb1.H204701 as tb1_H204701"
        mySQL = mySQL + ",tb1.H204702 as tb1_H204702"
        mySQL = mySQL + ",tb1.H204703 as tb1_H204703"
        mySQL = mySQL + ",tb1.H204704 as tb1_H204704"
        mySQL = mySQL + ",tb1.H204705 as tb1_H204705"
        mySQL = mySQL + ",tb1.H204706 as tb1_H204706"
        mySQL = mySQL + ",tb1.H204707 as tb1_H204707"
        mySQL = mySQL + ",tb1.H204708 as tb1_H204708"
        mySQL = mySQL + ",tb1.H204709 as tb1_H204709"
        mySQL = mySQL + ",tb1.H2171 as tb1_H2171"
        mySQL = mySQL + ",tb1.H2173 as tb1_H2173"
        mySQL = mySQL + ",tb1.H2177 as tb1_H2177"
        mySQL = mySQL + ",tb1.H2181 as tb1_H2181"
        mySQL = mySQL + ",tb1.H2183 as tb1_H2183"
        mySQL = mySQL + ",tb1.H2187 as tb1_H2187"
        mySQL = mySQL + ",tb2.DIV as tb2_DIV"
        mySQL = mySQL + ",tb2.H0001 as tb2_H0001"
        mySQL = mySQL + ",tb2.H0002 as tb2_H0002"
        mySQL = mySQL + ",tb2.H0003 as tb2_H0003"
        mySQL = mySQL + ",tb2.H0004 as tb2_H0004"
        mySQL = mySQL + ",tb2.H0040 as tb2_H0040"
        mySQL = mySQL + ",tb2.GYO as tb2_GYO"
        mySQL = mySQL + ",tb2.H0042 as tb2_H0042"
        mySQL = mySQL + ",tb2.H0047 as tb2_H0047"
        mySQL = mySQL + " from HENY08021 as tb1"

        ' The join does not include DIV, so each HENY08021 row is paired with every work row for
        ' its year, prefecture and insurer.
        mySQL = mySQL + " inner join HENY08WK as tb2 on tb1.NENDO =  tb2.NENDO and tb1.TCD =  tb2.TCD and tb1.HCD =  tb2.HCD"

        mySQL = mySQL + "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "'"
        mySQL = mySQL + "  and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString
        ' This filter is the same year, prefecture and gikbn1 switch as in H0702更21, so both
        ' methods select the same set of insurers.
        mySQL = mySQL + "  and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & "  and   " & gikbn1.ToString & " = 0)"
        mySQL = mySQL + " or ( (select SEL from 保険者マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD)  = 1 "
        mySQL = mySQL + " and   " & gikbn1.ToString & "= 1))"

        ' Only work rows with DIV up to 9 are used, matching the nine slots. Work rows with DIV
        ' 10–30 are never placed.
        mySQL = mySQL + " and  tb1.NENDO = tb2.NENDO  and  tb1.TCD = tb2.TCD  and  tb1.HCD = tb2.HCD  and  tb2.DIV <= 9"
        Try
            dA = db.ExecuteSql2(mySQL)
            If dA.HasRows = True Then
                Do Until dA.Read <> True
                    Dim updSQL As String
                    ' The key and summary fields are written back with the values read in the same
                    ' row, so repeated updates of one record leave them unchanged.
                    updSQL = "UPDATE HENY08021 SET "
                    updSQL = updSQL & " NENDO =  '" & dA("tb1_NENDO") & "'"
                    updSQL = updSQL & ",TCD =  " & dA("tb1_TCD")
                    updSQL = updSQL & ",HCD =  " & dA("tb1_HCD")
                    updSQL = updSQL & ",DIV =  " & dA("tb1_DIV")
                    updSQL = updSQL & ",CHKKEY =  '" & SqlText(dA("tb1_CHKKEY")) & "'"
                    updSQL = updSQL & ",H2021 =  " & dA("tb1_H2021")
                    updSQL = updSQL & ",H2022 =  " & dA("tb1_H2022")
                    updSQL = updSQL & ",H2023 =  " & dA("tb1_H2023")
                    updSQL = updSQL & ",H2031 =  " & dA("tb1_H2031")
                    updSQL = updSQL & ",H2032 =  " & dA("tb1_H2032")
                    updSQL = updSQL & ",H2033 =  " & dA("tb1_H2033")
                    ' Option Strict Off lets the reader value convert to Integer implicitly.
                    ' ToString("d2") pads it to two digits, so DIV 7 addresses H200107, HGYO207
                    ' and H204607.
                    Dim DIV As Integer = dA("tb2_DIV")
                    updSQL = updSQL & ",H2001" & DIV.ToString("d2") & "='" & SqlText(dA("tb2_H0001")) & "'"
                    updSQL = updSQL & ",H2002" & DIV.ToString("d2") & "='" & SqlText(dA("tb2_H0002")) & "'"
                    updSQL = updSQL & ",H2003" & DIV.ToString("d2") & "='" & SqlText(dA("tb2_H0003")) & "'"
                    updSQL = updSQL & ",H2004" & DIV.ToString("d2") & "='" & SqlText(dA("tb2_H0004")) & "'"
                    ' Work columns go into slot columns whose numbers differ: H0040 goes to
                    ' H2040nn, H0042 to H2041nn, and H0047 to H2046nn.
                    updSQL = updSQL & ",H2040" & DIV.ToString("d2") & "='" & SqlText(dA("tb2_H0040")) & "'"
                    updSQL = updSQL & ",HGYO2" & DIV.ToString("d2") & "=" & dA("tb2_GYO")
                    updSQL = updSQL & ",H2041" & DIV.ToString("d2") & "=" & dA("tb2_H0042")
                    updSQL = updSQL & ",H2046" & DIV.ToString("d2") & "=" & dA("tb2_H0047")
                    updSQL = updSQL & ",H2171 =  " & dA("tb1_H2171")
                    updSQL = updSQL & ",H2173 =  " & dA("tb1_H2173")
                    updSQL = updSQL & ",H2177 =  " & dA("tb1_H2177")
                    updSQL = updSQL & ",H2181 =  " & dA("tb1_H2181")
                    updSQL = updSQL & ",H2183 =  " & dA("tb1_H2183")
                    updSQL = updSQL & ",H2187 =  " & dA("tb1_H2187")
                    ' A HENY08021 row joined to several work rows receives one UPDATE per pairing,
                    ' each filling a different slot. For example, work rows with DIV 2 and 5 fill
                    ' slots 02 and 05 of the same record.
                    updSQL = updSQL & " where PKSEQ = " & dA("tb1_PKSEQ") & ";"
                    db.ExecuteSql(updSQL)
                Loop
            End If
            yRtn = True
            Exit Try
        Catch ex As Exception
            ' The method name is prefixed to the message, and the inner exception is kept so the
            ' caller can see the database error.
            Throw New Exception("H0702更22 " & ex.Message, ex)
        Finally
            If dA IsNot Nothing Then dA.Dispose()
        End Try
        ' The method reaches this line only after the loop has completed, so yRtn is always True
        ' here.
        Return yRtn
    End Function

End Class
