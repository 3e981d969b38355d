' Recomputes the share columns of table HENY08001A for a selection of rows and writes each row
' back. A single SELECT, filtered by gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ and the gikbn1 mode,
' feeds a loop. For each row, the loop reads the 計上, 件数, 医療費, 一部負担金 and 内調整 groups, and fetches
' two figures from HENY08001 through Refer2 for the same NENDO, TCD and HCD. From these it derives
' the 県負担率, 県負担額 and 県負担金 groups and the H1201, H1203, H1204, H1207, H1208 and H1209 totals, then
' issues one UPDATE keyed by PKSEQ. The g-prefixed values are read when the query string is built,
' so they must already hold the wanted selection. The shared db object runs both the reader and
' the per-row updates.
Option Explicit On

Imports System.Data.Odbc
Imports iTextSharp.text
Imports iTextSharp.text.pdf

Partial Public Class ClsKousin


    ''' <summary>
    ''' gikbn1 picks the scope. With 0, only the row set for the single insurer gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ is
    ''' processed. With 1, every insurer whose 保険者マスタ row has SEL = 1 is processed. Any other value
    ''' matches no rows, and the method still returns True. The result is True once every selected
    ''' row has been updated; any failure is rethrown instead of returning False, so callers see
    ''' True or an exception.
    ''' </summary>
    Public Function H07Z更13(ByVal gikbn1 As Integer) As Boolean

        ' Starts as Nothing so the Finally block can tell whether ExecuteSql2 ever returned a
        ' reader before disposing it.
        Dim w_Reader As OdbcDataReader = Nothing
        ' Only becomes True after the whole loop has run without an exception; the Catch block
        ' rethrows, so the initial False is never handed back.
        Dim w_Rtn As Boolean = False

        ' Every column is aliased with a tb1_ prefix, and the reader lookups below use those alias
        ' names. Renaming a column means changing both the select list and the matching
        ' w_Reader("tb1_...") string, or the lookup fails at run time.
        Dim sql As String = "select "
        sql += " tb1.PKSEQ as tb1_PKSEQ"
        sql += ",tb1.NENDO as tb1_NENDO"
        sql += ",tb1.TUKI as tb1_TUKI"
        sql += ",tb1.TCD as tb1_TCD"
        sql += ",tb1.HCD as tb1_HCD"
        sql += ",tb1.DIV as tb1_DIV"
        sql += ",tb1.CHKKEY as tb1_CHKKEY"
        sql += ",tb1.H104101 as tb1_H104101"
        sql += ",tb1.H104102 as tb1_H104102"
        sql += ",tb1.H104103 as tb1_H104103"
        sql += ",tb1.H104104 as tb1_H104104"
        sql += ",tb1.H104105 as tb1_H104105"
        sql += ",tb1.H104106 as tb1_H104106"
        sql += ",tb1.H104107 as tb1_H104107"
        sql += ",tb1.H104108 as tb1_H104108"
        sql += ",tb1.H104109 as tb1_H104109"
        sql += ",tb1.H104110 as tb1_H104110"
        sql += ",tb1.H104111 as tb1_H104111"
        sql += ",tb1.H104112 as tb1_H104112"
        sql += ",tb1.H104113 as tb1_H104113"
        sql += ",tb1.H104114 as tb1_H104114"
        sql += ",tb1.H104115 as tb1_H104115"
        sql += ",tb1.H104201 as tb1_H104201"
        sql += ",tb1.H104202 as tb1_H104202"
        sql += ",tb1.H104203 as tb1_H104203"
        sql += ",tb1.H104204 as tb1_H104204"
        sql += ",tb1.H104205 as tb1_H104205"
        sql += ",tb1.H104206 as tb1_H104206"
        sql += ",tb1.H104207 as tb1_H104207"
        sql += ",tb1.H104208 as tb1_H104208"
        sql += ",tb1.H104209 as tb1_H104209"
        sql += ",tb1.H104210 as tb1_H104210"
        sql += ",tb1.H104211 as tb1_H104211"
        sql += ",tb1.H104212 as tb1_H104212"
        sql += ",tb1.H104213 as tb1_H104213"
        sql += ",tb1.H104214 as tb1_H104214"
        sql += ",tb1.H104215 as tb1_H104215"
        sql += ",tb1.H104301 as tb1_H104301"
        sql += ",tb1.H104302 as tb1_H104302"
        sql += ",tb1.H104303 as tb1_H104303"
        sql += ",tb1.H104304 as tb1_H104304"
        sql += ",tb1.H104305 as tb1_H104305"
        sql += ",tb1.H104306 as tb1_H104306"
        sql += ",tb1.H104307 as tb1_H104307"
        sql += ",tb1.H104308 as tb1_H104308"
        sql += ",tb1.H104309 as tb1_H104309"
        sql += ",tb1.H104310 as tb1_H104310"
        sql += ",tb1.H104311 as tb1_H104311"
        sql += ",tb1.H104312 as tb1_H104312"
        sql += ",tb1.H104313 as tb1_H104313"
        sql += ",tb1.H104314 as tb1_H104314"
        sql += ",tb1.H104315 as tb1_H104315"
        sql += ",tb1.H104401 as tb1_H104401"
        sql += ",tb1.H104402 as tb1_H104402"
        sql += ",tb1.H104403 as tb1_H104403"
        sql += ",tb1.H104404 as tb1_H104404"
        sql += ",tb1.H104405 as tb1_H104405"
        sql += ",tb1.H104406 as tb1_H104406"
        sql += ",tb1.H104407 as tb1_H104407"
        sql += ",tb1.H104408 as tb1_H104408"
        sql += ",tb1.H104409 as tb1_H104409"
        sql += ",tb1.H104410 as tb1_H104410"
        sql += ",tb1.H104411 as tb1_H104411"
        sql += ",tb1.H104412 as tb1_H104412"
        sql += ",tb1.H104413 as tb1_H104413"
        sql += ",tb1.H104414 as tb1_H104414"
        sql += ",tb1.H104415 as tb1_H104415"
        sql += ",tb1.H104601 as tb1_H104601"
        sql += ",tb1.H104602 as tb1_H104602"
        sql += ",tb1.H104603 as tb1_H104603"
        sql += ",tb1.H104604 as tb1_H104604"
        sql += ",tb1.H104605 as tb1_H104605"
        sql += ",tb1.H104606 as tb1_H104606"
        sql += ",tb1.H104607 as tb1_H104607"
        sql += ",tb1.H104608 as tb1_H104608"
        sql += ",tb1.H104609 as tb1_H104609"
        sql += ",tb1.H104610 as tb1_H104610"
        sql += ",tb1.H104611 as tb1_H104611"
        sql += ",tb1.H104612 as tb1_H104612"
        sql += ",tb1.H104613 as tb1_H104613"
        sql += ",tb1.H104614 as tb1_H104614"
        sql += ",tb1.H104615 as tb1_H104615"
        sql += ",tb1.H104701 as tb1_H104701"
        sql += ",tb1.H104702 as tb1_H104702"
        sql += ",tb1.H104703 as tb1_H104703"
        sql += ",tb1.H104704 as tb1_H104704"
        sql += ",tb1.H104705 as tb1_H104705"
        sql += ",tb1.H104706 as tb1_H104706"
        sql += ",tb1.H104707 as tb1_H104707"
        sql += ",tb1.H104708 as tb1_H104708"
        sql += ",tb1.H104709 as tb1_H104709"
        sql += ",tb1.H104710 as tb1_H104710"
        sql += ",tb1.H104711 as tb1_H104711"
        sql += ",tb1.H104712 as tb1_H104712"
        sql += ",tb1.H104713 as tb1_H104713"
        sql += ",tb1.H104714 as tb1_H104714"
        sql += ",tb1.H104715 as tb1_H104715"
        sql += ",tb1.H104801 as tb1_H104801"
        sql += ",tb1.H104802 as tb1_H104802"
        sql += ",tb1.H104803 as tb1_H104803"
        sql += ",tb1.H104804 as tb1_H104804"
        sql += ",tb1.H104805 as tb1_H104805"
        sql += ",tb1.H104806 as tb1_H104806"
        sql += ",tb1.H104807 as tb1_H104807"
        sql += ",tb1.H104808 as tb1_H104808"
        sql += ",tb1.H104809 as tb1_H104809"
        sql += ",tb1.H104810 as tb1_H104810"
        sql += ",tb1.H104811 as tb1_H104811"
        sql += ",tb1.H104812 as tb1_H104812"
        sql += ",tb1.H104813 as tb1_H104813"
        sql += ",tb1.H104814 as tb1_H104814"
        sql += ",tb1.H104815 as tb1_H104815"
        sql += ",tb1.H104901 as tb1_H104901"
        sql += ",tb1.H104902 as tb1_H104902"
        sql += ",tb1.H104903 as tb1_H104903"
        sql += ",tb1.H104904 as tb1_H104904"
        sql += ",tb1.H104905 as tb1_H104905"
        sql += ",tb1.H104906 as tb1_H104906"
        sql += ",tb1.H104907 as tb1_H104907"
        sql += ",tb1.H104908 as tb1_H104908"
        sql += ",tb1.H104909 as tb1_H104909"
        sql += ",tb1.H104910 as tb1_H104910"
        sql += ",tb1.H104911 as tb1_H104911"
        sql += ",tb1.H104912 as tb1_H104912"
        sql += ",tb1.H104913 as tb1_H104913"
        sql += ",tb1.H104914 as tb1_H104914"
        sql += ",tb1.H104915 as tb1_H104915"
        sql += ",tb1.H1201 as tb1_H1201"
        sql += ",tb1.H1203 as tb1_H1203"
        sql += ",tb1.H1204 as tb1_H1204"
        sql += ",tb1.H1207 as tb1_H1207"
        sql += ",tb1.H1208 as tb1_H1208"
        sql += ",tb1.H1209 as tb1_H1209"
        ' Only HENY08001A is read here; HENY08001, the table without the trailing A, is consulted
        ' per row through Refer2.
        sql += " from HENY08001A as tb1"
        ' NENDO is compared as a quoted string, and single quotes inside gﾈﾝﾄﾞ are doubled so the
        ' value cannot close the literal early.
        sql += "  where tb1.NENDO =  '" & Replace(CStr(gﾈﾝﾄﾞ), "'", "''") & "' "
        ' TCD is inserted unquoted, so gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ must render as a plain number for the WHERE
        ' clause to parse.
        sql += " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & " "
        ' gikbn1 is pasted into both branches, so the database itself chooses the branch. With
        ' gikbn1 = 0, only the left test (HCD equals gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ) can pass. With gikbn1 = 1, only
        ' the right test can pass, which needs the scalar subquery on 保険者マスタ to return SEL = 1. As
        ' a scalar subquery, it must yield at most one row per TCD and HCD, or the database
        ' rejects the statement.
        sql += " and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & "  and   " & gikbn1.ToString() & " = 0) or ( (select SEL from 保険者マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD)  = 1  and   " & gikbn1.ToString() & "= 1)) "
        ' The range is inclusive and 001 is the numeric literal 1, so HCD 1 through 299 qualify.
        ' This test applies in both modes: with gikbn1 = 0 and a gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ outside 1..299,
        ' nothing is selected.
        sql += " and  tb1.HCD between 001 and 299 "

        Try

            ' The returned reader stays open for the whole loop, while db.ExecuteSql issues the
            ' per-row updates on the same db object.
            w_Reader = db.ExecuteSql2(sql)

            ' With no matching rows, the loop is skipped and the method still ends by returning
            ' True.
            If w_Reader.HasRows = True Then

                ' Each pass handles exactly one HENY08001A row and finishes by writing that row
                ' back, so rows are updated one at a time as they are read.
                While w_Reader.Read()

                    ' Each field comes back as an Object and is converted implicitly to Decimal. A
                    ' database NULL in any of these columns makes that conversion throw, which
                    ' stops the loop and surfaces through the Catch block. These fifteen 計上 values
                    ' drive everything below: their sum feeds the denominator, and each one is the
                    ' numerator of its own rate.
                    Dim H104101 As Decimal = w_Reader("tb1_H104101")    '計上_病院本院_入院_被保険者_分担金
                    Dim H104102 As Decimal = w_Reader("tb1_H104102")    '計上_病院本院_入院_被扶養者_分担金
                    Dim H104103 As Decimal = w_Reader("tb1_H104103")    '計上_病院本院_入院_一般_分担金
                    Dim H104104 As Decimal = w_Reader("tb1_H104104")    '計上_病院本院_入院_退職_分担金
                    Dim H104105 As Decimal = w_Reader("tb1_H104105")    '計上_病院本院_外来_被保険者_分担金
                    Dim H104106 As Decimal = w_Reader("tb1_H104106")    '計上_病院本院_外来_被扶養者_分担金
                    Dim H104107 As Decimal = w_Reader("tb1_H104107")    '計上_病院本院_外来_一般_分担金
                    Dim H104108 As Decimal = w_Reader("tb1_H104108")    '計上_病院本院_外来_退職_分担金
                    Dim H104109 As Decimal = w_Reader("tb1_H104109")    '計上_病院分院_一般_分担金
                    Dim H104110 As Decimal = w_Reader("tb1_H104110")    '計上_診療所_被保険者_分担金
                    Dim H104111 As Decimal = w_Reader("tb1_H104111")    '計上_診療所_被扶養者_分担金
                    Dim H104112 As Decimal = w_Reader("tb1_H104112")    '計上_診療所_一般_分担金
                    Dim H104113 As Decimal = w_Reader("tb1_H104113")    '計上_訪問看護事業所_被保険者_分担金
                    Dim H104114 As Decimal = w_Reader("tb1_H104114")    '計上_訪問看護事業所_被扶養者_分担金
                    Dim H104115 As Decimal = w_Reader("tb1_H104115")    '計上_訪問看護事業所_一般_分担金

                    ' The 件数 group is not used in any calculation; it is written back unchanged
                    ' and summed into H1204.
                    Dim H104401 As Decimal = w_Reader("tb1_H104401")    '件数_病院本院_入院_被保険者_分担金
                    Dim H104402 As Decimal = w_Reader("tb1_H104402")    '件数_病院本院_入院_被扶養者_分担金
                    Dim H104403 As Decimal = w_Reader("tb1_H104403")    '件数_病院本院_入院_一般_分担金
                    Dim H104404 As Decimal = w_Reader("tb1_H104404")    '件数_病院本院_入院_退職_分担金
                    Dim H104405 As Decimal = w_Reader("tb1_H104405")    '件数_病院本院_外来_被保険者_分担金
                    Dim H104406 As Decimal = w_Reader("tb1_H104406")    '件数_病院本院_外来_被扶養者_分担金
                    Dim H104407 As Decimal = w_Reader("tb1_H104407")    '件数_病院本院_外来_一般_分担金
                    Dim H104408 As Decimal = w_Reader("tb1_H104408")    '件数_病院本院_外来_退職_分担金
                    Dim H104409 As Decimal = w_Reader("tb1_H104409")    '件数_病院分院_一般_分担金
                    Dim H104410 As Decimal = w_Reader("tb1_H104410")    '件数_診療所_被保険者_分担金
                    Dim H104411 As Decimal = w_Reader("tb1_H104411")    '件数_診療所_被扶養者_分担金
                    Dim H104412 As Decimal = w_Reader("tb1_H104412")    '件数_診療所_一般_分担金
                    Dim H104413 As Decimal = w_Reader("tb1_H104413")    '件数_訪問看護事業所_被保険者_分担金
                    Dim H104414 As Decimal = w_Reader("tb1_H104414")    '件数_訪問看護事業所_被扶養者_分担金
                    Dim H104415 As Decimal = w_Reader("tb1_H104415")    '件数_訪問看護事業所_一般_分担金

                    ' The 医療費 group is the multiplier for 県負担金. Each entry pairs by its last two
                    ' digits with the 県負担額 entry of the same suffix, for example H104601 with
                    ' H104301.
                    Dim H104601 As Decimal = w_Reader("tb1_H104601")    '医療費_病院本院_入院_被保険者_分担金
                    Dim H104602 As Decimal = w_Reader("tb1_H104602")    '医療費_病院本院_入院_被扶養者_分担金
                    Dim H104603 As Decimal = w_Reader("tb1_H104603")    '医療費_病院本院_入院_一般_分担金
                    Dim H104604 As Decimal = w_Reader("tb1_H104604")    '医療費_病院本院_入院_退職_分担金
                    Dim H104605 As Decimal = w_Reader("tb1_H104605")    '医療費_病院本院_外来_被保険者_分担金
                    Dim H104606 As Decimal = w_Reader("tb1_H104606")    '医療費_病院本院_外来_被扶養者_分担金
                    Dim H104607 As Decimal = w_Reader("tb1_H104607")    '医療費_病院本院_外来_一般_分担金
                    Dim H104608 As Decimal = w_Reader("tb1_H104608")    '医療費_病院本院_外来_退職_分担金
                    Dim H104609 As Decimal = w_Reader("tb1_H104609")    '医療費_病院分院_一般_分担金
                    Dim H104610 As Decimal = w_Reader("tb1_H104610")    '医療費_診療所_被保険者_分担金
                    Dim H104611 As Decimal = w_Reader("tb1_H104611")    '医療費_診療所_被扶養者_分担金
                    Dim H104612 As Decimal = w_Reader("tb1_H104612")    '医療費_診療所_一般_分担金
                    Dim H104613 As Decimal = w_Reader("tb1_H104613")    '医療費_訪問看護事業所_被保険者_分担金
                    Dim H104614 As Decimal = w_Reader("tb1_H104614")    '医療費_訪問看護事業所_被扶養者_分担金
                    Dim H104615 As Decimal = w_Reader("tb1_H104615")    '医療費_訪問看護事業所_一般_分担金

                    ' The 一部負担金 values are only carried through to the UPDATE and summed into
                    ' H1208.
                    Dim H104801 As Decimal = w_Reader("tb1_H104801")    '一部負担金_入院_被保険者_分担金
                    Dim H104802 As Decimal = w_Reader("tb1_H104802")    '一部負担金_入院_被扶養者_分担金
                    Dim H104803 As Decimal = w_Reader("tb1_H104803")    '一部負担金_入院_一般_分担金
                    Dim H104804 As Decimal = w_Reader("tb1_H104804")    '一部負担金_入院_退職_分担金
                    Dim H104805 As Decimal = w_Reader("tb1_H104805")    '一部負担金_外来_被保険者_分担金
                    Dim H104806 As Decimal = w_Reader("tb1_H104806")    '一部負担金_外来_被扶養者_分担金
                    Dim H104807 As Decimal = w_Reader("tb1_H104807")    '一部負担金_外来_一般_分担金
                    Dim H104808 As Decimal = w_Reader("tb1_H104808")    '一部負担金_外来_退職_分担金
                    Dim H104809 As Decimal = w_Reader("tb1_H104809")    '一部負担金_分院_一般_分担金
                    Dim H104810 As Decimal = w_Reader("tb1_H104810")    '一部負担金_診療所_被保険者_分担金
                    Dim H104811 As Decimal = w_Reader("tb1_H104811")    '一部負担金_診療所_被扶養者_分担金
                    Dim H104812 As Decimal = w_Reader("tb1_H104812")    '一部負担金_診療所_一般_分担金
                    Dim H104813 As Decimal = w_Reader("tb1_H104813")    '一部負担金_訪問看護事業所_被保険者_分担金
                    Dim H104814 As Decimal = w_Reader("tb1_H104814")    '一部負担金_訪問看護事業所_被扶養者_分担金
                    Dim H104815 As Decimal = w_Reader("tb1_H104815")    '一部負担金_訪問看護事業所_一般_分担金

                    ' The 内調整 values are likewise copied back unchanged and totalled into H1209.
                    Dim H104901 As Decimal = w_Reader("tb1_H104901")    '内調整_入院_被保険者_分担金
                    Dim H104902 As Decimal = w_Reader("tb1_H104902")    '内調整_入院_被扶養者_分担金
                    Dim H104903 As Decimal = w_Reader("tb1_H104903")    '内調整_入院_一般_分担金
                    Dim H104904 As Decimal = w_Reader("tb1_H104904")    '内調整_入院_退職_分担金
                    Dim H104905 As Decimal = w_Reader("tb1_H104905")    '内調整_外来_被保険者_分担金
                    Dim H104906 As Decimal = w_Reader("tb1_H104906")    '内調整_外来_被扶養者_分担金
                    Dim H104907 As Decimal = w_Reader("tb1_H104907")    '内調整_外来_一般_分担金
                    Dim H104908 As Decimal = w_Reader("tb1_H104908")    '内調整_外来_退職_分担金
                    Dim H104909 As Decimal = w_Reader("tb1_H104909")    '内調整_分院_一般_分担金
                    Dim H104910 As Decimal = w_Reader("tb1_H104910")    '内調整_診療所_被保険者_分担金
                    Dim H104911 As Decimal = w_Reader("tb1_H104911")    '内調整_診療所_被扶養者_分担金
                    Dim H104912 As Decimal = w_Reader("tb1_H104912")    '内調整_診療所_一般_分担金
                    Dim H104913 As Decimal = w_Reader("tb1_H104913")    '内調整_訪問看護事業所_被保険者_分担金
                    Dim H104914 As Decimal = w_Reader("tb1_H104914")    '内調整_訪問看護事業所_被扶養者_分担金
                    Dim H104915 As Decimal = w_Reader("tb1_H104915")    '内調整_訪問看護事業所_一般_分担金

                    'H1201	集計_総件数
                    Dim H1201b_1 As Decimal = H104101 + H104102 + H104103 + H104104 + H104105 + H104106 + H104107 + H104108 + H104109 + H104110 + H104111 + H104112 + H104113 + H104114 + H104115

                    ' H1201b_1, just above, is the plain sum of the fifteen 計上 values. Refer2 here
                    ' is given the table HENY08001, the expression H1021+H1031+H1201 and a
                    ' condition matching this row's NENDO, TCD and HCD, and its result is used as
                    ' a Decimal. NENDO is quoted in the condition; TCD and HCD are pasted as bare
                    ' numbers.
                    Dim H1203b_1 As Decimal = Refer2("HENY08001", _
                                                     "H1021+H1031+H1201", _
                                                     "NENDO = '" & w_Reader("tb1_NENDO") & "'" & _
                                                     " And " & "TCD" & " = " & w_Reader("tb1_TCD") & _
                                                     " And " & "HCD" & " = " & w_Reader("tb1_HCD"), _
                                                     "")                                            '内科総件数

                    ' Common denominator for all fifteen rates. For example, 計上 values summing to
                    ' 100 plus a Refer2 result of 50 give 150.
                    Dim H1203b_2 As Decimal = H1201b_1 + H1203b_1                                       '計総件数

                    ' These rates are filled by exactly one branch of the If below, so all fifteen
                    ' always hold a value before they are used.
                    Dim H104201 As Decimal                                                              '県負担率_病院本院_入院_被保険者_分担金
                    Dim H104202 As Decimal                                                              '県負担率_病院本院_入院_被扶養者_分担金
                    Dim H104203 As Decimal                                                              '県負担率_病院本院_入院_一般_分担金
                    Dim H104204 As Decimal                                                              '県負担率_病院本院_入院_退職_分担金
                    Dim H104205 As Decimal                                                              '県負担率_病院本院_外来_被保険者_分担金
                    Dim H104206 As Decimal                                                              '県負担率_病院本院_外来_被扶養者_分担金
                    Dim H104207 As Decimal                                                              '県負担率_病院本院_外来_一般_分担金
                    Dim H104208 As Decimal                                                              '県負担率_病院本院_外来_退職_分担金
                    Dim H104209 As Decimal                                                              '県負担率_病院分院_一般_分担金
                    Dim H104210 As Decimal                                                              '県負担率_診療所_被保険者_分担金
                    Dim H104211 As Decimal                                                              '県負担率_診療所_被扶養者_分担金
                    Dim H104212 As Decimal                                                              '県負担率_診療所_一般_分担金
                    Dim H104213 As Decimal                                                              '県負担率_訪問看護事業所_被保険者_分担金
                    Dim H104214 As Decimal                                                              '県負担率_訪問看護事業所_被扶養者_分担金
                    Dim H104215 As Decimal                                                              '県負担率_訪問看護事業所_一般_分担金

                    ' Guards the division. A zero denominator would make Decimal division throw,
                    ' so that case takes the Else branch instead.
                    If H1203b_2 <> 0 Then
                        ' Each rate is its own 計上 value over the shared denominator, rounded to
                        ' four decimals with midpoints away from zero. With H104101 = 30 and a
                        ' denominator of 150, the rate is 0.2000. With 1 over 32, the result
                        ' 0.03125 becomes 0.0313 rather than the banker's-rounding 0.0312.
                        H104201 = Math.Round(H104101 / H1203b_2, 4, MidpointRounding.AwayFromZero)
                        H104202 = Math.Round(H104102 / H1203b_2, 4, MidpointRounding.AwayFromZero)
                        H104203 = Math.Round(H104103 / H1203b_2, 4, MidpointRounding.AwayFromZero)
                        H104204 = Math.Round(H104104 / H1203b_2, 4, MidpointRounding.AwayFromZero)
                        H104205 = Math.Round(H104105 / H1203b_2, 4, MidpointRounding.AwayFromZero)
                        H104206 = Math.Round(H104106 / H1203b_2, 4, MidpointRounding.AwayFromZero)
                        H104207 = Math.Round(H104107 / H1203b_2, 4, MidpointRounding.AwayFromZero)
                        H104208 = Math.Round(H104108 / H1203b_2, 4, MidpointRounding.AwayFromZero)
                        H104209 = Math.Round(H104109 / H1203b_2, 4, MidpointRounding.AwayFromZero)
                        H104210 = Math.Round(H104110 / H1203b_2, 4, MidpointRounding.AwayFromZero)
                        H104211 = Math.Round(H104111 / H1203b_2, 4, MidpointRounding.AwayFromZero)
                        H104212 = Math.Round(H104112 / H1203b_2, 4, MidpointRounding.AwayFromZero)
                        H104213 = Math.Round(H104113 / H1203b_2, 4, MidpointRounding.AwayFromZero)
                        H104214 = Math.Round(H104114 / H1203b_2, 4, MidpointRounding.AwayFromZero)
                        H104215 = Math.Round(H104115 / H1203b_2, 4, MidpointRounding.AwayFromZero)
                    Else
                        ' With a zero denominator, every rate is set to zero. This sends all
                        ' fifteen amounts below into their fallback branch.
                        H104201 = Math.Round(0D, 4, MidpointRounding.AwayFromZero)
                        H104202 = Math.Round(0D, 4, MidpointRounding.AwayFromZero)
                        H104203 = Math.Round(0D, 4, MidpointRounding.AwayFromZero)
                        H104204 = Math.Round(0D, 4, MidpointRounding.AwayFromZero)
                        H104205 = Math.Round(0D, 4, MidpointRounding.AwayFromZero)
                        H104206 = Math.Round(0D, 4, MidpointRounding.AwayFromZero)
                        H104207 = Math.Round(0D, 4, MidpointRounding.AwayFromZero)
                        H104208 = Math.Round(0D, 4, MidpointRounding.AwayFromZero)
                        H104209 = Math.Round(0D, 4, MidpointRounding.AwayFromZero)
                        H104210 = Math.Round(0D, 4, MidpointRounding.AwayFromZero)
                        H104211 = Math.Round(0D, 4, MidpointRounding.AwayFromZero)
                        H104212 = Math.Round(0D, 4, MidpointRounding.AwayFromZero)
                        H104213 = Math.Round(0D, 4, MidpointRounding.AwayFromZero)
                        H104214 = Math.Round(0D, 4, MidpointRounding.AwayFromZero)
                        H104215 = Math.Round(0D, 4, MidpointRounding.AwayFromZero)
                    End If

                    ' Second Refer2 lookup on HENY08001 for the same NENDO, TCD and HCD, fetching
                    ' H1213. This figure is spread over the categories in proportion to their
                    ' rates.
                    Dim H1213b As Decimal = Refer2("HENY08001", _
                                                   "H1213", _
                                                   "NENDO = '" & w_Reader("tb1_NENDO") & "'" & _
                                                   " And " & "TCD" & " = " & w_Reader("tb1_TCD") & _
                                                   " And " & "HCD" & " = " & w_Reader("tb1_HCD"), _
                                                   "")  '県増減分
                    ' Each amount is filled by one of the two branches of its own If below, chosen
                    ' by whether the matching rate is zero.
                    Dim H104301 As Decimal        '県負担額_病院本院_入院_被保険者_分担金
                    Dim H104302 As Decimal        '県負担額_病院本院_入院_被扶養者_分担金
                    Dim H104303 As Decimal        '県負担額_病院本院_入院_一般_分担金
                    Dim H104304 As Decimal        '県負担額_病院本院_入院_退職_分担金
                    Dim H104305 As Decimal        '県負担額_病院本院_外来_被保険者_分担金
                    Dim H104306 As Decimal        '県負担額_病院本院_外来_被扶養者_分担金
                    Dim H104307 As Decimal        '県負担額_病院本院_外来_一般_分担金
                    Dim H104308 As Decimal        '県負担額_病院本院_外来_退職_分担金
                    Dim H104309 As Decimal        '県負担額_病院分院_一般_分担金
                    Dim H104310 As Decimal        '県負担額_診療所_被保険者_分担金
                    Dim H104311 As Decimal        '県負担額_診療所_被扶養者_分担金
                    Dim H104312 As Decimal        '県負担額_診療所_一般_分担金
                    Dim H104313 As Decimal        '県負担額_訪問看護事業所_被保険者_分担金
                    Dim H104314 As Decimal        '県負担額_訪問看護事業所_被扶養者_分担金
                    Dim H104315 As Decimal        '県負担額_訪問看護事業所_一般_分担金

                    ' A rate is zero in three cases: its 計上 value is zero, the denominator was
                    ' zero, or the quotient was below 0.00005 and rounded away. In every case the
                    ' amount falls back to the 計上 value itself, rounded to a whole number. For
                    ' example, 1 over 30000 gives rate 0.0000, so H104301 becomes 1, not H1213b
                    ' times zero.
                    If H104201 = 0 Then
                        H104301 = Math.Round(H104101, 0, MidpointRounding.AwayFromZero)
                    Else
                        ' Otherwise the amount is H1213b times the rate, rounded to a whole
                        ' number. With H1213b = 1000 and rate 0.3333, the amount is 333.3 rounded
                        ' to 333. Three such categories would therefore total 999, not 1000.
                        H104301 = Math.Round(H1213b * H104201, 0, MidpointRounding.AwayFromZero)
                    End If
                    If H104202 = 0 Then
                        H104302 = Math.Round(H104102, 0, MidpointRounding.AwayFromZero)
                    Else
                        H104302 = Math.Round(H1213b * H104202, 0, MidpointRounding.AwayFromZero)
                    End If
                    If H104203 = 0 Then
                        H104303 = Math.Round(H104103, 0, MidpointRounding.AwayFromZero)
                    Else
                        H104303 = Math.Round(H1213b * H104203, 0, MidpointRounding.AwayFromZero)
                    End If
                    If H104204 = 0 Then
                        H104304 = Math.Round(H104104, 0, MidpointRounding.AwayFromZero)
                    Else
                        H104304 = Math.Round(H1213b * H104204, 0, MidpointRounding.AwayFromZero)
                    End If
                    ' The same rule applies to each remaining category, always pairing 計上 H1041nn,
                    ' rate H1042nn and amount H1043nn that share the suffix nn.
                    If H104205 = 0 Then
                        H104305 = Math.Round(H104105, 0, MidpointRounding.AwayFromZero)
                    Else
                        H104305 = Math.Round(H1213b * H104205, 0, MidpointRounding.AwayFromZero)
                    End If
                    If H104206 = 0 Then
                        H104306 = Math.Round(H104106, 0, MidpointRounding.AwayFromZero)
                    Else
                        H104306 = Math.Round(H1213b * H104206, 0, MidpointRounding.AwayFromZero)
                    End If
                    If H104207 = 0 Then
                        H104307 = Math.Round(H104107, 0, MidpointRounding.AwayFromZero)
                    Else
                        H104307 = Math.Round(H1213b * H104207, 0, MidpointRounding.AwayFromZero)
                    End If
                    If H104208 = 0 Then
                        H104308 = Math.Round(H104108, 0, MidpointRounding.AwayFromZero)
                    Else
                        H104308 = Math.Round(H1213b * H104208, 0, MidpointRounding.AwayFromZero)
                    End If
                    If H104209 = 0 Then
                        H104309 = Math.Round(H104109, 0, MidpointRounding.AwayFromZero)
                    Else
                        H104309 = Math.Round(H1213b * H104209, 0, MidpointRounding.AwayFromZero)
                    End If
                    If H104210 = 0 Then
                        H104310 = Math.Round(H104110, 0, MidpointRounding.AwayFromZero)
                    Else
                        H104310 = Math.Round(H1213b * H104210, 0, MidpointRounding.AwayFromZero)
                    End If
                    If H104211 = 0 Then
                        H104311 = Math.Round(H104111, 0, MidpointRounding.AwayFromZero)
                    Else
                        H104311 = Math.Round(H1213b * H104211, 0, MidpointRounding.AwayFromZero)
                    End If
                    If H104212 = 0 Then
                        H104312 = Math.Round(H104112, 0, MidpointRounding.AwayFromZero)
                    Else
                        H104312 = Math.Round(H1213b * H104212, 0, MidpointRounding.AwayFromZero)
                    End If
                    If H104213 = 0 Then
                        H104313 = Math.Round(H104113, 0, MidpointRounding.AwayFromZero)
                    Else
                        H104313 = Math.Round(H1213b * H104213, 0, MidpointRounding.AwayFromZero)
                    End If
                    If H104214 = 0 Then
                        H104314 = Math.Round(H104114, 0, MidpointRounding.AwayFromZero)
                    Else
                        H104314 = Math.Round(H1213b * H104214, 0, MidpointRounding.AwayFromZero)
                    End If
                    If H104215 = 0 Then
                        H104315 = Math.Round(H104115, 0, MidpointRounding.AwayFromZero)
                    Else
                        H104315 = Math.Round(H1213b * H104215, 0, MidpointRounding.AwayFromZero)
                    End If

                    ' Each 県負担金 is the whole-number 県負担額 times the matching 医療費, rounded to a
                    ' whole number. The rounding only matters when 医療費 has a fraction: 200 times 3
                    ' gives 600, while 333 times 1.5 gives 499.5, rounded away from zero to 500.
                    Dim H104701 As Decimal = Math.Round(H104301 * H104601, 0, MidpointRounding.AwayFromZero)  '県負担金_病院本院_入院_被保険者_分担金
                    Dim H104702 As Decimal = Math.Round(H104302 * H104602, 0, MidpointRounding.AwayFromZero)  '県負担金_病院本院_入院_被扶養者_分担金
                    Dim H104703 As Decimal = Math.Round(H104303 * H104603, 0, MidpointRounding.AwayFromZero)  '県負担金_病院本院_入院_一般_分担金
                    Dim H104704 As Decimal = Math.Round(H104304 * H104604, 0, MidpointRounding.AwayFromZero)  '県負担金_病院本院_入院_退職_分担金
                    Dim H104705 As Decimal = Math.Round(H104305 * H104605, 0, MidpointRounding.AwayFromZero)  '県負担金_病院本院_外来_被保険者_分担金
                    Dim H104706 As Decimal = Math.Round(H104306 * H104606, 0, MidpointRounding.AwayFromZero)  '県負担金_病院本院_外来_被扶養者_分担金
                    Dim H104707 As Decimal = Math.Round(H104307 * H104607, 0, MidpointRounding.AwayFromZero)  '県負担金_病院本院_外来_一般_分担金
                    Dim H104708 As Decimal = Math.Round(H104308 * H104608, 0, MidpointRounding.AwayFromZero)  '県負担金_病院本院_外来_退職_分担金
                    Dim H104709 As Decimal = Math.Round(H104309 * H104609, 0, MidpointRounding.AwayFromZero)  '県負担金_病院分院_一般_分担金
                    Dim H104710 As Decimal = Math.Round(H104310 * H104610, 0, MidpointRounding.AwayFromZero)  '県負担金_診療所_被保険者_分担金
                    Dim H104711 As Decimal = Math.Round(H104311 * H104611, 0, MidpointRounding.AwayFromZero)  '県負担金_診療所_被扶養者_分担金
                    Dim H104712 As Decimal = Math.Round(H104312 * H104612, 0, MidpointRounding.AwayFromZero)  '県負担金_診療所_一般_分担金
                    Dim H104713 As Decimal = Math.Round(H104313 * H104613, 0, MidpointRounding.AwayFromZero)  '県負担金_訪問看護事業所_被保険者_分担金
                    Dim H104714 As Decimal = Math.Round(H104314 * H104614, 0, MidpointRounding.AwayFromZero)  '県負担金_訪問看護事業所_被扶養者_分担金
                    Dim H104715 As Decimal = Math.Round(H104315 * H104615, 0, MidpointRounding.AwayFromZero)  '県負担金_訪問看護事業所_一般_分担金

                    ' The statement is built by string concatenation. Text values (NENDO and
                    ' CHKKEY) are wrapped in quotes, and every other value is pasted bare, so each
                    ' must render as a plain number. NENDO, TCD, HCD, DIV and CHKKEY are set back
                    ' to the values just read, so the row keeps its identity.
                    Dim sSql As String = "UPDATE HENY08001A SET "
                    sSql += " NENDO =  '" & w_Reader("tb1_NENDO") & "'"
                    sSql += ",TCD =  " & w_Reader("tb1_TCD") & ""
                    sSql += ",HCD =  " & w_Reader("tb1_HCD") & ""
                    sSql += ",DIV =  " & w_Reader("tb1_DIV") & ""
                    sSql += ",CHKKEY =  '" & w_Reader("tb1_CHKKEY") & "'"
                    ' The 計上 group goes back unchanged; only the derived groups and totals below
                    ' carry new values.
                    sSql += ",H104101 =  " & H104101           '計上_病院本院_入院_被保険者_分担金
                    sSql += ",H104102 =  " & H104102           '計上_病院本院_入院_被扶養者_分担金
                    sSql += ",H104103 =  " & H104103           '計上_病院本院_入院_一般_分担金
                    sSql += ",H104104 =  " & H104104           '計上_病院本院_入院_退職_分担金
                    sSql += ",H104105 =  " & H104105           '計上_病院本院_外来_被保険者_分担金
                    sSql += ",H104106 =  " & H104106           '計上_病院本院_外来_被扶養者_分担金
                    sSql += ",H104107 =  " & H104107           '計上_病院本院_外来_一般_分担金
                    sSql += ",H104108 =  " & H104108           '計上_病院本院_外来_退職_分担金
                    sSql += ",H104109 =  " & H104109           '計上_病院分院_一般_分担金
                    sSql += ",H104110 =  " & H104110           '計上_診療所_被保険者_分担金
                    sSql += ",H104111 =  " & H104111           '計上_診療所_被扶養者_分担金
                    sSql += ",H104112 =  " & H104112           '計上_診療所_一般_分担金
                    sSql += ",H104113 =  " & H104113           '計上_訪問看護事業所_被保険者_分担金
                    sSql += ",H104114 =  " & H104114          '計上_訪問看護事業所_被扶養者_分担金
                    sSql += ",H104115 =  " & H104115          '計上_訪問看護事業所_一般_分担金

                    ' The rates are written with the four decimals produced above, or zero when
                    ' their branch chose zero.
                    sSql += ",H104201 =  " & H104201          '県負担率_病院本院_入院_被保険者_分担金
                    sSql += ",H104202 =  " & H104202          '県負担率_病院本院_入院_被扶養者_分担金
                    sSql += ",H104203 =  " & H104203          '県負担率_病院本院_入院_一般_分担金
                    sSql += ",H104204 =  " & H104204          '県負担率_病院本院_入院_退職_分担金
                    sSql += ",H104205 =  " & H104205          '県負担率_病院本院_外来_被保険者_分担金
                    sSql += ",H104206 =  " & H104206          '県負担率_病院本院_外来_被扶養者_分担金
                    sSql += ",H104207 =  " & H104207          '県負担率_病院本院_外来_一般_分担金
                    sSql += ",H104208 =  " & H104208          '県負担率_病院本院_外来_退職_分担金
                    sSql += ",H104209 =  " & H104209          '県負担率_病院分院_一般_分担金
                    sSql += ",H104210 =  " & H104210          '県負担率_診療所_被保険者_分担金
                    sSql += ",H104211 =  " & H104211          '県負担率_診療所_被扶養者_分担金
                    sSql += ",H104212 =  " & H104212          '県負担率_診療所_一般_分担金
                    sSql += ",H104213 =  " & H104213          '県負担率_訪問看護事業所_被保険者_分担金
                    sSql += ",H104214 =  " & H104214          '県負担率_訪問看護事業所_被扶養者_分担金
                    sSql += ",H104215 =  " & H104215          '県負担率_訪問看護事業所_一般_分担金

                    ' The amounts written here are whole numbers from either the proportional
                    ' branch or the 計上 fallback.
                    sSql += ",H104301 =  " & H104301          '県負担額_病院本院_入院_被保険者_分担金
                    sSql += ",H104302 =  " & H104302          '県負担額_病院本院_入院_被扶養者_分担金
                    sSql += ",H104303 =  " & H104303          '県負担額_病院本院_入院_一般_分担金
                    sSql += ",H104304 =  " & H104304          '県負担額_病院本院_入院_退職_分担金
                    sSql += ",H104305 =  " & H104305          '県負担額_病院本院_外来_被保険者_分担金
                    sSql += ",H104306 =  " & H104306          '県負担額_病院本院_外来_被扶養者_分担金
                    sSql += ",H104307 =  " & H104307          '県負担額_病院本院_外来_一般_分担金
                    sSql += ",H104308 =  " & H104308          '県負担額_病院本院_外来_退職_分担金
                    sSql += ",H104309 =  " & H104309          '県負担額_病院分院_一般_分担金
                    sSql += ",H104310 =  " & H104310          '県負担額_診療所_被保険者_分担金
                    sSql += ",H104311 =  " & H104311          '県負担額_診療所_被扶養者_分担金
                    sSql += ",H104312 =  " & H104312          '県負担額_診療所_一般_分担金
                    sSql += ",H104313 =  " & H104313          '県負担額_訪問看護事業所_被保険者_分担金
                    sSql += ",H104314 =  " & H104314          '県負担額_訪問看護事業所_被扶養者_分担金
                    sSql += ",H104315 =  " & H104315          '県負担額_訪問看護事業所_一般_分担金

                    ' The counts are written back exactly as read.
                    sSql += ",H104401 =  " & H104401          '件数_病院本院_入院_被保険者_分担金
                    sSql += ",H104402 =  " & H104402          '件数_病院本院_入院_被扶養者_分担金
                    sSql += ",H104403 =  " & H104403          '件数_病院本院_入院_一般_分担金
                    sSql += ",H104404 =  " & H104404          '件数_病院本院_入院_退職_分担金
                    sSql += ",H104405 =  " & H104405          '件数_病院本院_外来_被保険者_分担金
                    sSql += ",H104406 =  " & H104406          '件数_病院本院_外来_被扶養者_分担金
                    sSql += ",H104407 =  " & H104407          '件数_病院本院_外来_一般_分担金
                    sSql += ",H104408 =  " & H104408          '件数_病院本院_外来_退職_分担金
                    sSql += ",H104409 =  " & H104409          '件数_病院分院_一般_分担金
                    sSql += ",H104410 =  " & H104410          '件数_診療所_被保険者_分担金
                    sSql += ",H104411 =  " & H104411          '件数_診療所_被扶養者_分担金
                    sSql += ",H104412 =  " & H104412          '件数_診療所_一般_分担金
                    sSql += ",H104413 =  " & H104413          '件数_訪問看護事業所_被保険者_分担金
                    sSql += ",H104414 =  " & H104414          '件数_訪問看護事業所_被扶養者_分担金
                    sSql += ",H104415 =  " & H104415          '件数_訪問看護事業所_一般_分担金

                    ' The 医療費 values are written back exactly as read.
                    sSql += ",H104601 =  " & H104601          '医療費_病院本院_入院_被保険者_分担金
                    sSql += ",H104602 =  " & H104602          '医療費_病院本院_入院_被扶養者_分担金
                    sSql += ",H104603 =  " & H104603          '医療費_病院本院_入院_一般_分担金
                    sSql += ",H104604 =  " & H104604          '医療費_病院本院_入院_退職_分担金
                    sSql += ",H104605 =  " & H104605          '医療費_病院本院_外来_被保険者_分担金
                    sSql += ",H104606 =  " & H104606          '医療費_病院本院_外来_被扶養者_分担金
                    sSql += ",H104607 =  " & H104607          '医療費_病院本院_外来_一般_分担金
                    sSql += ",H104608 =  " & H104608          '医療費_病院本院_外来_退職_分担金
                    sSql += ",H104609 =  " & H104609          '医療費_病院分院_一般_分担金
                    sSql += ",H104610 =  " & H104610          '医療費_診療所_被保険者_分担金
                    sSql += ",H104611 =  " & H104611          '医療費_診療所_被扶養者_分担金
                    sSql += ",H104612 =  " & H104612          '医療費_診療所_一般_分担金
                    sSql += ",H104613 =  " & H104613          '医療費_訪問看護事業所_被保険者_分担金
                    sSql += ",H104614 =  " & H104614          '医療費_訪問看護事業所_被扶養者_分担金
                    sSql += ",H104615 =  " & H104615          '医療費_訪問看護事業所_一般_分担金

                    ' The 県負担金 values are written as computed from amount times 医療費.
                    sSql += ",H104701 =  " & H104701          '県負担金_病院本院_入院_被保険者_分担金
                    sSql += ",H104702 =  " & H104702          '県負担金_病院本院_入院_被扶養者_分担金
                    sSql += ",H104703 =  " & H104703          '県負担金_病院本院_入院_一般_分担金
                    sSql += ",H104704 =  " & H104704          '県負担金_病院本院_入院_退職_分担金
                    sSql += ",H104705 =  " & H104705          '県負担金_病院本院_外来_被保険者_分担金
                    sSql += ",H104706 =  " & H104706          '県負担金_病院本院_外来_被扶養者_分担金
                    sSql += ",H104707 =  " & H104707          '県負担金_病院本院_外来_一般_分担金
                    sSql += ",H104708 =  " & H104708          '県負担金_病院本院_外来_退職_分担金
                    sSql += ",H104709 =  " & H104709          '県負担金_病院分院_一般_分担金
                    sSql += ",H104710 =  " & H104710          '県負担金_診療所_被保険者_分担金
                    sSql += ",H104711 =  " & H104711          '県負担金_診療所_被扶養者_分担金
                    sSql += ",H104712 =  " & H104712          '県負担金_診療所_一般_分担金
                    sSql += ",H104713 =  " & H104713          '県負担金_訪問看護事業所_被保険者_分担金
                    sSql += ",H104714 =  " & H104714          '県負担金_訪問看護事業所_被扶養者_分担金
                    sSql += ",H104715 =  " & H104715          '県負担金_訪問看護事業所_一般_分担金

                    ' The 一部負担金 values are passed through unchanged.
                    sSql += ",H104801 =  " & H104801          '一部負担金_入院_被保険者_分担金
                    sSql += ",H104802 =  " & H104802          '一部負担金_入院_被扶養者_分担金
                    sSql += ",H104803 =  " & H104803          '一部負担金_入院_一般_分担金
                    sSql += ",H104804 =  " & H104804          '一部負担金_入院_退職_分担金
                    sSql += ",H104805 =  " & H104805          '一部負担金_外来_被保険者_分担金
                    sSql += ",H104806 =  " & H104806          '一部負担金_外来_被扶養者_分担金
                    sSql += ",H104807 =  " & H104807          '一部負担金_外来_一般_分担金
                    sSql += ",H104808 =  " & H104808          '一部負担金_外来_退職_分担金
                    sSql += ",H104809 =  " & H104809          '一部負担金_分院_一般_分担金
                    sSql += ",H104810 =  " & H104810          '一部負担金_診療所_被保険者_分担金
                    sSql += ",H104811 =  " & H104811          '一部負担金_診療所_被扶養者_分担金
                    sSql += ",H104812 =  " & H104812          '一部負担金_診療所_一般_分担金
                    sSql += ",H104813 =  " & H104813          '一部負担金_訪問看護事業所_被保険者_分担金
                    sSql += ",H104814 =  " & H104814          '一部負担金_訪問看護事業所_被扶養者_分担金
                    sSql += ",H104815 =  " & H104815          '一部負担金_訪問看護事業所_一般_分担金

                    ' The 内調整 values are passed through unchanged.
                    sSql += ",H104901 =  " & H104901          '内調整_入院_被保険者_分担金
                    sSql += ",H104902 =  " & H104902          '内調整_入院_被扶養者_分担金
                    sSql += ",H104903 =  " & H104903          '内調整_入院_一般_分担金
                    sSql += ",H104904 =  " & H104904          '内調整_入院_退職_分担金
                    sSql += ",H104905 =  " & H104905          '内調整_外来_被保険者_分担金
                    sSql += ",H104906 =  " & H104906          '内調整_外来_被扶養者_分担金
                    sSql += ",H104907 =  " & H104907          '内調整_外来_一般_分担金
                    sSql += ",H104908 =  " & H104908          '内調整_外来_退職_分担金
                    sSql += ",H104909 =  " & H104909          '内調整_分院_一般_分担金
                    sSql += ",H104910 =  " & H104910          '内調整_診療所_被保険者_分担金
                    sSql += ",H104911 =  " & H104911          '内調整_診療所_被扶養者_分担金
                    sSql += ",H104912 =  " & H104912          '内調整_診療所_一般_分担金
                    sSql += ",H104913 =  " & H104913          '内調整_訪問看護事業所_被保険者_分担金
                    sSql += ",H104914 =  " & H104914          '内調整_訪問看護事業所_被扶養者_分担金
                    sSql += ",H104915 =  " & H104915          '内調整_訪問看護事業所_一般_分担金

                    ' H1201 receives the same 計上 sum that went into the rate denominator, so the
                    ' stored total matches the one the rates were computed from.
                    sSql += ",H1201 =  " & H1201b_1                                                             'H1201	集計_総件数
                    ' In Visual Basic, + binds tighter than &, so the fifteen amounts are added
                    ' first and only the total is appended. Turning these + signs into & would
                    ' paste the digits side by side instead of summing them.
                    sSql += ",H1203 =  " & H104301 + H104302 + H104303 + H104304 + H104305 + H104306 + H104307 + H104308 + _
                                            H104309 + H104310 + H104311 + H104312 + H104313 + H104314 + H104315               'H1203	県負担額_総件数
                    ' H1204 totals the fifteen 件数 values read from the row.
                    sSql += ",H1204 =  " & H104401 + H104402 + H104403 + H104404 + H104405 + H104406 + H104407 + H104408 + _
                                            H104409 + H104410 + H104411 + H104412 + H104413 + H104414 + H104415               'H1204	件数_総件数
                    ' H1207 totals the fifteen rounded 県負担金 values. Because each part was rounded
                    ' before adding, the total can differ from rounding a single unrounded sum.
                    sSql += ",H1207 =  " & H104701 + H104702 + H104703 + H104704 + H104705 + H104706 + H104707 + H104708 + _
                                            H104709 + H104710 + H104711 + H104712 + H104713 + H104714 + H104715               'H1207	県負担金_総件数
                    ' H1208 totals the fifteen 一部負担金 values as read.
                    sSql += ",H1208 =  " & H104801 + H104802 + H104803 + H104804 + H104805 + H104806 + H104807 + H104808 + _
                                            H104809 + H104810 + H104811 + H104812 + H104813 + H104814 + H104815               'H1208	一部負担金_総件数
                    ' H1209 totals the fifteen 内調整 values as read.
                    sSql += ",H1209 =  " & H104901 + H104902 + H104903 + H104904 + H104905 + H104906 + H104907 + H104908 + _
                                            H104909 + H104910 + H104911 + H104912 + H104913 + H104914 + H104915               'H1209	内調整_総件数

                    ' PKSEQ is pasted unquoted, so the UPDATE touches only the row the reader is
                    ' currently on.
                    sSql += " where PKSEQ = " & w_Reader("tb1_PKSEQ") & ";"

                    ' Runs once per row rather than as a batch. If it throws, control jumps to the
                    ' Catch block, and rows not yet reached are left as they were.
                    db.ExecuteSql(sSql)

                End While
            End If

            ' Reached only when every row has been read and updated without an exception,
            ' including the case with no rows.
            w_Rtn = True

        Catch ex As Exception
            ' Prefixes the method name to the message and keeps the original exception as
            ' InnerException, so the failing step can still be traced.
            Throw New Exception("H07Z更13 " & ex.Message, ex)
        Finally
            ' Runs on success and on failure alike. The IsNot Nothing test covers the case where
            ' ExecuteSql2 threw before a reader was assigned.
            If w_Reader IsNot Nothing Then w_Reader.Dispose()
        End Try

        ' In practice this is always True, because every failure leaves the method through the
        ' rethrow above.
        Return w_Rtn

    End Function


End Class
