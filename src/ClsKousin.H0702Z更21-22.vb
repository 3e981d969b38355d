' Copies per-DIV figures from HENY102F21 into the work table HENY08WK, and spreads work-table rows
' into numbered column groups of HENY08021A. Both functions apply the same scope filter, built
' from gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ and the gikbn1 argument, so they act on the same set of
' HCD values. Each function opens a reader with db.ExecuteSql2. While that reader is still open,
' it issues one db.ExecuteSql write per row read. Neither function hands False back to its caller:
' a run ends with True, or any error is rethrown with the function name prefixed.
Option Strict Off
Imports Microsoft.VisualBasic
Imports System
Imports System.Data.Odbc
Imports System.Web.HttpContext

Partial Public Class ClsKousin
#Region "H0702Z更 20～34"
    ''' <summary>
    ''' Writes one HENY08WK row for each qualifying HENY102F21 row of DIV 1 to 30. The new row is
    ''' stored under DIV+30, and H0040 also takes in the H0011-H0014 value for the matching DIV+30
    ''' row.
    ''' </summary>
    Function H0702Z更21(ByVal gikbn1 As Integer) As Boolean

        Dim dbReader As OdbcDataReader = Nothing
        H0702Z更21 = False
        Dim strsql As String
        strsql = "Select "
        strsql &= " tb1.NENDO As tb1_NENDO"
        strsql &= ",tb1.TUKI As tb1_TUKI"
        strsql &= ",tb1.TCD As tb1_TCD"
        strsql &= ",tb1.HCD As tb1_HCD"
        strsql &= ",tb1.DIV As tb1_DIV"
        strsql &= ",tb1.DIV8 As tb1_DIV8"
        strsql &= ",tb1.CHKKEY As tb1_CHKKEY"
        strsql &= ",tb1.H0001 As tb1_H0001"
        strsql &= ",tb1.H0002 As tb1_H0002"
        strsql &= ",tb1.H0003 As tb1_H0003"
        strsql &= ",tb1.H0004 As tb1_H0004"
        strsql &= ",tb1.H0010 As tb1_H0010"
        strsql &= ",tb1.H0011 As tb1_H0011"
        strsql &= ",tb1.H0014 As tb1_H0014"
        strsql &= ",tb1.H0017 As tb1_H0017"
        strsql &= " from HENY102F21 As tb1"
        ' A row is in scope in two cases: gikbn1 is 0 and HCD equals gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, or gikbn1 is 1
        ' and the 保険者マスタ row for the same TCD and HCD has SEL 1; any other gikbn1 selects nothing.
        ' The row also needs non-empty H0010, HCD 300 to 887, DIV 1 to 30, and a non-zero H0011 on
        ' itself or on its DIV+30 row. If that DIV+30 row is missing, the subquery yields null and
        ' only the row's own H0011 counts.
        strsql &= "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' " & " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " " & " and " & " (" & "(" & "tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & " " & " and   " & gikbn1.ToString & " = 0)" & " o" & "r" & " ( " & "(select SEL from 保険者マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD) " & " = 1 " & " and   " & gikbn1.ToString & "= 1)" & ")" & "  and  tb1.H0010<>''" & "  and  tb1.HCD between 300 and 887" & "  and  tb1.DIV between 01 and 30" & "  and " & " (" & "tb1.H0011<>0" & " or " & "( " & "(select H0011 from HENY102F21 where  NENDO = tb1.NENDO  and  TCD = tb1.TCD  and  HCD = tb1.HCD  and  DIV = tb1.DIV+30) <>0" & ")" & ")" & " "

        Try
            dbReader = db.ExecuteSql2(strsql)
            ' With no matching rows nothing is inserted and the function still returns True.
            If dbReader.HasRows Then

                Do Until dbReader.Read = False
                    strsql = "insert into HENY08WK" & "("
                    strsql &= "  NENDO"
                    strsql &= " ,TUKI"
                    strsql &= " ,TCD"
                    strsql &= " ,HCD"
                    strsql &= " ,DIV"
                    strsql &= " ,GYO"
                    strsql &= " ,CHKKEY"
                    strsql &= " ,H0001"
                    strsql &= " ,H0002"
                    strsql &= " ,H0003"
                    strsql &= " ,H0004"
                    strsql &= " ,H0040"
                    strsql &= " ,H0042"
                    strsql &= " ,H0043"
                    strsql &= " ,H0044"
                    strsql &= " ,H0045"
                    strsql &= " ,H0047"
                    strsql &= " ,H0048"
                    strsql &= ")"
                    strsql &= " values("
                    strsql &= " '" & dbReader("tb1_NENDO") & "'"
                    ' TUKI is left null for every inserted work row.
                    strsql &= ",null"
                    strsql &= "," & dbReader("tb1_TCD").ToString
                    strsql &= "," & dbReader("tb1_HCD").ToString
                    ' DIV is shifted up by 30, so source DIV 5 is stored as '35'. Under Option
                    ' Strict Off the addition is late bound, and the sum is written as a quoted
                    ' text value.
                    strsql &= ",'" & (dbReader("tb1_DIV") + 30) & "'"
                    ' GYO takes DIV8 unchanged when DIV lies in 01–06 or 16–21, and DIV8+30
                    ' otherwise. For example, DIV 03 with DIV8 7 gives 7, while DIV 10 with DIV8 7
                    ' gives 37.
                    strsql &= "," & If((dbReader("tb1_DIV") >= "01" And dbReader("tb1_DIV") <= "06") Or (dbReader("tb1_DIV") >= "16" And dbReader("tb1_DIV") <= "21"), dbReader("tb1_DIV8"), dbReader("tb1_DIV8") + 30)
                    ' Single quotes are doubled so the text values stay inside their SQL literals.
                    strsql &= ",'" & dbReader("tb1_CHKKEY").ToString.Replace("'", "''") & "'"
                    strsql &= ",'" & dbReader("tb1_H0001").ToString.Replace("'", "''") & "'"
                    strsql &= ",'" & dbReader("tb1_H0002").ToString.Replace("'", "''") & "'"
                    strsql &= ",'" & dbReader("tb1_H0003").ToString.Replace("'", "''") & "'"
                    strsql &= ",'" & dbReader("tb1_H0004").ToString.Replace("'", "''") & "'"
                    strsql &= ",'" & dbReader("tb1_H0010").ToString.Replace("'", "''") & "'"
                    ' H0040 is this row's H0011 minus H0014, plus whatever Refer2 returns for
                    ' H0011-H0014. The Refer2 condition names the same NENDO, TCD and HCD with
                    ' DIV+30. Because & binds looser than + and -, the arithmetic finishes before
                    ' the result is joined to the text: H0011 500, H0014 120 and a Refer2 result
                    ' of 80 give 460.
                    strsql &= "," & dbReader("tb1_H0011") - dbReader("tb1_H0014") + Refer2("HENY102F21", "H0011-H0014", "NENDO = '" & dbReader("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dbReader("tb1_TCD") & " And " & "HCD" & " = " & dbReader("tb1_HCD") & " And " & "DIV" & " = " & (dbReader("tb1_DIV") + 30), "") + 0
                    ' H0042 through H0045 and H0048 are inserted as zero, and H0047 carries the
                    ' row's H0017.
                    strsql &= ",0"
                    strsql &= ",0"
                    strsql &= ",0"
                    strsql &= ",'" & dbReader("tb1_H0017") + 0 & "'"
                    strsql &= ",0"
                    strsql &= ");"
                    db.ExecuteSql(strsql)

                Loop
            End If
            H0702Z更21 = True

        Catch ex As Exception
            ' The caught exception is kept as the inner exception, and the message is prefixed
            ' with the function name so the failing step can be told apart.
            Throw New Exception("H0702Z更21 " & ex.Message, ex)
        Finally
            ' Disposing in Finally closes the reader on both success and failure. It is Nothing
            ' only when ExecuteSql2 threw before assigning it.
            If dbReader IsNot Nothing Then dbReader.Dispose()
        End Try


    End Function
    ''' <summary>
    ''' Updates HENY08021A rows with values from joined HENY08WK rows of DIV 10 to 18. Each work row
    ''' fills one of nine numbered column groups on the same PKSEQ.
    ''' </summary>
    Function H0702Z更22(ByVal gikbn1 As Integer) As Boolean
        Dim dbReader As OdbcDataReader = Nothing
        H0702Z更22 = False
        Dim strsql As String
        strsql = "select "
        strsql &= " tb1.PKSEQ as tb1_PKSEQ"
        strsql &= ",tb1.NENDO as tb1_NENDO"
        strsql &= ",tb1.TUKI as tb1_TUKI"
        strsql &= ",tb1.TCD as tb1_TCD"
        strsql &= ",tb1.HCD as tb1_HCD"
        strsql &= ",tb1.DIV as tb1_DIV"
        strsql &= ",tb1.CHKKEY as tb1_CHKKEY"
        strsql &= ",tb1.H2021 as tb1_H2021"
        strsql &= ",tb1.H2022 as tb1_H2022"
        strsql &= ",tb1.H2023 as tb1_H2023"
        strsql &= ",tb1.H2031 as tb1_H2031"
        strsql &= ",tb1.H2032 as tb1_H2032"
        strsql &= ",tb1.H2033 as tb1_H2033"
        strsql &= ",tb1.H200101 as tb1_H200101"
        strsql &= ",tb1.H200102 as tb1_H200102"
        strsql &= ",tb1.H200103 as tb1_H200103"
        strsql &= ",tb1.H200104 as tb1_H200104"
        strsql &= ",tb1.H200105 as tb1_H200105"
        strsql &= ",tb1.H200106 as tb1_H200106"
        strsql &= ",tb1.H200107 as tb1_H200107"
        strsql &= ",tb1.H200108 as tb1_H200108"
        strsql &= ",tb1.H200109 as tb1_H200109"
        strsql &= ",tb1.H200201 as tb1_H200201"
        strsql &= ",tb1.H200202 as tb1_H200202"
        strsql &= ",tb1.H200203 as tb1_H200203"
        strsql &= ",tb1.H200204 as tb1_H200204"
        strsql &= ",tb1.H200205 as tb1_H200205"
        strsql &= ",tb1.H200206 as tb1_H200206"
        strsql &= ",tb1.H200207 as tb1_H200207"
        strsql &= ",tb1.H200208 as tb1_H200208"
        strsql &= ",tb1.H200209 as tb1_H200209"
        strsql &= ",tb1.H200301 as tb1_H200301"
        strsql &= ",tb1.H200302 as tb1_H200302"
        strsql &= ",tb1.H200303 as tb1_H200303"
        strsql &= ",tb1.H200304 as tb1_H200304"
        strsql &= ",tb1.H200305 as tb1_H200305"
        strsql &= ",tb1.H200306 as tb1_H200306"
        strsql &= ",tb1.H200307 as tb1_H200307"
        strsql &= ",tb1.H200308 as tb1_H200308"
        strsql &= ",tb1.H200309 as tb1_H200309"
        strsql &= ",tb1.H200401 as tb1_H200401"
        strsql &= ",tb1.H200402 as tb1_H200402"
        strsql &= ",tb1.H200403 as tb1_H200403"
        strsql &= ",tb1.H200404 as tb1_H200404"
        strsql &= ",tb1.H200405 as tb1_H200405"
        strsql &= ",tb1.H200406 as tb1_H200406"
        strsql &= ",tb1.H200407 as tb1_H200407"
        strsql &= ",tb1.H200408 as tb1_H200408"
        strsql &= ",tb1.H200409 as tb1_H200409"
        strsql &= ",tb1.H204001 as tb1_H204001"
        strsql &= ",tb1.H204002 as tb1_H204002"
        strsql &= ",tb1.H204003 as tb1_H204003"
        strsql &= ",tb1.H204004 as tb1_H204004"
        strsql &= ",tb1.H204005 as tb1_H204005"
        strsql &= ",tb1.H204006 as tb1_H204006"
        strsql &= ",tb1.H204007 as tb1_H204007"
        strsql &= ",tb1.H204008 as tb1_H204008"
        strsql &= ",tb1.H204009 as tb1_H204009"
        strsql &= ",tb1.HGYO201 as tb1_HGYO201"
        strsql &= ",tb1.HGYO202 as tb1_HGYO202"
        strsql &= ",tb1.HGYO203 as tb1_HGYO203"
        strsql &= ",tb1.HGYO204 as tb1_HGYO204"
        strsql &= ",tb1.HGYO205 as tb1_HGYO205"
        strsql &= ",tb1.HGYO206 as tb1_HGYO206"
        strsql &= ",tb1.HGYO207 as tb1_HGYO207"
        strsql &= ",tb1.HGYO208 as tb1_HGYO208"
        strsql &= ",tb1.HGYO209 as tb1_HGYO209"
        strsql &= ",tb1.H204101 as tb1_H204101"
        strsql &= ",tb1.H204102 as tb1_H204102"
        strsql &= ",tb1.H204103 as tb1_H204103"
        strsql &= ",tb1.H204104 as tb1_H204104"
        strsql &= ",tb1.H204105 as tb1_H204105"
        strsql &= ",tb1.H204106 as tb1_H204106"
        strsql &= ",tb1.H204107 as tb1_H204107"
        strsql &= ",tb1.H204108 as tb1_H204108"
        strsql &= ",tb1.H204109 as tb1_H204109"
        strsql &= ",tb1.H204201 as tb1_H204201"
        strsql &= ",tb1.H204202 as tb1_H204202"
        strsql &= ",tb1.H204203 as tb1_H204203"
        strsql &= ",tb1.H204204 as tb1_H204204"
        strsql &= ",tb1.H204205 as tb1_H204205"
        strsql &= ",tb1.H204206 as tb1_H204206"
        strsql &= ",tb1.H204207 as tb1_H204207"
        strsql &= ",tb1.H204208 as tb1_H204208"
        strsql &= ",tb1.H204209 as tb1_H204209"
        strsql &= ",tb1.H204301 as tb1_H204301"
        strsql &= ",tb1.H204302 as tb1_H204302"
        strsql &= ",tb1.H204303 as tb1_H204303"
        strsql &= ",tb1.H204304 as tb1_H204304"
        strsql &= ",tb1.H204305 as tb1_H204305"
        strsql &= ",tb1.H204306 as tb1_H204306"
        strsql &= ",tb1.H204307 as tb1_H204307"
        strsql &= ",tb1.H204308 as tb1_H204308"
        strsql &= ",tb1.H204309 as tb1_H204309"
        strsql &= ",tb1.H204601 as tb1_H204601"
        strsql &= ",tb1.H204602 as tb1_H204602"
        strsql &= ",tb1.H204603 as tb1_H204603"
        strsql &= ",tb1.H204604 as tb1_H204604"
        strsql &= ",tb1.H204605 as tb1_H204605"
        strsql &= ",tb1.H204606 as tb1_H204606"
        strsql &= ",tb1.H204607 as tb1_H204607"
        strsql &= ",tb1.H204608 as tb1_H204608"
        strsql &= ",tb1.H204609 as tb1_H204609"
        strsql &= ",tb1.H204701 as tb1_H204701"
        strsql &= ",tb1.H204702 as tb1_H204702"
        strsql &= ",tb1.H204703 as tb1_H204703"
        strsql &= ",tb1.H204704 as tb1_H204704"
        strsql &= ",tb1.H204705 as tb1_H204705"
        strsql &= ",tb1.H204706 as tb1_H204706"
        strsql &= ",tb1.H204707 as tb1_H204707"
        strsql &= ",tb1.H204708 as tb1_H204708"
        strsql &= ",tb1.H204709 as tb1_H204709"
        strsql &= ",tb1.H2171 as tb1_H2171"
        strsql &= ",tb1.H2173 as tb1_H2173"
        strsql &= ",tb1.H2177 as tb1_H2177"
        strsql &= ",tb1.H2181 as tb1_H2181"
        strsql &= ",tb1.H2183 as tb1_H2183"
        strsql &= ",tb1.H2187 as tb1_H2187"

        ' These tb2 columns supply the values written into the slot columns of the update below.
        strsql &= ",tb2.DIV as tb2_DIV"
        strsql &= ",tb2.H0001 as tb2_H0001"
        strsql &= ",tb2.H0002 as tb2_H0002"
        strsql &= ",tb2.H0003 as tb2_H0003"
        strsql &= ",tb2.H0004 as tb2_H0004"
        strsql &= ",tb2.H0040 as tb2_H0040"
        strsql &= ",tb2.GYO as tb2_GYO"
        strsql &= ",tb2.H0042 as tb2_H0042"
        strsql &= ",tb2.H0047 as tb2_H0047"

        strsql &= " from HENY08021A as tb1"
        ' The join on NENDO, TCD and HCD pairs each HENY08021A row with every matching work row,
        ' so one row can be updated several times in a single run.
        strsql &= " inner join HENY08WK as tb2 on tb1.NENDO =  tb2.NENDO and tb1.TCD =  tb2.TCD and tb1.HCD =  tb2.HCD"
        ' Scope is the same as in H0702Z更21. Only work rows with DIV 10 through 18 are joined,
        ' which keeps the slot number computed below between 1 and 9.
        strsql &= "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' " & " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " " & " and " & " (" & "(" & "tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & " " & " and   " & gikbn1.ToString & " = 0)" & " o" & "r" & " ( " & "(select SEL from 保険者マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD) " & " = 1 " & " and   " & gikbn1.ToString & "= 1)" & ")" & " and  tb1.NENDO = tb2.NENDO" & "  and  tb1.TCD = tb2.TCD" & "  and  tb1.HCD = tb2.HCD" & "  and  tb2.DIV >= 10" & "  and  tb2.DIV <= 18"
        Try
            dbReader = db.ExecuteSql2(strsql)
            If dbReader.HasRows Then
                Do Until dbReader.Read = False
                    strsql = "UPDATE HENY08021A SET "

                    ' NENDO, TCD, HCD, DIV and CHKKEY are written back with the values just read
                    ' from the same row, so they keep their current contents.
                    strsql &= " NENDO =  '" & dbReader("tb1_NENDO") & "'"
                    strsql &= ",TCD =  " & dbReader("tb1_TCD")
                    strsql &= ",HCD =  " & dbReader("tb1_HCD")
                    strsql &= ",DIV =  " & dbReader("tb1_DIV")
                    strsql &= ",CHKKEY =  '" & dbReader("tb1_CHKKEY").ToString.Replace("'", "''") & "'"

                    Dim tmp As Integer
                    ' The work row's DIV picks the slot: DIV 12 gives tmp 3, formatted "03", so
                    ' the update targets H200103, H200203, H200303, H200403, H204003, HGYO203,
                    ' H204103 and H204603. Two work rows with the same DIV write the same slot,
                    ' and the one read last remains, since the select has no ORDER BY.
                    tmp = dbReader("tb2_DIV") - 9
                    strsql &= ",H2001" & tmp.ToString("d2") & "='" & dbReader("tb2_H0001").ToString.Replace("'", "''") & "'"
                    strsql &= ",H2002" & tmp.ToString("d2") & "='" & dbReader("tb2_H0002").ToString.Replace("'", "''") & "'"
                    strsql &= ",H2003" & tmp.ToString("d2") & "='" & dbReader("tb2_H0003").ToString.Replace("'", "''") & "'"
                    strsql &= ",H2004" & tmp.ToString("d2") & "='" & dbReader("tb2_H0004").ToString.Replace("'", "''") & "'"

                    strsql &= ",H2040" & tmp.ToString("d2") & "='" & dbReader("tb2_H0040").ToString.Replace("'", "''") & "'"
                    ' GYO, H0042 and H0047 are spliced in unquoted, as numbers. Note the shifted
                    ' names: H0042 goes to the H2041 group and H0047 to the H2046 group.
                    strsql &= ",HGYO2" & tmp.ToString("d2") & "=" & dbReader("tb2_GYO")
                    strsql &= ",H2041" & tmp.ToString("d2") & "=" & dbReader("tb2_H0042")
                    strsql &= ",H2046" & tmp.ToString("d2") & "=" & dbReader("tb2_H0047")
                    ' The six H2171 to H2187 columns are likewise rewritten with the values just
                    ' read.
                    strsql &= ",H2171 =  " & dbReader("tb1_H2171")
                    strsql &= ",H2173 =  " & dbReader("tb1_H2173")
                    strsql &= ",H2177 =  " & dbReader("tb1_H2177")
                    strsql &= ",H2181 =  " & dbReader("tb1_H2181")
                    strsql &= ",H2183 =  " & dbReader("tb1_H2183")
                    strsql &= ",H2187 =  " & dbReader("tb1_H2187")


                    ' PKSEQ alone picks the row, so each statement updates only the HENY08021A row
                    ' that the joined result came from.
                    strsql &= " where PKSEQ = " & dbReader("tb1_PKSEQ") & ";"
                    db.ExecuteSql(strsql)

                Loop
            End If
            ' Reached with True whether or not any rows matched the join.
            H0702Z更22 = True

        Catch ex As Exception
            Throw New Exception("H0702Z更22 " & ex.Message, ex)
        Finally
            If dbReader IsNot Nothing Then dbReader.Dispose()
        End Try


    End Function
#End Region
End Class
