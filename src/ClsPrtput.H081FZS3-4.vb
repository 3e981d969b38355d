Imports System.Data.Odbc
Imports SELNETIX.ClsCMN
Partial Public Class ClsPrtput
    '要指導帳票データの作成用クラス

    Public Function H081FZS3(ByVal g選択 As Integer) As Boolean
        ' Rebuilds HENYFINP32 from scratch. It empties the table, then adds one placeholder row
        ' for each HENY092F11 insurer that passes the filter below. g選択 = 0 picks the single
        ' insurer gﾎｹﾝｼｬﾊﾞﾝｼﾞｳ. g選択 = 1 picks every insurer flagged SEL = 1 in 保険者マスタ. The method
        ' returns True or throws; it never returns False.
        Dim reader As OdbcDataReader = Nothing
        ' ret is inferred as Boolean from its False start value. It is set to True only as the
        ' last step of the Try.
        Dim ret = False
        ' sql first holds the select text. It is then overwritten with one insert statement for
        ' each row read, while deleteSql stays separate so the two never mix.
        Dim sql As String

        '保険者マスタ一括計の「都道府県番号」　の部分のDELETE
        Dim deleteSql As String = "delete from HENYFINP32;"

        '（1）・（2）・（3）の場合の出力対象データの取得
        sql = "select "
        ' The aliases tb1_NENDO, tb1_TCD and tb1_HCD are the names the loop reads back through
        ' reader(...). Renaming an alias here means changing those reads too, or they fail at run
        ' time.
        sql &= " tb1.NENDO as tb1_NENDO"
        sql &= ",tb1.TCD as tb1_TCD"
        sql &= ",tb1.HCD as tb1_HCD"
        ' HENY092F11 is only read, and the rows go to HENYFINP32. Emptying HENYFINP32 first
        ' therefore does not change what this select returns.
        sql &= " from HENY092F11 as tb1"
        ' gﾈﾝﾄﾞ is put into the SQL as quoted text, so NENDO is matched against the string VB
        ' produces for this Date, not against a date value.
        sql &= "  where tb1.NENDO = " & " '" & gﾈﾝﾄﾞ & "'"
        ' The extra spaces around and have no effect on the SQL. They only keep the concatenated
        ' pieces apart.
        sql &= " " & " and " & " "
        ' TCD and HCD are compared unquoted, as numbers.
        sql &= "tb1.TCD = " & " " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString
        ' AND binds tighter than OR. The ( opened here groups both g選択 branches so that the NENDO
        ' and TCD tests apply to each of them. Without it, the SEL branch would stand alone and
        ' skip those tests.
        sql &= " " & " and " & " ("
        ' The choice between the two branches is made inside the SQL by testing g選択. Example: g選択
        ' = 0 and gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 5 gives only HCD 5, whatever its SEL flag is. Any value other
        ' than 0 or 1 makes both branches false. No rows come back, yet the table is still emptied
        ' and True is returned.
        sql &= "(tb1.HCD = " & " " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & " " & " and " & "  " & g選択.ToString & " = 0)"
        ' This ends the g選択 = 0 branch and begins the g選択 = 1 branch. Each branch tests g選択
        ' against a different constant, so at most one of them can be true for a call.
        sql &= " or ("
        ' An insurer with no matching 保険者マスタ row yields NULL here, which never equals 1, so it is
        ' left out when g選択 is 1. With g選択 = 1, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ plays no part.
        sql &= " (select SEL from 保険者マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD) " & " = " & "1"
        ' g選択 is written as a bare number. With g選択 = 1 this becomes the always-true test 1= 1, so
        ' the SEL test alone decides. With 0 it becomes 0= 1, which drops this branch for every
        ' row.
        sql &= " " & " and " & "  " & g選択.ToString & "= 1)"
        ' This closes the group around both branches, so the HCD range and DIV tests that follow
        ' apply to whichever branch matched.
        sql &= ")"
        ' The range is numeric, so the leading zeros have no effect: it means HCD 1 to 299
        ' inclusive. HCD 300 and above is dropped even when it is picked by number with g選択 = 0.
        sql &= " " & " and " & "tb1.HCD between 001 and 299"
        ' Only DIV = 1 rows qualify, in both branches.
        sql &= " " & " and " & "tb1.DIV = 1"
        ' The Try covers the delete, the select and every insert, so a failure at any step reaches
        ' the same Catch and Finally.
        Try

            '確定データのすべてを削除
            db.ExecuteSql(deleteSql, -1)

            ' ExecuteSql2 returns an open OdbcDataReader over the select. The delete has already
            ' run at this point, so if the select throws, HENYFINP32 stays empty while the
            ' exception is rethrown.
            reader = db.ExecuteSql2(sql, -1)

            ' With no matching rows the table stays empty and the method still returns True.
            If reader.HasRows Then
                ' Each row read yields one insert, in the order the reader returns them. The
                ' select has no DISTINCT, so two HENY092F11 rows with the same NENDO, TCD and HCD
                ' give two inserts. Whether the second one is accepted depends on how HENYFINP32
                ' is keyed.
                While reader.Read()

                    ' Each qualifying insurer gets its own insert statement, built from scratch.
                    ' sql is reused, so the select text is gone after the first pass. That is fine
                    ' because the reader is already open.
                    sql = "insert into HENYFINP32("
                    ' SQL pairs the column names listed from here with the values appended after
                    ' values( by position. Adding, removing or moving a column means changing both
                    ' lists together.
                    sql &= "  NENDO"
                    sql &= " ,TCD"
                    sql &= " ,HCD"
                    ' The columns follow one pattern: H301, then a block digit, then 01 to 15.
                    ' This block, with digit 0, is the one that receives null in the values below.
                    sql &= " ,H301001"
                    sql &= " ,H301002"
                    sql &= " ,H301003"
                    sql &= " ,H301004"
                    sql &= " ,H301005"
                    sql &= " ,H301006"
                    sql &= " ,H301007"
                    sql &= " ,H301008"
                    sql &= " ,H301009"
                    sql &= " ,H301010"
                    sql &= " ,H301011"
                    sql &= " ,H301012"
                    sql &= " ,H301013"
                    sql &= " ,H301014"
                    sql &= " ,H301015"
                    ' The block with digit 1 starts here. From this block on, the matching values
                    ' are 0.
                    sql &= " ,H301101"
                    sql &= " ,H301102"
                    sql &= " ,H301103"
                    sql &= " ,H301104"
                    sql &= " ,H301105"
                    sql &= " ,H301106"
                    sql &= " ,H301107"
                    sql &= " ,H301108"
                    sql &= " ,H301109"
                    sql &= " ,H301110"
                    sql &= " ,H301111"
                    sql &= " ,H301112"
                    sql &= " ,H301113"
                    sql &= " ,H301114"
                    sql &= " ,H301115"
                    sql &= " ,H301201"
                    sql &= " ,H301202"
                    sql &= " ,H301203"
                    sql &= " ,H301204"
                    sql &= " ,H301205"
                    sql &= " ,H301206"
                    sql &= " ,H301207"
                    sql &= " ,H301208"
                    sql &= " ,H301209"
                    sql &= " ,H301210"
                    sql &= " ,H301211"
                    sql &= " ,H301212"
                    sql &= " ,H301213"
                    sql &= " ,H301214"
                    sql &= " ,H301215"
                    sql &= " ,H301301"
                    sql &= " ,H301302"
                    sql &= " ,H301303"
                    sql &= " ,H301304"
                    sql &= " ,H301305"
                    sql &= " ,H301306"
                    sql &= " ,H301307"
                    sql &= " ,H301308"
                    sql &= " ,H301309"
                    sql &= " ,H301310"
                    sql &= " ,H301311"
                    sql &= " ,H301312"
                    sql &= " ,H301313"
                    sql &= " ,H301314"
                    sql &= " ,H301315"
                    sql &= " ,H301401"
                    sql &= " ,H301402"
                    sql &= " ,H301403"
                    sql &= " ,H301404"
                    sql &= " ,H301405"
                    sql &= " ,H301406"
                    sql &= " ,H301407"
                    sql &= " ,H301408"
                    sql &= " ,H301409"
                    sql &= " ,H301410"
                    sql &= " ,H301411"
                    sql &= " ,H301412"
                    sql &= " ,H301413"
                    sql &= " ,H301414"
                    sql &= " ,H301415"
                    sql &= " ,H301501"
                    sql &= " ,H301502"
                    sql &= " ,H301503"
                    sql &= " ,H301504"
                    sql &= " ,H301505"
                    sql &= " ,H301506"
                    sql &= " ,H301507"
                    sql &= " ,H301508"
                    sql &= " ,H301509"
                    sql &= " ,H301510"
                    sql &= " ,H301511"
                    sql &= " ,H301512"
                    sql &= " ,H301513"
                    sql &= " ,H301514"
                    sql &= " ,H301515"
                    ' The list goes straight from the H3015xx block to H3017xx. No H3016xx column
                    ' is named.
                    sql &= " ,H301701"
                    sql &= " ,H301702"
                    sql &= " ,H301703"
                    sql &= " ,H301704"
                    sql &= " ,H301705"
                    sql &= " ,H301706"
                    sql &= " ,H301707"
                    sql &= " ,H301708"
                    sql &= " ,H301709"
                    sql &= " ,H301710"
                    sql &= " ,H301711"
                    sql &= " ,H301712"
                    sql &= " ,H301713"
                    sql &= " ,H301714"
                    sql &= " ,H301715"
                    sql &= " ,H301801"
                    sql &= " ,H301802"
                    sql &= " ,H301803"
                    sql &= " ,H301804"
                    sql &= " ,H301805"
                    sql &= " ,H301806"
                    sql &= " ,H301807"
                    sql &= " ,H301808"
                    sql &= " ,H301809"
                    sql &= " ,H301810"
                    sql &= " ,H301811"
                    sql &= " ,H301812"
                    sql &= " ,H301813"
                    sql &= " ,H301814"
                    sql &= " ,H301815"
                    ' The H3019xx block is the last one, and H301915 is the final column before
                    ' the list closes.
                    sql &= " ,H301901"
                    sql &= " ,H301902"
                    sql &= " ,H301903"
                    sql &= " ,H301904"
                    sql &= " ,H301905"
                    sql &= " ,H301906"
                    sql &= " ,H301907"
                    sql &= " ,H301908"
                    sql &= " ,H301909"
                    sql &= " ,H301910"
                    sql &= " ,H301911"
                    sql &= " ,H301912"
                    sql &= " ,H301913"
                    sql &= " ,H301914"
                    sql &= " ,H301915"
                    ' This closes the column list. Every name above must have a value in the same
                    ' position below.
                    sql &= ")"
                    ' values( opens the value list. It starts with NENDO, TCD and HCD in the same
                    ' order as the column names.
                    sql &= " values("
                    ' NENDO goes back in quotes, in the form it was read. TCD and HCD go in
                    ' unquoted, as their text forms.
                    sql += " " + "'" + reader("tb1_NENDO") + "'"

                    ' The select keeps only TCD = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and HCD between 1 and 299, so
                    ' neither value is NULL here, and ToString gives its digits. Example: TCD 13
                    ' and HCD 5 append ,13,5.
                    sql &= "," & "" & reader("tb1_TCD").ToString & ""
                    ' HCD comes from the row just read. Every HENYFINP32 row therefore carries an
                    ' insurer that passed both the g選択 test and the HCD range.
                    sql &= "," & "" & reader("tb1_HCD").ToString & ""
                    ' The H3010xx block starts as null. Every later H301 block starts as 0.
                    sql &= ",null" '2 H301001
                    sql &= ",null"
                    sql &= ",null"
                    sql &= ",null"
                    sql &= ",null"
                    sql &= ",null"
                    sql &= ",null" '8
                    sql &= ",null"
                    sql &= ",null"
                    sql &= ",null" '11
                    sql &= ",null"
                    sql &= ",null"
                    sql &= ",null"
                    sql &= ",null"
                    sql &= ",null" '16
                    ' The values carry no column names, so their position alone ties each one to a
                    ' column. Count them here whenever a column is added or removed.
                    sql &= ",0" '2
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0" '8
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0" '11
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0" '16
                    sql &= ",0" '2
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0" '8
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0" '11
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0" '16
                    sql &= ",0" '2
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0" '8
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0" '11
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0" '16
                    sql &= ",0" '2
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0" '8
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0" '11
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0" '16
                    sql &= ",0" '2
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0" '8
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0" '11
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0" '16
                    sql &= ",0" '2 H301701
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0" '8
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0" '11
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0" '16
                    sql &= ",0" '2
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0" '8
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0" '11
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0" '16
                    sql &= ",0" '2
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0" '8
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0" '11
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0" '16 H301915
                    ' This closes the value list and ends the statement with a semicolon, as
                    ' deleteSql does.
                    sql &= ");"

                    ' Each insert runs as soon as it is built, while the reader is still open on
                    ' db. If one insert fails, the rows inserted before it remain, the loop stops,
                    ' and the Catch wraps the error.
                    db.ExecuteSql(sql, -1)
                End While
            End If

            ' This is reached only after every insert has run. Any error goes to the Catch
            ' instead.
            ret = True

        Catch ex As Exception
            ' The new exception keeps the original as InnerException and puts the method name in
            ' front of its message.
            Throw New Exception("H081FZS3 " & ex.Message, ex)
        Finally
            ' This runs on success and on error, so the reader is closed before the method returns
            ' or the exception leaves it.
            If reader IsNot Nothing Then reader.Dispose()
        End Try

        ' This runs only after the Finally has disposed the reader.
        Return ret
    End Function

    ''' <summary>
    ''' Uses the same selection as H081FZS3, but rebuilds HENYFINP42 with the H401 columns. The two
    ''' filters are separate copies. A change to one must be repeated in the other to keep both
    ''' tables on the same set of insurers.
    ''' </summary>
    Public Function H081FZS4(ByVal g選択 As Integer) As Boolean
        ' The reader is declared outside the Try so that the Finally can dispose it. It stays
        ' Nothing if the delete or the select throws before it is assigned.
        Dim reader As OdbcDataReader = Nothing
        ' ret is inferred as Boolean. It stays False until the final step of the Try.
        Dim ret = False
        ' sql holds the select text first, then each insert statement in turn.
        Dim sql As String

        '保険者マスタ一括計の「都道府県番号」　の部分のDELETE
        Dim deleteSql As String = "delete from HENYFINP42;"

        '（1）・（2）・（3）の場合の出力対象データの取得
        sql = "select "
        ' These aliases are read back in the loop below, so a rename here must be matched there.
        sql &= " tb1.NENDO as tb1_NENDO"
        sql &= ",tb1.TCD as tb1_TCD"
        sql &= ",tb1.HCD as tb1_HCD"
        ' The source is the same HENY092F11 that H081FZS3 reads. Only the target table and its
        ' column names differ.
        sql &= " from HENY092F11 as tb1"
        ' As in H081FZS3, gﾈﾝﾄﾞ is compared as quoted text.
        sql &= "  where tb1.NENDO = " & " '" & gﾈﾝﾄﾞ & "'"
        sql &= " " & " and " & " "
        ' TCD is compared unquoted with the ToString text of gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, so a value of 13
        ' produces tb1.TCD =  13.
        sql &= "tb1.TCD = " & " " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString
        ' This parenthesis groups both g選択 branches so that the NENDO and TCD tests above apply to
        ' each, because AND binds tighter than OR.
        sql &= " " & " and " & " ("
        ' The g選択 rule is the same as in H081FZS3. 0 picks gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ alone, 1 picks the SEL = 1
        ' insurers, and any other value picks nothing while the table is still emptied.
        sql &= "(tb1.HCD = " & " " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & " " & " and " & "  " & g選択.ToString & " = 0)"
        ' This ends the g選択 = 0 branch and begins the SEL branch.
        sql &= " or ("
        ' This is a scalar subquery. If 保険者マスタ held more than one row for the same TCD and HCD,
        ' most databases would reject the whole select with an error rather than pick one of them.
        sql &= " (select SEL from 保険者マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD) " & " = " & "1"
        ' With g選択 = 1 this is 1= 1, and the SEL test decides. With 0 it is 0= 1, and the branch
        ' is dropped.
        sql &= " " & " and " & "  " & g選択.ToString & "= 1)"
        ' This closes the grouped branches, so the filters after it are shared by both.
        sql &= ")"
        ' Compared as numbers, this keeps HCD 1 to 299, the same range as in H081FZS3.
        sql &= " " & " and " & "tb1.HCD between 001 and 299"
        ' DIV = 1 is required in both branches.
        sql &= " " & " and " & "tb1.DIV = 1"
        ' The Try spans the delete, the select and every insert, so one Catch wraps a failure at
        ' any of them.
        Try

            '確定データのすべてを削除
            db.ExecuteSql(deleteSql, -1)

            ' The delete above has already emptied HENYFINP42. A failing select therefore leaves
            ' it empty when the exception is rethrown.
            reader = db.ExecuteSql2(sql, -1)

            ' With no matching rows HENYFINP42 stays empty and True is still returned.
            If reader.HasRows Then
                ' One insert is issued for each row returned, in reader order. There is no
                ' DISTINCT, so duplicate source rows produce duplicate inserts.
                While reader.Read()

                    ' This column list mirrors the one in H081FZS3, with H401 in place of H301. As
                    ' there, the names and values must stay in matching order.
                    sql = "insert into HENYFINP42("
                    sql &= "  NENDO"
                    sql &= " ,TCD"
                    sql &= " ,HCD"
                    ' The H4010xx block is the one that receives null in the values below.
                    sql &= " ,H401001"
                    sql &= " ,H401002"
                    sql &= " ,H401003"
                    sql &= " ,H401004"
                    sql &= " ,H401005"
                    sql &= " ,H401006"
                    sql &= " ,H401007"
                    sql &= " ,H401008"
                    sql &= " ,H401009"
                    sql &= " ,H401010"
                    sql &= " ,H401011"
                    sql &= " ,H401012"
                    sql &= " ,H401013"
                    sql &= " ,H401014"
                    sql &= " ,H401015"
                    sql &= " ,H401101"
                    sql &= " ,H401102"
                    sql &= " ,H401103"
                    sql &= " ,H401104"
                    sql &= " ,H401105"
                    sql &= " ,H401106"
                    sql &= " ,H401107"
                    sql &= " ,H401108"
                    sql &= " ,H401109"
                    sql &= " ,H401110"
                    sql &= " ,H401111"
                    sql &= " ,H401112"
                    sql &= " ,H401113"
                    sql &= " ,H401114"
                    sql &= " ,H401115"
                    sql &= " ,H401201"
                    sql &= " ,H401202"
                    sql &= " ,H401203"
                    sql &= " ,H401204"
                    sql &= " ,H401205"
                    sql &= " ,H401206"
                    sql &= " ,H401207"
                    sql &= " ,H401208"
                    sql &= " ,H401209"
                    sql &= " ,H401210"
                    sql &= " ,H401211"
                    sql &= " ,H401212"
                    sql &= " ,H401213"
                    sql &= " ,H401214"
                    sql &= " ,H401215"
                    sql &= " ,H401301"
                    sql &= " ,H401302"
                    sql &= " ,H401303"
                    sql &= " ,H401304"
                    sql &= " ,H401305"
                    sql &= " ,H401306"
                    sql &= " ,H401307"
                    sql &= " ,H401308"
                    sql &= " ,H401309"
                    sql &= " ,H401310"
                    sql &= " ,H401311"
                    sql &= " ,H401312"
                    sql &= " ,H401313"
                    sql &= " ,H401314"
                    sql &= " ,H401315"
                    sql &= " ,H401401"
                    sql &= " ,H401402"
                    sql &= " ,H401403"
                    sql &= " ,H401404"
                    sql &= " ,H401405"
                    sql &= " ,H401406"
                    sql &= " ,H401407"
                    sql &= " ,H401408"
                    sql &= " ,H401409"
                    sql &= " ,H401410"
                    sql &= " ,H401411"
                    sql &= " ,H401412"
                    sql &= " ,H401413"
                    sql &= " ,H401414"
                    sql &= " ,H401415"
                    sql &= " ,H401501"
                    sql &= " ,H401502"
                    sql &= " ,H401503"
                    sql &= " ,H401504"
                    sql &= " ,H401505"
                    sql &= " ,H401506"
                    sql &= " ,H401507"
                    sql &= " ,H401508"
                    sql &= " ,H401509"
                    sql &= " ,H401510"
                    sql &= " ,H401511"
                    sql &= " ,H401512"
                    sql &= " ,H401513"
                    sql &= " ,H401514"
                    sql &= " ,H401515"
                    ' As in H081FZS3, the list jumps from H4015xx to H4017xx, with no H4016xx
                    ' columns.
                    sql &= " ,H401701"
                    sql &= " ,H401702"
                    sql &= " ,H401703"
                    sql &= " ,H401704"
                    sql &= " ,H401705"
                    sql &= " ,H401706"
                    sql &= " ,H401707"
                    sql &= " ,H401708"
                    sql &= " ,H401709"
                    sql &= " ,H401710"
                    sql &= " ,H401711"
                    sql &= " ,H401712"
                    sql &= " ,H401713"
                    sql &= " ,H401714"
                    sql &= " ,H401715"
                    sql &= " ,H401801"
                    sql &= " ,H401802"
                    sql &= " ,H401803"
                    sql &= " ,H401804"
                    sql &= " ,H401805"
                    sql &= " ,H401806"
                    sql &= " ,H401807"
                    sql &= " ,H401808"
                    sql &= " ,H401809"
                    sql &= " ,H401810"
                    sql &= " ,H401811"
                    sql &= " ,H401812"
                    sql &= " ,H401813"
                    sql &= " ,H401814"
                    sql &= " ,H401815"
                    sql &= " ,H401901"
                    sql &= " ,H401902"
                    sql &= " ,H401903"
                    sql &= " ,H401904"
                    sql &= " ,H401905"
                    sql &= " ,H401906"
                    sql &= " ,H401907"
                    sql &= " ,H401908"
                    sql &= " ,H401909"
                    sql &= " ,H401910"
                    sql &= " ,H401911"
                    sql &= " ,H401912"
                    sql &= " ,H401913"
                    sql &= " ,H401914"
                    ' H401915 is the last column named before the list closes.
                    sql &= " ,H401915"
                    sql &= ")"
                    ' The values follow the same order: NENDO, TCD and HCD first, then the H401
                    ' values by position.
                    sql &= " values("

                    ' NENDO goes back quoted. TCD and HCD go in unquoted.
                    sql += " " + "'" + reader("tb1_NENDO") + "'"
                    ' The filter makes TCD always equal gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, so every row written in
                    ' one call shares one TCD.
                    sql &= "," & "" & reader("tb1_TCD").ToString & ""
                    ' With g選択 = 0, every row written has HCD equal to gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ. With g選択 = 1,
                    ' HCD varies over the insurers flagged SEL = 1.
                    sql &= "," & "" & reader("tb1_HCD").ToString & ""
                    ' The H4010xx block starts as null. Every later H401 block starts as 0.
                    sql &= ",null" '2 H401001
                    sql &= ",null"
                    sql &= ",null"
                    sql &= ",null"
                    sql &= ",null"
                    sql &= ",null"
                    sql &= ",null" '8
                    sql &= ",null"
                    sql &= ",null"
                    sql &= ",null" '11
                    sql &= ",null"
                    sql &= ",null"
                    sql &= ",null"
                    sql &= ",null"
                    sql &= ",null" '16
                    ' From here on the values are 0. Only their position links them to columns, so
                    ' count them when a column is added or removed.
                    sql &= ",0" '2
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0" '8
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0" '11
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0" '16
                    sql &= ",0" '2
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0" '8
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0" '11
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0" '16
                    sql &= ",0" '2
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0" '8
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0" '11
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0" '16
                    sql &= ",0" '2
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0" '8
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0" '11
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0" '16
                    sql &= ",0" '2
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0" '8
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0" '11
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0" '16
                    sql &= ",0" '2 H401701
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0" '8
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0" '11
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0" '16
                    sql &= ",0" '2
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0" '8
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0" '11
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0" '16
                    sql &= ",0" '2
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0" '8
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0" '11
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0"
                    sql &= ",0" '16 H401915
                    ' This closes the value list and ends the statement.
                    sql &= ");"

                    ' Each insert runs at once. A failure stops the loop, keeps the rows already
                    ' inserted and goes to the Catch.
                    db.ExecuteSql(sql, -1)
                End While
            End If

            ' This is reached only after every insert has run, so the method returns True or
            ' throws.
            ret = True

        Catch ex As Exception
            ' The original exception is kept as InnerException behind this prefixed message.
            Throw New Exception("H081FS4 " & ex.Message, ex)
        Finally
            ' The reader is disposed on success and on error. If the delete or the select failed,
            ' it is still Nothing and is skipped.
            If reader IsNot Nothing Then reader.Dispose()
        End Try

        ' The Finally has already disposed the reader by the time this runs.
        Return ret
    End Function
End Class
