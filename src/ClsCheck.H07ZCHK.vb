' Builds one SELECT that joins HENY08003A with HENY08001A on year, prefecture code and insurer
' code, runs it through dbj.ExecuteSql2, and turns every joined row into one new column of the
' shared two-dimensional array HJERRW, counted by the shared OUTCNT. Each row's 30 items, 15 from
' tb1 and 15 from tb2, each fill four cells spaced 80 apart: an error code, the item content, an
' empty row position and a ○/△ condition mark. The filter values, OUTCNT and HJERRW come from
' outside the method and must be set before the call. New rows go after whatever OUTCNT already
' counts, so repeated calls add to earlier results.
Imports System.Data.Odbc

Partial Public Class ClsCheck

    ''' <summary>
    ''' 厚生年金保険スキームファイル　運営費負担金チェック（ZZZ.1個所／型レコード（続紙））
    ''' </summary>
    Public Function H07ZCHK(ByVal g選択 As Integer) As Boolean

        ' Declared outside the Try and set to Nothing so the Finally block can test it whether or
        ' not ExecuteSql2 ever returned a reader.
        Dim R As OdbcDataReader = Nothing
        ' The query text is built up piece by piece, and the filter values are spliced in as
        ' literal text at the end.
        Dim SQL As String = ""

        ' Column order in the select list does not matter to the reading code, which looks every
        ' value up by its alias rather than by its position.
        SQL = "SELECT "
        ' Key columns are taken from tb1 only, since the join makes tb2's year, prefecture and
        ' insurer equal to these.
        SQL += " tb1.NENDO As tb1_NENDO"
        SQL += ", tb1.TUKI As tb1_TUKI"
        SQL += ", tb1.TCD As tb1_TCD"
        SQL += ", tb1.HCD As tb1_HCD"
        ' From here tb1 gives 15 items numbered 001 to 015, each as four columns: H2040nn holds
        ' the content that is copied into the result, while H2044nn, H2048nn and H2049nn are only
        ' compared against zero to choose the condition mark.
        SQL += ", tb1.H204001 As tb1_H204001"
        SQL += ", tb1.H204401 As tb1_H204401"
        SQL += ", tb1.H204801 As tb1_H204801"
        SQL += ", tb1.H204901 As tb1_H204901"
        SQL += ", tb1.H204002 As tb1_H204002"
        SQL += ", tb1.H204402 As tb1_H204402"
        SQL += ", tb1.H204802 As tb1_H204802"
        SQL += ", tb1.H204902 As tb1_H204902"
        SQL += ", tb1.H204003 As tb1_H204003"
        SQL += ", tb1.H204403 As tb1_H204403"
        SQL += ", tb1.H204803 As tb1_H204803"
        SQL += ", tb1.H204903 As tb1_H204903"
        SQL += ", tb1.H204004 As tb1_H204004"
        SQL += ", tb1.H204404 As tb1_H204404"
        SQL += ", tb1.H204804 As tb1_H204804"
        SQL += ", tb1.H204904 As tb1_H204904"
        SQL += ", tb1.H204005 As tb1_H204005"
        SQL += ", tb1.H204405 As tb1_H204405"
        SQL += ", tb1.H204805 As tb1_H204805"
        SQL += ", tb1.H204905 As tb1_H204905"
        SQL += ", tb1.H204006 As tb1_H204006"
        SQL += ", tb1.H204406 As tb1_H204406"
        SQL += ", tb1.H204806 As tb1_H204806"
        SQL += ", tb1.H204906 As tb1_H204906"
        SQL += ", tb1.H204007 As tb1_H204007"
        SQL += ", tb1.H204407 As tb1_H204407"
        SQL += ", tb1.H204807 As tb1_H204807"
        SQL += ", tb1.H204907 As tb1_H204907"
        SQL += ", tb1.H204008 As tb1_H204008"
        SQL += ", tb1.H204408 As tb1_H204408"
        SQL += ", tb1.H204808 As tb1_H204808"
        SQL += ", tb1.H204908 As tb1_H204908"
        SQL += ", tb1.H204009 As tb1_H204009"
        SQL += ", tb1.H204409 As tb1_H204409"
        SQL += ", tb1.H204809 As tb1_H204809"
        SQL += ", tb1.H204909 As tb1_H204909"
        SQL += ", tb1.H204010 As tb1_H204010"
        SQL += ", tb1.H204410 As tb1_H204410"
        SQL += ", tb1.H204810 As tb1_H204810"
        SQL += ", tb1.H204910 As tb1_H204910"
        SQL += ", tb1.H204011 As tb1_H204011"
        SQL += ", tb1.H204411 As tb1_H204411"
        SQL += ", tb1.H204811 As tb1_H204811"
        SQL += ", tb1.H204911 As tb1_H204911"
        SQL += ", tb1.H204012 As tb1_H204012"
        SQL += ", tb1.H204412 As tb1_H204412"
        SQL += ", tb1.H204812 As tb1_H204812"
        SQL += ", tb1.H204912 As tb1_H204912"
        SQL += ", tb1.H204013 As tb1_H204013"
        SQL += ", tb1.H204413 As tb1_H204413"
        SQL += ", tb1.H204813 As tb1_H204813"
        SQL += ", tb1.H204913 As tb1_H204913"
        SQL += ", tb1.H204014 As tb1_H204014"
        SQL += ", tb1.H204414 As tb1_H204414"
        SQL += ", tb1.H204814 As tb1_H204814"
        SQL += ", tb1.H204914 As tb1_H204914"
        ' Item 015 is the last tb1 group; in the loop its four columns land in cells 20, 100, 180
        ' and 260.
        SQL += ", tb1.H204015 As tb1_H204015"
        SQL += ", tb1.H204415 As tb1_H204415"
        SQL += ", tb1.H204815 As tb1_H204815"
        SQL += ", tb1.H204915 As tb1_H204915"
        ' tb2 repeats the same four-column pattern with the H104 prefix for items 001 to 015; the
        ' tb2_ alias prefix keeps its names apart from tb1's in the reader.
        SQL += ", tb2.H104001 As tb2_H104001"
        SQL += ", tb2.H104401 As tb2_H104401"
        SQL += ", tb2.H104801 As tb2_H104801"
        SQL += ", tb2.H104901 As tb2_H104901"
        SQL += ", tb2.H104002 As tb2_H104002"
        SQL += ", tb2.H104402 As tb2_H104402"
        SQL += ", tb2.H104802 As tb2_H104802"
        SQL += ", tb2.H104902 As tb2_H104902"
        SQL += ", tb2.H104003 As tb2_H104003"
        SQL += ", tb2.H104403 As tb2_H104403"
        SQL += ", tb2.H104803 As tb2_H104803"
        SQL += ", tb2.H104903 As tb2_H104903"
        SQL += ", tb2.H104004 As tb2_H104004"
        SQL += ", tb2.H104404 As tb2_H104404"
        SQL += ", tb2.H104804 As tb2_H104804"
        SQL += ", tb2.H104904 As tb2_H104904"
        SQL += ", tb2.H104005 As tb2_H104005"
        SQL += ", tb2.H104405 As tb2_H104405"
        SQL += ", tb2.H104805 As tb2_H104805"
        SQL += ", tb2.H104905 As tb2_H104905"
        SQL += ", tb2.H104006 As tb2_H104006"
        SQL += ", tb2.H104406 As tb2_H104406"
        SQL += ", tb2.H104806 As tb2_H104806"
        SQL += ", tb2.H104906 As tb2_H104906"
        SQL += ", tb2.H104007 As tb2_H104007"
        SQL += ", tb2.H104407 As tb2_H104407"
        SQL += ", tb2.H104807 As tb2_H104807"
        SQL += ", tb2.H104907 As tb2_H104907"
        SQL += ", tb2.H104008 As tb2_H104008"
        SQL += ", tb2.H104408 As tb2_H104408"
        SQL += ", tb2.H104808 As tb2_H104808"
        SQL += ", tb2.H104908 As tb2_H104908"
        SQL += ", tb2.H104009 As tb2_H104009"
        SQL += ", tb2.H104409 As tb2_H104409"
        SQL += ", tb2.H104809 As tb2_H104809"
        SQL += ", tb2.H104909 As tb2_H104909"
        SQL += ", tb2.H104010 As tb2_H104010"
        SQL += ", tb2.H104410 As tb2_H104410"
        SQL += ", tb2.H104810 As tb2_H104810"
        SQL += ", tb2.H104910 As tb2_H104910"
        SQL += ", tb2.H104011 As tb2_H104011"
        SQL += ", tb2.H104411 As tb2_H104411"
        SQL += ", tb2.H104811 As tb2_H104811"
        SQL += ", tb2.H104911 As tb2_H104911"
        SQL += ", tb2.H104012 As tb2_H104012"
        SQL += ", tb2.H104412 As tb2_H104412"
        SQL += ", tb2.H104812 As tb2_H104812"
        SQL += ", tb2.H104912 As tb2_H104912"
        SQL += ", tb2.H104013 As tb2_H104013"
        SQL += ", tb2.H104413 As tb2_H104413"
        SQL += ", tb2.H104813 As tb2_H104813"
        SQL += ", tb2.H104913 As tb2_H104913"
        SQL += ", tb2.H104014 As tb2_H104014"
        SQL += ", tb2.H104414 As tb2_H104414"
        SQL += ", tb2.H104814 As tb2_H104814"
        SQL += ", tb2.H104914 As tb2_H104914"
        ' Item 015 of tb2 fills cells 35, 115, 195 and 275, the highest cell index this method
        ' writes in each row.
        SQL += ", tb2.H104015 As tb2_H104015"
        SQL += ", tb2.H104415 As tb2_H104415"
        SQL += ", tb2.H104815 As tb2_H104815"
        SQL += ", tb2.H104915 As tb2_H104915"
        ' tb1 is HENY08003A and carries the filter; tb2 is HENY08001A and supplies the second set
        ' of 15 items.
        SQL += " FROM HENY08003A As tb1 "
        ' Inner join: a tb1 row with no tb2 row of the same year, prefecture and insurer produces
        ' no output at all, and several matching tb2 rows would each produce a separate output
        ' column.
        SQL += " INNER JOIN HENY08001A As tb2 On tb1.NENDO =  tb2.NENDO AND tb1.TCD =  tb2.TCD AND tb1.HCD =  tb2.HCD"
        ' The year is quoted as a string literal while the prefecture number is appended unquoted
        ' as a number; for a prefecture number of 13 the text reads tb1.TCD=13.
        SQL += " where tb1.NENDO='" & gﾈﾝﾄﾞ & "' AND tb1.TCD=" & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString
        ' g選択 is pasted in as a literal digit, so the database evaluates 0=0 or 1=1; because AND
        ' binds tighter than OR, selection 0 keeps only the insurer number in gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ,
        ' selection 1 keeps every insurer whose SEL in 保険者マスタ is 1, and any other value matches
        ' neither branch and returns no rows. In every case HCD must also lie between 1 and 299,
        ' as 001 is read as the number 1. The subquery is compared as a single value for each TCD
        ' and HCD pair.
        SQL += " AND ((tb1.HCD=" & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & " AND " & g選択 & "=0 OR (select SEL from 保険者マスタ where TCD=tb1.TCD AND HCD=tb1.HCD)=1 AND " & g選択 & "=1)) AND tb1.HCD between 001 AND 299 "

        ' The result starts False and becomes True only after the Try block completes; any failure
        ' inside it is rethrown from the Catch, so a caller receives either True or an exception.
        H07ZCHK = False

        ' Everything that touches the database or HJERRW sits inside this Try so that errors are
        ' tagged with the method name and the reader is still released.
        Try

            ' ExecuteSql2 returns an open OdbcDataReader over the joined rows; it stays open
            ' through the whole loop and is released after it.
            R = dbj.ExecuteSql2(SQL)

            ' With no matching rows nothing is appended, OUTCNT and HJERRW keep their previous
            ' contents, and the function still returns True.
            If R.HasRows = True Then

                ' Each joined row is read once and becomes exactly one new output column, whether
                ' or not any of its item contents is non-empty.
                Do While R.Read

                    ' CDate puts the year value through a date conversion; a value that cannot be
                    ' converted raises an exception here, before OUTCNT is incremented, and ends
                    ' the whole call through the Catch, leaving rows already appended in HJERRW.
                    Dim nendo As Date = CDate(R("tb1_NENDO"))

                    'エラーカウント
                    OUTCNT += 1
                    '配列拡張
                    ReDim Preserve HJERRW(400, OUTCNT)
                    ' OUTCNT was incremented and the array widened just above, so this writes into
                    ' the new last column; ReDim Preserve may change only the last dimension,
                    ' which is why the first dimension stays at 400, indices 0 to 400, on every
                    ' resize. Cell 0 receives the year value as read, not the converted date.
                    HJERRW(0, OUTCNT) = R("tb1_NENDO")
                    ' TUKI may be NULL in the database; this check stores an empty string in cell
                    ' 1 instead of DBNull.
                    If IsDBNull(R("tb1_TUKI")) = False Then
                        HJERRW(1, OUTCNT) = R("tb1_TUKI")
                    Else
                        HJERRW(1, OUTCNT) = ""
                    End If
                    ' In the block below, tb1 item k (1 to 15) fills cell 5+k with an error code
                    ' when its H2040nn content is non-empty, 85+k with the content, 165+k with an
                    ' empty row position and 245+k with the mark; tb2 item k uses 20+k, 100+k,
                    ' 180+k and 260+k. So tb1 item 1 uses cells 6, 86, 166 and 246 with EH07516.
                    ' The mark is ○ when any of the item's three other columns is non-zero, for
                    ' example 0, 5 and 0, and △ only when all three are zero.
                    HJERRW(2, OUTCNT) = R("tb1_TCD")
                    '保険者番号
                    HJERRW(3, OUTCNT) = R("tb1_HCD")
                    '資格取得者台帳番号
                    HJERRW(4, OUTCNT) = "21"
                    '帳票名
                    HJERRW(5, OUTCNT) = "様式第７－Ａ（続紙）"
                    '-------------------------------------------------------------------
                    '帳票項目1
                    '-------------------------------------------------------------------
                    HJERRW(6, OUTCNT) = If(R("tb1_H204001") = "", "", "EH07516")
                    '帳票項目2（エラー項目の内容）
                    HJERRW(86, OUTCNT) = R("tb1_H204001")
                    'エラー行位置
                    HJERRW(166, OUTCNT) = ""
                    '処理条件
                    HJERRW(246, OUTCNT) = If(R("tb1_H204401") <> 0 Or R("tb1_H204801") <> 0 Or R("tb1_H204901") <> 0, "○", "△")
                    '-------------------------------------------------------------------
                    '帳票項目1
                    '-------------------------------------------------------------------
                    HJERRW(7, OUTCNT) = If(R("tb1_H204002") = "", "", "EH07517")
                    '帳票項目2（エラー項目の内容）
                    HJERRW(87, OUTCNT) = R("tb1_H204002")
                    'エラー行位置
                    HJERRW(167, OUTCNT) = ""
                    '処理条件
                    HJERRW(247, OUTCNT) = If(R("tb1_H204402") <> 0 Or R("tb1_H204802") <> 0 Or R("tb1_H204902") <> 0, "○", "△")
                    '-------------------------------------------------------------------
                    '帳票項目1
                    '-------------------------------------------------------------------
                    HJERRW(8, OUTCNT) = If(R("tb1_H204003") = "", "", "EH07518")
                    '帳票項目2（エラー項目の内容）
                    HJERRW(88, OUTCNT) = R("tb1_H204003")
                    'エラー行位置
                    HJERRW(168, OUTCNT) = ""
                    '処理条件
                    HJERRW(248, OUTCNT) = If(R("tb1_H204403") <> 0 Or R("tb1_H204803") <> 0 Or R("tb1_H204903") <> 0, "○", "△")
                    '-------------------------------------------------------------------
                    '帳票項目1
                    '-------------------------------------------------------------------
                    HJERRW(9, OUTCNT) = If(R("tb1_H204004") = "", "", "EH07519")
                    '帳票項目2（エラー項目の内容）
                    HJERRW(89, OUTCNT) = R("tb1_H204004")
                    'エラー行位置
                    HJERRW(169, OUTCNT) = ""
                    '処理条件
                    HJERRW(249, OUTCNT) = If(R("tb1_H204404") <> 0 Or R("tb1_H204804") <> 0 Or R("tb1_H204904") <> 0, "○", "△")
                    '-------------------------------------------------------------------
                    '帳票項目1
                    '-------------------------------------------------------------------
                    HJERRW(10, OUTCNT) = If(R("tb1_H204005") = "", "", "EH07520")
                    '帳票項目2（エラー項目の内容）
                    HJERRW(90, OUTCNT) = R("tb1_H204005")
                    'エラー行位置
                    HJERRW(170, OUTCNT) = ""
                    '処理条件
                    HJERRW(250, OUTCNT) = If(R("tb1_H204405") <> 0 Or R("tb1_H204805") <> 0 Or R("tb1_H204905") <> 0, "○", "△")
                    '-------------------------------------------------------------------
                    '帳票項目1
                    '-------------------------------------------------------------------
                    HJERRW(11, OUTCNT) = If(R("tb1_H204006") = "", "", "EH07521")
                    '帳票項目2（エラー項目の内容）
                    HJERRW(91, OUTCNT) = R("tb1_H204006")
                    'エラー行位置
                    HJERRW(171, OUTCNT) = ""
                    '処理条件
                    HJERRW(251, OUTCNT) = If(R("tb1_H204406") <> 0 Or R("tb1_H204806") <> 0 Or R("tb1_H204906") <> 0, "○", "△")
                    '-------------------------------------------------------------------
                    '帳票項目1
                    '-------------------------------------------------------------------
                    HJERRW(12, OUTCNT) = If(R("tb1_H204007") = "", "", "EH07522")
                    '帳票項目2（エラー項目の内容）
                    HJERRW(92, OUTCNT) = R("tb1_H204007")
                    'エラー行位置
                    HJERRW(172, OUTCNT) = ""
                    '処理条件
                    HJERRW(252, OUTCNT) = If(R("tb1_H204407") <> 0 Or R("tb1_H204807") <> 0 Or R("tb1_H204907") <> 0, "○", "△")
                    '-------------------------------------------------------------------
                    '帳票項目1
                    '-------------------------------------------------------------------
                    HJERRW(13, OUTCNT) = If(R("tb1_H204008") = "", "", "EH07523")
                    '帳票項目2（エラー項目の内容）
                    HJERRW(93, OUTCNT) = R("tb1_H204008")
                    'エラー行位置
                    HJERRW(173, OUTCNT) = ""
                    '処理条件
                    HJERRW(253, OUTCNT) = If(R("tb1_H204408") <> 0 Or R("tb1_H204808") <> 0 Or R("tb1_H204908") <> 0, "○", "△")
                    '-------------------------------------------------------------------
                    '帳票項目1
                    '-------------------------------------------------------------------
                    HJERRW(14, OUTCNT) = If(R("tb1_H204009") = "", "", "EH07524")
                    '帳票項目2（エラー項目の内容）
                    HJERRW(94, OUTCNT) = R("tb1_H204009")
                    'エラー行位置
                    HJERRW(174, OUTCNT) = ""
                    '処理条件
                    HJERRW(254, OUTCNT) = If(R("tb1_H204409") <> 0 Or R("tb1_H204809") <> 0 Or R("tb1_H204909") <> 0, "○", "△")
                    '-------------------------------------------------------------------
                    '帳票項目1
                    '-------------------------------------------------------------------
                    HJERRW(15, OUTCNT) = If(R("tb1_H204010") = "", "", "EH07525")
                    '帳票項目2（エラー項目の内容）
                    HJERRW(95, OUTCNT) = R("tb1_H204010")
                    'エラー行位置
                    HJERRW(175, OUTCNT) = ""
                    '処理条件
                    HJERRW(255, OUTCNT) = If(R("tb1_H204410") <> 0 Or R("tb1_H204810") <> 0 Or R("tb1_H204910") <> 0, "○", "△")
                    '-------------------------------------------------------------------
                    '帳票項目1
                    '-------------------------------------------------------------------
                    HJERRW(16, OUTCNT) = If(R("tb1_H204011") = "", "", "EH07526")
                    '帳票項目2（エラー項目の内容）
                    HJERRW(96, OUTCNT) = R("tb1_H204011")
                    'エラー行位置
                    HJERRW(176, OUTCNT) = ""
                    '処理条件
                    HJERRW(256, OUTCNT) = If(R("tb1_H204411") <> 0 Or R("tb1_H204811") <> 0 Or R("tb1_H204911") <> 0, "○", "△")
                    '-------------------------------------------------------------------
                    '帳票項目1
                    '-------------------------------------------------------------------
                    HJERRW(17, OUTCNT) = If(R("tb1_H204012") = "", "", "EH07527")
                    '帳票項目2（エラー項目の内容）
                    HJERRW(97, OUTCNT) = R("tb1_H204012")
                    'エラー行位置
                    HJERRW(177, OUTCNT) = ""
                    '処理条件
                    HJERRW(257, OUTCNT) = If(R("tb1_H204412") <> 0 Or R("tb1_H204812") <> 0 Or R("tb1_H204912") <> 0, "○", "△")
                    '-------------------------------------------------------------------
                    '帳票項目1
                    '-------------------------------------------------------------------
                    HJERRW(18, OUTCNT) = If(R("tb1_H204013") = "", "", "EH07528")
                    '帳票項目2（エラー項目の内容）
                    HJERRW(98, OUTCNT) = R("tb1_H204013")
                    'エラー行位置
                    HJERRW(178, OUTCNT) = ""
                    '処理条件
                    HJERRW(258, OUTCNT) = If(R("tb1_H204413") <> 0 Or R("tb1_H204813") <> 0 Or R("tb1_H204913") <> 0, "○", "△")
                    '-------------------------------------------------------------------
                    '帳票項目1
                    '-------------------------------------------------------------------
                    HJERRW(19, OUTCNT) = If(R("tb1_H204014") = "", "", "EH07529")
                    '帳票項目2（エラー項目の内容）
                    HJERRW(99, OUTCNT) = R("tb1_H204014")
                    'エラー行位置
                    HJERRW(179, OUTCNT) = ""
                    '処理条件
                    HJERRW(259, OUTCNT) = If(R("tb1_H204414") <> 0 Or R("tb1_H204814") <> 0 Or R("tb1_H204914") <> 0, "○", "△")
                    '-------------------------------------------------------------------
                    '帳票項目1
                    '-------------------------------------------------------------------
                    HJERRW(20, OUTCNT) = If(R("tb1_H204015") = "", "", "EH07530")
                    '帳票項目2（エラー項目の内容）
                    HJERRW(100, OUTCNT) = R("tb1_H204015")
                    'エラー行位置
                    HJERRW(180, OUTCNT) = ""
                    '処理条件
                    HJERRW(260, OUTCNT) = If(R("tb1_H204415") <> 0 Or R("tb1_H204815") <> 0 Or R("tb1_H204915") <> 0, "○", "△")
                    '-------------------------------------------------------------------
                    '帳票項目1
                    '-------------------------------------------------------------------
                    HJERRW(21, OUTCNT) = If(R("tb2_H104001") = "", "", "EH07501")
                    '帳票項目2（エラー項目の内容）
                    HJERRW(101, OUTCNT) = R("tb2_H104001")
                    'エラー行位置
                    HJERRW(181, OUTCNT) = ""
                    '処理条件
                    HJERRW(261, OUTCNT) = If(R("tb2_H104401") <> 0 Or R("tb2_H104801") <> 0 Or R("tb2_H104901") <> 0, "○", "△")
                    '-------------------------------------------------------------------
                    '帳票項目1
                    '-------------------------------------------------------------------
                    HJERRW(22, OUTCNT) = If(R("tb2_H104002") = "", "", "EH07502")
                    '帳票項目2（エラー項目の内容）
                    HJERRW(102, OUTCNT) = R("tb2_H104002")
                    'エラー行位置
                    HJERRW(182, OUTCNT) = ""
                    '処理条件
                    HJERRW(262, OUTCNT) = If(R("tb2_H104402") <> 0 Or R("tb2_H104802") <> 0 Or R("tb2_H104902") <> 0, "○", "△")
                    '-------------------------------------------------------------------
                    '帳票項目1
                    '-------------------------------------------------------------------
                    HJERRW(23, OUTCNT) = If(R("tb2_H104003") = "", "", "EH07503")
                    '帳票項目2（エラー項目の内容）
                    HJERRW(103, OUTCNT) = R("tb2_H104003")
                    'エラー行位置
                    HJERRW(183, OUTCNT) = ""
                    '処理条件
                    HJERRW(263, OUTCNT) = If(R("tb2_H104403") <> 0 Or R("tb2_H104803") <> 0 Or R("tb2_H104903") <> 0, "○", "△")
                    '-------------------------------------------------------------------
                    '帳票項目1
                    '-------------------------------------------------------------------
                    HJERRW(24, OUTCNT) = If(R("tb2_H104004") = "", "", "EH07504")
                    '帳票項目2（エラー項目の内容）
                    HJERRW(104, OUTCNT) = R("tb2_H104004")
                    'エラー行位置
                    HJERRW(184, OUTCNT) = ""
                    '処理条件
                    HJERRW(264, OUTCNT) = If(R("tb2_H104404") <> 0 Or R("tb2_H104804") <> 0 Or R("tb2_H104904") <> 0, "○", "△")
                    '-------------------------------------------------------------------
                    '帳票項目1
                    '-------------------------------------------------------------------
                    HJERRW(25, OUTCNT) = If(R("tb2_H104005") = "", "", "EH07505")
                    '帳票項目2（エラー項目の内容）
                    HJERRW(105, OUTCNT) = R("tb2_H104005")
                    'エラー行位置
                    HJERRW(185, OUTCNT) = ""
                    '処理条件
                    HJERRW(265, OUTCNT) = If(R("tb2_H104405") <> 0 Or R("tb2_H104805") <> 0 Or R("tb2_H104905") <> 0, "○", "△")
                    '-------------------------------------------------------------------
                    '帳票項目1
                    '-------------------------------------------------------------------
                    HJERRW(26, OUTCNT) = If(R("tb2_H104006") = "", "", "EH07506")
                    '帳票項目2（エラー項目の内容）
                    HJERRW(106, OUTCNT) = R("tb2_H104006")
                    'エラー行位置
                    HJERRW(186, OUTCNT) = ""
                    '処理条件
                    HJERRW(266, OUTCNT) = If(R("tb2_H104406") <> 0 Or R("tb2_H104806") <> 0 Or R("tb2_H104906") <> 0, "○", "△")
                    '-------------------------------------------------------------------
                    '帳票項目1
                    '-------------------------------------------------------------------
                    HJERRW(27, OUTCNT) = If(R("tb2_H104007") = "", "", "EH07507")
                    '帳票項目2（エラー項目の内容）
                    HJERRW(107, OUTCNT) = R("tb2_H104007")
                    'エラー行位置
                    HJERRW(187, OUTCNT) = ""
                    '処理条件
                    HJERRW(267, OUTCNT) = If(R("tb2_H104407") <> 0 Or R("tb2_H104807") <> 0 Or R("tb2_H104907") <> 0, "○", "△")
                    '-------------------------------------------------------------------
                    '帳票項目1
                    '-------------------------------------------------------------------
                    HJERRW(28, OUTCNT) = If(R("tb2_H104008") = "", "", "EH07508")
                    '帳票項目2（エラー項目の内容）
                    HJERRW(108, OUTCNT) = R("tb2_H104008")
                    'エラー行位置
                    HJERRW(188, OUTCNT) = ""
                    '処理条件
                    HJERRW(268, OUTCNT) = If(R("tb2_H104408") <> 0 Or R("tb2_H104808") <> 0 Or R("tb2_H104908") <> 0, "○", "△")
                    '-------------------------------------------------------------------
                    '帳票項目1
                    '-------------------------------------------------------------------
                    HJERRW(29, OUTCNT) = If(R("tb2_H104009") = "", "", "EH07509")
                    '帳票項目2（エラー項目の内容）
                    HJERRW(109, OUTCNT) = R("tb2_H104009")
                    'エラー行位置
                    HJERRW(189, OUTCNT) = ""
                    '処理条件
                    HJERRW(269, OUTCNT) = If(R("tb2_H104409") <> 0 Or R("tb2_H104809") <> 0 Or R("tb2_H104909") <> 0, "○", "△")
                    '-------------------------------------------------------------------
                    '帳票項目1
                    '-------------------------------------------------------------------
                    HJERRW(30, OUTCNT) = If(R("tb2_H104010") = "", "", "EH07510")
                    '帳票項目2（エラー項目の内容）
                    HJERRW(110, OUTCNT) = R("tb2_H104010")
                    'エラー行位置
                    HJERRW(190, OUTCNT) = ""
                    '処理条件
                    HJERRW(270, OUTCNT) = If(R("tb2_H104410") <> 0 Or R("tb2_H104810") <> 0 Or R("tb2_H104910") <> 0, "○", "△")
                    '-------------------------------------------------------------------
                    '帳票項目1
                    '-------------------------------------------------------------------
                    HJERRW(31, OUTCNT) = If(R("tb2_H104011") = "", "", "EH07511")
                    '帳票項目2（エラー項目の内容）
                    HJERRW(111, OUTCNT) = R("tb2_H104011")
                    'エラー行位置
                    HJERRW(191, OUTCNT) = ""
                    '処理条件
                    HJERRW(271, OUTCNT) = If(R("tb2_H104411") <> 0 Or R("tb2_H104811") <> 0 Or R("tb2_H104911") <> 0, "○", "△")
                    '-------------------------------------------------------------------
                    '帳票項目1
                    '-------------------------------------------------------------------
                    HJERRW(32, OUTCNT) = If(R("tb2_H104012") = "", "", "EH07512")
                    '帳票項目2（エラー項目の内容）
                    HJERRW(112, OUTCNT) = R("tb2_H104012")
                    'エラー行位置
                    HJERRW(192, OUTCNT) = ""
                    '処理条件
                    HJERRW(272, OUTCNT) = If(R("tb2_H104412") <> 0 Or R("tb2_H104812") <> 0 Or R("tb2_H104912") <> 0, "○", "△")
                    '-------------------------------------------------------------------
                    '帳票項目1
                    '-------------------------------------------------------------------
                    HJERRW(33, OUTCNT) = If(R("tb2_H104013") = "", "", "EH07513")
                    '帳票項目2（エラー項目の内容）
                    HJERRW(113, OUTCNT) = R("tb2_H104013")
                    'エラー行位置
                    HJERRW(193, OUTCNT) = ""
                    '処理条件
                    HJERRW(273, OUTCNT) = If(R("tb2_H104413") <> 0 Or R("tb2_H104813") <> 0 Or R("tb2_H104913") <> 0, "○", "△")
                    '-------------------------------------------------------------------
                    '帳票項目1
                    '-------------------------------------------------------------------
                    HJERRW(34, OUTCNT) = If(R("tb2_H104014") = "", "", "EH07514")
                    '帳票項目2（エラー項目の内容）
                    HJERRW(114, OUTCNT) = R("tb2_H104014")
                    'エラー行位置
                    HJERRW(194, OUTCNT) = ""
                    '処理条件
                    HJERRW(274, OUTCNT) = If(R("tb2_H104414") <> 0 Or R("tb2_H104814") <> 0 Or R("tb2_H104914") <> 0, "○", "△")
                    '-------------------------------------------------------------------
                    '帳票項目1
                    '-------------------------------------------------------------------
                    HJERRW(35, OUTCNT) = If(R("tb2_H104015") = "", "", "EH07515")
                    '帳票項目2（エラー項目の内容）
                    HJERRW(115, OUTCNT) = R("tb2_H104015")
                    'エラー行位置
                    HJERRW(195, OUTCNT) = ""
                    '処理条件
                    HJERRW(275, OUTCNT) = If(R("tb2_H104415") <> 0 Or R("tb2_H104815") <> 0 Or R("tb2_H104915") <> 0, "○", "△")

                Loop

            End If

            ' The reader is closed as soon as the loop ends, before the function reports success.
            R.Dispose()
            ' With R cleared, the Finally check below finds Nothing and does not dispose the
            ' reader a second time.
            R = Nothing

        Catch ex As Exception
            ' The new exception puts the method name in front of the message and keeps the
            ' original as InnerException, so callers can tell which check failed and still see the
            ' database or conversion error.
            Throw New Exception("H07ZCHK " & ex.Message, ex)
        Finally
            ' R is non-Nothing here only when an exception interrupted the Try after ExecuteSql2
            ' returned, for example a failed conversion inside the loop; the reader is then
            ' released before the rethrown exception leaves the method.
            If Not R Is Nothing Then
                R.Dispose()
            End If
        End Try

        ' Reached only when the Try block finished without an exception, since the Catch always
        ' throws.
        H07ZCHK = True

    End Function

End Class
