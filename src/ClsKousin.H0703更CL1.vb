Option Explicit On

Imports System.Web
Imports System.Data.Odbc
Imports System.Web.UI.Page
Imports System.Security.Cryptography
Imports System.ComponentModel.DataAnnotations
Imports Microsoft.Reporting.WebForms
Imports iTextSharp.text
Imports iTextSharp.text.pdf

Partial Public Class ClsKousin

    ''' <summary>
    ''' Resets every HENY08031 row for the current year and prefecture that passes the filter below,
    ''' in one of two modes chosen by gikbn1. Every matched row is reset, whatever its TUKI or DIV,
    ''' because neither column is filtered. On success it returns True, and failures reach the
    ''' caller as an exception.
    ''' </summary>
    Function H0703更CL1(ByVal gikbn1 As Integer) As Boolean

        'SELECT
        Dim rc As OdbcDataReader = Nothing
        ' This False is only a starting value. The Catch always rethrows, so the function returns
        ' True or throws and never returns False.
        H0703更CL1 = False
        ' VSQL is reassigned, not appended to, at the next step, so this empty starting value
        ' never reaches the query text.
        Dim VSQL As String = ""

        ' The SELECT names 222 columns: six key columns, then 216 data columns split evenly
        ' between an H1 half and an H2 half. Each half is twelve groups of nine columns, with
        ' suffixes 01 through 09. The twelve group numbers are 001 to 004, then 040, 041, 043, 044
        ' and 046 to 049.
        VSQL = "select "
        ' Every column is aliased with the prefix tb1_, and the loop reads values back by alias,
        ' as in rc("tb1_PKSEQ"). Renaming an alias here means renaming the matching rc lookup
        ' below, or the lookup fails at run time.
        VSQL &= " tb1.PKSEQ as tb1_PKSEQ"
        VSQL &= ",tb1.NENDO as tb1_NENDO"
        VSQL &= ",tb1.TUKI as tb1_TUKI"
        ' TCD and HCD are read back by the loop and written into the UPDATE unchanged, as are
        ' NENDO and DIV.
        VSQL &= ",tb1.TCD as tb1_TCD"
        VSQL &= ",tb1.HCD as tb1_HCD"
        ' DIV is the last key column. Every data column after it starts with its own leading
        ' comma, so the list stays valid when lines are added or removed.
        VSQL &= ",tb1.DIV as tb1_DIV"
        '      ここから更新データ
        VSQL &= ",tb1.H100101 as tb1_H100101"
        ' H1001xx through H1004xx are selected here, but the UPDATE replaces them with an empty
        ' string whatever the reader holds.
        VSQL &= ",tb1.H100102 as tb1_H100102"
        VSQL &= ",tb1.H100103 as tb1_H100103"
        VSQL &= ",tb1.H100104 as tb1_H100104"
        VSQL &= ",tb1.H100105 as tb1_H100105"
        VSQL &= ",tb1.H100106 as tb1_H100106"
        VSQL &= ",tb1.H100107 as tb1_H100107"
        VSQL &= ",tb1.H100108 as tb1_H100108"
        VSQL &= ",tb1.H100109 as tb1_H100109"
        ' Group 002 follows the same pattern as group 001. All nine of its columns are selected,
        ' and the UPDATE blanks all nine.
        VSQL &= ",tb1.H100201 as tb1_H100201"
        VSQL &= ",tb1.H100202 as tb1_H100202"
        VSQL &= ",tb1.H100203 as tb1_H100203"
        VSQL &= ",tb1.H100204 as tb1_H100204"
        VSQL &= ",tb1.H100205 as tb1_H100205"
        VSQL &= ",tb1.H100206 as tb1_H100206"
        VSQL &= ",tb1.H100207 as tb1_H100207"
        VSQL &= ",tb1.H100208 as tb1_H100208"
        VSQL &= ",tb1.H100209 as tb1_H100209"
        VSQL &= ",tb1.H100301 as tb1_H100301"
        VSQL &= ",tb1.H100302 as tb1_H100302"
        VSQL &= ",tb1.H100303 as tb1_H100303"
        VSQL &= ",tb1.H100304 as tb1_H100304"
        VSQL &= ",tb1.H100305 as tb1_H100305"
        VSQL &= ",tb1.H100306 as tb1_H100306"
        VSQL &= ",tb1.H100307 as tb1_H100307"
        VSQL &= ",tb1.H100308 as tb1_H100308"
        VSQL &= ",tb1.H100309 as tb1_H100309"
        VSQL &= ",tb1.H100401 as tb1_H100401"
        VSQL &= ",tb1.H100402 as tb1_H100402"
        VSQL &= ",tb1.H100403 as tb1_H100403"
        VSQL &= ",tb1.H100404 as tb1_H100404"
        VSQL &= ",tb1.H100405 as tb1_H100405"
        VSQL &= ",tb1.H100406 as tb1_H100406"
        VSQL &= ",tb1.H100407 as tb1_H100407"
        VSQL &= ",tb1.H100408 as tb1_H100408"
        VSQL &= ",tb1.H100409 as tb1_H100409"
        ' H1040xx is the last H1 group that the UPDATE blanks to an empty string. From group 041
        ' onward, each column is set either to 0 or to the value read from this SELECT.
        VSQL &= ",tb1.H104001 as tb1_H104001"
        VSQL &= ",tb1.H104002 as tb1_H104002"
        VSQL &= ",tb1.H104003 as tb1_H104003"
        VSQL &= ",tb1.H104004 as tb1_H104004"
        VSQL &= ",tb1.H104005 as tb1_H104005"
        VSQL &= ",tb1.H104006 as tb1_H104006"
        VSQL &= ",tb1.H104007 as tb1_H104007"
        VSQL &= ",tb1.H104008 as tb1_H104008"
        VSQL &= ",tb1.H104009 as tb1_H104009"
        ' Group 041 is read here, but the UPDATE writes 0 to each of its nine columns, so a stored
        ' value such as 7 in H104101 becomes 0.
        VSQL &= ",tb1.H104101 as tb1_H104101"
        VSQL &= ",tb1.H104102 as tb1_H104102"
        VSQL &= ",tb1.H104103 as tb1_H104103"
        VSQL &= ",tb1.H104104 as tb1_H104104"
        VSQL &= ",tb1.H104105 as tb1_H104105"
        VSQL &= ",tb1.H104106 as tb1_H104106"
        VSQL &= ",tb1.H104107 as tb1_H104107"
        VSQL &= ",tb1.H104108 as tb1_H104108"
        VSQL &= ",tb1.H104109 as tb1_H104109"
        ' No H1042xx columns appear, so after group 041 the list skips straight to group 043.
        VSQL &= ",tb1.H104301 as tb1_H104301"
        VSQL &= ",tb1.H104302 as tb1_H104302"
        VSQL &= ",tb1.H104303 as tb1_H104303"
        VSQL &= ",tb1.H104304 as tb1_H104304"
        VSQL &= ",tb1.H104305 as tb1_H104305"
        VSQL &= ",tb1.H104306 as tb1_H104306"
        VSQL &= ",tb1.H104307 as tb1_H104307"
        VSQL &= ",tb1.H104308 as tb1_H104308"
        VSQL &= ",tb1.H104309 as tb1_H104309"
        ' Group 044 is one of three H1 groups, with 048 and 049, whose selected values the UPDATE
        ' reads back and writes again. Renaming or dropping any of these columns here breaks the
        ' matching rc lookup below.
        VSQL &= ",tb1.H104401 as tb1_H104401"
        VSQL &= ",tb1.H104402 as tb1_H104402"
        VSQL &= ",tb1.H104403 as tb1_H104403"
        VSQL &= ",tb1.H104404 as tb1_H104404"
        VSQL &= ",tb1.H104405 as tb1_H104405"
        VSQL &= ",tb1.H104406 as tb1_H104406"
        VSQL &= ",tb1.H104407 as tb1_H104407"
        VSQL &= ",tb1.H104408 as tb1_H104408"
        VSQL &= ",tb1.H104409 as tb1_H104409"
        ' Groups 046 and 047 are selected, but the UPDATE sets them to 0 like groups 041 and 043.
        VSQL &= ",tb1.H104601 as tb1_H104601"
        VSQL &= ",tb1.H104602 as tb1_H104602"
        VSQL &= ",tb1.H104603 as tb1_H104603"
        VSQL &= ",tb1.H104604 as tb1_H104604"
        VSQL &= ",tb1.H104605 as tb1_H104605"
        VSQL &= ",tb1.H104606 as tb1_H104606"
        VSQL &= ",tb1.H104607 as tb1_H104607"
        VSQL &= ",tb1.H104608 as tb1_H104608"
        VSQL &= ",tb1.H104609 as tb1_H104609"
        VSQL &= ",tb1.H104701 as tb1_H104701"
        VSQL &= ",tb1.H104702 as tb1_H104702"
        VSQL &= ",tb1.H104703 as tb1_H104703"
        VSQL &= ",tb1.H104704 as tb1_H104704"
        VSQL &= ",tb1.H104705 as tb1_H104705"
        VSQL &= ",tb1.H104706 as tb1_H104706"
        VSQL &= ",tb1.H104707 as tb1_H104707"
        VSQL &= ",tb1.H104708 as tb1_H104708"
        VSQL &= ",tb1.H104709 as tb1_H104709"
        ' Groups 048 and 049 are carried through the UPDATE from this SELECT, so they must stay in
        ' this column list.
        VSQL &= ",tb1.H104801 as tb1_H104801"
        VSQL &= ",tb1.H104802 as tb1_H104802"
        VSQL &= ",tb1.H104803 as tb1_H104803"
        VSQL &= ",tb1.H104804 as tb1_H104804"
        VSQL &= ",tb1.H104805 as tb1_H104805"
        VSQL &= ",tb1.H104806 as tb1_H104806"
        VSQL &= ",tb1.H104807 as tb1_H104807"
        VSQL &= ",tb1.H104808 as tb1_H104808"
        VSQL &= ",tb1.H104809 as tb1_H104809"
        VSQL &= ",tb1.H104901 as tb1_H104901"
        VSQL &= ",tb1.H104902 as tb1_H104902"
        VSQL &= ",tb1.H104903 as tb1_H104903"
        VSQL &= ",tb1.H104904 as tb1_H104904"
        VSQL &= ",tb1.H104905 as tb1_H104905"
        VSQL &= ",tb1.H104906 as tb1_H104906"
        VSQL &= ",tb1.H104907 as tb1_H104907"
        VSQL &= ",tb1.H104908 as tb1_H104908"
        VSQL &= ",tb1.H104909 as tb1_H104909"
        ' The H2 half uses the same twelve group numbers with the prefix H2. For example, H200101
        ' pairs with H100101 and H204401 pairs with H104401.
        VSQL &= ",tb1.H200101 as tb1_H200101"
        VSQL &= ",tb1.H200102 as tb1_H200102"
        VSQL &= ",tb1.H200103 as tb1_H200103"
        VSQL &= ",tb1.H200104 as tb1_H200104"
        VSQL &= ",tb1.H200105 as tb1_H200105"
        VSQL &= ",tb1.H200106 as tb1_H200106"
        VSQL &= ",tb1.H200107 as tb1_H200107"
        VSQL &= ",tb1.H200108 as tb1_H200108"
        VSQL &= ",tb1.H200109 as tb1_H200109"
        VSQL &= ",tb1.H200201 as tb1_H200201"
        VSQL &= ",tb1.H200202 as tb1_H200202"
        VSQL &= ",tb1.H200203 as tb1_H200203"
        VSQL &= ",tb1.H200204 as tb1_H200204"
        VSQL &= ",tb1.H200205 as tb1_H200205"
        VSQL &= ",tb1.H200206 as tb1_H200206"
        VSQL &= ",tb1.H200207 as tb1_H200207"
        VSQL &= ",tb1.H200208 as tb1_H200208"
        VSQL &= ",tb1.H200209 as tb1_H200209"
        VSQL &= ",tb1.H200301 as tb1_H200301"
        VSQL &= ",tb1.H200302 as tb1_H200302"
        VSQL &= ",tb1.H200303 as tb1_H200303"
        VSQL &= ",tb1.H200304 as tb1_H200304"
        VSQL &= ",tb1.H200305 as tb1_H200305"
        VSQL &= ",tb1.H200306 as tb1_H200306"
        VSQL &= ",tb1.H200307 as tb1_H200307"
        VSQL &= ",tb1.H200308 as tb1_H200308"
        VSQL &= ",tb1.H200309 as tb1_H200309"
        VSQL &= ",tb1.H200401 as tb1_H200401"
        VSQL &= ",tb1.H200402 as tb1_H200402"
        VSQL &= ",tb1.H200403 as tb1_H200403"
        VSQL &= ",tb1.H200404 as tb1_H200404"
        VSQL &= ",tb1.H200405 as tb1_H200405"
        VSQL &= ",tb1.H200406 as tb1_H200406"
        VSQL &= ",tb1.H200407 as tb1_H200407"
        VSQL &= ",tb1.H200408 as tb1_H200408"
        VSQL &= ",tb1.H200409 as tb1_H200409"
        ' H2040xx is the last H2 group blanked to an empty string, in the same way as H1040xx.
        VSQL &= ",tb1.H204001 as tb1_H204001"
        VSQL &= ",tb1.H204002 as tb1_H204002"
        VSQL &= ",tb1.H204003 as tb1_H204003"
        VSQL &= ",tb1.H204004 as tb1_H204004"
        VSQL &= ",tb1.H204005 as tb1_H204005"
        VSQL &= ",tb1.H204006 as tb1_H204006"
        VSQL &= ",tb1.H204007 as tb1_H204007"
        VSQL &= ",tb1.H204008 as tb1_H204008"
        VSQL &= ",tb1.H204009 as tb1_H204009"
        VSQL &= ",tb1.H204101 as tb1_H204101"
        VSQL &= ",tb1.H204102 as tb1_H204102"
        VSQL &= ",tb1.H204103 as tb1_H204103"
        VSQL &= ",tb1.H204104 as tb1_H204104"
        VSQL &= ",tb1.H204105 as tb1_H204105"
        VSQL &= ",tb1.H204106 as tb1_H204106"
        VSQL &= ",tb1.H204107 as tb1_H204107"
        VSQL &= ",tb1.H204108 as tb1_H204108"
        VSQL &= ",tb1.H204109 as tb1_H204109"
        VSQL &= ",tb1.H204301 as tb1_H204301"
        VSQL &= ",tb1.H204302 as tb1_H204302"
        VSQL &= ",tb1.H204303 as tb1_H204303"
        VSQL &= ",tb1.H204304 as tb1_H204304"
        VSQL &= ",tb1.H204305 as tb1_H204305"
        VSQL &= ",tb1.H204306 as tb1_H204306"
        VSQL &= ",tb1.H204307 as tb1_H204307"
        VSQL &= ",tb1.H204308 as tb1_H204308"
        VSQL &= ",tb1.H204309 as tb1_H204309"
        ' Group 044 of the H2 half is carried through the UPDATE, in the same way as H1044xx.
        VSQL &= ",tb1.H204401 as tb1_H204401"
        VSQL &= ",tb1.H204402 as tb1_H204402"
        VSQL &= ",tb1.H204403 as tb1_H204403"
        VSQL &= ",tb1.H204404 as tb1_H204404"
        VSQL &= ",tb1.H204405 as tb1_H204405"
        VSQL &= ",tb1.H204406 as tb1_H204406"
        VSQL &= ",tb1.H204407 as tb1_H204407"
        VSQL &= ",tb1.H204408 as tb1_H204408"
        VSQL &= ",tb1.H204409 as tb1_H204409"
        VSQL &= ",tb1.H204601 as tb1_H204601"
        VSQL &= ",tb1.H204602 as tb1_H204602"
        VSQL &= ",tb1.H204603 as tb1_H204603"
        VSQL &= ",tb1.H204604 as tb1_H204604"
        VSQL &= ",tb1.H204605 as tb1_H204605"
        VSQL &= ",tb1.H204606 as tb1_H204606"
        VSQL &= ",tb1.H204607 as tb1_H204607"
        VSQL &= ",tb1.H204608 as tb1_H204608"
        VSQL &= ",tb1.H204609 as tb1_H204609"
        VSQL &= ",tb1.H204701 as tb1_H204701"
        VSQL &= ",tb1.H204702 as tb1_H204702"
        VSQL &= ",tb1.H204703 as tb1_H204703"
        VSQL &= ",tb1.H204704 as tb1_H204704"
        VSQL &= ",tb1.H204705 as tb1_H204705"
        VSQL &= ",tb1.H204706 as tb1_H204706"
        VSQL &= ",tb1.H204707 as tb1_H204707"
        VSQL &= ",tb1.H204708 as tb1_H204708"
        VSQL &= ",tb1.H204709 as tb1_H204709"
        ' Groups 048 and 049 of H2 are carried through the UPDATE, as in H1.
        VSQL &= ",tb1.H204801 as tb1_H204801"
        VSQL &= ",tb1.H204802 as tb1_H204802"
        VSQL &= ",tb1.H204803 as tb1_H204803"
        VSQL &= ",tb1.H204804 as tb1_H204804"
        VSQL &= ",tb1.H204805 as tb1_H204805"
        VSQL &= ",tb1.H204806 as tb1_H204806"
        VSQL &= ",tb1.H204807 as tb1_H204807"
        VSQL &= ",tb1.H204808 as tb1_H204808"
        VSQL &= ",tb1.H204809 as tb1_H204809"
        VSQL &= ",tb1.H204901 as tb1_H204901"
        VSQL &= ",tb1.H204902 as tb1_H204902"
        VSQL &= ",tb1.H204903 as tb1_H204903"
        VSQL &= ",tb1.H204904 as tb1_H204904"
        VSQL &= ",tb1.H204905 as tb1_H204905"
        VSQL &= ",tb1.H204906 as tb1_H204906"
        VSQL &= ",tb1.H204907 as tb1_H204907"
        VSQL &= ",tb1.H204908 as tb1_H204908"
        ' This is the last selected column, and the FROM clause is appended directly after it. Any
        ' column added below this point still needs the leading comma and the tb1_ alias.
        VSQL &= ",tb1.H204909 as tb1_H204909"
        '      ここまで更新データ
        VSQL &= " from HENY08031 as tb1"
        ' gikbn1 chooses the mode. With 0 the filter reduces to HCD = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, which is one
        ' insurer. With 1 it keeps each insurer whose 保険者マスタ row has SEL = 1. Any other value, for
        ' example 2, makes both branches false, so no rows match and the function still returns
        ' True. gﾈﾝﾄﾞ is compared as a quoted literal, while the prefecture and insurer numbers go
        ' in unquoted.
        VSQL = VSQL & "  where tb1.NENDO =  " & "'" & gﾈﾝﾄﾞ & "' " _
            & " " & " and " & " tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " " _
            & " " & " and " & " ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & " " _
            & " " & " and " & "  " & gikbn1.ToString & " = 0) or ( " _
            & "(select SEL from 保険者マスタ where " & " " _
            & "TCD = tb1.TCD " & " " _
            & "and " & " HCD = tb1.HCD" & ") " _
            & " " & " = 1 " _
            & " " & " and " & "  " & gikbn1.ToString & "= 1)) "

        ' The reader stays open while the UPDATEs run, and each row is written as soon as it is
        ' read.
        Try
            'SQL実行
            rc = db.ExecuteSql2(VSQL)

            ' An empty result skips the loop and still counts as success.
            If rc.HasRows = True Then

                ' Read moves to the next matched row and returns False after the last one. Because
                ' sqlup is declared inside the loop, each row starts from a fresh "UPDATE
                ' HENY08031 SET " and no SET text from the previous row carries over.
                While rc.Read()
                    '------------------------------------------------------------------------------------------------
                    'SQL文編集（UPDATE）
                    '------------------------------------------------------------------------------------------------
                    Dim sqlup As String = "UPDATE HENY08031 SET "
                    ' The key columns are written back with their own values, so the row's
                    ' identity does not change. NENDO is quoted to match the SELECT filter, and
                    ' the other key columns go in unquoted.
                    sqlup += " NENDO =  " & "'" & rc("tb1_NENDO") & "'"
                    ' TCD goes in unquoted, as in the SELECT filter. For example, a TCD read as 13
                    ' produces ",TCD =  13" in the statement.
                    sqlup += ",TCD =  " & rc("tb1_TCD")
                    ' HCD is also written unquoted. With gikbn1 = 1 it can differ from row to row,
                    ' because several insurers can match.
                    sqlup += ",HCD =  " & rc("tb1_HCD")
                    ' DIV is written back unquoted as read. After this line, every remaining SET
                    ' item is a data column.
                    sqlup += ",DIV =  " & rc("tb1_DIV")
                    '            ここから更新データ
                    sqlup += ",H100101 =  " & "''"
                    ' In VB, "''" is a two-character string of two single quotes, which SQL reads
                    ' as an empty string literal. This line therefore adds ",H100102 =  ''" to the
                    ' statement.
                    sqlup += ",H100102 =  " & "''"
                    sqlup += ",H100103 =  " & "''"
                    sqlup += ",H100104 =  " & "''"
                    sqlup += ",H100105 =  " & "''"
                    sqlup += ",H100106 =  " & "''"
                    sqlup += ",H100107 =  " & "''"
                    sqlup += ",H100108 =  " & "''"
                    sqlup += ",H100109 =  " & "''"
                    sqlup += ",H100201 =  " & "''"
                    sqlup += ",H100202 =  " & "''"
                    sqlup += ",H100203 =  " & "''"
                    sqlup += ",H100204 =  " & "''"
                    sqlup += ",H100205 =  " & "''"
                    sqlup += ",H100206 =  " & "''"
                    sqlup += ",H100207 =  " & "''"
                    sqlup += ",H100208 =  " & "''"
                    sqlup += ",H100209 =  " & "''"
                    ' Group 003 is blanked the same way as groups 001 and 002. Its stored values
                    ' are overwritten without being read.
                    sqlup += ",H100301 =  " & "''"
                    sqlup += ",H100302 =  " & "''"
                    sqlup += ",H100303 =  " & "''"
                    sqlup += ",H100304 =  " & "''"
                    sqlup += ",H100305 =  " & "''"
                    sqlup += ",H100306 =  " & "''"
                    sqlup += ",H100307 =  " & "''"
                    sqlup += ",H100308 =  " & "''"
                    sqlup += ",H100309 =  " & "''"
                    sqlup += ",H100401 =  " & "''"
                    sqlup += ",H100402 =  " & "''"
                    sqlup += ",H100403 =  " & "''"
                    sqlup += ",H100404 =  " & "''"
                    sqlup += ",H100405 =  " & "''"
                    sqlup += ",H100406 =  " & "''"
                    sqlup += ",H100407 =  " & "''"
                    sqlup += ",H100408 =  " & "''"
                    sqlup += ",H100409 =  " & "''"
                    ' H1040xx gets the same empty-string literal as groups 001 to 004. Groups 041
                    ' and after use 0 or a read value instead.
                    sqlup += ",H104001 =  " & "''"
                    sqlup += ",H104002 =  " & "''"
                    sqlup += ",H104003 =  " & "''"
                    sqlup += ",H104004 =  " & "''"
                    sqlup += ",H104005 =  " & "''"
                    sqlup += ",H104006 =  " & "''"
                    sqlup += ",H104007 =  " & "''"
                    sqlup += ",H104008 =  " & "''"
                    sqlup += ",H104009 =  " & "''"
                    ' Groups 41 and 43 are cleared to 0, not to an empty string.
                    sqlup += ",H104101 =  " & 0
                    ' The & operator turns the Integer 0 into the text "0", so this line adds
                    ' ",H104102 =  0" with no quotes around the zero.
                    sqlup += ",H104102 =  " & 0
                    sqlup += ",H104103 =  " & 0
                    sqlup += ",H104104 =  " & 0
                    sqlup += ",H104105 =  " & 0
                    sqlup += ",H104106 =  " & 0
                    sqlup += ",H104107 =  " & 0
                    sqlup += ",H104108 =  " & 0
                    sqlup += ",H104109 =  " & 0
                    ' Group 043 follows group 041 directly, matching the SELECT list, which has no
                    ' group 042.
                    sqlup += ",H104301 =  " & 0
                    sqlup += ",H104302 =  " & 0
                    sqlup += ",H104303 =  " & 0
                    sqlup += ",H104304 =  " & 0
                    sqlup += ",H104305 =  " & 0
                    sqlup += ",H104306 =  " & 0
                    sqlup += ",H104307 =  " & 0
                    sqlup += ",H104308 =  " & 0
                    sqlup += ",H104309 =  " & 0
                    ' Group 44 is carried over from the row as read. Its value is concatenated
                    ' unquoted, so the stored value must already be a plain SQL literal.
                    sqlup += ",H104401 =  " & rc("tb1_H104401")
                    ' This line writes back the value just read. For example, if rc("tb1_H104402")
                    ' holds 5, the fragment is ",H104402 =  5", and the column keeps 5.
                    sqlup += ",H104402 =  " & rc("tb1_H104402")
                    sqlup += ",H104403 =  " & rc("tb1_H104403")
                    sqlup += ",H104404 =  " & rc("tb1_H104404")
                    sqlup += ",H104405 =  " & rc("tb1_H104405")
                    sqlup += ",H104406 =  " & rc("tb1_H104406")
                    sqlup += ",H104407 =  " & rc("tb1_H104407")
                    sqlup += ",H104408 =  " & rc("tb1_H104408")
                    sqlup += ",H104409 =  " & rc("tb1_H104409")
                    ' Groups 46 and 47 are cleared to 0 in the same way as 41 and 43.
                    sqlup += ",H104601 =  " & 0
                    ' Groups 046 and 047 are written as the literal 0, so whatever the SELECT
                    ' returned for them has no effect.
                    sqlup += ",H104602 =  " & 0
                    sqlup += ",H104603 =  " & 0
                    sqlup += ",H104604 =  " & 0
                    sqlup += ",H104605 =  " & 0
                    sqlup += ",H104606 =  " & 0
                    sqlup += ",H104607 =  " & 0
                    sqlup += ",H104608 =  " & 0
                    sqlup += ",H104609 =  " & 0
                    sqlup += ",H104701 =  " & 0
                    sqlup += ",H104702 =  " & 0
                    sqlup += ",H104703 =  " & 0
                    sqlup += ",H104704 =  " & 0
                    sqlup += ",H104705 =  " & 0
                    sqlup += ",H104706 =  " & 0
                    sqlup += ",H104707 =  " & 0
                    sqlup += ",H104708 =  " & 0
                    sqlup += ",H104709 =  " & 0
                    ' Groups 48 and 49 are carried over unquoted in the same way as group 44.
                    sqlup += ",H104801 =  " & rc("tb1_H104801")
                    ' Group 048 is carried over from the reader column by column in the same way
                    ' as group 044. Here rc("tb1_H104802") feeds H104802.
                    sqlup += ",H104802 =  " & rc("tb1_H104802")
                    sqlup += ",H104803 =  " & rc("tb1_H104803")
                    sqlup += ",H104804 =  " & rc("tb1_H104804")
                    sqlup += ",H104805 =  " & rc("tb1_H104805")
                    sqlup += ",H104806 =  " & rc("tb1_H104806")
                    sqlup += ",H104807 =  " & rc("tb1_H104807")
                    sqlup += ",H104808 =  " & rc("tb1_H104808")
                    sqlup += ",H104809 =  " & rc("tb1_H104809")
                    ' Group 049 is carried over in the same way and completes the H1 half of the
                    ' SET list.
                    sqlup += ",H104901 =  " & rc("tb1_H104901")
                    sqlup += ",H104902 =  " & rc("tb1_H104902")
                    sqlup += ",H104903 =  " & rc("tb1_H104903")
                    sqlup += ",H104904 =  " & rc("tb1_H104904")
                    sqlup += ",H104905 =  " & rc("tb1_H104905")
                    sqlup += ",H104906 =  " & rc("tb1_H104906")
                    sqlup += ",H104907 =  " & rc("tb1_H104907")
                    sqlup += ",H104908 =  " & rc("tb1_H104908")
                    sqlup += ",H104909 =  " & rc("tb1_H104909")
                    ' The H2 half repeats the H1 pattern group by group. When a group's treatment
                    ' changes in one half, check whether the other half needs the same change.
                    sqlup += ",H200101 =  " & "''"
                    ' The H2 half starts here. Groups 001 to 004 of H2 are blanked with the same
                    ' "''" literal as their H1 counterparts.
                    sqlup += ",H200102 =  " & "''"
                    sqlup += ",H200103 =  " & "''"
                    sqlup += ",H200104 =  " & "''"
                    sqlup += ",H200105 =  " & "''"
                    sqlup += ",H200106 =  " & "''"
                    sqlup += ",H200107 =  " & "''"
                    sqlup += ",H200108 =  " & "''"
                    sqlup += ",H200109 =  " & "''"
                    sqlup += ",H200201 =  " & "''"
                    sqlup += ",H200202 =  " & "''"
                    sqlup += ",H200203 =  " & "''"
                    sqlup += ",H200204 =  " & "''"
                    sqlup += ",H200205 =  " & "''"
                    sqlup += ",H200206 =  " & "''"
                    sqlup += ",H200207 =  " & "''"
                    sqlup += ",H200208 =  " & "''"
                    sqlup += ",H200209 =  " & "''"
                    sqlup += ",H200301 =  " & "''"
                    sqlup += ",H200302 =  " & "''"
                    sqlup += ",H200303 =  " & "''"
                    sqlup += ",H200304 =  " & "''"
                    sqlup += ",H200305 =  " & "''"
                    sqlup += ",H200306 =  " & "''"
                    sqlup += ",H200307 =  " & "''"
                    sqlup += ",H200308 =  " & "''"
                    sqlup += ",H200309 =  " & "''"
                    sqlup += ",H200401 =  " & "''"
                    sqlup += ",H200402 =  " & "''"
                    sqlup += ",H200403 =  " & "''"
                    sqlup += ",H200404 =  " & "''"
                    sqlup += ",H200405 =  " & "''"
                    sqlup += ",H200406 =  " & "''"
                    sqlup += ",H200407 =  " & "''"
                    sqlup += ",H200408 =  " & "''"
                    sqlup += ",H200409 =  " & "''"
                    ' H2040xx is the last H2 group set to an empty string.
                    sqlup += ",H204001 =  " & "''"
                    sqlup += ",H204002 =  " & "''"
                    sqlup += ",H204003 =  " & "''"
                    sqlup += ",H204004 =  " & "''"
                    sqlup += ",H204005 =  " & "''"
                    sqlup += ",H204006 =  " & "''"
                    sqlup += ",H204007 =  " & "''"
                    sqlup += ",H204008 =  " & "''"
                    sqlup += ",H204009 =  " & "''"
                    ' These match H104101 to H104309 and are cleared to 0.
                    sqlup += ",H204101 =  " & 0
                    sqlup += ",H204102 =  " & 0
                    sqlup += ",H204103 =  " & 0
                    sqlup += ",H204104 =  " & 0
                    sqlup += ",H204105 =  " & 0
                    sqlup += ",H204106 =  " & 0
                    sqlup += ",H204107 =  " & 0
                    sqlup += ",H204108 =  " & 0
                    sqlup += ",H204109 =  " & 0
                    sqlup += ",H204301 =  " & 0
                    sqlup += ",H204302 =  " & 0
                    sqlup += ",H204303 =  " & 0
                    sqlup += ",H204304 =  " & 0
                    sqlup += ",H204305 =  " & 0
                    sqlup += ",H204306 =  " & 0
                    sqlup += ",H204307 =  " & 0
                    sqlup += ",H204308 =  " & 0
                    sqlup += ",H204309 =  " & 0
                    ' This matches H1044xx and is carried over unquoted.
                    sqlup += ",H204401 =  " & rc("tb1_H204401")
                    ' For example, a stored 3 in H204403 is read through rc("tb1_H204403") and
                    ' written back as ",H204403 =  3".
                    sqlup += ",H204402 =  " & rc("tb1_H204402")
                    sqlup += ",H204403 =  " & rc("tb1_H204403")
                    sqlup += ",H204404 =  " & rc("tb1_H204404")
                    sqlup += ",H204405 =  " & rc("tb1_H204405")
                    sqlup += ",H204406 =  " & rc("tb1_H204406")
                    sqlup += ",H204407 =  " & rc("tb1_H204407")
                    sqlup += ",H204408 =  " & rc("tb1_H204408")
                    sqlup += ",H204409 =  " & rc("tb1_H204409")
                    ' These match H1046xx and H1047xx and are cleared to 0.
                    sqlup += ",H204601 =  " & 0
                    ' These columns are written as the literal 0, following the same rule as
                    ' H1046xx.
                    sqlup += ",H204602 =  " & 0
                    sqlup += ",H204603 =  " & 0
                    sqlup += ",H204604 =  " & 0
                    sqlup += ",H204605 =  " & 0
                    sqlup += ",H204606 =  " & 0
                    sqlup += ",H204607 =  " & 0
                    sqlup += ",H204608 =  " & 0
                    sqlup += ",H204609 =  " & 0
                    sqlup += ",H204701 =  " & 0
                    sqlup += ",H204702 =  " & 0
                    sqlup += ",H204703 =  " & 0
                    sqlup += ",H204704 =  " & 0
                    sqlup += ",H204705 =  " & 0
                    sqlup += ",H204706 =  " & 0
                    sqlup += ",H204707 =  " & 0
                    sqlup += ",H204708 =  " & 0
                    sqlup += ",H204709 =  " & 0
                    ' These match H1048xx and H1049xx and are carried over unquoted.
                    sqlup += ",H204801 =  " & rc("tb1_H204801")
                    ' Group 048 of H2 is carried over from the reader in the same way as H1048xx.
                    sqlup += ",H204802 =  " & rc("tb1_H204802")
                    sqlup += ",H204803 =  " & rc("tb1_H204803")
                    sqlup += ",H204804 =  " & rc("tb1_H204804")
                    sqlup += ",H204805 =  " & rc("tb1_H204805")
                    sqlup += ",H204806 =  " & rc("tb1_H204806")
                    sqlup += ",H204807 =  " & rc("tb1_H204807")
                    sqlup += ",H204808 =  " & rc("tb1_H204808")
                    sqlup += ",H204809 =  " & rc("tb1_H204809")
                    ' Group 049 of H2 is carried over from the reader in the same way as H1049xx.
                    sqlup += ",H204901 =  " & rc("tb1_H204901")
                    sqlup += ",H204902 =  " & rc("tb1_H204902")
                    sqlup += ",H204903 =  " & rc("tb1_H204903")
                    sqlup += ",H204904 =  " & rc("tb1_H204904")
                    sqlup += ",H204905 =  " & rc("tb1_H204905")
                    sqlup += ",H204906 =  " & rc("tb1_H204906")
                    sqlup += ",H204907 =  " & rc("tb1_H204907")
                    sqlup += ",H204908 =  " & rc("tb1_H204908")
                    ' This is the last SET item, so it has no trailing comma. The WHERE text that
                    ' follows begins with a space, which keeps it apart from the value.
                    sqlup += ",H204909 =  " & rc("tb1_H204909")
                    '            ここまで更新データ
                    sqlup += " where PKSEQ = " & rc("tb1_PKSEQ") & ";"

                    'SQL実行
                    db.ExecuteSql(sqlup)

                End While
            End If

            ' This is reached only after every matched row has been updated. Each UPDATE runs
            ' separately, so if a later row fails, the earlier rows have already been reset as far
            ' as this function is concerned.
            H0703更CL1 = True

        Catch ex As Exception
            ' The message is prefixed with the function name, and the original exception is kept
            ' as InnerException.
            Throw New Exception("H0703更CL1 " & ex.Message, ex)
        Finally
            ' Finally closes the reader whether the loop completes or throws.
            If rc IsNot Nothing Then
                ' rc is still Nothing only when ExecuteSql2 throws before returning a reader,
                ' which is why Dispose is guarded. Otherwise the reader is disposed both on
                ' success and when an UPDATE throws inside the loop.
                rc.Dispose()
            End If
        End Try

        ' Exit Function returns whatever was last assigned to H0703更CL1. On this path that value
        ' is True, because the Catch rethrows and never falls through to here.
        Exit Function

    End Function


End Class
