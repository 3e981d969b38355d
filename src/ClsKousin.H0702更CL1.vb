Imports System.Data.Odbc
Partial Public Class ClsKousin
#Region "11 0702.H310"
    ''' <summary>
    ''' Clears the detail block of every HENY08021 row for fiscal year gﾈﾝﾄﾞ and prefecture
    ''' gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ. With gikbn1 = 0 only insurer gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ is touched; with gikbn1 = 1 every
    ''' insurer whose 保険者マスタ row has SEL = 1 is touched. Any other value matches no rows. Text
    ''' columns become '' and amount columns become 0. Returns True unless an exception is raised.
    ''' </summary>
    Public Function H0702更CL1(ByVal gikbn1 As Integer) As Boolean
        ' dr stays Nothing until ExecuteSql2 returns, so the Finally block can tell whether there
        ' is a reader to dispose. If the SELECT itself throws, Dispose is never called.
        Dim dr As OdbcDataReader = Nothing
        ' The False start value never reaches the caller. The method leaves only through the
        ' Return after the loop, which first sets True, or through the Throw in the Catch block.
        Dim RtnVal As Boolean = False
        ' sCmd first holds the SELECT text. Once that has run, the text is no longer needed, and
        ' sCmd is overwritten on every loop pass with that row's UPDATE statement.
        Dim sCmd As String
        ' Each column gets an alias with a tb1_ prefix, and the reader lookups in the loop use
        ' these aliases, such as "tb1_PKSEQ". Renaming an alias here without changing the matching
        ' dr.Item name would make that lookup fail at run time.
        sCmd = "select "
        ' PKSEQ is read back and used as the only condition of each UPDATE, so it must stay in
        ' this list even though no filter or SET item uses it.
        sCmd &= " tb1.PKSEQ as tb1_PKSEQ"
        ' NENDO is compared in the where clause as quoted text against gﾈﾝﾄﾞ. It is read back and
        ' quoted again in the UPDATE, so every touched row keeps the year value it already had.
        sCmd &= ",tb1.NENDO as tb1_NENDO"
        ' TUKI is selected but never named in the UPDATE, so each row's stored TUKI value is left
        ' as it was.
        sCmd &= ",tb1.TUKI as tb1_TUKI"
        ' The filter pins TCD to gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, so every row read has that same TCD, and writing
        ' it back in the UPDATE does not change it.
        sCmd &= ",tb1.TCD as tb1_TCD"
        ' HCD and TCD are the pair the SEL subquery uses to find the row's 保険者マスタ entry. If no
        ' entry exists, the subquery yields NULL, "NULL = 1" is not true, and with gikbn1 = 1 that
        ' row is skipped.
        sCmd &= ",tb1.HCD as tb1_HCD"
        ' DIV is not part of the filter, so rows with any DIV value for the matched year,
        ' prefecture and insurer are all selected and all cleared.
        sCmd &= ",tb1.DIV as tb1_DIV"
        ' The H columns come in groups of nine, with suffixes 01 to 09. The H1 block holds ten
        ' groups, H1001 to H1004, H1040 to H1043, H1046 and H1047, which gives 90 columns. The H2
        ' block below has the same layout for another 90.
        sCmd &= ",tb1.H100101 as tb1_H100101"
        sCmd &= ",tb1.H100102 as tb1_H100102"
        sCmd &= ",tb1.H100103 as tb1_H100103"
        sCmd &= ",tb1.H100104 as tb1_H100104"
        sCmd &= ",tb1.H100105 as tb1_H100105"
        sCmd &= ",tb1.H100106 as tb1_H100106"
        sCmd &= ",tb1.H100107 as tb1_H100107"
        sCmd &= ",tb1.H100108 as tb1_H100108"
        sCmd &= ",tb1.H100109 as tb1_H100109"
        sCmd &= ",tb1.H100201 as tb1_H100201"
        sCmd &= ",tb1.H100202 as tb1_H100202"
        sCmd &= ",tb1.H100203 as tb1_H100203"
        sCmd &= ",tb1.H100204 as tb1_H100204"
        sCmd &= ",tb1.H100205 as tb1_H100205"
        sCmd &= ",tb1.H100206 as tb1_H100206"
        sCmd &= ",tb1.H100207 as tb1_H100207"
        sCmd &= ",tb1.H100208 as tb1_H100208"
        sCmd &= ",tb1.H100209 as tb1_H100209"
        sCmd &= ",tb1.H100301 as tb1_H100301"
        sCmd &= ",tb1.H100302 as tb1_H100302"
        sCmd &= ",tb1.H100303 as tb1_H100303"
        sCmd &= ",tb1.H100304 as tb1_H100304"
        sCmd &= ",tb1.H100305 as tb1_H100305"
        sCmd &= ",tb1.H100306 as tb1_H100306"
        sCmd &= ",tb1.H100307 as tb1_H100307"
        sCmd &= ",tb1.H100308 as tb1_H100308"
        sCmd &= ",tb1.H100309 as tb1_H100309"
        sCmd &= ",tb1.H100401 as tb1_H100401"
        sCmd &= ",tb1.H100402 as tb1_H100402"
        sCmd &= ",tb1.H100403 as tb1_H100403"
        sCmd &= ",tb1.H100404 as tb1_H100404"
        sCmd &= ",tb1.H100405 as tb1_H100405"
        sCmd &= ",tb1.H100406 as tb1_H100406"
        sCmd &= ",tb1.H100407 as tb1_H100407"
        sCmd &= ",tb1.H100408 as tb1_H100408"
        sCmd &= ",tb1.H100409 as tb1_H100409"
        ' The H1040 group follows H1004 directly. In the UPDATE it is blanked to '' like H1001 to
        ' H1004, which makes it the last text group of the H1 block.
        sCmd &= ",tb1.H104001 as tb1_H104001"
        sCmd &= ",tb1.H104002 as tb1_H104002"
        sCmd &= ",tb1.H104003 as tb1_H104003"
        sCmd &= ",tb1.H104004 as tb1_H104004"
        sCmd &= ",tb1.H104005 as tb1_H104005"
        sCmd &= ",tb1.H104006 as tb1_H104006"
        sCmd &= ",tb1.H104007 as tb1_H104007"
        sCmd &= ",tb1.H104008 as tb1_H104008"
        sCmd &= ",tb1.H104009 as tb1_H104009"
        ' H1041 starts the groups that the UPDATE sets to numeric 0 rather than blanking. The five
        ' groups above it are the ones set to ''.
        sCmd &= ",tb1.H104101 as tb1_H104101"
        sCmd &= ",tb1.H104102 as tb1_H104102"
        sCmd &= ",tb1.H104103 as tb1_H104103"
        sCmd &= ",tb1.H104104 as tb1_H104104"
        sCmd &= ",tb1.H104105 as tb1_H104105"
        sCmd &= ",tb1.H104106 as tb1_H104106"
        sCmd &= ",tb1.H104107 as tb1_H104107"
        sCmd &= ",tb1.H104108 as tb1_H104108"
        sCmd &= ",tb1.H104109 as tb1_H104109"
        sCmd &= ",tb1.H104201 as tb1_H104201"
        sCmd &= ",tb1.H104202 as tb1_H104202"
        sCmd &= ",tb1.H104203 as tb1_H104203"
        sCmd &= ",tb1.H104204 as tb1_H104204"
        sCmd &= ",tb1.H104205 as tb1_H104205"
        sCmd &= ",tb1.H104206 as tb1_H104206"
        sCmd &= ",tb1.H104207 as tb1_H104207"
        sCmd &= ",tb1.H104208 as tb1_H104208"
        sCmd &= ",tb1.H104209 as tb1_H104209"
        sCmd &= ",tb1.H104301 as tb1_H104301"
        sCmd &= ",tb1.H104302 as tb1_H104302"
        sCmd &= ",tb1.H104303 as tb1_H104303"
        sCmd &= ",tb1.H104304 as tb1_H104304"
        sCmd &= ",tb1.H104305 as tb1_H104305"
        sCmd &= ",tb1.H104306 as tb1_H104306"
        sCmd &= ",tb1.H104307 as tb1_H104307"
        sCmd &= ",tb1.H104308 as tb1_H104308"
        sCmd &= ",tb1.H104309 as tb1_H104309"
        ' H1046 follows H1043 directly in both the select list and the SET list, so the two lists
        ' keep the same column order.
        sCmd &= ",tb1.H104601 as tb1_H104601"
        sCmd &= ",tb1.H104602 as tb1_H104602"
        sCmd &= ",tb1.H104603 as tb1_H104603"
        sCmd &= ",tb1.H104604 as tb1_H104604"
        sCmd &= ",tb1.H104605 as tb1_H104605"
        sCmd &= ",tb1.H104606 as tb1_H104606"
        sCmd &= ",tb1.H104607 as tb1_H104607"
        sCmd &= ",tb1.H104608 as tb1_H104608"
        sCmd &= ",tb1.H104609 as tb1_H104609"
        sCmd &= ",tb1.H104701 as tb1_H104701"
        sCmd &= ",tb1.H104702 as tb1_H104702"
        sCmd &= ",tb1.H104703 as tb1_H104703"
        sCmd &= ",tb1.H104704 as tb1_H104704"
        sCmd &= ",tb1.H104705 as tb1_H104705"
        sCmd &= ",tb1.H104706 as tb1_H104706"
        sCmd &= ",tb1.H104707 as tb1_H104707"
        sCmd &= ",tb1.H104708 as tb1_H104708"
        sCmd &= ",tb1.H104709 as tb1_H104709"
        ' The H2 block begins with H2001 and matches H1001 group for group. The UPDATE gives each
        ' H2 column the same text or amount treatment as the H1 column with the same group and
        ' suffix.
        sCmd &= ",tb1.H200101 as tb1_H200101"
        sCmd &= ",tb1.H200102 as tb1_H200102"
        sCmd &= ",tb1.H200103 as tb1_H200103"
        sCmd &= ",tb1.H200104 as tb1_H200104"
        sCmd &= ",tb1.H200105 as tb1_H200105"
        sCmd &= ",tb1.H200106 as tb1_H200106"
        sCmd &= ",tb1.H200107 as tb1_H200107"
        sCmd &= ",tb1.H200108 as tb1_H200108"
        sCmd &= ",tb1.H200109 as tb1_H200109"
        sCmd &= ",tb1.H200201 as tb1_H200201"
        sCmd &= ",tb1.H200202 as tb1_H200202"
        sCmd &= ",tb1.H200203 as tb1_H200203"
        sCmd &= ",tb1.H200204 as tb1_H200204"
        sCmd &= ",tb1.H200205 as tb1_H200205"
        sCmd &= ",tb1.H200206 as tb1_H200206"
        sCmd &= ",tb1.H200207 as tb1_H200207"
        sCmd &= ",tb1.H200208 as tb1_H200208"
        sCmd &= ",tb1.H200209 as tb1_H200209"
        sCmd &= ",tb1.H200301 as tb1_H200301"
        sCmd &= ",tb1.H200302 as tb1_H200302"
        sCmd &= ",tb1.H200303 as tb1_H200303"
        sCmd &= ",tb1.H200304 as tb1_H200304"
        sCmd &= ",tb1.H200305 as tb1_H200305"
        sCmd &= ",tb1.H200306 as tb1_H200306"
        sCmd &= ",tb1.H200307 as tb1_H200307"
        sCmd &= ",tb1.H200308 as tb1_H200308"
        sCmd &= ",tb1.H200309 as tb1_H200309"
        sCmd &= ",tb1.H200401 as tb1_H200401"
        sCmd &= ",tb1.H200402 as tb1_H200402"
        sCmd &= ",tb1.H200403 as tb1_H200403"
        sCmd &= ",tb1.H200404 as tb1_H200404"
        sCmd &= ",tb1.H200405 as tb1_H200405"
        sCmd &= ",tb1.H200406 as tb1_H200406"
        sCmd &= ",tb1.H200407 as tb1_H200407"
        sCmd &= ",tb1.H200408 as tb1_H200408"
        sCmd &= ",tb1.H200409 as tb1_H200409"
        sCmd &= ",tb1.H204001 as tb1_H204001"
        sCmd &= ",tb1.H204002 as tb1_H204002"
        sCmd &= ",tb1.H204003 as tb1_H204003"
        sCmd &= ",tb1.H204004 as tb1_H204004"
        sCmd &= ",tb1.H204005 as tb1_H204005"
        sCmd &= ",tb1.H204006 as tb1_H204006"
        sCmd &= ",tb1.H204007 as tb1_H204007"
        sCmd &= ",tb1.H204008 as tb1_H204008"
        sCmd &= ",tb1.H204009 as tb1_H204009"
        sCmd &= ",tb1.H204101 as tb1_H204101"
        sCmd &= ",tb1.H204102 as tb1_H204102"
        sCmd &= ",tb1.H204103 as tb1_H204103"
        sCmd &= ",tb1.H204104 as tb1_H204104"
        sCmd &= ",tb1.H204105 as tb1_H204105"
        sCmd &= ",tb1.H204106 as tb1_H204106"
        sCmd &= ",tb1.H204107 as tb1_H204107"
        sCmd &= ",tb1.H204108 as tb1_H204108"
        sCmd &= ",tb1.H204109 as tb1_H204109"
        sCmd &= ",tb1.H204201 as tb1_H204201"
        sCmd &= ",tb1.H204202 as tb1_H204202"
        sCmd &= ",tb1.H204203 as tb1_H204203"
        sCmd &= ",tb1.H204204 as tb1_H204204"
        sCmd &= ",tb1.H204205 as tb1_H204205"
        sCmd &= ",tb1.H204206 as tb1_H204206"
        sCmd &= ",tb1.H204207 as tb1_H204207"
        sCmd &= ",tb1.H204208 as tb1_H204208"
        sCmd &= ",tb1.H204209 as tb1_H204209"
        sCmd &= ",tb1.H204301 as tb1_H204301"
        sCmd &= ",tb1.H204302 as tb1_H204302"
        sCmd &= ",tb1.H204303 as tb1_H204303"
        sCmd &= ",tb1.H204304 as tb1_H204304"
        sCmd &= ",tb1.H204305 as tb1_H204305"
        sCmd &= ",tb1.H204306 as tb1_H204306"
        sCmd &= ",tb1.H204307 as tb1_H204307"
        sCmd &= ",tb1.H204308 as tb1_H204308"
        sCmd &= ",tb1.H204309 as tb1_H204309"
        sCmd &= ",tb1.H204601 as tb1_H204601"
        sCmd &= ",tb1.H204602 as tb1_H204602"
        sCmd &= ",tb1.H204603 as tb1_H204603"
        sCmd &= ",tb1.H204604 as tb1_H204604"
        sCmd &= ",tb1.H204605 as tb1_H204605"
        sCmd &= ",tb1.H204606 as tb1_H204606"
        sCmd &= ",tb1.H204607 as tb1_H204607"
        sCmd &= ",tb1.H204608 as tb1_H204608"
        sCmd &= ",tb1.H204609 as tb1_H204609"
        sCmd &= ",tb1.H204701 as tb1_H204701"
        sCmd &= ",tb1.H204702 as tb1_H204702"
        sCmd &= ",tb1.H204703 as tb1_H204703"
        sCmd &= ",tb1.H204704 as tb1_H204704"
        sCmd &= ",tb1.H204705 as tb1_H204705"
        sCmd &= ",tb1.H204706 as tb1_H204706"
        sCmd &= ",tb1.H204707 as tb1_H204707"
        sCmd &= ",tb1.H204708 as tb1_H204708"
        ' This is the last selected column, and its fragment ends without a trailing comma. The
        ' next fragment begins with a space before "from", so the two do not run together.
        sCmd &= ",tb1.H204709 as tb1_H204709"
        ' The select list carries every H column, but only PKSEQ, NENDO, TCD, HCD and DIV are read
        ' back from the reader below.
        sCmd &= " from HENY08021 as tb1"
        ' gikbn1 is spliced in as a literal, so exactly one branch can be true. For example, TCD
        ' 13, HCD 123, gikbn1 0 gives "TCD = 13 and ((HCD = 123 and 0 = 0) or (... and 0= 1))",
        ' which keeps only insurer 123. With gikbn1 1 the first branch becomes "1 = 0", so only
        ' the SEL subquery decides, and HCD is ignored.
        sCmd &= "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' " _
             & " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & _
             "  and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & "  and   " & gikbn1.ToString() & " = 0)" & _
              " or ( (select SEL from 保険者マスタ where  TCD = tb1.TCD " & _
              " and  HCD = tb1.HCD)  = 1 " & _
              " and   " & gikbn1.ToString() & "= 1)) "
        ' The SELECT and every UPDATE run inside this Try. A failure at any point, including an
        ' ODBC error from one row's UPDATE, ends the loop and reaches the Catch with the method
        ' name put in front of the message.
        Try
            ' The full SELECT text goes to db.ExecuteSql2, and its result is held as an
            ' OdbcDataReader. That reader moves forward only, one row per Read call.
            dr = db.ExecuteSql2(sCmd)
            ' When nothing matches, no UPDATE is issued and the method still reports True.
            If dr.HasRows Then
                ' dr.Read moves to the next row and returns False after the last one, so the loop
                ' body runs once per matching row. For three matching rows it issues three UPDATE
                ' statements.
                Do While dr.Read
                    ' This is an assignment, not an append, so sCmd is reset and the previous
                    ' row's statement does not carry over. The first SET item after this line has
                    ' no leading comma, while every later item starts with one; any new first item
                    ' must follow that pattern.
                    sCmd = "UPDATE HENY08021 SET "
                    ' The key columns are written back with the values just read, so the row keeps
                    ' its year, prefecture, insurer and DIV. NENDO is the only quoted key. TCD,
                    ' HCD and DIV are written unquoted as numbers.
                    sCmd += " NENDO =  '" & dr.Item("tb1_NENDO") & "'"
                    ' dr.Item returns an Object that & turns into text, so a TCD of 13 becomes
                    ' ",TCD =  13". Without quotes, the value reaches the database as a number
                    ' literal.
                    sCmd += ",TCD =  " & dr.Item("tb1_TCD")
                    ' HCD is written back the same way as TCD. With gikbn1 = 1 it can differ from
                    ' row to row, because those rows came from the SEL subquery rather than from
                    ' gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.
                    sCmd += ",HCD =  " & dr.Item("tb1_HCD")
                    ' DIV is written back unquoted with its stored value. It plays no part in
                    ' choosing which row the statement changes; only PKSEQ does that.
                    sCmd += ",DIV =  " & dr.Item("tb1_DIV")
                    ' Groups H1001 to H1004 and H1040 are text items and are blanked to ''. The H2
                    ' block below repeats the same pattern.
                    sCmd &= ",H100101 =  '" & "" & "'"
                    ' "'" & "" & "'" always evaluates to two single quotes, so each text line adds
                    ' a fragment such as ",H100102 =  ''" that holds an empty string literal.
                    sCmd &= ",H100102 =  '" & "" & "'"
                    sCmd &= ",H100103 =  '" & "" & "'"
                    sCmd &= ",H100104 =  '" & "" & "'"
                    sCmd &= ",H100105 =  '" & "" & "'"
                    sCmd &= ",H100106 =  '" & "" & "'"
                    sCmd &= ",H100107 =  '" & "" & "'"
                    sCmd &= ",H100108 =  '" & "" & "'"
                    sCmd &= ",H100109 =  '" & "" & "'"
                    sCmd &= ",H100201 =  '" & "" & "'"
                    sCmd &= ",H100202 =  '" & "" & "'"
                    sCmd &= ",H100203 =  '" & "" & "'"
                    sCmd &= ",H100204 =  '" & "" & "'"
                    sCmd &= ",H100205 =  '" & "" & "'"
                    sCmd &= ",H100206 =  '" & "" & "'"
                    sCmd &= ",H100207 =  '" & "" & "'"
                    sCmd &= ",H100208 =  '" & "" & "'"
                    sCmd &= ",H100209 =  '" & "" & "'"
                    sCmd &= ",H100301 =  '" & "" & "'"
                    sCmd &= ",H100302 =  '" & "" & "'"
                    sCmd &= ",H100303 =  '" & "" & "'"
                    sCmd &= ",H100304 =  '" & "" & "'"
                    sCmd &= ",H100305 =  '" & "" & "'"
                    sCmd &= ",H100306 =  '" & "" & "'"
                    sCmd &= ",H100307 =  '" & "" & "'"
                    sCmd &= ",H100308 =  '" & "" & "'"
                    sCmd &= ",H100309 =  '" & "" & "'"
                    sCmd &= ",H100401 =  '" & "" & "'"
                    sCmd &= ",H100402 =  '" & "" & "'"
                    sCmd &= ",H100403 =  '" & "" & "'"
                    sCmd &= ",H100404 =  '" & "" & "'"
                    sCmd &= ",H100405 =  '" & "" & "'"
                    sCmd &= ",H100406 =  '" & "" & "'"
                    sCmd &= ",H100407 =  '" & "" & "'"
                    sCmd &= ",H100408 =  '" & "" & "'"
                    sCmd &= ",H100409 =  '" & "" & "'"
                    ' The H1040 group is blanked like H1001 to H1004 and ends the text part of the
                    ' H1 block. The next line switches to unquoted numeric zero.
                    sCmd &= ",H104001 =  '" & "" & "'"
                    sCmd &= ",H104002 =  '" & "" & "'"
                    sCmd &= ",H104003 =  '" & "" & "'"
                    sCmd &= ",H104004 =  '" & "" & "'"
                    sCmd &= ",H104005 =  '" & "" & "'"
                    sCmd &= ",H104006 =  '" & "" & "'"
                    sCmd &= ",H104007 =  '" & "" & "'"
                    sCmd &= ",H104008 =  '" & "" & "'"
                    sCmd &= ",H104009 =  '" & "" & "'"
                    ' Groups H1041 to H1043 and H1046 to H1047 are amount items and are set to
                    ' numeric 0 without quotes. A column moved between the text and amount sets
                    ' must change its quoting here and in the H2 block.
                    sCmd &= ",H104101 =  " & 0
                    ' & 0 turns the integer into the text "0", so each amount line adds a fragment
                    ' such as ",H104102 =  0" with no quotes around the number.
                    sCmd &= ",H104102 =  " & 0
                    sCmd &= ",H104103 =  " & 0
                    sCmd &= ",H104104 =  " & 0
                    sCmd &= ",H104105 =  " & 0
                    sCmd &= ",H104106 =  " & 0
                    sCmd &= ",H104107 =  " & 0
                    sCmd &= ",H104108 =  " & 0
                    sCmd &= ",H104109 =  " & 0
                    sCmd &= ",H104201 =  " & 0
                    sCmd &= ",H104202 =  " & 0
                    sCmd &= ",H104203 =  " & 0
                    sCmd &= ",H104204 =  " & 0
                    sCmd &= ",H104205 =  " & 0
                    sCmd &= ",H104206 =  " & 0
                    sCmd &= ",H104207 =  " & 0
                    sCmd &= ",H104208 =  " & 0
                    sCmd &= ",H104209 =  " & 0
                    sCmd &= ",H104301 =  " & 0
                    sCmd &= ",H104302 =  " & 0
                    sCmd &= ",H104303 =  " & 0
                    sCmd &= ",H104304 =  " & 0
                    sCmd &= ",H104305 =  " & 0
                    sCmd &= ",H104306 =  " & 0
                    sCmd &= ",H104307 =  " & 0
                    sCmd &= ",H104308 =  " & 0
                    sCmd &= ",H104309 =  " & 0
                    ' The H1046 group follows H1043 here just as it does in the select list. SET
                    ' order does not change the result, because each column is assigned exactly
                    ' once.
                    sCmd &= ",H104601 =  " & 0
                    sCmd &= ",H104602 =  " & 0
                    sCmd &= ",H104603 =  " & 0
                    sCmd &= ",H104604 =  " & 0
                    sCmd &= ",H104605 =  " & 0
                    sCmd &= ",H104606 =  " & 0
                    sCmd &= ",H104607 =  " & 0
                    sCmd &= ",H104608 =  " & 0
                    sCmd &= ",H104609 =  " & 0
                    sCmd &= ",H104701 =  " & 0
                    sCmd &= ",H104702 =  " & 0
                    sCmd &= ",H104703 =  " & 0
                    sCmd &= ",H104704 =  " & 0
                    sCmd &= ",H104705 =  " & 0
                    sCmd &= ",H104706 =  " & 0
                    sCmd &= ",H104707 =  " & 0
                    sCmd &= ",H104708 =  " & 0
                    sCmd &= ",H104709 =  " & 0
                    ' The H2 block mirrors the H1 block column for column: H2001 to H2004 and
                    ' H2040 are blanked.
                    sCmd &= ",H200101 =  '" & "" & "'"
                    ' Both the H1 and the H2 block hold 45 text and 45 amount columns. One UPDATE
                    ' therefore sets 90 columns to '' and 90 to 0, in addition to the four key
                    ' columns.
                    sCmd &= ",H200102 =  '" & "" & "'"
                    sCmd &= ",H200103 =  '" & "" & "'"
                    sCmd &= ",H200104 =  '" & "" & "'"
                    sCmd &= ",H200105 =  '" & "" & "'"
                    sCmd &= ",H200106 =  '" & "" & "'"
                    sCmd &= ",H200107 =  '" & "" & "'"
                    sCmd &= ",H200108 =  '" & "" & "'"
                    sCmd &= ",H200109 =  '" & "" & "'"
                    sCmd &= ",H200201 =  '" & "" & "'"
                    sCmd &= ",H200202 =  '" & "" & "'"
                    sCmd &= ",H200203 =  '" & "" & "'"
                    sCmd &= ",H200204 =  '" & "" & "'"
                    sCmd &= ",H200205 =  '" & "" & "'"
                    sCmd &= ",H200206 =  '" & "" & "'"
                    sCmd &= ",H200207 =  '" & "" & "'"
                    sCmd &= ",H200208 =  '" & "" & "'"
                    sCmd &= ",H200209 =  '" & "" & "'"
                    sCmd &= ",H200301 =  '" & "" & "'"
                    sCmd &= ",H200302 =  '" & "" & "'"
                    sCmd &= ",H200303 =  '" & "" & "'"
                    sCmd &= ",H200304 =  '" & "" & "'"
                    sCmd &= ",H200305 =  '" & "" & "'"
                    sCmd &= ",H200306 =  '" & "" & "'"
                    sCmd &= ",H200307 =  '" & "" & "'"
                    sCmd &= ",H200308 =  '" & "" & "'"
                    sCmd &= ",H200309 =  '" & "" & "'"
                    sCmd &= ",H200401 =  '" & "" & "'"
                    sCmd &= ",H200402 =  '" & "" & "'"
                    sCmd &= ",H200403 =  '" & "" & "'"
                    sCmd &= ",H200404 =  '" & "" & "'"
                    sCmd &= ",H200405 =  '" & "" & "'"
                    sCmd &= ",H200406 =  '" & "" & "'"
                    sCmd &= ",H200407 =  '" & "" & "'"
                    sCmd &= ",H200408 =  '" & "" & "'"
                    sCmd &= ",H200409 =  '" & "" & "'"
                    ' H2040 is the last text group of the H2 block. Just as in H1, the groups
                    ' after it switch to numeric zero.
                    sCmd &= ",H204001 =  '" & "" & "'"
                    sCmd &= ",H204002 =  '" & "" & "'"
                    sCmd &= ",H204003 =  '" & "" & "'"
                    sCmd &= ",H204004 =  '" & "" & "'"
                    sCmd &= ",H204005 =  '" & "" & "'"
                    sCmd &= ",H204006 =  '" & "" & "'"
                    sCmd &= ",H204007 =  '" & "" & "'"
                    sCmd &= ",H204008 =  '" & "" & "'"
                    sCmd &= ",H204009 =  '" & "" & "'"
                    ' H2041 to H2043 and H2046 to H2047 are zeroed, matching H1041 to H1047 above.
                    sCmd &= ",H204101 =  " & 0
                    sCmd &= ",H204102 =  " & 0
                    sCmd &= ",H204103 =  " & 0
                    sCmd &= ",H204104 =  " & 0
                    sCmd &= ",H204105 =  " & 0
                    sCmd &= ",H204106 =  " & 0
                    sCmd &= ",H204107 =  " & 0
                    sCmd &= ",H204108 =  " & 0
                    sCmd &= ",H204109 =  " & 0
                    sCmd &= ",H204201 =  " & 0
                    sCmd &= ",H204202 =  " & 0
                    sCmd &= ",H204203 =  " & 0
                    sCmd &= ",H204204 =  " & 0
                    sCmd &= ",H204205 =  " & 0
                    sCmd &= ",H204206 =  " & 0
                    sCmd &= ",H204207 =  " & 0
                    sCmd &= ",H204208 =  " & 0
                    sCmd &= ",H204209 =  " & 0
                    sCmd &= ",H204301 =  " & 0
                    sCmd &= ",H204302 =  " & 0
                    sCmd &= ",H204303 =  " & 0
                    sCmd &= ",H204304 =  " & 0
                    sCmd &= ",H204305 =  " & 0
                    sCmd &= ",H204306 =  " & 0
                    sCmd &= ",H204307 =  " & 0
                    sCmd &= ",H204308 =  " & 0
                    sCmd &= ",H204309 =  " & 0
                    ' The H2046 group follows H2043 directly, as H1046 follows H1043 in the H1
                    ' part of the same statement.
                    sCmd &= ",H204601 =  " & 0
                    sCmd &= ",H204602 =  " & 0
                    sCmd &= ",H204603 =  " & 0
                    sCmd &= ",H204604 =  " & 0
                    sCmd &= ",H204605 =  " & 0
                    sCmd &= ",H204606 =  " & 0
                    sCmd &= ",H204607 =  " & 0
                    sCmd &= ",H204608 =  " & 0
                    sCmd &= ",H204609 =  " & 0
                    sCmd &= ",H204701 =  " & 0
                    sCmd &= ",H204702 =  " & 0
                    sCmd &= ",H204703 =  " & 0
                    sCmd &= ",H204704 =  " & 0
                    sCmd &= ",H204705 =  " & 0
                    sCmd &= ",H204706 =  " & 0
                    sCmd &= ",H204707 =  " & 0
                    sCmd &= ",H204708 =  " & 0
                    ' H204709 is the last SET item and has no trailing comma. The where fragment
                    ' after it starts with a space, so the statement ends as "... H204709 =  0
                    ' where PKSEQ = n;".
                    sCmd &= ",H204709 =  " & 0
                    ' Each row is updated by its own PKSEQ. The filter is not repeated here, so
                    ' exactly the rows read above are changed, one statement per row.
                    sCmd += " where PKSEQ = " & dr.Item("tb1_PKSEQ") & ";"
                    ' Each row is updated as soon as it is read, while the reader is still open.
                    ' If a statement raises, the rows updated before it keep their new values
                    ' within this method.
                    db.ExecuteSql(sCmd)
                Loop
            End If
            ' This line runs both when the loop has handled every row and when HasRows was False.
            ' True therefore means that no statement raised, not that any row changed.
            RtnVal = True
            ' Returning from inside Try still runs the Finally block first, so the reader is
            ' disposed before the caller receives True.
            Return RtnVal
        Catch ex As Exception
            ' The method name is put in front of the message so the caller can tell which update
            ' failed. The original exception is kept as InnerException.
            Throw New Exception("H0702更CL1 " & ex.Message, ex)
        Finally
            ' Runs on both the success path and the exception path, so the reader is released even
            ' when an UPDATE fails partway through the loop.
            If dr IsNot Nothing Then dr.Dispose()
        End Try
    End Function
#End Region
End Class
