Imports System.Web.UI
Imports System.Web.UI.WebControls

Partial Public Class H0701画
    Inherits System.Web.UI.Page

    '------------------------------------------------------------------------------------------
    '　処理名　：画面チェック処理
    '　戻り値　：チェック結果(True:OK、False:NG)
    '------------------------------------------------------------------------------------------
    Private Function Gamen_Check() As Boolean

        ' iCnt counts entry errors found by the checks. The error branch below runs only when iCnt
        ' is non-zero. When it stays 0, the function goes straight to returning True.
        Dim iCnt As Integer ' カウンタ　
        ' oControl names the text box that should get focus when the check fails, so the user
        ' lands on the field to correct after closing the alert.
        Dim oControl As TextBox = Nothing

        iCnt = 0

        ' Entry errors go through JMsgBox and return False, which stops 登録ボタン_Click before any
        ' connection is opened.
        If iCnt <> 0 Then
            ' JMsgBox registers its alert under the fixed key Mess1, so this message is the only
            ' alert the page shows for the request. A second JMsgBox call in the same postback
            ' would be dropped.
            Call JMsgBox("データチェック", "入力内容を確認して下さい。")
            oControl.Focus()
            ' Returning False makes 登録ボタン_Click exit before it copies gupdchk. The tokens stay as
            ' they were, so the user can correct the input and save again.
            Gamen_Check = False
            Exit Function
        End If

        ' 正常終了
        Gamen_Check = True

    End Function
    '------------------------------------------------------------------------------------------
    '　処理名　：データ追加・更新用SQL文設定処理(ヘッダ部)
    '　戻り値　：追加・更新用SQL文
    '　備考    ：追加内容(登録者項目)
    '------------------------------------------------------------------------------------------
    Private Function Sql_Update_Set_01() As String

        ' The statement is built by plain concatenation, one column assignment per line. The first
        ' pair has no leading comma and every later pair starts with one, so a new column added
        ' anywhere after the first needs a leading comma.
        Dim sUpdSQL As String   'SQL文
        ' HENY08011 receives blocks 1 and 2, the H1 and H2 columns. Each of these blocks has six
        ' header columns, rows 01 to 09 and six closing columns. Sql_Update_Set_02 writes blocks 3
        ' and 4 and the 191 columns to HENY08012.
        sUpdSQL = "UPDATE HENY08011 SET "

        ' Decimal.Parse throws on empty or non-numeric text, so every numeric box must hold a
        ' number before this runs. Parse and ToString both use the current culture, so the text
        ' must be written in that culture's number format.
        sUpdSQL = sUpdSQL & " H1021 =  " & Decimal.Parse(H1021.Text).ToString()
        ' Decimal keeps the scale of the parsed text, so trailing zeros reach the SQL unchanged.
        ' For example, "12.50" is parsed and written back as 12.50, not 12.5.
        sUpdSQL = sUpdSQL & ",H1022 =  " & Decimal.Parse(H1022.Text).ToString()
        sUpdSQL = sUpdSQL & ",H1023 =  " & Decimal.Parse(H1023.Text).ToString()
        sUpdSQL = sUpdSQL & ",H1031 =  " & Decimal.Parse(H1031.Text).ToString()
        sUpdSQL = sUpdSQL & ",H1032 =  " & Decimal.Parse(H1032.Text).ToString()
        ' The three 02x and three 03x columns are the only values of the block that come before
        ' row 01.
        sUpdSQL = sUpdSQL & ",H1033 =  " & Decimal.Parse(H1033.Text).ToString()

        ' In each row the 0nn column is text. It is quoted and passed through cm.SanitizeSQL. The
        ' other five columns of the row are written as bare numeric literals.
        sUpdSQL = sUpdSQL & ",H104001 = '" & cm.SanitizeSQL(H104001.Text) & "'"
        ' Decimal.Parse with no style argument accepts group separators and a leading sign. In a
        ' culture with comma grouping, "1,234.5" becomes 1234.5 and the SQL gets 1234.5. "-3"
        ' gives -3, and text with letters throws before any SQL exists.
        sUpdSQL = sUpdSQL & ",H104101 =  " & Decimal.Parse(H104101.Text).ToString()
        sUpdSQL = sUpdSQL & ",H104201 =  " & Decimal.Parse(H104201.Text).ToString()
        sUpdSQL = sUpdSQL & ",H104301 =  " & Decimal.Parse(H104301.Text).ToString()
        sUpdSQL = sUpdSQL & ",H104601 =  " & Decimal.Parse(H104601.Text).ToString()
        sUpdSQL = sUpdSQL & ",H104701 =  " & Decimal.Parse(H104701.Text).ToString()
        ' Row 02 starts here. In each row column the last two digits are the row number, 01 to 09,
        ' and the digits before them pick the column. For example, H104202 is column 2 of row 02
        ' in block 1.
        sUpdSQL = sUpdSQL & ",H104002 = '" & cm.SanitizeSQL(H104002.Text) & "'"
        sUpdSQL = sUpdSQL & ",H104102 =  " & Decimal.Parse(H104102.Text).ToString()
        sUpdSQL = sUpdSQL & ",H104202 =  " & Decimal.Parse(H104202.Text).ToString()
        sUpdSQL = sUpdSQL & ",H104302 =  " & Decimal.Parse(H104302.Text).ToString()
        sUpdSQL = sUpdSQL & ",H104602 =  " & Decimal.Parse(H104602.Text).ToString()
        sUpdSQL = sUpdSQL & ",H104702 =  " & Decimal.Parse(H104702.Text).ToString()
        ' The order of the SET pairs does not change the result, because each pair names its
        ' column. The lines follow row order only to make them easy to read.
        sUpdSQL = sUpdSQL & ",H104003 = '" & cm.SanitizeSQL(H104003.Text) & "'"
        sUpdSQL = sUpdSQL & ",H104103 =  " & Decimal.Parse(H104103.Text).ToString()
        sUpdSQL = sUpdSQL & ",H104203 =  " & Decimal.Parse(H104203.Text).ToString()
        sUpdSQL = sUpdSQL & ",H104303 =  " & Decimal.Parse(H104303.Text).ToString()
        sUpdSQL = sUpdSQL & ",H104603 =  " & Decimal.Parse(H104603.Text).ToString()
        sUpdSQL = sUpdSQL & ",H104703 =  " & Decimal.Parse(H104703.Text).ToString()
        sUpdSQL = sUpdSQL & ",H104004 = '" & cm.SanitizeSQL(H104004.Text) & "'"
        sUpdSQL = sUpdSQL & ",H104104 =  " & Decimal.Parse(H104104.Text).ToString()
        sUpdSQL = sUpdSQL & ",H104204 =  " & Decimal.Parse(H104204.Text).ToString()
        sUpdSQL = sUpdSQL & ",H104304 =  " & Decimal.Parse(H104304.Text).ToString()
        sUpdSQL = sUpdSQL & ",H104604 =  " & Decimal.Parse(H104604.Text).ToString()
        sUpdSQL = sUpdSQL & ",H104704 =  " & Decimal.Parse(H104704.Text).ToString()
        sUpdSQL = sUpdSQL & ",H104005 = '" & cm.SanitizeSQL(H104005.Text) & "'"
        sUpdSQL = sUpdSQL & ",H104105 =  " & Decimal.Parse(H104105.Text).ToString()
        sUpdSQL = sUpdSQL & ",H104205 =  " & Decimal.Parse(H104205.Text).ToString()
        sUpdSQL = sUpdSQL & ",H104305 =  " & Decimal.Parse(H104305.Text).ToString()
        sUpdSQL = sUpdSQL & ",H104605 =  " & Decimal.Parse(H104605.Text).ToString()
        sUpdSQL = sUpdSQL & ",H104705 =  " & Decimal.Parse(H104705.Text).ToString()
        sUpdSQL = sUpdSQL & ",H104006 = '" & cm.SanitizeSQL(H104006.Text) & "'"
        sUpdSQL = sUpdSQL & ",H104106 =  " & Decimal.Parse(H104106.Text).ToString()
        sUpdSQL = sUpdSQL & ",H104206 =  " & Decimal.Parse(H104206.Text).ToString()
        sUpdSQL = sUpdSQL & ",H104306 =  " & Decimal.Parse(H104306.Text).ToString()
        sUpdSQL = sUpdSQL & ",H104606 =  " & Decimal.Parse(H104606.Text).ToString()
        sUpdSQL = sUpdSQL & ",H104706 =  " & Decimal.Parse(H104706.Text).ToString()
        sUpdSQL = sUpdSQL & ",H104007 = '" & cm.SanitizeSQL(H104007.Text) & "'"
        sUpdSQL = sUpdSQL & ",H104107 =  " & Decimal.Parse(H104107.Text).ToString()
        sUpdSQL = sUpdSQL & ",H104207 =  " & Decimal.Parse(H104207.Text).ToString()
        sUpdSQL = sUpdSQL & ",H104307 =  " & Decimal.Parse(H104307.Text).ToString()
        sUpdSQL = sUpdSQL & ",H104607 =  " & Decimal.Parse(H104607.Text).ToString()
        sUpdSQL = sUpdSQL & ",H104707 =  " & Decimal.Parse(H104707.Text).ToString()
        sUpdSQL = sUpdSQL & ",H104008 = '" & cm.SanitizeSQL(H104008.Text) & "'"
        sUpdSQL = sUpdSQL & ",H104108 =  " & Decimal.Parse(H104108.Text).ToString()
        sUpdSQL = sUpdSQL & ",H104208 =  " & Decimal.Parse(H104208.Text).ToString()
        sUpdSQL = sUpdSQL & ",H104308 =  " & Decimal.Parse(H104308.Text).ToString()
        sUpdSQL = sUpdSQL & ",H104608 =  " & Decimal.Parse(H104608.Text).ToString()
        sUpdSQL = sUpdSQL & ",H104708 =  " & Decimal.Parse(H104708.Text).ToString()
        ' Row 09 is the last row of block 1. Adding a row would need six new lines in the same
        ' shape: one quoted, sanitized text column and five Decimal columns.
        sUpdSQL = sUpdSQL & ",H104009 = '" & cm.SanitizeSQL(H104009.Text) & "'"
        sUpdSQL = sUpdSQL & ",H104109 =  " & Decimal.Parse(H104109.Text).ToString()
        sUpdSQL = sUpdSQL & ",H104209 =  " & Decimal.Parse(H104209.Text).ToString()
        sUpdSQL = sUpdSQL & ",H104309 =  " & Decimal.Parse(H104309.Text).ToString()
        sUpdSQL = sUpdSQL & ",H104609 =  " & Decimal.Parse(H104609.Text).ToString()
        sUpdSQL = sUpdSQL & ",H104709 =  " & Decimal.Parse(H104709.Text).ToString()

        ' Six closing columns follow the rows, with the suffixes 71, 73, 77, 81, 83 and 87. The
        ' same six suffixes close every block in both statements.
        sUpdSQL = sUpdSQL & ",H1171 =  " & Decimal.Parse(H1171.Text).ToString()
        sUpdSQL = sUpdSQL & ",H1173 =  " & Decimal.Parse(H1173.Text).ToString()
        sUpdSQL = sUpdSQL & ",H1177 =  " & Decimal.Parse(H1177.Text).ToString()
        sUpdSQL = sUpdSQL & ",H1181 =  " & Decimal.Parse(H1181.Text).ToString()
        sUpdSQL = sUpdSQL & ",H1183 =  " & Decimal.Parse(H1183.Text).ToString()
        sUpdSQL = sUpdSQL & ",H1187 =  " & Decimal.Parse(H1187.Text).ToString()

        ' Block 2 repeats block 1's layout with the H2 prefix: six header columns, rows 01 to 09
        ' of one text and five numeric columns, then the six closing columns.
        sUpdSQL = sUpdSQL & ",H2021 =  " & Decimal.Parse(H2021.Text).ToString()
        sUpdSQL = sUpdSQL & ",H2022 =  " & Decimal.Parse(H2022.Text).ToString()
        sUpdSQL = sUpdSQL & ",H2023 =  " & Decimal.Parse(H2023.Text).ToString()
        sUpdSQL = sUpdSQL & ",H2031 =  " & Decimal.Parse(H2031.Text).ToString()
        sUpdSQL = sUpdSQL & ",H2032 =  " & Decimal.Parse(H2032.Text).ToString()
        sUpdSQL = sUpdSQL & ",H2033 =  " & Decimal.Parse(H2033.Text).ToString()

        ' The rows of block 2 write their text column through the same cm.SanitizeSQL call as
        ' block 1. A change to how text is written has to be made in every row of both statements.
        sUpdSQL = sUpdSQL & ",H204001 = '" & cm.SanitizeSQL(H204001.Text) & "'"
        sUpdSQL = sUpdSQL & ",H204101 =  " & Decimal.Parse(H204101.Text).ToString()
        sUpdSQL = sUpdSQL & ",H204201 =  " & Decimal.Parse(H204201.Text).ToString()
        sUpdSQL = sUpdSQL & ",H204301 =  " & Decimal.Parse(H204301.Text).ToString()
        sUpdSQL = sUpdSQL & ",H204601 =  " & Decimal.Parse(H204601.Text).ToString()
        sUpdSQL = sUpdSQL & ",H204701 =  " & Decimal.Parse(H204701.Text).ToString()
        sUpdSQL = sUpdSQL & ",H204002 = '" & cm.SanitizeSQL(H204002.Text) & "'"
        sUpdSQL = sUpdSQL & ",H204102 =  " & Decimal.Parse(H204102.Text).ToString()
        sUpdSQL = sUpdSQL & ",H204202 =  " & Decimal.Parse(H204202.Text).ToString()
        sUpdSQL = sUpdSQL & ",H204302 =  " & Decimal.Parse(H204302.Text).ToString()
        sUpdSQL = sUpdSQL & ",H204602 =  " & Decimal.Parse(H204602.Text).ToString()
        sUpdSQL = sUpdSQL & ",H204702 =  " & Decimal.Parse(H204702.Text).ToString()

        sUpdSQL = sUpdSQL & ",H204003 = '" & cm.SanitizeSQL(H204003.Text) & "'"
        sUpdSQL = sUpdSQL & ",H204103 =  " & Decimal.Parse(H204103.Text).ToString()
        sUpdSQL = sUpdSQL & ",H204203 =  " & Decimal.Parse(H204203.Text).ToString()
        sUpdSQL = sUpdSQL & ",H204303 =  " & Decimal.Parse(H204303.Text).ToString()
        sUpdSQL = sUpdSQL & ",H204603 =  " & Decimal.Parse(H204603.Text).ToString()
        sUpdSQL = sUpdSQL & ",H204703 =  " & Decimal.Parse(H204703.Text).ToString()
        sUpdSQL = sUpdSQL & ",H204004 = '" & cm.SanitizeSQL(H204004.Text) & "'"
        sUpdSQL = sUpdSQL & ",H204104 =  " & Decimal.Parse(H204104.Text).ToString()
        sUpdSQL = sUpdSQL & ",H204204 =  " & Decimal.Parse(H204204.Text).ToString()
        sUpdSQL = sUpdSQL & ",H204304 =  " & Decimal.Parse(H204304.Text).ToString()
        sUpdSQL = sUpdSQL & ",H204604 =  " & Decimal.Parse(H204604.Text).ToString()
        sUpdSQL = sUpdSQL & ",H204704 =  " & Decimal.Parse(H204704.Text).ToString()

        sUpdSQL = sUpdSQL & ",H204005 = '" & cm.SanitizeSQL(H204005.Text) & "'"
        sUpdSQL = sUpdSQL & ",H204105 =  " & Decimal.Parse(H204105.Text).ToString()
        sUpdSQL = sUpdSQL & ",H204205 =  " & Decimal.Parse(H204205.Text).ToString()
        sUpdSQL = sUpdSQL & ",H204305 =  " & Decimal.Parse(H204305.Text).ToString()
        sUpdSQL = sUpdSQL & ",H204605 =  " & Decimal.Parse(H204605.Text).ToString()
        sUpdSQL = sUpdSQL & ",H204705 =  " & Decimal.Parse(H204705.Text).ToString()
        sUpdSQL = sUpdSQL & ",H204006 = '" & cm.SanitizeSQL(H204006.Text) & "'"
        sUpdSQL = sUpdSQL & ",H204106 =  " & Decimal.Parse(H204106.Text).ToString()
        sUpdSQL = sUpdSQL & ",H204206 =  " & Decimal.Parse(H204206.Text).ToString()
        sUpdSQL = sUpdSQL & ",H204306 =  " & Decimal.Parse(H204306.Text).ToString()
        sUpdSQL = sUpdSQL & ",H204606 =  " & Decimal.Parse(H204606.Text).ToString()
        sUpdSQL = sUpdSQL & ",H204706 =  " & Decimal.Parse(H204706.Text).ToString()

        sUpdSQL = sUpdSQL & ",H204007 = '" & cm.SanitizeSQL(H204007.Text) & "'"
        sUpdSQL = sUpdSQL & ",H204107 =  " & Decimal.Parse(H204107.Text).ToString()
        sUpdSQL = sUpdSQL & ",H204207 =  " & Decimal.Parse(H204207.Text).ToString()
        sUpdSQL = sUpdSQL & ",H204307 =  " & Decimal.Parse(H204307.Text).ToString()
        sUpdSQL = sUpdSQL & ",H204607 =  " & Decimal.Parse(H204607.Text).ToString()
        sUpdSQL = sUpdSQL & ",H204707 =  " & Decimal.Parse(H204707.Text).ToString()
        sUpdSQL = sUpdSQL & ",H204008 = '" & cm.SanitizeSQL(H204008.Text) & "'"
        sUpdSQL = sUpdSQL & ",H204108 =  " & Decimal.Parse(H204108.Text).ToString()
        sUpdSQL = sUpdSQL & ",H204208 =  " & Decimal.Parse(H204208.Text).ToString()
        sUpdSQL = sUpdSQL & ",H204308 =  " & Decimal.Parse(H204308.Text).ToString()
        sUpdSQL = sUpdSQL & ",H204608 =  " & Decimal.Parse(H204608.Text).ToString()
        sUpdSQL = sUpdSQL & ",H204708 =  " & Decimal.Parse(H204708.Text).ToString()
        ' Row 09 closes block 2. The blocks in Sql_Update_Set_02 stop at row 07, so the row count
        ' must be adjusted when copying rows between the two methods.
        sUpdSQL = sUpdSQL & ",H204009 = '" & cm.SanitizeSQL(H204009.Text) & "'"
        sUpdSQL = sUpdSQL & ",H204109 =  " & Decimal.Parse(H204109.Text).ToString()
        sUpdSQL = sUpdSQL & ",H204209 =  " & Decimal.Parse(H204209.Text).ToString()
        sUpdSQL = sUpdSQL & ",H204309 =  " & Decimal.Parse(H204309.Text).ToString()
        sUpdSQL = sUpdSQL & ",H204609 =  " & Decimal.Parse(H204609.Text).ToString()
        sUpdSQL = sUpdSQL & ",H204709 =  " & Decimal.Parse(H204709.Text).ToString()

        sUpdSQL = sUpdSQL & ",H2171 =  " & Decimal.Parse(H2171.Text).ToString()
        sUpdSQL = sUpdSQL & ",H2173 =  " & Decimal.Parse(H2173.Text).ToString()
        sUpdSQL = sUpdSQL & ",H2177 =  " & Decimal.Parse(H2177.Text).ToString()
        sUpdSQL = sUpdSQL & ",H2181 =  " & Decimal.Parse(H2181.Text).ToString()
        sUpdSQL = sUpdSQL & ",H2183 =  " & Decimal.Parse(H2183.Text).ToString()
        sUpdSQL = sUpdSQL & ",H2187 =  " & Decimal.Parse(H2187.Text).ToString()
        ' UPDCHK gets its new value in the same statement whose WHERE checks the old value.
        ' Checking and replacing the token therefore happen in one UPDATE for this row.
        sUpdSQL = sUpdSQL & ",UPDCHK = '" & gupdchk(0) & "'"
        ' NENDO is compared as a quoted string. TCD and HCD are appended unquoted as numbers.
        sUpdSQL = sUpdSQL & "  where NENDO = " & " '" & gﾈﾝﾄﾞ & "' "
        ' The row key is gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ. 登録ボタン_Click copies the same three
        ' values onto ClsKousin, and 戻るボタン_Click uses them in the cancel DELETEs and the cm.Refer2
        ' lookup.
        sUpdSQL = sUpdSQL & "  and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString()
        sUpdSQL = sUpdSQL & "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString()
        ' Only insurer numbers from 300 to 887 are updated. When HCD is outside this range, no row
        ' matches even though TCD and HCD are given.
        sUpdSQL = sUpdSQL & "  and   HCD between 300 and 887"

        ' Optimistic lock: the row is updated only while its UPDCHK still equals gupdchk(1), the
        ' value held for HENY08011. If another session has changed the row since then, no row
        ' matches. The SET above writes gupdchk(0) as the new value.
        sUpdSQL = sUpdSQL & " AND UPDCHK = '" & gupdchk(1) & "';"


        ' Only the SQL text is returned. Nothing runs here, so the caller chooses the connection
        ' and transaction. A Decimal.Parse failure above throws before any statement is returned.
        Sql_Update_Set_01 = sUpdSQL

    End Function
    '------------------------------------------------------------------------------------------
    '　処理名　：データ追加・更新用SQL文設定処理(ヘッダ部)
    '　戻り値　：追加・更新用SQL文
    '　備考    ：追加内容(登録者項目)
    '------------------------------------------------------------------------------------------
    Private Function Sql_Update_Set_02() As String

        ' Builds the matching UPDATE for HENY08012 with the same append pattern: no comma before
        ' the first pair and a leading comma on each later pair.
        Dim sUpdSQL As String   'SQL文
        sUpdSQL = "UPDATE HENY08012 SET "

        ' Block 3 starts with the same six header columns, three 02x and three 03x, as blocks 1
        ' and 2.
        sUpdSQL = sUpdSQL & " H3021 =  " & Decimal.Parse(H3021.Text).ToString()
        sUpdSQL = sUpdSQL & ",H3022 =  " & Decimal.Parse(H3022.Text).ToString()
        sUpdSQL = sUpdSQL & ",H3023 =  " & Decimal.Parse(H3023.Text).ToString()
        sUpdSQL = sUpdSQL & ",H3031 =  " & Decimal.Parse(H3031.Text).ToString()
        sUpdSQL = sUpdSQL & ",H3032 =  " & Decimal.Parse(H3032.Text).ToString()
        sUpdSQL = sUpdSQL & ",H3033 =  " & Decimal.Parse(H3033.Text).ToString()

        ' Block 3 has rows 01 to 07 only, while blocks 1 and 2 in HENY08011 have rows 01 to 09.
        ' Block 4 below also stops at 07.
        sUpdSQL = sUpdSQL & ",H304001 = '" & cm.SanitizeSQL(H304001.Text) & "'"
        ' Row 01 of block 3 has the same one text column and five numeric columns as the rows of
        ' blocks 1 and 2.
        sUpdSQL = sUpdSQL & ",H304101 =  " & Decimal.Parse(H304101.Text).ToString()
        sUpdSQL = sUpdSQL & ",H304201 =  " & Decimal.Parse(H304201.Text).ToString()
        sUpdSQL = sUpdSQL & ",H304301 =  " & Decimal.Parse(H304301.Text).ToString()
        sUpdSQL = sUpdSQL & ",H304601 =  " & Decimal.Parse(H304601.Text).ToString()
        sUpdSQL = sUpdSQL & ",H304701 =  " & Decimal.Parse(H304701.Text).ToString()
        sUpdSQL = sUpdSQL & ",H304002 = '" & cm.SanitizeSQL(H304002.Text) & "'"
        sUpdSQL = sUpdSQL & ",H304102 =  " & Decimal.Parse(H304102.Text).ToString()
        sUpdSQL = sUpdSQL & ",H304202 =  " & Decimal.Parse(H304202.Text).ToString()
        sUpdSQL = sUpdSQL & ",H304302 =  " & Decimal.Parse(H304302.Text).ToString()
        sUpdSQL = sUpdSQL & ",H304602 =  " & Decimal.Parse(H304602.Text).ToString()
        sUpdSQL = sUpdSQL & ",H304702 =  " & Decimal.Parse(H304702.Text).ToString()
        sUpdSQL = sUpdSQL & ",H304003 = '" & cm.SanitizeSQL(H304003.Text) & "'"
        sUpdSQL = sUpdSQL & ",H304103 =  " & Decimal.Parse(H304103.Text).ToString()
        sUpdSQL = sUpdSQL & ",H304203 =  " & Decimal.Parse(H304203.Text).ToString()
        sUpdSQL = sUpdSQL & ",H304303 =  " & Decimal.Parse(H304303.Text).ToString()
        sUpdSQL = sUpdSQL & ",H304603 =  " & Decimal.Parse(H304603.Text).ToString()
        sUpdSQL = sUpdSQL & ",H304703 =  " & Decimal.Parse(H304703.Text).ToString()
        sUpdSQL = sUpdSQL & ",H304004 = '" & cm.SanitizeSQL(H304004.Text) & "'"
        sUpdSQL = sUpdSQL & ",H304104 =  " & Decimal.Parse(H304104.Text).ToString()
        sUpdSQL = sUpdSQL & ",H304204 =  " & Decimal.Parse(H304204.Text).ToString()
        sUpdSQL = sUpdSQL & ",H304304 =  " & Decimal.Parse(H304304.Text).ToString()
        sUpdSQL = sUpdSQL & ",H304604 =  " & Decimal.Parse(H304604.Text).ToString()
        sUpdSQL = sUpdSQL & ",H304704 =  " & Decimal.Parse(H304704.Text).ToString()
        sUpdSQL = sUpdSQL & ",H304005 = '" & cm.SanitizeSQL(H304005.Text) & "'"
        sUpdSQL = sUpdSQL & ",H304105 =  " & Decimal.Parse(H304105.Text).ToString()
        sUpdSQL = sUpdSQL & ",H304205 =  " & Decimal.Parse(H304205.Text).ToString()
        sUpdSQL = sUpdSQL & ",H304305 =  " & Decimal.Parse(H304305.Text).ToString()
        sUpdSQL = sUpdSQL & ",H304605 =  " & Decimal.Parse(H304605.Text).ToString()
        sUpdSQL = sUpdSQL & ",H304705 =  " & Decimal.Parse(H304705.Text).ToString()
        sUpdSQL = sUpdSQL & ",H304006 = '" & cm.SanitizeSQL(H304006.Text) & "'"
        sUpdSQL = sUpdSQL & ",H304106 =  " & Decimal.Parse(H304106.Text).ToString()
        sUpdSQL = sUpdSQL & ",H304206 =  " & Decimal.Parse(H304206.Text).ToString()
        sUpdSQL = sUpdSQL & ",H304306 =  " & Decimal.Parse(H304306.Text).ToString()
        sUpdSQL = sUpdSQL & ",H304606 =  " & Decimal.Parse(H304606.Text).ToString()
        sUpdSQL = sUpdSQL & ",H304706 =  " & Decimal.Parse(H304706.Text).ToString()
        ' Row 07 is the last row of block 3. H304008 and H304009 are not written by this
        ' statement.
        sUpdSQL = sUpdSQL & ",H304007 = '" & cm.SanitizeSQL(H304007.Text) & "'"
        sUpdSQL = sUpdSQL & ",H304107 =  " & Decimal.Parse(H304107.Text).ToString()
        sUpdSQL = sUpdSQL & ",H304207 =  " & Decimal.Parse(H304207.Text).ToString()
        sUpdSQL = sUpdSQL & ",H304307 =  " & Decimal.Parse(H304307.Text).ToString()
        sUpdSQL = sUpdSQL & ",H304607 =  " & Decimal.Parse(H304607.Text).ToString()
        sUpdSQL = sUpdSQL & ",H304707 =  " & Decimal.Parse(H304707.Text).ToString()

        ' Block 3 closes with the same six suffixes, 71 to 87, as blocks 1 and 2.
        sUpdSQL = sUpdSQL & ",H3171 =  " & Decimal.Parse(H3171.Text).ToString()
        sUpdSQL = sUpdSQL & ",H3173 =  " & Decimal.Parse(H3173.Text).ToString()
        sUpdSQL = sUpdSQL & ",H3177 =  " & Decimal.Parse(H3177.Text).ToString()
        sUpdSQL = sUpdSQL & ",H3181 =  " & Decimal.Parse(H3181.Text).ToString()
        sUpdSQL = sUpdSQL & ",H3183 =  " & Decimal.Parse(H3183.Text).ToString()
        sUpdSQL = sUpdSQL & ",H3187 =  " & Decimal.Parse(H3187.Text).ToString()

        ' Block 4 follows the same layout with the H4 prefix: header, rows 01 to 07, then closing
        ' columns.
        sUpdSQL = sUpdSQL & ",H4021 =  " & Decimal.Parse(H4021.Text).ToString()
        sUpdSQL = sUpdSQL & ",H4022 =  " & Decimal.Parse(H4022.Text).ToString()
        sUpdSQL = sUpdSQL & ",H4023 =  " & Decimal.Parse(H4023.Text).ToString()
        sUpdSQL = sUpdSQL & ",H4031 =  " & Decimal.Parse(H4031.Text).ToString()
        sUpdSQL = sUpdSQL & ",H4032 =  " & Decimal.Parse(H4032.Text).ToString()
        sUpdSQL = sUpdSQL & ",H4033 =  " & Decimal.Parse(H4033.Text).ToString()

        sUpdSQL = sUpdSQL & ",H404001 = '" & cm.SanitizeSQL(H404001.Text) & "'"
        sUpdSQL = sUpdSQL & ",H404101 =  " & Decimal.Parse(H404101.Text).ToString()
        sUpdSQL = sUpdSQL & ",H404201 =  " & Decimal.Parse(H404201.Text).ToString()
        sUpdSQL = sUpdSQL & ",H404301 =  " & Decimal.Parse(H404301.Text).ToString()
        sUpdSQL = sUpdSQL & ",H404601 =  " & Decimal.Parse(H404601.Text).ToString()
        sUpdSQL = sUpdSQL & ",H404701 =  " & Decimal.Parse(H404701.Text).ToString()
        sUpdSQL = sUpdSQL & ",H404002 = '" & cm.SanitizeSQL(H404002.Text) & "'"
        sUpdSQL = sUpdSQL & ",H404102 =  " & Decimal.Parse(H404102.Text).ToString()
        sUpdSQL = sUpdSQL & ",H404202 =  " & Decimal.Parse(H404202.Text).ToString()
        sUpdSQL = sUpdSQL & ",H404302 =  " & Decimal.Parse(H404302.Text).ToString()
        sUpdSQL = sUpdSQL & ",H404602 =  " & Decimal.Parse(H404602.Text).ToString()
        sUpdSQL = sUpdSQL & ",H404702 =  " & Decimal.Parse(H404702.Text).ToString()

        sUpdSQL = sUpdSQL & ",H404003 = '" & cm.SanitizeSQL(H404003.Text) & "'"
        sUpdSQL = sUpdSQL & ",H404103 =  " & Decimal.Parse(H404103.Text).ToString()
        sUpdSQL = sUpdSQL & ",H404203 =  " & Decimal.Parse(H404203.Text).ToString()
        sUpdSQL = sUpdSQL & ",H404303 =  " & Decimal.Parse(H404303.Text).ToString()
        sUpdSQL = sUpdSQL & ",H404603 =  " & Decimal.Parse(H404603.Text).ToString()
        sUpdSQL = sUpdSQL & ",H404703 =  " & Decimal.Parse(H404703.Text).ToString()
        sUpdSQL = sUpdSQL & ",H404004 = '" & cm.SanitizeSQL(H404004.Text) & "'"
        sUpdSQL = sUpdSQL & ",H404104 =  " & Decimal.Parse(H404104.Text).ToString()
        sUpdSQL = sUpdSQL & ",H404204 =  " & Decimal.Parse(H404204.Text).ToString()
        sUpdSQL = sUpdSQL & ",H404304 =  " & Decimal.Parse(H404304.Text).ToString()
        sUpdSQL = sUpdSQL & ",H404604 =  " & Decimal.Parse(H404604.Text).ToString()
        sUpdSQL = sUpdSQL & ",H404704 =  " & Decimal.Parse(H404704.Text).ToString()

        sUpdSQL = sUpdSQL & ",H404005 = '" & cm.SanitizeSQL(H404005.Text) & "'"
        sUpdSQL = sUpdSQL & ",H404105 =  " & Decimal.Parse(H404105.Text).ToString()
        sUpdSQL = sUpdSQL & ",H404205 =  " & Decimal.Parse(H404205.Text).ToString()
        sUpdSQL = sUpdSQL & ",H404305 =  " & Decimal.Parse(H404305.Text).ToString()
        sUpdSQL = sUpdSQL & ",H404605 =  " & Decimal.Parse(H404605.Text).ToString()
        sUpdSQL = sUpdSQL & ",H404705 =  " & Decimal.Parse(H404705.Text).ToString()
        sUpdSQL = sUpdSQL & ",H404006 = '" & cm.SanitizeSQL(H404006.Text) & "'"
        sUpdSQL = sUpdSQL & ",H404106 =  " & Decimal.Parse(H404106.Text).ToString()
        sUpdSQL = sUpdSQL & ",H404206 =  " & Decimal.Parse(H404206.Text).ToString()
        sUpdSQL = sUpdSQL & ",H404306 =  " & Decimal.Parse(H404306.Text).ToString()
        sUpdSQL = sUpdSQL & ",H404606 =  " & Decimal.Parse(H404606.Text).ToString()
        sUpdSQL = sUpdSQL & ",H404706 =  " & Decimal.Parse(H404706.Text).ToString()

        ' Row 07 is the last row of block 4. No row 08 or 09 column of block 4 is written.
        sUpdSQL = sUpdSQL & ",H404007 = '" & cm.SanitizeSQL(H404007.Text) & "'"
        sUpdSQL = sUpdSQL & ",H404107 =  " & Decimal.Parse(H404107.Text).ToString()
        sUpdSQL = sUpdSQL & ",H404207 =  " & Decimal.Parse(H404207.Text).ToString()
        sUpdSQL = sUpdSQL & ",H404307 =  " & Decimal.Parse(H404307.Text).ToString()
        sUpdSQL = sUpdSQL & ",H404607 =  " & Decimal.Parse(H404607.Text).ToString()
        sUpdSQL = sUpdSQL & ",H404707 =  " & Decimal.Parse(H404707.Text).ToString()

        sUpdSQL = sUpdSQL & ",H4171 =  " & Decimal.Parse(H4171.Text).ToString()
        sUpdSQL = sUpdSQL & ",H4173 =  " & Decimal.Parse(H4173.Text).ToString()
        sUpdSQL = sUpdSQL & ",H4177 =  " & Decimal.Parse(H4177.Text).ToString()
        sUpdSQL = sUpdSQL & ",H4181 =  " & Decimal.Parse(H4181.Text).ToString()
        sUpdSQL = sUpdSQL & ",H4183 =  " & Decimal.Parse(H4183.Text).ToString()
        sUpdSQL = sUpdSQL & ",H4187 =  " & Decimal.Parse(H4187.Text).ToString()

        ' H4201, H4203 and H4207 are written only for block 4. No other block writes columns in
        ' the 20x range in either statement.
        sUpdSQL = sUpdSQL & ",H4201 =  " & Decimal.Parse(H4201.Text).ToString()
        sUpdSQL = sUpdSQL & ",H4203 =  " & Decimal.Parse(H4203.Text).ToString()
        sUpdSQL = sUpdSQL & ",H4207 =  " & Decimal.Parse(H4207.Text).ToString()

        ' The 191 columns for all five blocks, including H1191 and H2191, are stored in HENY08012,
        ' not HENY08011.
        sUpdSQL = sUpdSQL & ",H1191 =  " & Decimal.Parse(H1191.Text).ToString()
        ' H2191 is also written here. Saving block 2 therefore touches both tables, so both UPDATE
        ' statements must succeed for block 2 to be stored in full.
        sUpdSQL = sUpdSQL & ",H2191 =  " & Decimal.Parse(H2191.Text).ToString()
        sUpdSQL = sUpdSQL & ",H3191 =  " & Decimal.Parse(H3191.Text).ToString()
        sUpdSQL = sUpdSQL & ",H4191 =  " & Decimal.Parse(H4191.Text).ToString()
        ' H5191 is the only block 5 column written by either statement.
        sUpdSQL = sUpdSQL & ",H5191 =  " & Decimal.Parse(H5191.Text).ToString()
        sUpdSQL = sUpdSQL & ",UPDCHK = '" & gupdchk(0) & "'"
        ' The WHERE key and the HCD range repeat Sql_Update_Set_01 word for word. If the two ever
        ' differed, a save could update one table's row but not the other's.
        sUpdSQL = sUpdSQL & "  where NENDO = " & " '" & gﾈﾝﾄﾞ & "' "
        sUpdSQL = sUpdSQL & "  and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString()
        sUpdSQL = sUpdSQL & "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString()
        sUpdSQL = sUpdSQL & "  and   HCD between 300 and 887"

        ' Same lock for HENY08012, checked against gupdchk(2). Both tables get the same new token,
        ' gupdchk(0), so after a save the two rows carry one shared UPDCHK value.
        sUpdSQL = sUpdSQL & " AND UPDCHK = '" & gupdchk(2) & "';"

        ' Returns the statement ending in a semicolon, like Sql_Update_Set_01, so each string is a
        ' complete statement on its own.
        Sql_Update_Set_02 = sUpdSQL

    End Function

    '--------------------------------------------------------------------
    '　処理名　：チェックボタンクリック処理
    '　戻り値　：なし
    '--------------------------------------------------------------------
    Protected Sub ﾁｪｯｸボタン_Click(sender As Object, e As EventArgs) Handles ﾁｪｯｸボタン.Click

        ' データチェック処理
        Call Data_Check()

    End Sub
    '--------------------------------------------------------------------
    '　処理名　：登録ボタンクリック処理
    '　戻り値　：なし
    '--------------------------------------------------------------------
    Protected Sub 登録ボタン_Click(sender As Object, e As EventArgs) Handles 登録ボタン.Click

        ' oDbIf is created before any check, but Connect is called only inside the Try. The
        ' Disconnect in the Finally also runs when Connect itself failed.
        Dim oDbIf As OdbcDbIf
        ' The array has three slots, one for each gupdchk index: 0 is the new token, 1 is the
        ' expected value for HENY08011 and 2 is the expected value for HENY08012.
        Dim sOldUpdChk() As String = {String.Empty, String.Empty, String.Empty}

        ' DB接続オブジェクト
        oDbIf = New OdbcDbIf()

        ' デバック用
        Dim sThisMethod As String = System.Reflection.MethodBase.GetCurrentMethod().Name

        ' 画面チェック
        If Gamen_Check() = False Then
            ' Leaving here returns before the Try. No connection is opened, no transaction is
            ' started and no gupdchk snapshot is taken.
            Exit Sub
        End If

        ' 更新ﾁｪｯｸ(更新前)	
        sOldUpdChk(0) = gupdchk(0)
        ' The snapshot must be taken before the Try, because the Catch restores from it. For
        ' example, if gupdchk holds ("N","A","B") and the save fails, the Catch leaves
        ' ("","A","B") whatever Data_Update changed.
        sOldUpdChk(1) = gupdchk(1)
        ' Index 2 is copied for the HENY08012 check in the same way as index 1 for HENY08011.
        sOldUpdChk(2) = gupdchk(2)

        ' Data_Update, the flag resets and the re-display all run before CommitTransaction. A
        ' failure in any of them, including Data_Set, rolls back the update as well.
        Try
            ' データベース接続
            oDbIf.Connect("kokuho")

            ' トランザクション開始
            oDbIf.BeginTransaction()


            '★データ更新
            Call Data_Update(oDbIf)

            '変更申請フラグオフをセット
            Dim oKousin As ClsKousin
            ' ClsKousin is built on the same oDbIf that holds the open transaction. The argument 0
            ' sets each change-request flag off, per the comment above.
            oKousin = New ClsKousin(oDbIf)
            ' The three key values are copied onto ClsKousin so its flag updates target the same
            ' gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ as Data_Update.
            oKousin.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
            oKousin.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
            oKousin.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
            ' The five flag calls run in this order inside the open transaction. Data_Set runs
            ' after them on the same oDbIf, so it works within the transaction that already holds
            ' the flag changes.
            Call oKousin.H0701更13(0)
            Call oKousin.H0701更23(0)
            Call oKousin.H0701更33(0)
            Call oKousin.H0701更43(0)
            Call oKousin.H0701更5(0)

            ' 再表示
            Call Data_Set(oDbIf)

            ' コミット
            oDbIf.CommitTransaction()

            '「戻る」ボタンで#FORMに戻す
            戻るボタン.OnClientClick = ""

            ' 完了メッセージ出力
            Call JMsgBox("データ登録", "入力したデータを登録しました。")

            '戻るボタンにフォーカスを移す
            戻るボタン.Focus()

        Catch ex As Exception

            ' 更新ﾁｪｯｸ(エラーの場合は、戻してやる必要あり)
            gupdchk(0) = String.Empty
            ' Indexes 1 and 2 go back to the values they held before the click, because the
            ' rollback undoes any UPDCHK write made by Data_Update. Index 0 is cleared, not
            ' restored.
            gupdchk(1) = sOldUpdChk(1)
            gupdchk(2) = sOldUpdChk(2)

            ' The array is written back to Session so the restored tokens survive into the next
            ' postback.
            Session("UpdChk") = gupdchk

            ' ロールバック
            oDbIf.RollbackTransaction()

            ' エラーログ出力
            Dim sHostAddr As String = System.Web.HttpContext.Current.Request.UserHostAddress
            ' The browser name and version are joined with no separator before they go into the
            ' error log line.
            Dim sBrows = Request.Browser.Browser + Request.Browser.Version
            ' The format arguments are, in order, the host address, the browser text, the user id,
            ' the page name H0701画, the method name, and the exception's Source and Message.
            ' cm.ErrorLogMessageFormat decides how they are laid out.
            cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, sHostAddr, sBrows, guserid, "H0701画", sThisMethod, ex.Source, ex.Message))
            ' The exception message is also shown to the user. JMsgBox strips line breaks and
            ' quotes from it first.
            JMsgBox(sThisMethod, ex.Message)

        Finally
            ' DB切断
            oDbIf.Disconnect()
        End Try

    End Sub

    '--------------------------------------------------------------------
    '　処理名　：仕様ボタンクリック処理
    '　戻り値　：なし
    '--------------------------------------------------------------------
    Protected Sub 仕様ボタン_Click(sender As Object, e As EventArgs) Handles 仕様ボタン.Click

        ' 計算式表示
        Call Window_Open("PDF/H070100_" & gﾈﾝﾄﾞ.ToString("yyyy") & ".pdf", "計算式表示")

    End Sub

    '--------------------------------------------------------------------
    '　処理名　：戻るボタンクリック処理
    '　戻り値　：なし
    '--------------------------------------------------------------------
    Protected Sub 戻るボタン_Click(sender As Object, e As EventArgs) Handles 戻るボタン.Click

        ' mySC is created only in the branch taken after a successful save.
        Dim mySC As ClsHan

        'ログ用(変更申請)
        '---------------------------
        If pm.gLock = 1 Then
            ' When pm.gLock is 1, the method redirects at once and skips both branches below,
            ' including the logging. Response.Redirect with only a URL ends the response, so the
            ' code after it does not run in that case.
            If gmenu = "" Then
                Response.Redirect("HMENU1.aspx")
            Else
                ' A non-empty gmenu is used as the redirect target as it stands.
                Response.Redirect(gmenu)
            End If
        End If
        '---------------------------

        If 戻るボタン.OnClientClick = "" Then
            ' 登録ボタン_Click sets OnClientClick to empty only after CommitTransaction. An empty value
            ' here therefore means a save has completed. Any other value takes the cancel branch,
            ' which may delete the rows.
            mySC = New ClsHan
            ' The range 300 to 887 matches the HCD condition in both UPDATE statements. Keep them
            ' the same.
            mySC.HS画(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, 0, 300, 887)    '反映処理
            'ログ用(変更申請)
            '---------------------------
            Call cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "入力処理　様式７－１", "")
            '---------------------------
        Else

            ' The cancel path creates its own OdbcDbIf. It shares nothing with the connection used
            ' by 登録ボタン_Click.
            Dim oDbIf As OdbcDbIf

            ' DB接続オブジェクト
            oDbIf = New OdbcDbIf()

            Dim wHenko As String

            ' Both DELETE statements go to ExecuteSql5 as one string, separated by semicolons.
            ' Unlike the UPDATEs, they carry no HCD range condition.
            wHenko = "Delete From HENY08011 Where NENDO ='" & gﾈﾝﾄﾞ & "' And TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ & " And HCD = " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ & ";"
            ' The second DELETE uses the same key on HENY08012, so the rows that Sql_Update_Set_01
            ' and Sql_Update_Set_02 update are removed together.
            wHenko = wHenko & "Delete From HENY08012 Where NENDO ='" & gﾈﾝﾄﾞ & "' And TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ & " And HCD = " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ & ";"

            ' Both rows are deleted only when cm.Refer2 on 変更有無表.FLG21 for this year, prefecture
            ' and insurer returns 0. Otherwise the rows are kept and only the cancel is logged.
            If cm.Refer2("変更有無表", "FLG21", "NENDO ='" & gﾈﾝﾄﾞ & "' And TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ & " And HCD = " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, "") = 0 Then
                ' データベース接続
                oDbIf.Connect("kokuho")

                ' The Try has no Catch. If ExecuteSql5 throws, the connection is still closed and
                ' disposed, but the exception leaves the method, so the cancel log and the
                ' redirect below do not run.
                Try
                    Call oDbIf.ExecuteSql5(wHenko, -1)
                Finally
                    ' DB切断
                    oDbIf.Disconnect()
                    ' The connection is opened and disposed only inside this branch. When Refer2
                    ' returns non-zero, no connection is made.
                    oDbIf.Dispose()
                End Try
            End If

            'ログ用(変更申請)
            '---------------------------
            Call cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "入力処理　様式７－１（キャンセル）", "")
            '---------------------------
        End If

        ' Both the saved and cancel paths end here. An empty gmenu falls back to HMENU1.aspx.
        If gmenu = "" Then
            ' HMENU1.aspx is the same fallback used in the pm.gLock check at the top of this
            ' method.
            Response.Redirect("HMENU1.aspx")
        Else
            Response.Redirect(gmenu)
        End If

    End Sub

    '------------------------------------------------------------------------------------------
    '　処理名　：ウィンドウオープン処理
    '　戻り値　：なし
    '------------------------------------------------------------------------------------------
    Private Sub Window_Open(pName As String, Optional pTitle As String = "印刷画面")

        ' A new Random is created on each call and seeded from the clock. The key only has to
        ' differ from the other startup-script keys registered in the same request.
        Dim oRndMsg As New System.Random()
        Dim iMsgKEY As Integer
        iMsgKEY = oRndMsg.Next(99999)
        ' A random key lets each call register its own startup script. A second registration with
        ' the same type and key is ignored. Next(99999) gives 0 to 99998, formatted to five
        ' digits; for example, 42 becomes "Key00042".
        ClientScript.RegisterStartupScript(Me.GetType(), "Key" & iMsgKEY.ToString("00000"), "<script type='text/javascript'>window.open('" & pName & "','" & pTitle & "','scrollbars=yes,left=0,top=0,resizable=yes,width=900,height=750')</script>")

    End Sub
    '------------------------------------------------------------------------------------------
    '　処理名　：メッセージボックス表示処理
    '　戻り値　：なし
    '------------------------------------------------------------------------------------------
    Private Sub JMsgBox(pMsg1 As String, pMsg2 As String)
        ' Carriage returns, line feeds and both quote characters are removed so the text cannot
        ' end the single-quoted alert string.
        pMsg2 = pMsg2.Replace("\", "\\").Replace(vbCr, "").Replace(vbLf, "").Replace("'", "").Replace("""", "")
        ' The key "Mess1" is fixed, so only the first JMsgBox call in a request reaches the page.
        ' Later calls in the same request are dropped.
        ClientScript.RegisterClientScriptBlock(Me.GetType(), "Mess1", "<script type='text/javascript'>alert('" & pMsg1 & "\n" & pMsg2 & "'); </script>")
    End Sub

End Class
