Option Strict Off
Option Explicit On

Imports System.Data.Odbc


Partial Public Class ClsPrtput

    ''---------------------------------------------------------------------------
    ''   引数    : 選択区分
    ''
    ''   機能    : 期中加入 総括１
    ''             データ出力処理
    ''---------------------------------------------------------------------------
    Function H082FS1(ByVal g選択 As Integer) As Boolean
        ' Rebuilds HENYFINP12 for gﾈﾝﾄﾞ and gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ. It empties the table, then writes one
        ' row per selected HENY09F21 row, carrying NENDO, TCD and HCD and leaving every figure
        ' column null or zero. g選択 = 0 prepares the single insurer in gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ; g選択 = 1
        ' prepares every insurer flagged with SEL = 1. The method returns True or throws.
        Dim dr As OdbcDataReader = Nothing
        ' Assigning to the function name sets the value the method returns when it ends, but it
        ' does not leave the method. dr starts as Nothing so that the Finally block below can tell
        ' whether a reader was ever opened.
        H082FS1 = False

        'Insert用SQL文１
        Dim sqlstr01 As String
        ' sqlstr02 holds only the delete. It is kept apart from the select so that it can be run
        ' on its own before the select is executed.
        Dim sqlstr02 As String

        ' InsertSql is reassigned from a fresh "insert into" text at the top of each loop pass, so
        ' no values from the previous row carry over into the next statement.
        Dim InsertSql As String

        '事前にテーブル内の全データ削除
        sqlstr02 = "delete from HENYFINP12;"
        'SELECT SQL文
        sqlstr01 = "select "
        ' Each selected column gets a tb1_ alias, and the loop reads values back by those aliases,
        ' as in dr("tb1_NENDO"). Renaming an alias here means renaming the matching dr(...) lookup
        ' below, or the lookup fails at run time.
        sqlstr01 = sqlstr01 & " tb1.NENDO" & " as tb1_NENDO"
        ' TCD is read back as tb1_TCD. The where clause requires it to equal gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, so
        ' every row read carries that same TCD.
        sqlstr01 = sqlstr01 & ",tb1.TCD" & " as tb1_TCD"
        ' HCD is read back as tb1_HCD. The where clause requires HCD to lie between 1 and 887, and
        ' a null HCD fails that test, so every row read has a non-null HCD.
        sqlstr01 = sqlstr01 & ",tb1.HCD" & " as tb1_HCD"
        '基本情報
        sqlstr01 = sqlstr01 & " from HENY09F21" & " as tb1"
        ' The where clause takes rows of HENY09F21 for one year and one TCD, and then applies one
        ' of two insurer rules. g選択 picks the rule and is written into the SQL as a bare number,
        ' so the text reads "0 = 0" or "1 = 1" and turns one branch on. With g選択 = 0, only the row
        ' whose HCD equals gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ qualifies. With g選択 = 1, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ is ignored and every
        ' HCD whose 保険者マスタ row for the same TCD and HCD has SEL = 1 qualifies. Any other g選択 value
        ' makes both branches false, so the table is emptied and nothing is written. For example,
        ' gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = 13, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 5 and g選択 = 0 put "tb1.TCD =  13" and "tb1.HCD =  5
        ' and  0 = 0" into the text. The subquery must find at most one 保険者マスタ row per TCD and
        ' HCD, because a scalar subquery that returns several rows is an SQL error. When it finds
        ' none it yields null, the comparison with 1 is not true, and that HCD is left out. The
        ' HCD bounds are inclusive numbers, so 001 is simply 1 and the range is 1 to 887. Only
        ' rows with DIV = 1 are taken.
        sqlstr01 = sqlstr01 _
                & "  where tb1.NENDO = " _
                & " '" & CType(gﾈﾝﾄﾞ, String) & "' " _
                & " " & " and " & " tb1.TCD = " & " " & Me.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & " " _
                & " " & " and " & " " _
                & "(" _
                & "(" _
                & "tb1.HCD = " & " " & Me.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & " " _
                & " " & " and " & "  " & g選択.ToString & " = 0" _
                & ")" _
                & " or " _
                & "( " _
                & "(select SEL from 保険者マスタ where " _
                & " TCD = tb1.TCD" _
                & " " & " and " _
                & " HCD = tb1.HCD" _
                & ")" & "  = 1" _
                & " " & " and " & "  " & g選択.ToString & "= 1" _
                & ")" _
                & ")" _
                & " " & " and " & " tb1.HCD between 001 and 887" _
                & " " & " and " & " tb1.DIV = 1"

        ' The delete clears the whole of HENYFINP12, not just the year and TCD being prepared, so
        ' after a run the table holds only this run's rows. The delete runs before the select.
        ' Nothing in this method restores the deleted rows if the select or an insert then throws,
        ' so the table can be left empty or partly filled.
        Try
            'SELECT 文実行 結果出力
            db.ExecuteSql(sqlstr02, -1)
            ' The delete on the line above has already run by the time this select executes. The
            ' reader returned here is walked row by row while db.ExecuteSql issues each insert, so
            ' it stays open through the whole loop and is disposed only in Finally.
            dr = db.ExecuteSql2(sqlstr01, -1)

            ' With no matching rows the loop is skipped, HENYFINP12 stays empty and the method
            ' still returns True.
            If dr.HasRows Then
                ' One insert is made per selected row. A selected row that repeats NENDO, TCD and
                ' HCD is inserted again, unless a key on HENYFINP12 refuses it; in that case the
                ' insert throws and the run stops part way.
                While dr.Read
                    'Insert文作成
                    InsertSql = "insert into HENYFINP12("
                    ' The column list fixes the order the values clause must follow: NENDO, TCD
                    ' and HCD come first, then 165 figure columns, for 168 columns in all.
                    InsertSql = InsertSql & "  NENDO"
                    InsertSql = InsertSql & " ,TCD"
                    InsertSql = InsertSql & " ,HCD"
                    ' Figure column names keep one pattern. After the leading H1, three digits
                    ' name a group (010 to 019, then 161), and the last two digits run 01 to 15.
                    ' Eleven groups of fifteen give the 165 figure columns. This first group,
                    ' H101001 to H101015 (figure columns 1 to 15), is the one filled with null.
                    InsertSql = InsertSql & " ,H101001"
                    InsertSql = InsertSql & " ,H101002"
                    InsertSql = InsertSql & " ,H101003"
                    InsertSql = InsertSql & " ,H101004"
                    InsertSql = InsertSql & " ,H101005"
                    InsertSql = InsertSql & " ,H101006"
                    InsertSql = InsertSql & " ,H101007"
                    InsertSql = InsertSql & " ,H101008"
                    InsertSql = InsertSql & " ,H101009"
                    InsertSql = InsertSql & " ,H101010"
                    InsertSql = InsertSql & " ,H101011"
                    InsertSql = InsertSql & " ,H101012"
                    InsertSql = InsertSql & " ,H101013"
                    InsertSql = InsertSql & " ,H101014"
                    InsertSql = InsertSql & " ,H101015"
                    ' Group 011 is figure columns 16 to 30 and the first group set to 0. Its
                    ' values are zeros 1 to 15 in the values clause.
                    InsertSql = InsertSql & " ,H101101"
                    InsertSql = InsertSql & " ,H101102"
                    InsertSql = InsertSql & " ,H101103"
                    InsertSql = InsertSql & " ,H101104"
                    InsertSql = InsertSql & " ,H101105"
                    InsertSql = InsertSql & " ,H101106"
                    InsertSql = InsertSql & " ,H101107"
                    InsertSql = InsertSql & " ,H101108"
                    InsertSql = InsertSql & " ,H101109"
                    InsertSql = InsertSql & " ,H101110"
                    InsertSql = InsertSql & " ,H101111"
                    InsertSql = InsertSql & " ,H101112"
                    InsertSql = InsertSql & " ,H101113"
                    InsertSql = InsertSql & " ,H101114"
                    InsertSql = InsertSql & " ,H101115"
                    ' Group 012 is figure columns 31 to 45 and is paired with zeros 16 to 30.
                    InsertSql = InsertSql & " ,H101201"
                    InsertSql = InsertSql & " ,H101202"
                    InsertSql = InsertSql & " ,H101203"
                    InsertSql = InsertSql & " ,H101204"
                    InsertSql = InsertSql & " ,H101205"
                    InsertSql = InsertSql & " ,H101206"
                    InsertSql = InsertSql & " ,H101207"
                    InsertSql = InsertSql & " ,H101208"
                    InsertSql = InsertSql & " ,H101209"
                    InsertSql = InsertSql & " ,H101210"
                    InsertSql = InsertSql & " ,H101211"
                    InsertSql = InsertSql & " ,H101212"
                    InsertSql = InsertSql & " ,H101213"
                    InsertSql = InsertSql & " ,H101214"
                    InsertSql = InsertSql & " ,H101215"
                    ' Group 013 is figure columns 46 to 60 and is paired with zeros 31 to 45.
                    InsertSql = InsertSql & " ,H101301"
                    InsertSql = InsertSql & " ,H101302"
                    InsertSql = InsertSql & " ,H101303"
                    InsertSql = InsertSql & " ,H101304"
                    InsertSql = InsertSql & " ,H101305"
                    InsertSql = InsertSql & " ,H101306"
                    InsertSql = InsertSql & " ,H101307"
                    InsertSql = InsertSql & " ,H101308"
                    InsertSql = InsertSql & " ,H101309"
                    InsertSql = InsertSql & " ,H101310"
                    InsertSql = InsertSql & " ,H101311"
                    InsertSql = InsertSql & " ,H101312"
                    InsertSql = InsertSql & " ,H101313"
                    InsertSql = InsertSql & " ,H101314"
                    InsertSql = InsertSql & " ,H101315"
                    ' Group 014 is figure columns 61 to 75 and is paired with zeros 46 to 60.
                    InsertSql = InsertSql & " ,H101401"
                    InsertSql = InsertSql & " ,H101402"
                    InsertSql = InsertSql & " ,H101403"
                    InsertSql = InsertSql & " ,H101404"
                    InsertSql = InsertSql & " ,H101405"
                    InsertSql = InsertSql & " ,H101406"
                    InsertSql = InsertSql & " ,H101407"
                    InsertSql = InsertSql & " ,H101408"
                    InsertSql = InsertSql & " ,H101409"
                    InsertSql = InsertSql & " ,H101410"
                    InsertSql = InsertSql & " ,H101411"
                    InsertSql = InsertSql & " ,H101412"
                    InsertSql = InsertSql & " ,H101413"
                    InsertSql = InsertSql & " ,H101414"
                    InsertSql = InsertSql & " ,H101415"
                    ' Group 015 is figure columns 76 to 90 and is paired with zeros 61 to 75.
                    InsertSql = InsertSql & " ,H101501"
                    InsertSql = InsertSql & " ,H101502"
                    InsertSql = InsertSql & " ,H101503"
                    InsertSql = InsertSql & " ,H101504"
                    InsertSql = InsertSql & " ,H101505"
                    InsertSql = InsertSql & " ,H101506"
                    InsertSql = InsertSql & " ,H101507"
                    InsertSql = InsertSql & " ,H101508"
                    InsertSql = InsertSql & " ,H101509"
                    InsertSql = InsertSql & " ,H101510"
                    InsertSql = InsertSql & " ,H101511"
                    InsertSql = InsertSql & " ,H101512"
                    InsertSql = InsertSql & " ,H101513"
                    InsertSql = InsertSql & " ,H101514"
                    InsertSql = InsertSql & " ,H101515"
                    ' Group 016 is figure columns 91 to 105 and is paired with zeros 76 to 90.
                    InsertSql = InsertSql & " ,H101601"
                    InsertSql = InsertSql & " ,H101602"
                    InsertSql = InsertSql & " ,H101603"
                    InsertSql = InsertSql & " ,H101604"
                    InsertSql = InsertSql & " ,H101605"
                    InsertSql = InsertSql & " ,H101606"
                    InsertSql = InsertSql & " ,H101607"
                    InsertSql = InsertSql & " ,H101608"
                    InsertSql = InsertSql & " ,H101609"
                    InsertSql = InsertSql & " ,H101610"
                    InsertSql = InsertSql & " ,H101611"
                    InsertSql = InsertSql & " ,H101612"
                    InsertSql = InsertSql & " ,H101613"
                    InsertSql = InsertSql & " ,H101614"
                    InsertSql = InsertSql & " ,H101615"
                    ' Group 017 is figure columns 106 to 120 and is paired with zeros 91 to 105.
                    InsertSql = InsertSql & " ,H101701"
                    InsertSql = InsertSql & " ,H101702"
                    InsertSql = InsertSql & " ,H101703"
                    InsertSql = InsertSql & " ,H101704"
                    InsertSql = InsertSql & " ,H101705"
                    InsertSql = InsertSql & " ,H101706"
                    InsertSql = InsertSql & " ,H101707"
                    InsertSql = InsertSql & " ,H101708"
                    InsertSql = InsertSql & " ,H101709"
                    InsertSql = InsertSql & " ,H101710"
                    InsertSql = InsertSql & " ,H101711"
                    InsertSql = InsertSql & " ,H101712"
                    InsertSql = InsertSql & " ,H101713"
                    InsertSql = InsertSql & " ,H101714"
                    InsertSql = InsertSql & " ,H101715"
                    ' Group 018 is figure columns 121 to 135 and is paired with zeros 106 to 120.
                    InsertSql = InsertSql & " ,H101801"
                    InsertSql = InsertSql & " ,H101802"
                    InsertSql = InsertSql & " ,H101803"
                    InsertSql = InsertSql & " ,H101804"
                    InsertSql = InsertSql & " ,H101805"
                    InsertSql = InsertSql & " ,H101806"
                    InsertSql = InsertSql & " ,H101807"
                    InsertSql = InsertSql & " ,H101808"
                    InsertSql = InsertSql & " ,H101809"
                    InsertSql = InsertSql & " ,H101810"
                    InsertSql = InsertSql & " ,H101811"
                    InsertSql = InsertSql & " ,H101812"
                    InsertSql = InsertSql & " ,H101813"
                    InsertSql = InsertSql & " ,H101814"
                    InsertSql = InsertSql & " ,H101815"
                    ' Group 019 is figure columns 136 to 150 and is paired with zeros 121 to 135.
                    InsertSql = InsertSql & " ,H101901"
                    InsertSql = InsertSql & " ,H101902"
                    InsertSql = InsertSql & " ,H101903"
                    InsertSql = InsertSql & " ,H101904"
                    InsertSql = InsertSql & " ,H101905"
                    InsertSql = InsertSql & " ,H101906"
                    InsertSql = InsertSql & " ,H101907"
                    InsertSql = InsertSql & " ,H101908"
                    InsertSql = InsertSql & " ,H101909"
                    InsertSql = InsertSql & " ,H101910"
                    InsertSql = InsertSql & " ,H101911"
                    InsertSql = InsertSql & " ,H101912"
                    InsertSql = InsertSql & " ,H101913"
                    InsertSql = InsertSql & " ,H101914"
                    InsertSql = InsertSql & " ,H101915"
                    ' Group 161 is the last, figure columns 151 to 165, paired with zeros 136 to
                    ' 150. H116115 ends the list as the 168th column overall.
                    InsertSql = InsertSql & " ,H116101"
                    InsertSql = InsertSql & " ,H116102"
                    InsertSql = InsertSql & " ,H116103"
                    InsertSql = InsertSql & " ,H116104"
                    InsertSql = InsertSql & " ,H116105"
                    InsertSql = InsertSql & " ,H116106"
                    InsertSql = InsertSql & " ,H116107"
                    InsertSql = InsertSql & " ,H116108"
                    InsertSql = InsertSql & " ,H116109"
                    InsertSql = InsertSql & " ,H116110"
                    InsertSql = InsertSql & " ,H116111"
                    InsertSql = InsertSql & " ,H116112"
                    InsertSql = InsertSql & " ,H116113"
                    InsertSql = InsertSql & " ,H116114"
                    InsertSql = InsertSql & " ,H116115"
                    ' The column list closes after H116115. The values clause that follows must
                    ' supply exactly 168 values, because an insert whose value count differs from
                    ' its column count is rejected.
                    InsertSql = InsertSql & ")"
                    ' Values are appended below in column order: the three key values, then
                    ' fifteen nulls, then 150 zeros.
                    InsertSql = InsertSql & " values("
                    ' NENDO goes back in quotes, written as the reader's value renders as text.
                    ' This line uses + rather than &, and under Option Strict Off that is resolved
                    ' at run time from the value's type. TCD and HCD go in unquoted, so their
                    ' values must be numeric and must render as valid SQL numbers.
                    InsertSql += " '" + dr("tb1_NENDO") + "'"
                    ' TCD passed the tb1.TCD equality test in the where clause, so it is non-null
                    ' here. ToString turns the driver's value into text, which goes into the SQL
                    ' as it stands.
                    InsertSql = InsertSql & "," & "" & dr("tb1_TCD").ToString()
                    ' HCD is non-null here, since a null fails the between 001 and 887 test in the
                    ' where clause. With g選択 = 0 it equals gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, so each row written
                    ' belongs to that one insurer.
                    InsertSql = InsertSql & "," & "" & dr("tb1_HCD").ToString()
                    ' The H101001 to H101015 group starts as null while every later group starts
                    ' at 0. Code reading these rows must therefore allow null in the first group.
                    InsertSql = InsertSql & ",null"
                    ' This is the second null; the first sits on the line above. Null number n
                    ' fills the nth column of the first group, so this line fills H101002.
                    InsertSql = InsertSql & ",null"
                    InsertSql = InsertSql & ",null"
                    InsertSql = InsertSql & ",null"
                    InsertSql = InsertSql & ",null"
                    InsertSql = InsertSql & ",null"
                    InsertSql = InsertSql & ",null"
                    InsertSql = InsertSql & ",null"
                    InsertSql = InsertSql & ",null"
                    InsertSql = InsertSql & ",null"
                    InsertSql = InsertSql & ",null"
                    InsertSql = InsertSql & ",null"
                    InsertSql = InsertSql & ",null"
                    InsertSql = InsertSql & ",null"
                    ' Fifteenth and last null, for H101015. The next value starts the zeros and
                    ' lines up with H101101.
                    InsertSql = InsertSql & ",null"
                    ' From here on, values are zeros matched to the column list by position. A
                    ' column added to or removed from the list needs its value added or removed at
                    ' the same place.
                    InsertSql = InsertSql & "," & "" & 0
                    ' Second zero, for H101102; zeros 1 to 15 fill H101101 to H101115. The &
                    ' operator turns the Integer 0 into the text "0" as it joins it to the
                    ' statement.
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    ' Zero 16 starts group 012. This line and the next fourteen fill H101201 to
                    ' H101215.
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    ' Zero 31 starts group 013. This line and the next fourteen fill H101301 to
                    ' H101315.
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    ' Zero 46 starts group 014. This line and the next fourteen fill H101401 to
                    ' H101415.
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    ' Zero 61 starts group 015. This line and the next fourteen fill H101501 to
                    ' H101515.
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    ' Zero 76 starts group 016. This line and the next fourteen fill H101601 to
                    ' H101615.
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    ' Zero 91 starts group 017. This line and the next fourteen fill H101701 to
                    ' H101715.
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    ' Zero 106 starts group 018. This line and the next fourteen fill H101801 to
                    ' H101815.
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    ' Zero 121 starts group 019. This line and the next fourteen fill H101901 to
                    ' H101915.
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    ' Zero 136 starts group 161. This line and the next fourteen fill H116101 to
                    ' H116115.
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    ' Zero 150, the last value, for H116115.
                    InsertSql = InsertSql & "," & "" & 0
                    ' This closes the values list and ends the statement with a semicolon. With 3
                    ' key values, 15 nulls and 150 zeros, the list holds 168 values, matching the
                    ' 168 columns named above.
                    InsertSql = InsertSql & ");"

                    ' Each row is inserted by its own statement. Rows written before a failure
                    ' stay in the table, since nothing in this method removes them.
                    db.ExecuteSql(InsertSql, -1)

                End While

            End If

            ' Every path through this method either reaches this line or throws, so callers never
            ' receive False; the False set at the top is never returned.
            H082FS1 = True
            ' Exit Function still passes through Finally, so the reader is disposed on success as
            ' well as on failure.
            Exit Function

        Catch ex As Exception

            ' The method name is prefixed to the message and the original exception is kept as
            ' InnerException, so the ODBC error details stay available to the caller.
            Throw New Exception("H082FS1 " & ex.Message, ex)

        Finally

            ' dr is still Nothing if the delete or the select threw before a reader was returned,
            ' hence the check before Dispose.
            If dr IsNot Nothing Then dr.Dispose()

        End Try

    End Function
    ''---------------------------------------------------------------------------
    ''   引数    : 選択区分
    ''
    ''   機能    : 期中加入 総括２
    ''             データ出力処理
    ''---------------------------------------------------------------------------
    Function H082FS2(ByVal g選択 As Integer) As Boolean
        ' Same steps as H082FS1, written against HENYFINP22 and the H2 columns. Only the target
        ' table and column names differ.
        Dim dr As OdbcDataReader = Nothing
        ' As in H082FS1, this sets the return value without leaving the method, and the reader
        ' begins as Nothing for the check in Finally.
        H082FS2 = False

        'Insert用SQL文１
        Dim sqlstr01 As String
        ' Holds only the delete of HENYFINP22, which is run ahead of the select.
        Dim sqlstr02 As String

        ' Rebuilt from the start of an insert into HENYFINP22 on every row, so each statement
        ' carries only the current row's values.
        Dim InsertSql As String

        '事前にテーブル内の全データ削除
        sqlstr02 = "delete from HENYFINP22;"
        'SELECT SQL文
        sqlstr01 = "select "
        ' These aliases must match the dr("tb1_...") lookups in the loop; change both sides
        ' together.
        sqlstr01 = sqlstr01 & " tb1.NENDO" & " as tb1_NENDO"
        ' Every row read has TCD equal to gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, as set by the where clause.
        sqlstr01 = sqlstr01 & ",tb1.TCD" & " as tb1_TCD"
        ' Every row read has a non-null HCD within 1 to 887, as set by the between test.
        sqlstr01 = sqlstr01 & ",tb1.HCD" & " as tb1_HCD"
        '基本情報
        sqlstr01 = sqlstr01 & " from HENY09F21" & " as tb1"
        ' This where clause is identical to the one in H082FS1. Keep the two in step so that
        ' HENYFINP12 and HENYFINP22 are prepared for the same set of insurers.
        sqlstr01 = sqlstr01 _
                & "  where tb1.NENDO = " _
                & " '" & CType(gﾈﾝﾄﾞ, String) & "' " _
                & " " & " and " & " tb1.TCD = " & " " & Me.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & " " _
                & " " & " and " & " " _
                & "(" _
                & "(" _
                & "tb1.HCD = " & " " & Me.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & " " _
                & " " & " and " & "  " & g選択.ToString & " = 0" _
                & ")" _
                & " or " _
                & "( " _
                & "(select SEL from 保険者マスタ where " _
                & " TCD = tb1.TCD" _
                & " " & " and " _
                & " HCD = tb1.HCD" _
                & ")" & "  = 1" _
                & " " & " and " & "  " & g選択.ToString & "= 1" _
                & ")" _
                & ")" _
                & " " & " and " & " tb1.HCD between 001 and 887" _
                & " " & " and " & " tb1.DIV = 1"

        ' The delete empties all of HENYFINP22 before the select runs, whatever the year or TCD. A
        ' failure later in the method leaves the table empty or partly filled.
        Try
            'SELECT 文実行 結果出力
            db.ExecuteSql(sqlstr02, -1)
            ' Runs after the delete. The reader stays open while the insert for each row is
            ' issued, and is disposed in Finally.
            dr = db.ExecuteSql2(sqlstr01, -1)

            ' With no matching rows, HENYFINP22 is left empty and the method still returns True.
            If dr.HasRows Then
                ' Read moves to the next row and returns False after the last one, which ends the
                ' loop. Each pass builds and runs one insert.
                While dr.Read
                    'Insert文作成
                    InsertSql = "insert into HENYFINP22("
                    ' The order here is the order the values below must follow: three key columns,
                    ' then 165 figure columns.
                    InsertSql = InsertSql & "  NENDO"
                    InsertSql = InsertSql & " ,TCD"
                    InsertSql = InsertSql & " ,HCD"
                    ' H201001 to H201015, figure columns 1 to 15, get the fifteen nulls. The names
                    ' follow the same group pattern as in H082FS1, with H2 in place of H1.
                    InsertSql = InsertSql & " ,H201001"
                    InsertSql = InsertSql & " ,H201002"
                    InsertSql = InsertSql & " ,H201003"
                    InsertSql = InsertSql & " ,H201004"
                    InsertSql = InsertSql & " ,H201005"
                    InsertSql = InsertSql & " ,H201006"
                    InsertSql = InsertSql & " ,H201007"
                    InsertSql = InsertSql & " ,H201008"
                    InsertSql = InsertSql & " ,H201009"
                    InsertSql = InsertSql & " ,H201010"
                    InsertSql = InsertSql & " ,H201011"
                    InsertSql = InsertSql & " ,H201012"
                    InsertSql = InsertSql & " ,H201013"
                    InsertSql = InsertSql & " ,H201014"
                    InsertSql = InsertSql & " ,H201015"
                    ' Group 011, figure columns 16 to 30, is the first group set to 0 and is
                    ' paired with zeros 1 to 15.
                    InsertSql = InsertSql & " ,H201101"
                    InsertSql = InsertSql & " ,H201102"
                    InsertSql = InsertSql & " ,H201103"
                    InsertSql = InsertSql & " ,H201104"
                    InsertSql = InsertSql & " ,H201105"
                    InsertSql = InsertSql & " ,H201106"
                    InsertSql = InsertSql & " ,H201107"
                    InsertSql = InsertSql & " ,H201108"
                    InsertSql = InsertSql & " ,H201109"
                    InsertSql = InsertSql & " ,H201110"
                    InsertSql = InsertSql & " ,H201111"
                    InsertSql = InsertSql & " ,H201112"
                    InsertSql = InsertSql & " ,H201113"
                    InsertSql = InsertSql & " ,H201114"
                    InsertSql = InsertSql & " ,H201115"
                    ' Group 012 is figure columns 31 to 45 and is paired with zeros 16 to 30.
                    InsertSql = InsertSql & " ,H201201"
                    InsertSql = InsertSql & " ,H201202"
                    InsertSql = InsertSql & " ,H201203"
                    InsertSql = InsertSql & " ,H201204"
                    InsertSql = InsertSql & " ,H201205"
                    InsertSql = InsertSql & " ,H201206"
                    InsertSql = InsertSql & " ,H201207"
                    InsertSql = InsertSql & " ,H201208"
                    InsertSql = InsertSql & " ,H201209"
                    InsertSql = InsertSql & " ,H201210"
                    InsertSql = InsertSql & " ,H201211"
                    InsertSql = InsertSql & " ,H201212"
                    InsertSql = InsertSql & " ,H201213"
                    InsertSql = InsertSql & " ,H201214"
                    InsertSql = InsertSql & " ,H201215"
                    ' Group 013 is figure columns 46 to 60 and is paired with zeros 31 to 45.
                    InsertSql = InsertSql & " ,H201301"
                    InsertSql = InsertSql & " ,H201302"
                    InsertSql = InsertSql & " ,H201303"
                    InsertSql = InsertSql & " ,H201304"
                    InsertSql = InsertSql & " ,H201305"
                    InsertSql = InsertSql & " ,H201306"
                    InsertSql = InsertSql & " ,H201307"
                    InsertSql = InsertSql & " ,H201308"
                    InsertSql = InsertSql & " ,H201309"
                    InsertSql = InsertSql & " ,H201310"
                    InsertSql = InsertSql & " ,H201311"
                    InsertSql = InsertSql & " ,H201312"
                    InsertSql = InsertSql & " ,H201313"
                    InsertSql = InsertSql & " ,H201314"
                    InsertSql = InsertSql & " ,H201315"
                    ' Group 014 is figure columns 61 to 75 and is paired with zeros 46 to 60.
                    InsertSql = InsertSql & " ,H201401"
                    InsertSql = InsertSql & " ,H201402"
                    InsertSql = InsertSql & " ,H201403"
                    InsertSql = InsertSql & " ,H201404"
                    InsertSql = InsertSql & " ,H201405"
                    InsertSql = InsertSql & " ,H201406"
                    InsertSql = InsertSql & " ,H201407"
                    InsertSql = InsertSql & " ,H201408"
                    InsertSql = InsertSql & " ,H201409"
                    InsertSql = InsertSql & " ,H201410"
                    InsertSql = InsertSql & " ,H201411"
                    InsertSql = InsertSql & " ,H201412"
                    InsertSql = InsertSql & " ,H201413"
                    InsertSql = InsertSql & " ,H201414"
                    InsertSql = InsertSql & " ,H201415"
                    ' Group 015 is figure columns 76 to 90 and is paired with zeros 61 to 75.
                    InsertSql = InsertSql & " ,H201501"
                    InsertSql = InsertSql & " ,H201502"
                    InsertSql = InsertSql & " ,H201503"
                    InsertSql = InsertSql & " ,H201504"
                    InsertSql = InsertSql & " ,H201505"
                    InsertSql = InsertSql & " ,H201506"
                    InsertSql = InsertSql & " ,H201507"
                    InsertSql = InsertSql & " ,H201508"
                    InsertSql = InsertSql & " ,H201509"
                    InsertSql = InsertSql & " ,H201510"
                    InsertSql = InsertSql & " ,H201511"
                    InsertSql = InsertSql & " ,H201512"
                    InsertSql = InsertSql & " ,H201513"
                    InsertSql = InsertSql & " ,H201514"
                    InsertSql = InsertSql & " ,H201515"
                    ' Group 016 is figure columns 91 to 105 and is paired with zeros 76 to 90.
                    InsertSql = InsertSql & " ,H201601"
                    InsertSql = InsertSql & " ,H201602"
                    InsertSql = InsertSql & " ,H201603"
                    InsertSql = InsertSql & " ,H201604"
                    InsertSql = InsertSql & " ,H201605"
                    InsertSql = InsertSql & " ,H201606"
                    InsertSql = InsertSql & " ,H201607"
                    InsertSql = InsertSql & " ,H201608"
                    InsertSql = InsertSql & " ,H201609"
                    InsertSql = InsertSql & " ,H201610"
                    InsertSql = InsertSql & " ,H201611"
                    InsertSql = InsertSql & " ,H201612"
                    InsertSql = InsertSql & " ,H201613"
                    InsertSql = InsertSql & " ,H201614"
                    InsertSql = InsertSql & " ,H201615"
                    ' Group 017 is figure columns 106 to 120 and is paired with zeros 91 to 105.
                    InsertSql = InsertSql & " ,H201701"
                    InsertSql = InsertSql & " ,H201702"
                    InsertSql = InsertSql & " ,H201703"
                    InsertSql = InsertSql & " ,H201704"
                    InsertSql = InsertSql & " ,H201705"
                    InsertSql = InsertSql & " ,H201706"
                    InsertSql = InsertSql & " ,H201707"
                    InsertSql = InsertSql & " ,H201708"
                    InsertSql = InsertSql & " ,H201709"
                    InsertSql = InsertSql & " ,H201710"
                    InsertSql = InsertSql & " ,H201711"
                    InsertSql = InsertSql & " ,H201712"
                    InsertSql = InsertSql & " ,H201713"
                    InsertSql = InsertSql & " ,H201714"
                    InsertSql = InsertSql & " ,H201715"
                    ' Group 018 is figure columns 121 to 135 and is paired with zeros 106 to 120.
                    InsertSql = InsertSql & " ,H201801"
                    InsertSql = InsertSql & " ,H201802"
                    InsertSql = InsertSql & " ,H201803"
                    InsertSql = InsertSql & " ,H201804"
                    InsertSql = InsertSql & " ,H201805"
                    InsertSql = InsertSql & " ,H201806"
                    InsertSql = InsertSql & " ,H201807"
                    InsertSql = InsertSql & " ,H201808"
                    InsertSql = InsertSql & " ,H201809"
                    InsertSql = InsertSql & " ,H201810"
                    InsertSql = InsertSql & " ,H201811"
                    InsertSql = InsertSql & " ,H201812"
                    InsertSql = InsertSql & " ,H201813"
                    InsertSql = InsertSql & " ,H201814"
                    InsertSql = InsertSql & " ,H201815"
                    ' Group 019 is figure columns 136 to 150 and is paired with zeros 121 to 135.
                    InsertSql = InsertSql & " ,H201901"
                    InsertSql = InsertSql & " ,H201902"
                    InsertSql = InsertSql & " ,H201903"
                    InsertSql = InsertSql & " ,H201904"
                    InsertSql = InsertSql & " ,H201905"
                    InsertSql = InsertSql & " ,H201906"
                    InsertSql = InsertSql & " ,H201907"
                    InsertSql = InsertSql & " ,H201908"
                    InsertSql = InsertSql & " ,H201909"
                    InsertSql = InsertSql & " ,H201910"
                    InsertSql = InsertSql & " ,H201911"
                    InsertSql = InsertSql & " ,H201912"
                    InsertSql = InsertSql & " ,H201913"
                    InsertSql = InsertSql & " ,H201914"
                    InsertSql = InsertSql & " ,H201915"
                    ' Group 161 is the last, figure columns 151 to 165, paired with zeros 136 to
                    ' 150.
                    InsertSql = InsertSql & " ,H216101"
                    InsertSql = InsertSql & " ,H216102"
                    InsertSql = InsertSql & " ,H216103"
                    InsertSql = InsertSql & " ,H216104"
                    InsertSql = InsertSql & " ,H216105"
                    InsertSql = InsertSql & " ,H216106"
                    InsertSql = InsertSql & " ,H216107"
                    InsertSql = InsertSql & " ,H216108"
                    InsertSql = InsertSql & " ,H216109"
                    InsertSql = InsertSql & " ,H216110"
                    InsertSql = InsertSql & " ,H216111"
                    InsertSql = InsertSql & " ,H216112"
                    InsertSql = InsertSql & " ,H216113"
                    InsertSql = InsertSql & " ,H216114"
                    InsertSql = InsertSql & " ,H216115"
                    ' Closes a list of 168 columns: NENDO, TCD, HCD and H201001 to H216115.
                    InsertSql = InsertSql & ")"
                    ' Values follow in the same order as the columns above, beginning with NENDO
                    ' in quotes.
                    InsertSql = InsertSql & " values("
                    ' NENDO is quoted; TCD and HCD follow unquoted as numbers, in the same way as
                    ' in H082FS1.
                    InsertSql += " '" + dr("tb1_NENDO") + "'"
                    ' TCD comes from a row that matched tb1.TCD = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, so it is never
                    ' null here.
                    InsertSql = InsertSql & "," & "" & dr("tb1_TCD").ToString()
                    ' HCD passed the between test and so is never null here. With g選択 = 0 it is
                    ' the single insurer in gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.
                    InsertSql = InsertSql & "," & "" & dr("tb1_HCD").ToString()
                    ' The first fifteen figure columns, H201001 to H201015, start as null.
                    InsertSql = InsertSql & ",null"
                    ' Second null, for H201002; the first null, on the line above, fills H201001.
                    InsertSql = InsertSql & ",null"
                    InsertSql = InsertSql & ",null"
                    InsertSql = InsertSql & ",null"
                    InsertSql = InsertSql & ",null"
                    InsertSql = InsertSql & ",null"
                    InsertSql = InsertSql & ",null"
                    InsertSql = InsertSql & ",null"
                    InsertSql = InsertSql & ",null"
                    InsertSql = InsertSql & ",null"
                    InsertSql = InsertSql & ",null"
                    InsertSql = InsertSql & ",null"
                    InsertSql = InsertSql & ",null"
                    InsertSql = InsertSql & ",null"
                    ' Fifteenth null, for H201015. The zeros that follow begin with H201101.
                    InsertSql = InsertSql & ",null"
                    ' The fifteen nulls above plus the 150 zeros from here give 165 values for the
                    ' 165 figure columns H201001 to H216115, in the same order. A column added to
                    ' or removed from the list needs its value changed at the same position.
                    InsertSql = InsertSql & "," & "" & 0
                    ' Second zero, for H201102; zeros 1 to 15 fill H201101 to H201115.
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    ' Zero 16 starts group 012. This line and the next fourteen fill H201201 to
                    ' H201215.
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    ' Zero 31 starts group 013. This line and the next fourteen fill H201301 to
                    ' H201315.
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    ' Zero 46 starts group 014. This line and the next fourteen fill H201401 to
                    ' H201415.
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    ' Zero 61 starts group 015. This line and the next fourteen fill H201501 to
                    ' H201515.
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    ' Zero 76 starts group 016. This line and the next fourteen fill H201601 to
                    ' H201615.
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    ' Zero 91 starts group 017. This line and the next fourteen fill H201701 to
                    ' H201715.
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    ' Zero 106 starts group 018. This line and the next fourteen fill H201801 to
                    ' H201815.
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    ' Zero 121 starts group 019. This line and the next fourteen fill H201901 to
                    ' H201915.
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    ' Zero 136 starts group 161. This line and the next fourteen fill H216101 to
                    ' H216115.
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    InsertSql = InsertSql & "," & "" & 0
                    ' Zero 150, the last value, for H216115.
                    InsertSql = InsertSql & "," & "" & 0
                    ' Ends the values list and the statement. With 3 key values, 15 nulls and 150
                    ' zeros, the list holds 168 values for the 168 columns named above.
                    InsertSql = InsertSql & ");"

                    ' Each row is inserted by its own statement, and rows already written stay if
                    ' a later insert fails.
                    db.ExecuteSql(InsertSql, -1)

                End While

            End If

            ' Callers only ever see True, because every failure is rethrown below.
            H082FS2 = True
            ' Leaving here still runs Finally, which disposes the reader before the True result
            ' reaches the caller.
            Exit Function

        Catch ex As Exception

            ' The method name is prefixed to the message and the original exception is kept as
            ' InnerException.
            Throw New Exception("H082FS2 " & ex.Message, ex)

        Finally

            ' dr stays Nothing when the delete or the select throws, so Dispose is called only
            ' when a reader was actually returned.
            If dr IsNot Nothing Then dr.Dispose()

        End Try

    End Function

End Class
