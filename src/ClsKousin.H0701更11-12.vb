Imports System.Data.Odbc
Imports System.Math

Partial Public Class ClsKousin
    ''' <summary>
    ''' Rebuilds the HENY08WK work table from HENY09F11 for the current year, prefecture and insurer
    ''' selection. Each qualifying row becomes one work row whose H0042 holds the row's H0011 −
    ''' H0014 plus the same difference taken from its companion row at DIV + 30. It returns True
    ''' once every row is inserted, and any failure inside the Try is rethrown with the method name
    ''' prefixed, so False is never returned.
    ''' </summary>
    Public Function H0701更11(ByVal gikbn1 As Integer) As Boolean
        Dim reader As OdbcDataReader = Nothing
        Dim R As Boolean = False
        Dim sql As String

        ' Clearing first makes each call start from an empty work table, so H0701更12 sees only the
        ' rows of this run. The delete sits outside the Try, so an error here is not wrapped with
        ' the method name.
        db.ExecuteSql("Delete From HENY08WK")
        sql = "select "
        sql = sql & " tb1.NENDO as tb1_NENDO"
        sql = sql & ",tb1.TUKI as tb1_TUKI"
        sql = sql & ",tb1.TCD as tb1_TCD"
        sql = sql & ",tb1.HCD as tb1_HCD"
        sql = sql & ",tb1.DIV as tb1_DIV"
        sql = sql & ",tb1.CHKKEY as tb1_CHKKEY"
        sql = sql & ",tb1.H0001 as tb1_H0001"
        sql = sql & ",tb1.H0002 as tb1_H0002"
        sql = sql & ",tb1.H0003 as tb1_H0003"
        sql = sql & ",tb1.H0004 as tb1_H0004"
        sql = sql & ",tb1.H0010 as tb1_H0010"
        sql = sql & ",tb1.H0011 as tb1_H0011"
        sql = sql & ",tb1.H0014 as tb1_H0014"
        sql = sql & ",tb1.H0017 as tb1_H0017"
        sql = sql & " from HENY09F11 as tb1"
        sql = sql & "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' "
        sql = sql & " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " "
        ' gikbn1 is inlined as a literal, so each branch reduces to a constant test such as "1 =
        ' 0". With 0 only gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ is taken, and with 1 every insurer whose 保険者マスタ SEL is 1 is
        ' taken. Any other value matches no row.
        sql = sql & " and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & " "
        sql = sql & " and   " & gikbn1.ToString & " = 0)"
        sql = sql & " or"
        sql = sql & " ( (select SEL from 保険者マスタ where  TCD = tb1.TCD "
        sql = sql & " and  HCD = tb1.HCD)  = 1 "
        sql = sql & " and   " & gikbn1.ToString & "= 1))"
        ' Only rows with a non-empty H0010 are kept, and that value is copied into the work row's
        ' H0040.
        sql = sql & "  and  tb1.H0010<>''"
        sql = sql & "  and  tb1.HCD between 300 and 887 "
        ' DIV is limited to 1 to 30, since 01 is a numeric literal here. Rows at 31 to 60 are not
        ' selected themselves and are reached only through the DIV + 30 lookups.
        sql = sql & " and  tb1.DIV between 01 and 30 "
        ' A row is kept when its own H0011 is non-zero or its companion row at DIV + 30 has a
        ' non-zero H0011. Example: a DIV 5 row with H0011 0 is still kept if the DIV 35 row has
        ' H0011 200. If no companion row exists, the subquery yields NULL, the comparison is not
        ' true, and only the row's own H0011 decides.
        sql = sql & " and  (tb1.H0011<>0"
        sql = sql & " or"
        sql = sql & " ( (select H0011 from HENY09F11 where  NENDO = tb1.NENDO "
        sql = sql & " and  TCD = tb1.TCD "
        sql = sql & " and  HCD = tb1.HCD "
        sql = sql & " and  DIV = tb1.DIV+30) <>0)"
        sql = sql & ") "

        Try
            reader = db.ExecuteSql2(sql)
            If reader.HasRows Then
                While reader.Read

                    ' Values are concatenated into the SQL text. Text columns have single quotes
                    ' doubled so that a value containing ' does not end the literal, while TCD and
                    ' HCD go in unquoted.
                    sql = "insert into HENY08WK("
                    sql = sql & "  NENDO"
                    sql = sql & " ,TUKI"
                    sql = sql & " ,TCD"
                    sql = sql & " ,HCD"
                    sql = sql & " ,DIV"
                    sql = sql & " ,GYO"
                    sql = sql & " ,CHKKEY"
                    sql = sql & " ,H0001"
                    sql = sql & " ,H0002"
                    sql = sql & " ,H0003"
                    sql = sql & " ,H0004"
                    sql = sql & " ,H0040"
                    sql = sql & " ,H0042"
                    sql = sql & " ,H0043"
                    sql = sql & " ,H0044"
                    sql = sql & " ,H0045"
                    sql = sql & " ,H0047"
                    sql = sql & " ,H0048"
                    sql = sql & ")"
                    sql = sql & " values("
                    sql = sql & " '" & reader("tb1_NENDO") & "'"
                    ' TUKI is left null in every work row.
                    sql = sql & ",null"
                    sql = sql & "," & reader("tb1_TCD").ToString
                    sql = sql & "," & reader("tb1_HCD").ToString
                    sql = sql & ",'" & reader("tb1_DIV") & "'"
                    ' GYO receives the same DIV value, and H0701更12 later copies it into HGYO1xx.
                    sql = sql & ",'" & reader("tb1_DIV") & "'"
                    sql = sql & ",'" & reader("tb1_CHKKEY") & "'"
                    sql = sql & ",'" & reader("tb1_H0001").ToString.Replace("'", "''") & "'"
                    sql = sql & ",'" & reader("tb1_H0002").ToString.Replace("'", "''") & "'"
                    sql = sql & ",'" & reader("tb1_H0003").ToString.Replace("'", "''") & "'"
                    sql = sql & ",'" & reader("tb1_H0004").ToString.Replace("'", "''") & "'"
                    sql = sql & ",'" & reader("tb1_H0010").ToString.Replace("'", "''") & "'"
                    ' Because + and - bind tighter than &, the whole sum is computed before it is
                    ' concatenated, and DIV + 30 is likewise added before it joins the Refer2
                    ' condition. Refer2 evaluates H0011-H0014 on the companion row. Example: H0011
                    ' 500, H0014 100 and a companion difference of 50 store 450 in H0042. H0701更12
                    ' copies this into H1041xx, which H0701更13 reads as the group figure.
                    sql = sql & "," & reader("tb1_H0011") - reader("tb1_H0014") + Refer2("HENY09F11", "H0011-H0014", "NENDO = '" & reader("tb1_NENDO") & "'" & " And " & "TCD" & " = " _
                  & reader("tb1_TCD") & " And " & "HCD" & " = " & reader("tb1_HCD") & " And " & "DIV" & " = " & reader("tb1_DIV") + 30, "") _
                  + 0
                    ' H0043, H0044 and H0045 start at zero.
                    sql = sql & ",0"
                    sql = sql & ",0"
                    sql = sql & ",0"
                    ' H0017 goes into H0047, which H0701更12 copies into H1046xx and H0701更13 uses
                    ' as the group's 対象人数 multiplier.
                    sql = sql & ",'" & reader("tb1_H0017") + 0 & "'"
                    sql = sql & ",0"
                    sql = sql & ");"
                    ' Each insert runs while the reader is still open. A failure partway leaves
                    ' the rows already inserted in HENY08WK.
                    db.ExecuteSql(sql)
                End While
            End If

            ' This is reached after the last row is inserted, and also when no row matched, so an
            ' empty selection still returns True.
            R = True
        Catch ex As Exception
            Throw New Exception("H0701更11 " & ex.Message, ex)
        Finally
            If reader IsNot Nothing Then reader.Dispose()
        End Try
        Return R
    End Function
    ''' <summary>
    ''' Copies the work rows built by H0701更11 into numbered slots of HENY08011. Each HENY08011 row
    ''' joined to work rows with DIV 1 to 9 receives one UPDATE per work row, which fills the
    ''' columns whose last two digits equal that DIV. HENY08WK is neither cleared nor filtered here
    ''' beyond the join, so the slots reflect whatever H0701更11 last wrote for the same year,
    ''' prefecture and insurer. It returns True or throws, as H0701更11 does.
    ''' </summary>
    Public Function H0701更12(ByVal gikbn1 As Integer) As Boolean
        Dim reader As OdbcDataReader = Nothing

        Dim R As Boolean = False
        Dim sql As String

        sql = "select "
        sql = sql & " tb1.PKSEQ as tb1_PKSEQ"
        sql = sql & ",tb1.NENDO as tb1_NENDO"
        sql = sql & ",tb1.TUKI as tb1_TUKI"
        sql = sql & ",tb1.TCD as tb1_TCD"
        sql = sql & ",tb1.HCD as tb1_HCD"
        sql = sql & ",tb1.DIV as tb1_DIV"
        sql = sql & ",tb1.CHKKEY as tb1_CHKKEY"
        sql = sql & ",tb1.H1021 as tb1_H1021"
        sql = sql & ",tb1.H1022 as tb1_H1022"
        sql = sql & ",tb1.H1023 as tb1_H1023"
        sql = sql & ",tb1.H1031 as tb1_H1031"
        sql = sql & ",tb1.H1032 as tb1_H1032"
        sql = sql & ",tb1.H1033 as tb1_H1033"
        sql = sql & ",tb1.H100101 as tb1_H100101"
        sql = sql & ",tb1.H100102 as tb1_H100102"
        sql = sql & ",tb1.H100103 as tb1_H100103"
        sql = sql & ",tb1.H100104 as tb1_H100104"
        sql = sql & ",tb1.H100105 as tb1_H100105"
        sql = sql & ",tb1.H100106 as tb1_H100106"
        sql = sql & ",tb1.H100107 as tb1_H100107"
        sql = sql & ",tb1.H100108 as tb1_H100108"
        sql = sql & ",tb1.H100109 as tb1_H100109"
        sql = sql & ",tb1.H100201 as tb1_H100201"
        sql = sql & ",tb1.H100202 as tb1_H100202"
        sql = sql & ",tb1.H100203 as tb1_H100203"
        sql = sql & ",tb1.H100204 as tb1_H100204"
        sql = sql & ",tb1.H100205 as tb1_H100205"
        sql = sql & ",tb1.H100206 as tb1_H100206"
        sql = sql & ",tb1.H100207 as tb1_H100207"
        sql = sql & ",tb1.H100208 as tb1_H100208"
        sql = sql & ",tb1.H100209 as tb1_H100209"
        sql = sql & ",tb1.H100301 as tb1_H100301"
        sql = sql & ",tb1.H100302 as tb1_H100302"
        sql = sql & ",tb1.H100303 as tb1_H100303"
        sql = sql & ",tb1.H100304 as tb1_H100304"
        sql = sql & ",tb1.H100305 as tb1_H100305"
        sql = sql & ",tb1.H100306 as tb1_H100306"
        sql = sql & ",tb1.H100307 as tb1_H100307"
        sql = sql & ",tb1.H100308 as tb1_H100308"
        sql = sql & ",tb1.H100309 as tb1_H100309"
        sql = sql & ",tb1.H100401 as tb1_H100401"
        sql = sql & ",tb1.H100402 as tb1_H100402"
        sql = sql & ",tb1.H100403 as tb1_H100403"
        sql = sql & ",tb1.H100404 as tb1_H100404"
        sql = sql & ",tb1.H100405 as tb1_H100405"
        sql = sql & ",tb1.H100406 as tb1_H100406"
        sql = sql & ",tb1.H100407 as tb1_H100407"
        sql = sql & ",tb1.H100408 as tb1_H100408"
        sql = sql & ",tb1.H100409 as tb1_H100409"
        sql = sql & ",tb1.H104001 as tb1_H104001"
        sql = sql & ",tb1.H104002 as tb1_H104002"
        sql = sql & ",tb1.H104003 as tb1_H104003"
        sql = sql & ",tb1.H104004 as tb1_H104004"
        sql = sql & ",tb1.H104005 as tb1_H104005"
        sql = sql & ",tb1.H104006 as tb1_H104006"
        sql = sql & ",tb1.H104007 as tb1_H104007"
        sql = sql & ",tb1.H104008 as tb1_H104008"
        sql = sql & ",tb1.H104009 as tb1_H104009"
        sql = sql & ",tb1.HGYO101 as tb1_HGYO101"
        sql = sql & ",tb1.HGYO102 as tb1_HGYO102"
        sql = sql & ",tb1.HGYO103 as tb1_HGYO103"
        sql = sql & ",tb1.HGYO104 as tb1_HGYO104"
        sql = sql & ",tb1.HGYO105 as tb1_HGYO105"
        sql = sql & ",tb1.HGYO106 as tb1_HGYO106"
        sql = sql & ",tb1.HGYO107 as tb1_HGYO107"
        sql = sql & ",tb1.HGYO108 as tb1_HGYO108"
        sql = sql & ",tb1.HGYO109 as tb1_HGYO109"
        sql = sql & ",tb1.H104101 as tb1_H104101"
        sql = sql & ",tb1.H104102 as tb1_H104102"
        sql = sql & ",tb1.H104103 as tb1_H104103"
        sql = sql & ",tb1.H104104 as tb1_H104104"
        sql = sql & ",tb1.H104105 as tb1_H104105"
        sql = sql & ",tb1.H104106 as tb1_H104106"
        sql = sql & ",tb1.H104107 as tb1_H104107"
        sql = sql & ",tb1.H104108 as tb1_H104108"
        sql = sql & ",tb1.H104109 as tb1_H104109"
        sql = sql & ",tb1.H104201 as tb1_H104201"
        sql = sql & ",tb1.H104202 as tb1_H104202"
        sql = sql & ",tb1.H104203 as tb1_H104203"
        sql = sql & ",tb1.H104204 as tb1_H104204"
        sql = sql & ",tb1.H104205 as tb1_H104205"
        sql = sql & ",tb1.H104206 as tb1_H104206"
        sql = sql & ",tb1.H104207 as tb1_H104207"
        sql = sql & ",tb1.H104208 as tb1_H104208"
        sql = sql & ",tb1.H104209 as tb1_H104209"
        sql = sql & ",tb1.H104301 as tb1_H104301"
        sql = sql & ",tb1.H104302 as tb1_H104302"
        sql = sql & ",tb1.H104303 as tb1_H104303"
        sql = sql & ",tb1.H104304 as tb1_H104304"
        sql = sql & ",tb1.H104305 as tb1_H104305"
        sql = sql & ",tb1.H104306 as tb1_H104306"
        sql = sql & ",tb1.H104307 as tb1_H104307"
        sql = sql & ",tb1.H104308 as tb1_H104308"
        sql = sql & ",tb1.H104309 as tb1_H104309"
        sql = sql & ",tb1.H104601 as tb1_H104601"
        sql = sql & ",tb1.H104602 as tb1_H104602"
        sql = sql & ",tb1.H104603 as tb1_H104603"
        sql = sql & ",tb1.H104604 as tb1_H104604"
        sql = sql & ",tb1.H104605 as tb1_H104605"
        sql = sql & ",tb1.H104606 as tb1_H104606"
        sql = sql & ",tb1.H104607 as tb1_H104607"
        sql = sql & ",tb1.H104608 as tb1_H104608"
        sql = sql & ",tb1.H104609 as tb1_H104609"
        sql = sql & ",tb1.H104701 as tb1_H104701"
        sql = sql & ",tb1.H104702 as tb1_H104702"
        sql = sql & ",tb1.H104703 as tb1_H104703"
        sql = sql & ",tb1.H104704 as tb1_H104704"
        sql = sql & ",tb1.H104705 as tb1_H104705"
        sql = sql & ",tb1.H104706 as tb1_H104706"
        sql = sql & ",tb1.H104707 as tb1_H104707"
        sql = sql & ",tb1.H104708 as tb1_H104708"
        sql = sql & ",tb1.H104709 as tb1_H104709"
        sql = sql & ",tb1.H1171 as tb1_H1171"
        sql = sql & ",tb1.H1173 as tb1_H1173"
        sql = sql & ",tb1.H1177 as tb1_H1177"
        sql = sql & ",tb1.H1181 as tb1_H1181"
        sql = sql & ",tb1.H1183 as tb1_H1183"
        sql = sql & ",tb1.H1187 as tb1_H1187"
        sql = sql & ",tb2.DIV as tb2_DIV"
        sql = sql & ",tb2.H0001 as tb2_H0001"
        sql = sql & ",tb2.H0002 as tb2_H0002"
        sql = sql & ",tb2.H0003 as tb2_H0003"
        sql = sql & ",tb2.H0004 as tb2_H0004"
        sql = sql & ",tb2.H0040 as tb2_H0040"
        sql = sql & ",tb2.GYO as tb2_GYO"
        sql = sql & ",tb2.H0042 as tb2_H0042"
        sql = sql & ",tb2.H0047 as tb2_H0047"
        ' A HENY08011 row appears once per matching work row. Example: an insurer with work rows
        ' at DIV 2 and 5 yields two result rows and two updates of the same PKSEQ, each filling a
        ' different slot.
        sql = sql & " from HENY08011 as tb1"
        sql = sql & " inner join HENY08WK as tb2"
        sql = sql & " on tb1.NENDO =  tb2.NENDO and tb1.TCD =  tb2.TCD and tb1.HCD =  tb2.HCD"
        sql = sql & "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' "
        sql = sql & " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " "
        sql = sql & " and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & " "
        sql = sql & " and   " & gikbn1.ToString & " = 0)"
        sql = sql & " or"
        sql = sql & " ( (select SEL from 保険者マスタ where  TCD = tb1.TCD "
        sql = sql & " and  HCD = tb1.HCD)  = 1 "
        sql = sql & " and   " & gikbn1.ToString & "= 1))"
        sql = sql & " and  tb1.NENDO = tb2.NENDO "
        sql = sql & " and  tb1.TCD = tb2.TCD "
        sql = sql & " and  tb1.HCD = tb2.HCD"
        ' Only DIV 1 to 9 is copied, which matches the nine slots 01 to 09 in HENY08011. Work rows
        ' with DIV 10 to 30 stay in HENY08WK and are not used here.
        sql = sql & " and tb2.DIV <= 9"

        Try
            reader = db.ExecuteSql2(sql)
            If reader.HasRows Then
                While reader.Read
                    sql = "UPDATE HENY08011 SET "
                    ' Every column outside the slot is written back with the value just read, so
                    ' repeated updates of one row change only the slot columns.
                    sql = sql & " NENDO =  '" & reader("tb1_NENDO") & "'"
                    sql = sql & ",TCD =  " & reader("tb1_TCD")
                    sql = sql & ",HCD =  " & reader("tb1_HCD")
                    sql = sql & ",DIV =  " & reader("tb1_DIV")
                    sql = sql & ",CHKKEY =  '" & reader("tb1_CHKKEY") & "'"
                    sql = sql & ",H1021 =  " & reader("tb1_H1021")
                    sql = sql & ",H1022 =  " & reader("tb1_H1022")
                    sql = sql & ",H1023 =  " & reader("tb1_H1023")
                    sql = sql & ",H1031 =  " & reader("tb1_H1031")
                    sql = sql & ",H1032 =  " & reader("tb1_H1032")
                    sql = sql & ",H1033 =  " & reader("tb1_H1033")
                    ' The work row's DIV picks the slot. It is converted to Integer and formatted
                    ' with "d2", so DIV 3 writes H100103, H100203, H100303, H100403, H104003,
                    ' HGYO103, H104103 and H104603.
                    Dim DIV As Integer = reader("tb2_DIV")
                    sql = sql & ",H1001" & DIV.ToString("d2") & "='" & reader("tb2_H0001").ToString.Replace("'", "''") & "'"
                    sql = sql & ",H1002" & DIV.ToString("d2") & "='" & reader("tb2_H0002").ToString.Replace("'", "''") & "'"
                    sql = sql & ",H1003" & DIV.ToString("d2") & "='" & reader("tb2_H0003").ToString.Replace("'", "''") & "'"
                    sql = sql & ",H1004" & DIV.ToString("d2") & "='" & reader("tb2_H0004").ToString.Replace("'", "''") & "'"
                    sql = sql & ",H1040" & DIV.ToString("d2") & "='" & reader("tb2_H0040").ToString.Replace("'", "''") & "'"
                    sql = sql & ",HGYO1" & DIV.ToString("d2") & "=" & reader("tb2_GYO")
                    ' H0042, the H0011 − H0014 figure, lands in H1041xx, and H0047 lands in
                    ' H1046xx. H0701更13 reads these back as each group's figure and its 対象人数.
                    sql = sql & ",H1041" & DIV.ToString("d2") & "=" & reader("tb2_H0042")
                    sql = sql & ",H1046" & DIV.ToString("d2") & "=" & reader("tb2_H0047")
                    sql = sql & ",H1171 =  " & reader("tb1_H1171")
                    sql = sql & ",H1173 =  " & reader("tb1_H1173")
                    sql = sql & ",H1177 =  " & reader("tb1_H1177")
                    sql = sql & ",H1181 =  " & reader("tb1_H1181")
                    sql = sql & ",H1183 =  " & reader("tb1_H1183")
                    sql = sql & ",H1187 =  " & reader("tb1_H1187")
                    sql = sql & " where PKSEQ = " & reader("tb1_PKSEQ") & ";"
                    ' One UPDATE is issued per joined row while the reader is open, and updates
                    ' already made stay in place if a later one fails.
                    db.ExecuteSql(sql)
                End While
            End If

            R = True
        Catch ex As Exception
            Throw New Exception("H0701更12 " & ex.Message, ex)
        Finally
            If reader IsNot Nothing Then reader.Dispose()
        End Try
        Return R
    End Function

End Class
