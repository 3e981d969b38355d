Imports System.Data.Odbc

Partial Public Class ClsKousin

    ''' <summary>
    ''' Resets every answer column of each matching HENY08022 row: text columns become '' and
    ''' numeric columns become 0. The key columns keep their values. Returns True whenever no
    ''' exception occurs, including when no row matches. On failure it rethrows, so it never returns
    ''' False.
    ''' </summary>
    Public Function H0702更CL2(gikbn1 As Integer) As Boolean
        ' Declared outside the Try and left as Nothing until ExecuteSql2 returns, so the Finally
        ' block disposes a reader only when the select actually produced one; if the select itself
        ' fails, there is nothing to dispose.
        Dim reader As OdbcDataReader = Nothing
        ' Stays False until the loop has finished and every per-row UPDATE has run; a failure on
        ' any row goes to the Catch before this flag changes.
        Dim Rtn As Boolean = False
        ' The select string is built before the Try, so an exception raised while assembling it
        ' escapes without the method-name prefix that the Catch adds.
        Dim sql As String = ""
        ' Each loop pass begins by assigning a fresh "UPDATE HENY08022 SET " to this variable, so
        ' no text from the previous row's statement carries over.
        Dim sql2 As String = ""

        ' SQL
        sql = "select "
        ' Only the PKSEQ, NENDO, TCD, HCD and DIV aliases are read back below.
        sql &= " tb1.PKSEQ as tb1_PKSEQ"
        ' NENDO is read back as text and re-quoted in the UPDATE, while TCD, HCD and DIV are
        ' spliced in without quotes, so those three are expected to hold numeric values.
        sql &= ",tb1.NENDO as tb1_NENDO"
        sql &= ",tb1.TUKI as tb1_TUKI"
        ' TCD and HCD are also matched in the filter against the globals gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and
        ' gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, which are converted with ToString and placed in the SQL unquoted.
        sql &= ",tb1.TCD as tb1_TCD"
        ' Unlike H0702更43, this filter has no HCD between 300 and 887 condition, so a reset
        ' reaches every insurer code that meets the NENDO, TCD and gikbn1 conditions.
        sql &= ",tb1.HCD as tb1_HCD"
        ' DIV is not part of the filter; it is read only so that the UPDATE can write the same
        ' value back.
        sql &= ",tb1.DIV as tb1_DIV"
        ' Each answer group has seven columns, suffixes 01 to 07. Per half there are 10 groups:
        ' 3001 to 3004, 3040 to 3043, 3046 and 3047. That is 70 columns, or 140 with the H40 half.
        sql &= ",tb1.H300101 as tb1_H300101"
        ' None of these answer values is read back, but every listed column must exist in
        ' HENY08022, because one unknown name makes the whole select fail before any row is reset.
        sql &= ",tb1.H300102 as tb1_H300102"
        sql &= ",tb1.H300103 as tb1_H300103"
        sql &= ",tb1.H300104 as tb1_H300104"
        sql &= ",tb1.H300105 as tb1_H300105"
        sql &= ",tb1.H300106 as tb1_H300106"
        sql &= ",tb1.H300107 as tb1_H300107"
        sql &= ",tb1.H300201 as tb1_H300201"
        sql &= ",tb1.H300202 as tb1_H300202"
        sql &= ",tb1.H300203 as tb1_H300203"
        sql &= ",tb1.H300204 as tb1_H300204"
        sql &= ",tb1.H300205 as tb1_H300205"
        sql &= ",tb1.H300206 as tb1_H300206"
        sql &= ",tb1.H300207 as tb1_H300207"
        sql &= ",tb1.H300301 as tb1_H300301"
        sql &= ",tb1.H300302 as tb1_H300302"
        sql &= ",tb1.H300303 as tb1_H300303"
        sql &= ",tb1.H300304 as tb1_H300304"
        sql &= ",tb1.H300305 as tb1_H300305"
        sql &= ",tb1.H300306 as tb1_H300306"
        sql &= ",tb1.H300307 as tb1_H300307"
        sql &= ",tb1.H300401 as tb1_H300401"
        sql &= ",tb1.H300402 as tb1_H300402"
        sql &= ",tb1.H300403 as tb1_H300403"
        sql &= ",tb1.H300404 as tb1_H300404"
        sql &= ",tb1.H300405 as tb1_H300405"
        sql &= ",tb1.H300406 as tb1_H300406"
        sql &= ",tb1.H300407 as tb1_H300407"
        ' Group 3040 is the last text group in this half; from 3041 onward the UPDATE treats the
        ' columns as numeric.
        sql &= ",tb1.H304001 as tb1_H304001"
        sql &= ",tb1.H304002 as tb1_H304002"
        sql &= ",tb1.H304003 as tb1_H304003"
        sql &= ",tb1.H304004 as tb1_H304004"
        sql &= ",tb1.H304005 as tb1_H304005"
        sql &= ",tb1.H304006 as tb1_H304006"
        sql &= ",tb1.H304007 as tb1_H304007"
        ' The numeric groups start here, matching the point where the UPDATE switches from '' to
        ' 0.
        sql &= ",tb1.H304101 as tb1_H304101"
        sql &= ",tb1.H304102 as tb1_H304102"
        sql &= ",tb1.H304103 as tb1_H304103"
        sql &= ",tb1.H304104 as tb1_H304104"
        sql &= ",tb1.H304105 as tb1_H304105"
        sql &= ",tb1.H304106 as tb1_H304106"
        sql &= ",tb1.H304107 as tb1_H304107"
        sql &= ",tb1.H304201 as tb1_H304201"
        sql &= ",tb1.H304202 as tb1_H304202"
        sql &= ",tb1.H304203 as tb1_H304203"
        sql &= ",tb1.H304204 as tb1_H304204"
        sql &= ",tb1.H304205 as tb1_H304205"
        sql &= ",tb1.H304206 as tb1_H304206"
        sql &= ",tb1.H304207 as tb1_H304207"
        sql &= ",tb1.H304301 as tb1_H304301"
        sql &= ",tb1.H304302 as tb1_H304302"
        sql &= ",tb1.H304303 as tb1_H304303"
        sql &= ",tb1.H304304 as tb1_H304304"
        sql &= ",tb1.H304305 as tb1_H304305"
        sql &= ",tb1.H304306 as tb1_H304306"
        sql &= ",tb1.H304307 as tb1_H304307"
        ' The numbering jumps from 3043 to 3046, so groups 3044 and 3045 are neither selected nor
        ' reset by this method.
        sql &= ",tb1.H304601 as tb1_H304601"
        sql &= ",tb1.H304602 as tb1_H304602"
        sql &= ",tb1.H304603 as tb1_H304603"
        sql &= ",tb1.H304604 as tb1_H304604"
        sql &= ",tb1.H304605 as tb1_H304605"
        sql &= ",tb1.H304606 as tb1_H304606"
        sql &= ",tb1.H304607 as tb1_H304607"
        ' Group 3047 closes the H30 half; its seventh column at the end of this run is the last
        ' H30 column selected.
        sql &= ",tb1.H304701 as tb1_H304701"
        sql &= ",tb1.H304702 as tb1_H304702"
        sql &= ",tb1.H304703 as tb1_H304703"
        sql &= ",tb1.H304704 as tb1_H304704"
        sql &= ",tb1.H304705 as tb1_H304705"
        sql &= ",tb1.H304706 as tb1_H304706"
        sql &= ",tb1.H304707 as tb1_H304707"
        'ADD 2020/04/15 ｺﾒﾝﾄ見直し START
        sql &= ",tb1.H400101 as tb1_H400101"
        ' Same layout as the H30 half, with the 40 prefix in place of 30.
        sql &= ",tb1.H400102 as tb1_H400102"
        ' This run continues group 4001 from the column selected just above and covers 4001 to
        ' 4004 with seven columns each.
        sql &= ",tb1.H400103 as tb1_H400103"
        sql &= ",tb1.H400104 as tb1_H400104"
        sql &= ",tb1.H400105 as tb1_H400105"
        sql &= ",tb1.H400106 as tb1_H400106"
        sql &= ",tb1.H400107 as tb1_H400107"
        sql &= ",tb1.H400201 as tb1_H400201"
        sql &= ",tb1.H400202 as tb1_H400202"
        sql &= ",tb1.H400203 as tb1_H400203"
        sql &= ",tb1.H400204 as tb1_H400204"
        sql &= ",tb1.H400205 as tb1_H400205"
        sql &= ",tb1.H400206 as tb1_H400206"
        sql &= ",tb1.H400207 as tb1_H400207"
        sql &= ",tb1.H400301 as tb1_H400301"
        sql &= ",tb1.H400302 as tb1_H400302"
        sql &= ",tb1.H400303 as tb1_H400303"
        sql &= ",tb1.H400304 as tb1_H400304"
        sql &= ",tb1.H400305 as tb1_H400305"
        sql &= ",tb1.H400306 as tb1_H400306"
        sql &= ",tb1.H400307 as tb1_H400307"
        sql &= ",tb1.H400401 as tb1_H400401"
        sql &= ",tb1.H400402 as tb1_H400402"
        sql &= ",tb1.H400403 as tb1_H400403"
        sql &= ",tb1.H400404 as tb1_H400404"
        sql &= ",tb1.H400405 as tb1_H400405"
        sql &= ",tb1.H400406 as tb1_H400406"
        sql &= ",tb1.H400407 as tb1_H400407"
        ' H4040 is the last text group of the H40 half, mirroring H3040.
        sql &= ",tb1.H404001 as tb1_H404001"
        sql &= ",tb1.H404002 as tb1_H404002"
        sql &= ",tb1.H404003 as tb1_H404003"
        sql &= ",tb1.H404004 as tb1_H404004"
        sql &= ",tb1.H404005 as tb1_H404005"
        sql &= ",tb1.H404006 as tb1_H404006"
        sql &= ",tb1.H404007 as tb1_H404007"
        ' H404101 to H404107 are the same columns that H0702更43 reads as its seven category
        ' amounts.
        sql &= ",tb1.H404101 as tb1_H404101"
        sql &= ",tb1.H404102 as tb1_H404102"
        sql &= ",tb1.H404103 as tb1_H404103"
        sql &= ",tb1.H404104 as tb1_H404104"
        sql &= ",tb1.H404105 as tb1_H404105"
        sql &= ",tb1.H404106 as tb1_H404106"
        sql &= ",tb1.H404107 as tb1_H404107"
        sql &= ",tb1.H404201 as tb1_H404201"
        sql &= ",tb1.H404202 as tb1_H404202"
        sql &= ",tb1.H404203 as tb1_H404203"
        sql &= ",tb1.H404204 as tb1_H404204"
        sql &= ",tb1.H404205 as tb1_H404205"
        sql &= ",tb1.H404206 as tb1_H404206"
        sql &= ",tb1.H404207 as tb1_H404207"
        sql &= ",tb1.H404301 as tb1_H404301"
        sql &= ",tb1.H404302 as tb1_H404302"
        sql &= ",tb1.H404303 as tb1_H404303"
        sql &= ",tb1.H404304 as tb1_H404304"
        sql &= ",tb1.H404305 as tb1_H404305"
        sql &= ",tb1.H404306 as tb1_H404306"
        sql &= ",tb1.H404307 as tb1_H404307"
        ' H404601 to H404607 are the per-category unit values that H0702更43 multiplies by its
        ' allocated sums.
        sql &= ",tb1.H404601 as tb1_H404601"
        sql &= ",tb1.H404602 as tb1_H404602"
        sql &= ",tb1.H404603 as tb1_H404603"
        sql &= ",tb1.H404604 as tb1_H404604"
        sql &= ",tb1.H404605 as tb1_H404605"
        sql &= ",tb1.H404606 as tb1_H404606"
        sql &= ",tb1.H404607 as tb1_H404607"
        ' H404701 to H404707 are the columns H0702更43 fills with its rounded benefit costs.
        sql &= ",tb1.H404701 as tb1_H404701"
        sql &= ",tb1.H404702 as tb1_H404702"
        sql &= ",tb1.H404703 as tb1_H404703"
        sql &= ",tb1.H404704 as tb1_H404704"
        sql &= ",tb1.H404705 as tb1_H404705"
        sql &= ",tb1.H404706 as tb1_H404706"
        sql &= ",tb1.H404707 as tb1_H404707"
        'ADD 2020/04/15 ｺﾒﾝﾄ見直し E N D

        sql &= " from HENY08022 as tb1"

        '追加
        sql &= "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' " & " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & "  and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & "  and   " & gikbn1.ToString & " = 0) or ( (select SEL from 保険者マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD)  = 1  and   " & gikbn1.ToString & "= 1)) "
        ' When gikbn1 = 1, the subquery must return at most one 保険者マスタ row per TCD and HCD. If
        ' there is no such row, SEL compares as null, so that insurer is skipped rather than
        ' reset.
        Try
            '読み取り実行
            reader = db.ExecuteSql2(sql)

            '読取り行がある場合
            If reader.HasRows Then

                ' One UPDATE is sent per row, in read order. If a later row fails, rows already
                ' updated stay reset, and the exception leaves the loop.
                While reader.Read
                    'UPDATE文作成
                    sql2 = "UPDATE HENY08022 SET "
                    ' NENDO, TCD, HCD and DIV are written back with the values just read, so the
                    ' row keeps its keys. Only PKSEQ identifies the row.
                    sql2 += " NENDO =  " & "'" & reader("tb1_NENDO") & "'"
                    ' Spliced unquoted, so a non-numeric TCD value would make this row's UPDATE
                    ' fail and end the loop through the Catch.
                    sql2 += ",TCD =  " & reader("tb1_TCD")
                    ' HCD is written back unchanged as well; since the WHERE clause uses PKSEQ
                    ' alone, the key columns here do not pick the row.
                    sql2 += ",HCD =  " & reader("tb1_HCD")
                    ' In each half, groups 3001 to 3004 and 3040 (4 × 7 + 7 = 35 columns) are set
                    ' to the quoted empty text ''. Groups 3041 to 3043, 3046 and 3047 (5 × 7 = 35)
                    ' are set to an unquoted 0. Keep each column's literal kind matching its type
                    ' when adding columns.
                    sql2 += ",DIV =  " & reader("tb1_DIV")
                    'ADD 2020/04/15 ｺﾒﾝﾄ見直し START

                    'ブランク
                    sql2 += ",H300101 =  " & "''"
                    ' The VB string "''" is a two-character SQL literal for an empty text value,
                    ' not a VB empty string; the outer double quotes only delimit it in VB.
                    sql2 += ",H300102 =  " & "''"
                    sql2 += ",H300103 =  " & "''"
                    sql2 += ",H300104 =  " & "''"
                    sql2 += ",H300105 =  " & "''"
                    sql2 += ",H300106 =  " & "''"
                    sql2 += ",H300107 =  " & "''"
                    sql2 += ",H300201 =  " & "''"
                    sql2 += ",H300202 =  " & "''"
                    sql2 += ",H300203 =  " & "''"
                    sql2 += ",H300204 =  " & "''"
                    sql2 += ",H300205 =  " & "''"
                    sql2 += ",H300206 =  " & "''"
                    sql2 += ",H300207 =  " & "''"
                    sql2 += ",H300301 =  " & "''"
                    sql2 += ",H300302 =  " & "''"
                    sql2 += ",H300303 =  " & "''"
                    sql2 += ",H300304 =  " & "''"
                    sql2 += ",H300305 =  " & "''"
                    sql2 += ",H300306 =  " & "''"
                    sql2 += ",H300307 =  " & "''"
                    sql2 += ",H300401 =  " & "''"
                    sql2 += ",H300402 =  " & "''"
                    sql2 += ",H300403 =  " & "''"
                    sql2 += ",H300404 =  " & "''"
                    sql2 += ",H300405 =  " & "''"
                    sql2 += ",H300406 =  " & "''"
                    sql2 += ",H300407 =  " & "''"
                    ' H3040's seven columns are the last ones in this half to receive the empty
                    ' text literal.
                    sql2 += ",H304001 =  " & "''"
                    sql2 += ",H304002 =  " & "''"
                    sql2 += ",H304003 =  " & "''"
                    sql2 += ",H304004 =  " & "''"
                    sql2 += ",H304005 =  " & "''"
                    sql2 += ",H304006 =  " & "''"
                    sql2 += ",H304007 =  " & "''"
                    ' From here to H304707, numeric columns get 0, not ''.
                    sql2 += ",H304101 =  " & 0
                    ' Concatenating the Integer 0 with & turns it into the text 0, so the SQL
                    ' receives a bare numeric literal with no quotes.
                    sql2 += ",H304102 =  " & 0
                    sql2 += ",H304103 =  " & 0
                    sql2 += ",H304104 =  " & 0
                    sql2 += ",H304105 =  " & 0
                    sql2 += ",H304106 =  " & 0
                    sql2 += ",H304107 =  " & 0
                    sql2 += ",H304201 =  " & 0
                    sql2 += ",H304202 =  " & 0
                    sql2 += ",H304203 =  " & 0
                    sql2 += ",H304204 =  " & 0
                    sql2 += ",H304205 =  " & 0
                    sql2 += ",H304206 =  " & 0
                    sql2 += ",H304207 =  " & 0
                    sql2 += ",H304301 =  " & 0
                    sql2 += ",H304302 =  " & 0
                    sql2 += ",H304303 =  " & 0
                    sql2 += ",H304304 =  " & 0
                    sql2 += ",H304305 =  " & 0
                    sql2 += ",H304306 =  " & 0
                    sql2 += ",H304307 =  " & 0
                    ' The 3046 group follows 3043 directly in the SET list, the same gap as in the
                    ' select.
                    sql2 += ",H304601 =  " & 0
                    sql2 += ",H304602 =  " & 0
                    sql2 += ",H304603 =  " & 0
                    sql2 += ",H304604 =  " & 0
                    sql2 += ",H304605 =  " & 0
                    sql2 += ",H304606 =  " & 0
                    sql2 += ",H304607 =  " & 0
                    ' Group 3047 is the final H30 group; after its seventh column the statement
                    ' moves on to the H40 half.
                    sql2 += ",H304701 =  " & 0
                    sql2 += ",H304702 =  " & 0
                    sql2 += ",H304703 =  " & 0
                    sql2 += ",H304704 =  " & 0
                    sql2 += ",H304705 =  " & 0
                    sql2 += ",H304706 =  " & 0
                    sql2 += ",H304707 =  " & 0
                    'ADD 2020/04/15 ｺﾒﾝﾄ見直し START
                    'ブランク
                    sql2 += ",H400101 =  " & "''"
                    ' The H40 text groups repeat the H30 pattern column for column, with the 40
                    ' prefix in place of 30.
                    sql2 += ",H400102 =  " & "''"
                    sql2 += ",H400103 =  " & "''"
                    sql2 += ",H400104 =  " & "''"
                    sql2 += ",H400105 =  " & "''"
                    sql2 += ",H400106 =  " & "''"
                    sql2 += ",H400107 =  " & "''"
                    sql2 += ",H400201 =  " & "''"
                    sql2 += ",H400202 =  " & "''"
                    sql2 += ",H400203 =  " & "''"
                    sql2 += ",H400204 =  " & "''"
                    sql2 += ",H400205 =  " & "''"
                    sql2 += ",H400206 =  " & "''"
                    sql2 += ",H400207 =  " & "''"
                    sql2 += ",H400301 =  " & "''"
                    sql2 += ",H400302 =  " & "''"
                    sql2 += ",H400303 =  " & "''"
                    sql2 += ",H400304 =  " & "''"
                    sql2 += ",H400305 =  " & "''"
                    sql2 += ",H400306 =  " & "''"
                    sql2 += ",H400307 =  " & "''"
                    sql2 += ",H400401 =  " & "''"
                    sql2 += ",H400402 =  " & "''"
                    sql2 += ",H400403 =  " & "''"
                    sql2 += ",H400404 =  " & "''"
                    sql2 += ",H400405 =  " & "''"
                    sql2 += ",H400406 =  " & "''"
                    sql2 += ",H400407 =  " & "''"
                    ' H4040's columns are the last ones in this statement set to empty text.
                    sql2 += ",H404001 =  " & "''"
                    sql2 += ",H404002 =  " & "''"
                    sql2 += ",H404003 =  " & "''"
                    sql2 += ",H404004 =  " & "''"
                    sql2 += ",H404005 =  " & "''"
                    sql2 += ",H404006 =  " & "''"
                    sql2 += ",H404007 =  " & "''"
                    ' Same split as the H30 half: H4001 to H4004 and H4040 are blank, and H4041 to
                    ' H4047 below get 0.
                    sql2 += ",H404101 =  " & 0
                    ' Zeroing the category amounts changes what H0702更43 sees next: its H4171 sums
                    ' to 0, so its H4181 becomes just H4021 + H4031.
                    sql2 += ",H404102 =  " & 0
                    sql2 += ",H404103 =  " & 0
                    sql2 += ",H404104 =  " & 0
                    sql2 += ",H404105 =  " & 0
                    sql2 += ",H404106 =  " & 0
                    sql2 += ",H404107 =  " & 0
                    ' H404201 to H404207 hold the four-decimal shares that H0702更43 writes from
                    ' wk41 to wk47; here they go back to 0.
                    sql2 += ",H404201 =  " & 0
                    sql2 += ",H404202 =  " & 0
                    sql2 += ",H404203 =  " & 0
                    sql2 += ",H404204 =  " & 0
                    sql2 += ",H404205 =  " & 0
                    sql2 += ",H404206 =  " & 0
                    sql2 += ",H404207 =  " & 0
                    ' H404301 to H404307 hold the allocated sums that H0702更43 writes from wk71 to
                    ' wk77; they are cleared alongside the shares.
                    sql2 += ",H404301 =  " & 0
                    sql2 += ",H404302 =  " & 0
                    sql2 += ",H404303 =  " & 0
                    sql2 += ",H404304 =  " & 0
                    sql2 += ",H404305 =  " & 0
                    sql2 += ",H404306 =  " & 0
                    sql2 += ",H404307 =  " & 0
                    ' With the units at 0, H0702更43 computes each allocated sum times 0, so its
                    ' benefit costs and H4177 stay 0 until the units are filled in again.
                    sql2 += ",H404601 =  " & 0
                    sql2 += ",H404602 =  " & 0
                    sql2 += ",H404603 =  " & 0
                    sql2 += ",H404604 =  " & 0
                    sql2 += ",H404605 =  " & 0
                    sql2 += ",H404606 =  " & 0
                    sql2 += ",H404607 =  " & 0
                    ' The benefit-cost columns are cleared too, so no stale cost remains next to
                    ' the zeroed units.
                    sql2 += ",H404701 =  " & 0
                    sql2 += ",H404702 =  " & 0
                    sql2 += ",H404703 =  " & 0
                    sql2 += ",H404704 =  " & 0
                    sql2 += ",H404705 =  " & 0
                    sql2 += ",H404706 =  " & 0
                    ' This is the last SET item and carries no trailing comma; columns that
                    ' H0702更43 writes outside these groups, such as H4021, H4171, H4181 and H4187,
                    ' are not listed and keep their values.
                    sql2 += ",H404707 =  " & 0
                    'ADD 2020/04/15 ｺﾒﾝﾄ見直し E N D
                    sql2 += " where PKSEQ = " & reader("tb1_PKSEQ") & ";"

                    '実行
                    db.ExecuteSql(sql2)

                End While

            End If
            ' Reached also when the reader has no rows, so "nothing to reset" counts as success.
            Rtn = True

        Catch ex As Exception
            ' Adds the method name to the message and keeps the original exception as
            ' InnerException.
            Throw New Exception("H0702更CL2 " & ex.Message, ex)
        Finally
            ' The single-line If runs both after a normal finish and after the Catch rethrows, so
            ' the reader is released before the wrapped exception reaches the caller.
            If reader IsNot Nothing Then reader.Dispose()
        End Try

        ' Only reached after Rtn = True, since the Catch always throws.
        Return Rtn

    End Function
End Class
