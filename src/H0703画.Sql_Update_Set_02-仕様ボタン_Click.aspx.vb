' Builds one UPDATE statement for table HENY08032 from the page's text boxes, and handles the
' page's check, register and specification buttons. Sql_Update_Set_02 only returns SQL text:
' numeric boxes go through Decimal.Parse, name boxes are quoted through cm.SanitizeSQL, and the
' row is matched on the gupdchk token. 登録ボタン_Click runs Gamen_Check, then calls Data_Update, five
' ClsKousin methods and Data_Set inside one ODBC transaction before committing. On any exception
' it rolls back, restores gupdchk from a snapshot into Session, logs the error and reports it.
' gupdchk, gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ are the state these members share.
Partial Public Class H0703画
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' UPDATE文の　最初と最後以外の中間の集約項目をセットする
    ''' </summary>
    Private Function Sql_Update_Set_02() As String
        ' strSql is built only by appending, so the text follows the exact order of the statements
        ' below. The result is one complete UPDATE: table name, SET list, WHERE clause and
        ' terminator. Nothing is executed here.
        Dim strSql As String
        ' decWork is reused for every numeric column and holds only the value just parsed, so no
        ' value carries over from one column to the next. Each numeric column reads the text box
        ' that has the same name as the column.
        Dim decWork As Decimal

        '================================================================================
        'SQL文の作成
        strSql = "UPDATE HENY08032 SET "

        ' The first SET item is the only one without a leading comma, and every later item starts
        ' with ",". If items are reordered, whichever comes first must drop its comma, or the SET
        ' list gets a stray comma straight after SET.
        strSql = strSql & " H3021 =  "
        ' Decimal.Parse uses the current culture and the default Number style. It accepts
        ' surrounding blanks, a sign, group separators and a decimal point. Empty or non-numeric
        ' text throws FormatException and a value too large for Decimal throws OverflowException.
        ' Either exception leaves this function, so no partial SQL is returned and the caller's
        ' error path runs instead.
        decWork = Decimal.Parse(H3021.Text)
        ' The parsed value is appended, not the raw text, so only the normalized number reaches
        ' the SQL. For example " 1,200 " parses to 1200 and is written as 1200 with no comma that
        ' could split the SET list, while "1.50" keeps its scale and is written as 1.50.
        strSql = strSql & decWork.ToString             ''3歳　　　　　　　　人数

        ' The H30xx columns come in count/amount pairs: suffix 1 is written with the paired suffix
        ' 3, and H3031/H3033 form the second pair.
        strSql = strSql & ",H3023 =  "
        decWork = Decimal.Parse(H3023.Text)
        strSql = strSql & decWork.ToString             ''3歳　　　　　　　　負担額

        strSql = strSql & ",H3031 =  "
        decWork = Decimal.Parse(H3031.Text)
        strSql = strSql & decWork.ToString             ''4.5歳　　　　　　　人数

        strSql = strSql & ",H3033 =  "
        decWork = Decimal.Parse(H3033.Text)
        strSql = strSql & decWork.ToString             ''4.5歳　　　　　　　負担額

        ' The name columns H304001 through H304007 are written as quoted strings after
        ' cm.SanitizeSQL. Every other column in this function is an unquoted number, so a name box
        ' may hold any text, while a numeric box must parse.
        strSql = strSql & ",H304001 = '" & cm.SanitizeSQL(H304001.Text) & "'"           ''1研究所名

        ' Each of the seven rows writes eight columns whose last two digits are the row number, 01
        ' to 07: H3040nn, H3041nn, H3043nn, H3044nn, H3048nn, H3049nn, H3046nn and H3047nn. Adding
        ' or removing a column means repeating the change in all seven rows with the matching
        ' suffix.
        strSql = strSql & ",H304101 =  "
        decWork = Decimal.Parse(H304101.Text)
        strSql = strSql & decWork.ToString             ''1医師数　　　　人日

        strSql = strSql & ",H304301 =  "
        decWork = Decimal.Parse(H304301.Text)
        strSql = strSql & decWork.ToString             ''1歯科医師数　　人日

        strSql = strSql & ",H304401 =  "
        decWork = Decimal.Parse(H304401.Text)
        strSql = strSql & decWork.ToString             ''1従事者数　　　人日

        strSql = strSql & ",H304801 =  "
        decWork = Decimal.Parse(H304801.Text)
        strSql = strSql & decWork.ToString             ''1測定ｻﾝﾌﾟﾙ数　　

        strSql = strSql & ",H304901 =  "
        decWork = Decimal.Parse(H304901.Text)
        strSql = strSql & decWork.ToString             ''1検診総額　　円　
        '----------
        strSql = strSql & ",H304601 =  "
        ' H3046nn and H3047nn close each row after the separator line. SQL does not care about the
        ' order of SET items, so this placement has no effect on what is stored.
        decWork = Decimal.Parse(H304601.Text)
        strSql = strSql & decWork.ToString             '2.負担額 1対象者等

        strSql = strSql & ",H304701 =  "
        decWork = Decimal.Parse(H304701.Text)
        strSql = strSql & decWork.ToString             '2.負担額 1対象外者等


        ' Row 02 starts here with the same eight-column layout as row 01. The extra blank line
        ' above has no effect.
        strSql = strSql & ",H304002 = '" & cm.SanitizeSQL(H304002.Text) & "'"           ''2研究所名

        strSql = strSql & ",H304102 =  "
        decWork = Decimal.Parse(H304102.Text)
        strSql = strSql & decWork.ToString             ''2医師数　　　　人日

        strSql = strSql & ",H304302 =  "
        decWork = Decimal.Parse(H304302.Text)
        strSql = strSql & decWork.ToString             ''2歯科医師数　　人日

        strSql = strSql & ",H304402 =  "
        decWork = Decimal.Parse(H304402.Text)
        strSql = strSql & decWork.ToString             ''2従事者数　　　人日

        strSql = strSql & ",H304802 =  "
        decWork = Decimal.Parse(H304802.Text)
        strSql = strSql & decWork.ToString             ''2測定ｻﾝﾌﾟﾙ数　　

        strSql = strSql & ",H304902 =  "
        decWork = Decimal.Parse(H304902.Text)
        strSql = strSql & decWork.ToString             ''2検診総額　　円　

        '----------
        strSql = strSql & ",H304602 =  "
        decWork = Decimal.Parse(H304602.Text)
        strSql = strSql & decWork.ToString             '2.負担額 1対象者等

        strSql = strSql & ",H304702 =  "
        decWork = Decimal.Parse(H304702.Text)
        strSql = strSql & decWork.ToString             '2.負担額 1対象外者等

        ' Row 03 follows the same pattern. Every value comes from its own text box, and no row
        ' reuses another row's value.
        strSql = strSql & ",H304003 = '" & cm.SanitizeSQL(H304003.Text) & "'"           ''3研究所名

        strSql = strSql & ",H304103 =  "
        decWork = Decimal.Parse(H304103.Text)
        strSql = strSql & decWork.ToString             ''3医師数　　　　人日

        strSql = strSql & ",H304303 =  "
        decWork = Decimal.Parse(H304303.Text)
        strSql = strSql & decWork.ToString             ''3歯科医師数　　人日

        strSql = strSql & ",H304403 =  "
        decWork = Decimal.Parse(H304403.Text)
        strSql = strSql & decWork.ToString             ''3従事者数　　　人日

        strSql = strSql & ",H304803 =  "
        decWork = Decimal.Parse(H304803.Text)
        strSql = strSql & decWork.ToString             ''3測定ｻﾝﾌﾟﾙ数　　

        strSql = strSql & ",H304903 =  "
        decWork = Decimal.Parse(H304903.Text)
        strSql = strSql & decWork.ToString             ''3検診総額　　円　
        '----------
        strSql = strSql & ",H304603 =  "
        decWork = Decimal.Parse(H304603.Text)
        strSql = strSql & decWork.ToString             '2.負担額 1対象者等

        strSql = strSql & ",H304703 =  "
        decWork = Decimal.Parse(H304703.Text)
        strSql = strSql & decWork.ToString             '2.負担額 1対象外者等

        strSql = strSql & ",H304004 = '" & cm.SanitizeSQL(H304004.Text) & "'"           ''4研究所名

        strSql = strSql & ",H304104 =  "
        decWork = Decimal.Parse(H304104.Text)
        strSql = strSql & decWork.ToString             ''4医師数　　　　人日

        strSql = strSql & ",H304304 =  "
        decWork = Decimal.Parse(H304304.Text)
        strSql = strSql & decWork.ToString             ''4歯科医師数　　人日

        strSql = strSql & ",H304404 =  "
        decWork = Decimal.Parse(H304404.Text)
        strSql = strSql & decWork.ToString             ''4従事者数　　　人日

        strSql = strSql & ",H304804 =  "
        decWork = Decimal.Parse(H304804.Text)
        strSql = strSql & decWork.ToString             ''4測定ｻﾝﾌﾟﾙ数　　

        strSql = strSql & ",H304904 =  "
        decWork = Decimal.Parse(H304904.Text)
        strSql = strSql & decWork.ToString             ''4検診総額　　円　
        '----------
        strSql = strSql & ",H304604 =  "
        decWork = Decimal.Parse(H304604.Text)
        strSql = strSql & decWork.ToString             '2.負担額 1対象者等

        strSql = strSql & ",H304704 =  "
        decWork = Decimal.Parse(H304704.Text)
        strSql = strSql & decWork.ToString             '2.負担額 1対象外者等

        strSql = strSql & ",H304005 = '" & cm.SanitizeSQL(H304005.Text) & "'"           ''5研究所名

        strSql = strSql & ",H304105 =  "
        decWork = Decimal.Parse(H304105.Text)
        strSql = strSql & decWork.ToString             ''5医師数　　　　人日

        strSql = strSql & ",H304305 =  "
        decWork = Decimal.Parse(H304305.Text)
        strSql = strSql & decWork.ToString             ''5歯科医師数　　人日

        strSql = strSql & ",H304405 =  "
        decWork = Decimal.Parse(H304405.Text)
        strSql = strSql & decWork.ToString             ''5従事者数　　　人日

        strSql = strSql & ",H304805 =  "
        decWork = Decimal.Parse(H304805.Text)
        strSql = strSql & decWork.ToString             ''5測定ｻﾝﾌﾟﾙ数　　

        strSql = strSql & ",H304905 =  "
        decWork = Decimal.Parse(H304905.Text)
        strSql = strSql & decWork.ToString             ''5検診総額　　円　
        '----------
        strSql = strSql & ",H304605 =  "
        decWork = Decimal.Parse(H304605.Text)
        strSql = strSql & decWork.ToString             '2.負担額 1対象者等

        strSql = strSql & ",H304705 =  "
        decWork = Decimal.Parse(H304705.Text)
        strSql = strSql & decWork.ToString             '2.負担額 1対象外者等

        strSql = strSql & ",H304006 = '" & cm.SanitizeSQL(H304006.Text) & "'"           ''6研究所名

        strSql = strSql & ",H304106 =  "
        decWork = Decimal.Parse(H304106.Text)
        strSql = strSql & decWork.ToString             ''6医師数　　　　人日

        strSql = strSql & ",H304306 =  "
        decWork = Decimal.Parse(H304306.Text)
        strSql = strSql & decWork.ToString             ''6歯科医師数　　人日

        strSql = strSql & ",H304406 =  "
        decWork = Decimal.Parse(H304406.Text)
        strSql = strSql & decWork.ToString             ''6従事者数　　　人日

        strSql = strSql & ",H304806 =  "
        decWork = Decimal.Parse(H304806.Text)
        strSql = strSql & decWork.ToString             ''6測定ｻﾝﾌﾟﾙ数　　

        strSql = strSql & ",H304906 =  "
        decWork = Decimal.Parse(H304906.Text)
        strSql = strSql & decWork.ToString             ''6検診総額　　円　
        '----------
        strSql = strSql & ",H304606 =  "
        decWork = Decimal.Parse(H304606.Text)
        strSql = strSql & decWork.ToString             '2.負担額 1対象者等

        strSql = strSql & ",H304706 =  "
        decWork = Decimal.Parse(H304706.Text)
        strSql = strSql & decWork.ToString             '2.負担額 1対象外者等

        ' Row 07 is the last row of this group. After it the statement moves on to the H317x and
        ' H318x columns.
        strSql = strSql & ",H304007 = '" & cm.SanitizeSQL(H304007.Text) & "'"           ''7研究所名

        strSql = strSql & ",H304107 =  "
        decWork = Decimal.Parse(H304107.Text)
        strSql = strSql & decWork.ToString             ''7医師数　　　　人日

        strSql = strSql & ",H304307 =  "
        decWork = Decimal.Parse(H304307.Text)
        strSql = strSql & decWork.ToString             ''7歯科医師数　　人日

        strSql = strSql & ",H304407 =  "
        decWork = Decimal.Parse(H304407.Text)
        strSql = strSql & decWork.ToString             ''7従事者数　　　人日

        strSql = strSql & ",H304807 =  "
        decWork = Decimal.Parse(H304807.Text)
        strSql = strSql & decWork.ToString             ''7測定ｻﾝﾌﾟﾙ数　　

        strSql = strSql & ",H304907 =  "
        decWork = Decimal.Parse(H304907.Text)
        strSql = strSql & decWork.ToString             ''7検診総額　　円　
        '----------
        strSql = strSql & ",H304607 =  "
        decWork = Decimal.Parse(H304607.Text)
        strSql = strSql & decWork.ToString             '2.負担額 1対象者等

        strSql = strSql & ",H304707 =  "
        decWork = Decimal.Parse(H304707.Text)
        strSql = strSql & decWork.ToString             '2.負担額 1対象外者等

        ' The H317x and H318x columns are not written in numeric order (H3177 comes after H3179,
        ' and H3187 after H3189). Because each item names its own column, the order changes
        ' nothing in the stored row.
        strSql = strSql & ",H3171 =  "
        decWork = Decimal.Parse(H3171.Text)
        strSql = strSql & decWork.ToString             ''機能向上訓練事業対象者数（人）

        strSql = strSql & ",H3173 =  "
        decWork = Decimal.Parse(H3173.Text)
        strSql = strSql & decWork.ToString             ''機能向上訓練事業対象者延べ日数（人日）

        strSql = strSql & ",H3174 =  "
        decWork = Decimal.Parse(H3174.Text)
        strSql = strSql & decWork.ToString             ''機能向上訓練事業従事者数（人）

        strSql = strSql & ",H3178 =  "
        decWork = Decimal.Parse(H3178.Text)
        strSql = strSql & decWork.ToString             ''在宅重度障害児（者）訪問事業対象者数（人）

        strSql = strSql & ",H3179 =  "
        decWork = Decimal.Parse(H3179.Text)
        strSql = strSql & decWork.ToString             ''在宅重度障害児（者）訪問事業対象者延べ日数（人日）

        strSql = strSql & ",H3177 =  "
        decWork = Decimal.Parse(H3177.Text)
        strSql = strSql & decWork.ToString             ''発達支援事業従事者数（人）

        strSql = strSql & ",H3181 =  "
        decWork = Decimal.Parse(H3181.Text)
        strSql = strSql & decWork.ToString             ''日常生活の訓練等事業　対象者数（人）

        strSql = strSql & ",H3183 =  "
        decWork = Decimal.Parse(H3183.Text)
        strSql = strSql & decWork.ToString             ''日常生活の訓練等事業　対象者延べ日数（人）

        strSql = strSql & ",H3184 =  "
        decWork = Decimal.Parse(H3184.Text)
        strSql = strSql & decWork.ToString             ''日常生活の訓練等事業　従事者数（人）

        strSql = strSql & ",H3188 =  "
        decWork = Decimal.Parse(H3188.Text)
        strSql = strSql & decWork.ToString             ''歩行訓練事業　　対象者数（人）

        strSql = strSql & ",H3189 =  "
        decWork = Decimal.Parse(H3189.Text)
        strSql = strSql & decWork.ToString             ''歩行訓練事業　　対象者延べ日数（人）

        strSql = strSql & ",H3187 =  "
        decWork = Decimal.Parse(H3187.Text)
        strSql = strSql & decWork.ToString             ''歩行訓練事業　　従事者数（人）

        '================================================================================
        '次は　H4021	数値	Decimal	4021		4歳　人数			0
        strSql = strSql & ",H4021 =  "
        ' The H4 group copies the H3 group's layout with the prefix H4 in place of H3: two
        ' count/amount pairs, seven eight-column rows, then the H417x and H418x columns.
        decWork = Decimal.Parse(H4021.Text)
        strSql = strSql & decWork.ToString             ''4歳　　　　　人数

        strSql = strSql & ",H4023 =  "
        decWork = Decimal.Parse(H4023.Text)
        strSql = strSql & decWork.ToString             ''4歳　　　　　負担額

        strSql = strSql & ",H4031 =  "
        decWork = Decimal.Parse(H4031.Text)
        strSql = strSql & decWork.ToString             ''5歳　　　　　人数

        strSql = strSql & ",H4033 =  "
        decWork = Decimal.Parse(H4033.Text)
        strSql = strSql & decWork.ToString             ''5歳　　　　　負担額

        ' H404001 through H404007 are quoted, sanitized strings like H304001 through H304007.
        ' Their trailing comments differ from the H3 group's, but the code writes both sets the
        ' same way.
        strSql = strSql & ",H404001 = '" & cm.SanitizeSQL(H404001.Text) & "'"           ''1研究所数

        strSql = strSql & ",H404101 =  "
        decWork = Decimal.Parse(H404101.Text)
        strSql = strSql & decWork.ToString             ''1医師数　　　　人日

        strSql = strSql & ",H404301 =  "
        decWork = Decimal.Parse(H404301.Text)
        strSql = strSql & decWork.ToString             ''1歯科医師数　　人日

        strSql = strSql & ",H404401 =  "
        decWork = Decimal.Parse(H404401.Text)
        strSql = strSql & decWork.ToString             ''1従事者数　　　人日

        strSql = strSql & ",H404801 =  "
        decWork = Decimal.Parse(H404801.Text)
        strSql = strSql & decWork.ToString             ''1測定ｻﾝﾌﾟﾙ数　　

        strSql = strSql & ",H404901 =  "
        decWork = Decimal.Parse(H404901.Text)
        strSql = strSql & decWork.ToString             ''1検診総額　　円　
        '----------
        strSql = strSql & ",H404601 =  "
        decWork = Decimal.Parse(H404601.Text)
        strSql = strSql & decWork.ToString             '2.負担額 1対象者等

        strSql = strSql & ",H404701 =  "
        decWork = Decimal.Parse(H404701.Text)
        strSql = strSql & decWork.ToString             '2.負担額 1対象外者等


        ' Row 02 of the H4 group. The suffix rule of the H3 group applies unchanged here.
        strSql = strSql & ",H404002 = '" & cm.SanitizeSQL(H404002.Text) & "'"           ''2研究所数

        strSql = strSql & ",H404102 =  "
        decWork = Decimal.Parse(H404102.Text)
        strSql = strSql & decWork.ToString             ''2医師数　　　　人日

        strSql = strSql & ",H404302 =  "
        decWork = Decimal.Parse(H404302.Text)
        strSql = strSql & decWork.ToString             ''2歯科医師数　　人日

        strSql = strSql & ",H404402 =  "
        decWork = Decimal.Parse(H404402.Text)
        strSql = strSql & decWork.ToString             ''2従事者数　　　人日

        strSql = strSql & ",H404802 =  "
        decWork = Decimal.Parse(H404802.Text)
        strSql = strSql & decWork.ToString             ''2測定ｻﾝﾌﾟﾙ数　　

        strSql = strSql & ",H404902 =  "
        decWork = Decimal.Parse(H404902.Text)
        strSql = strSql & decWork.ToString             ''2検診総額　　円　

        '----------
        strSql = strSql & ",H404602 =  "
        decWork = Decimal.Parse(H404602.Text)
        strSql = strSql & decWork.ToString             '2.負担額 1対象者等

        strSql = strSql & ",H404702 =  "
        decWork = Decimal.Parse(H404702.Text)
        strSql = strSql & decWork.ToString             '2.負担額 1対象外者等

        strSql = strSql & ",H404003 = '" & cm.SanitizeSQL(H404003.Text) & "'"           ''3研究所数

        strSql = strSql & ",H404103 =  "
        decWork = Decimal.Parse(H404103.Text)
        strSql = strSql & decWork.ToString             ''3医師数　　　　人日

        strSql = strSql & ",H404303 =  "
        decWork = Decimal.Parse(H404303.Text)
        strSql = strSql & decWork.ToString             ''3歯科医師数　　人日

        strSql = strSql & ",H404403 =  "
        decWork = Decimal.Parse(H404403.Text)
        strSql = strSql & decWork.ToString             ''3従事者数　　　人日

        strSql = strSql & ",H404803 =  "
        decWork = Decimal.Parse(H404803.Text)
        strSql = strSql & decWork.ToString             ''3測定ｻﾝﾌﾟﾙ数　　

        strSql = strSql & ",H404903 =  "
        decWork = Decimal.Parse(H404903.Text)
        strSql = strSql & decWork.ToString             ''3検診総額　　円　
        '----------
        strSql = strSql & ",H404603 =  "
        decWork = Decimal.Parse(H404603.Text)
        strSql = strSql & decWork.ToString             '2.負担額 1対象者等

        strSql = strSql & ",H404703 =  "
        decWork = Decimal.Parse(H404703.Text)
        strSql = strSql & decWork.ToString             '2.負担額 1対象外者等

        strSql = strSql & ",H404004 = '" & cm.SanitizeSQL(H404004.Text) & "'"           ''4研究所数

        strSql = strSql & ",H404104 =  "
        decWork = Decimal.Parse(H404104.Text)
        strSql = strSql & decWork.ToString             ''4医師数　　　　人日

        strSql = strSql & ",H404304 =  "
        decWork = Decimal.Parse(H404304.Text)
        strSql = strSql & decWork.ToString             ''4歯科医師数　　人日

        strSql = strSql & ",H404404 =  "
        decWork = Decimal.Parse(H404404.Text)
        strSql = strSql & decWork.ToString             ''4従事者数　　　人日

        strSql = strSql & ",H404804 =  "
        decWork = Decimal.Parse(H404804.Text)
        strSql = strSql & decWork.ToString             ''4測定ｻﾝﾌﾟﾙ数　　

        strSql = strSql & ",H404904 =  "
        decWork = Decimal.Parse(H404904.Text)
        strSql = strSql & decWork.ToString             ''4検診総額　　円　
        '----------
        strSql = strSql & ",H404604 =  "
        decWork = Decimal.Parse(H404604.Text)
        strSql = strSql & decWork.ToString             '2.負担額 1対象者等

        strSql = strSql & ",H404704 =  "
        decWork = Decimal.Parse(H404704.Text)
        strSql = strSql & decWork.ToString             '2.負担額 1対象外者等


        ' Row 05 of the H4 group. Each column is still read from the text box that carries its
        ' exact name.
        strSql = strSql & ",H404005 = '" & cm.SanitizeSQL(H404005.Text) & "'"           ''5研究所数

        strSql = strSql & ",H404105 =  "
        decWork = Decimal.Parse(H404105.Text)
        strSql = strSql & decWork.ToString             ''5医師数　　　　人日

        strSql = strSql & ",H404305 =  "
        decWork = Decimal.Parse(H404305.Text)
        strSql = strSql & decWork.ToString             ''5歯科医師数　　人日

        strSql = strSql & ",H404405 =  "
        decWork = Decimal.Parse(H404405.Text)
        strSql = strSql & decWork.ToString             ''5従事者数　　　人日

        strSql = strSql & ",H404805 =  "
        decWork = Decimal.Parse(H404805.Text)
        strSql = strSql & decWork.ToString             ''5測定ｻﾝﾌﾟﾙ数　　

        strSql = strSql & ",H404905 =  "
        decWork = Decimal.Parse(H404905.Text)
        strSql = strSql & decWork.ToString             ''5検診総額　　円　
        '----------
        strSql = strSql & ",H404605 =  "
        decWork = Decimal.Parse(H404605.Text)
        strSql = strSql & decWork.ToString             '2.負担額 1対象者等

        strSql = strSql & ",H404705 =  "
        decWork = Decimal.Parse(H404705.Text)
        strSql = strSql & decWork.ToString             '2.負担額 1対象外者等

        strSql = strSql & ",H404006 = '" & cm.SanitizeSQL(H404006.Text) & "'"           ''6研究所数

        strSql = strSql & ",H404106 =  "
        decWork = Decimal.Parse(H404106.Text)
        strSql = strSql & decWork.ToString             ''6医師数　　　　人日

        strSql = strSql & ",H404306 =  "
        decWork = Decimal.Parse(H404306.Text)
        strSql = strSql & decWork.ToString             ''6歯科医師数　　人日

        strSql = strSql & ",H404406 =  "
        decWork = Decimal.Parse(H404406.Text)
        strSql = strSql & decWork.ToString             ''6従事者数　　　人日

        strSql = strSql & ",H404806 =  "
        decWork = Decimal.Parse(H404806.Text)
        strSql = strSql & decWork.ToString             ''6測定ｻﾝﾌﾟﾙ数　　

        strSql = strSql & ",H404906 =  "
        decWork = Decimal.Parse(H404906.Text)
        strSql = strSql & decWork.ToString             ''6検診総額　　円　
        '----------
        strSql = strSql & ",H404606 =  "
        decWork = Decimal.Parse(H404606.Text)
        strSql = strSql & decWork.ToString             '2.負担額 1対象者等

        strSql = strSql & ",H404706 =  "
        decWork = Decimal.Parse(H404706.Text)
        strSql = strSql & decWork.ToString             '2.負担額 1対象外者等

        ' Row 07 ends the H4 rows. The next items are the H417x and H418x columns in the same
        ' order used for the H3 group.
        strSql = strSql & ",H404007 = '" & cm.SanitizeSQL(H404007.Text) & "'"           ''7研究所数

        strSql = strSql & ",H404107 =  "
        decWork = Decimal.Parse(H404107.Text)
        strSql = strSql & decWork.ToString             ''7医師数　　　　人日

        strSql = strSql & ",H404307 =  "
        decWork = Decimal.Parse(H404307.Text)
        strSql = strSql & decWork.ToString             ''7歯科医師数　　人日

        strSql = strSql & ",H404407 =  "
        decWork = Decimal.Parse(H404407.Text)
        strSql = strSql & decWork.ToString             ''7従事者数　　　人日

        strSql = strSql & ",H404807 =  "
        decWork = Decimal.Parse(H404807.Text)
        strSql = strSql & decWork.ToString             ''7測定ｻﾝﾌﾟﾙ数　　

        strSql = strSql & ",H404907 =  "
        decWork = Decimal.Parse(H404907.Text)
        strSql = strSql & decWork.ToString             ''7検診総額　　円　
        '----------
        strSql = strSql & ",H404607 =  "
        decWork = Decimal.Parse(H404607.Text)
        strSql = strSql & decWork.ToString             '2.負担額 1対象者等

        strSql = strSql & ",H404707 =  "
        decWork = Decimal.Parse(H404707.Text)
        strSql = strSql & decWork.ToString             '2.負担額 1対象外者等


        ' These items repeat the H317x/H318x set under the H4 prefix, in the same non-numeric
        ' order, which SQL ignores.
        strSql = strSql & ",H4171 =  "
        decWork = Decimal.Parse(H4171.Text)
        strSql = strSql & decWork.ToString             ''機能向上訓練事業対象者数（人）

        strSql = strSql & ",H4173 =  "
        decWork = Decimal.Parse(H4173.Text)
        strSql = strSql & decWork.ToString             ''機能向上訓練事業対象者延べ日数（人日）

        strSql = strSql & ",H4174 =  "
        decWork = Decimal.Parse(H4174.Text)
        strSql = strSql & decWork.ToString             ''機能向上訓練事業従事者数（人）

        strSql = strSql & ",H4178 =  "
        decWork = Decimal.Parse(H4178.Text)
        strSql = strSql & decWork.ToString             ''在宅重度障害児（者）訪問事業対象者数（人）

        strSql = strSql & ",H4179 =  "
        decWork = Decimal.Parse(H4179.Text)
        strSql = strSql & decWork.ToString             ''在宅重度障害児（者）訪問事業対象者延べ日数（人日）

        strSql = strSql & ",H4177 =  "
        decWork = Decimal.Parse(H4177.Text)
        strSql = strSql & decWork.ToString             ''発達支援事業従事者数（人）

        strSql = strSql & ",H4181 =  "
        decWork = Decimal.Parse(H4181.Text)
        strSql = strSql & decWork.ToString             ''日常生活の訓練等事業　対象者数（人）

        strSql = strSql & ",H4183 =  "
        decWork = Decimal.Parse(H4183.Text)
        strSql = strSql & decWork.ToString             ''日常生活の訓練等事業　対象者延べ日数（人）

        strSql = strSql & ",H4184 =  "
        decWork = Decimal.Parse(H4184.Text)
        strSql = strSql & decWork.ToString             ''日常生活の訓練等事業　従事者数（人）

        strSql = strSql & ",H4188 =  "
        decWork = Decimal.Parse(H4188.Text)
        strSql = strSql & decWork.ToString             ''歩行訓練事業　　対象者数（人）

        strSql = strSql & ",H4189 =  "
        decWork = Decimal.Parse(H4189.Text)
        strSql = strSql & decWork.ToString             ''歩行訓練事業　　対象者延べ日数（人）

        strSql = strSql & ",H4187 =  "
        decWork = Decimal.Parse(H4187.Text)
        strSql = strSql & decWork.ToString             ''歩行訓練事業　　従事者数（人）


        '================================================================================
        '低所得者
        strSql = strSql & ",H4201 =  "
        ' The H420x block writes nine columns in a mixed order: H4201, H4203, H4204, H4208, H4210,
        ' H4207, H4205, H4209 and H4211. H4202 and H4206 are not written by this function, so
        ' their stored values stay as they are.
        decWork = Decimal.Parse(H4201.Text)
        strSql = strSql & decWork.ToString

        strSql = strSql & ",H4203 =  "
        decWork = Decimal.Parse(H4203.Text)
        strSql = strSql & decWork.ToString

        strSql = strSql & ",H4204 =  "
        decWork = Decimal.Parse(H4204.Text)
        strSql = strSql & decWork.ToString             '計

        strSql = strSql & ",H4208 =  "
        decWork = Decimal.Parse(H4208.Text)
        strSql = strSql & decWork.ToString             '低所得者　管内対象者　予診料1回目　単価

        strSql = strSql & ",H4210 =  "
        decWork = Decimal.Parse(H4210.Text)
        strSql = strSql & decWork.ToString             '低所得者　管内対象者　予診料2回目　単価

        strSql = strSql & ",H4207 =  "
        decWork = Decimal.Parse(H4207.Text)
        strSql = strSql & decWork.ToString             '低所得者　管内対象者　人

        ' Column H4205 is read from text box H4205, which keeps the one-name rule that every other
        ' item in this function follows.
        strSql = strSql & ",H4205 =  "    '直営修正　H4204.Text　→　H4205.Text
        decWork = Decimal.Parse(H4205.Text)
        strSql = strSql & decWork.ToString             '低所得者　　　計

        strSql = strSql & ",H4209 =  "
        decWork = Decimal.Parse(H4209.Text)
        strSql = strSql & decWork.ToString             '低所得者　管内対象者　予診料2回目　件数

        strSql = strSql & ",H4211 =  "
        decWork = Decimal.Parse(H4211.Text)
        strSql = strSql & decWork.ToString             '低所得者　管内対象者　予診料2回目　単価

        ' H1191 through H5191 are five single columns, one for each prefix from H1 to H5. They
        ' have no trailing comments and are parsed like every other number.
        strSql = strSql & ",H1191 =  "
        decWork = Decimal.Parse(H1191.Text)
        strSql = strSql & decWork.ToString

        strSql = strSql & ",H2191 =  "
        decWork = Decimal.Parse(H2191.Text)
        strSql = strSql & decWork.ToString

        strSql = strSql & ",H3191 =  "
        decWork = Decimal.Parse(H3191.Text)
        strSql = strSql & decWork.ToString

        strSql = strSql & ",H4191 =  "
        decWork = Decimal.Parse(H4191.Text)
        strSql = strSql & decWork.ToString

        strSql = strSql & ",H5191 =  "
        decWork = Decimal.Parse(H5191.Text)
        strSql = strSql & decWork.ToString
        '================================================================================================
        '							大臣　　　　　県分　　　　　市町村
        strSql = strSql & ",H5281 =  "
        ' From here most categories write three columns whose last digit is 1, 2 and 3, matching
        ' the three headings in the comment above. H528x, H532x and H543x follow that pattern.
        decWork = Decimal.Parse(H5281.Text)
        strSql = strSql & decWork.ToString             '	（非表示）75歳以上	2	デバッグで会わせる	S0080016.H8001+S0080017.H8101	同じ
        strSql = strSql & ",H5282 =  "
        decWork = Decimal.Parse(H5282.Text)
        strSql = strSql & decWork.ToString             '	（非表示）75歳以上	2	デバッグで会わせる	S0080016.H8001+S0080017.H8101	同じ
        strSql = strSql & ",H5283 =  "
        decWork = Decimal.Parse(H5283.Text)
        strSql = strSql & decWork.ToString             '	（非表示）75歳以上	2	デバッグで会わせる	S0080016.H8001+S0080017.H8101	同じ

        strSql = strSql & ",H5321 =  "
        decWork = Decimal.Parse(H5321.Text)
        strSql = strSql & decWork.ToString             '	3	合計	定数	S0080016.H8003+S0080017.H8103	同じ
        strSql = strSql & ",H5322 =  "
        decWork = Decimal.Parse(H5322.Text)
        strSql = strSql & decWork.ToString             '	3	合計	定数	S0080016.H8003+S0080017.H8103	同じ
        strSql = strSql & ",H5323 =  "
        decWork = Decimal.Parse(H5323.Text)
        strSql = strSql & decWork.ToString             '	3	合計	定数	S0080016.H8003+S0080017.H8103	同じ

        strSql = strSql & ",H5431 =  "
        decWork = Decimal.Parse(H5431.Text)
        strSql = strSql & decWork.ToString             '	3	合計	定数	S0080017.H8203	同じ
        strSql = strSql & ",H5432 =  "
        decWork = Decimal.Parse(H5432.Text)
        strSql = strSql & decWork.ToString             '	3	合計	定数	S0080017.H8203	同じ
        strSql = strSql & ",H5433 =  "
        decWork = Decimal.Parse(H5433.Text)
        strSql = strSql & decWork.ToString             '	3	合計	定数	S0080017.H8203	同じ

        'H5291	数値	Decimal	5291		（非表示）70～74歳					0
        'H5292	数値	Decimal	5292		（非表示）70～74歳					0
        'H5294	数値	Decimal	5294		（非表示）70～74歳					0
        strSql = strSql & ",H5291 =  "
        ' This category writes suffixes 1, 2 and 4, not 1 to 3. The same 1, 2, 4 pattern appears
        ' in H544x, H531x, H525x, H526x and H527x, so H5293 and the other suffix-3 columns in
        ' these groups are never set here.
        decWork = Decimal.Parse(H5291.Text)
        strSql = strSql & decWork.ToString             '	（非表示）70～74歳	2	デバッグで会わせる	S0080016.H8004+S0080017.H8103	改善要求
        strSql = strSql & ",H5292 =  "
        decWork = Decimal.Parse(H5292.Text)
        strSql = strSql & decWork.ToString             '	（非表示）70～74歳	2	デバッグで会わせる	S0080016.H8004+S0080017.H8103	改善要求
        strSql = strSql & ",H5294 =  "
        decWork = Decimal.Parse(H5294.Text)
        strSql = strSql & decWork.ToString             '	（非表示）70～74歳	2	デバッグで会わせる	S0080016.H8004+S0080017.H8103	改善要求

        strSql = strSql & ",H5441 =  "
        decWork = Decimal.Parse(H5441.Text)
        strSql = strSql & decWork.ToString             '	（非表示）70～74歳	2	デバッグで会わせる	S0080016.H8004+S0080017.H8103	改善要求
        strSql = strSql & ",H5442 =  "
        decWork = Decimal.Parse(H5442.Text)
        strSql = strSql & decWork.ToString             '	（非表示）70～74歳	2	デバッグで会わせる	S0080016.H8004+S0080017.H8103	改善要求
        strSql = strSql & ",H5444 =  "
        decWork = Decimal.Parse(H5444.Text)
        strSql = strSql & decWork.ToString             '	（非表示）70～74歳	2	デバッグで会わせる	S0080016.H8004+S0080017.H8103	改善要求

        'H5311	数値	Decimal	5311		（非表示）65～69歳					0
        'H5312	数値	Decimal	5312		（非表示）65～69歳					0
        'H5314	数値	Decimal	5314		（非表示）65～69歳					0
        strSql = strSql & ",H5311 =  "
        decWork = Decimal.Parse(H5311.Text)
        strSql = strSql & decWork.ToString             '	4	（非表示）65～69歳	2	デバッグで会わせる	S0080016.H8005+S0080017.H8105	改善要求
        strSql = strSql & ",H5312 =  "
        decWork = Decimal.Parse(H5312.Text)
        strSql = strSql & decWork.ToString             '	4	（非表示）65～69歳	2	デバッグで会わせる	S0080016.H8005+S0080017.H8105	改善要求
        strSql = strSql & ",H5314 =  "
        decWork = Decimal.Parse(H5314.Text)
        strSql = strSql & decWork.ToString             '	4	（非表示）65～69歳	2	デバッグで会わせる	S0080016.H8005+S0080017.H8105	改善要求

        'H5251	数値	Decimal	5251		65～74歳（合計）					0
        'H5252	数値	Decimal	5252		65～74歳（合計）					0
        'H5254	数値	Decimal	5254		65～74歳（合計）					0
        strSql = strSql & ",H5251 =  "
        decWork = Decimal.Parse(H5251.Text)
        strSql = strSql & decWork.ToString             '	4	65～74歳（合計）	3	定数	S0080016.H8005+S0080017.H8105	改善要求
        strSql = strSql & ",H5252 =  "
        decWork = Decimal.Parse(H5252.Text)
        strSql = strSql & decWork.ToString             '	4	65～74歳（合計）	3	定数	S0080016.H8005+S0080017.H8105	改善要求
        strSql = strSql & ",H5254 =  "
        decWork = Decimal.Parse(H5254.Text)
        strSql = strSql & decWork.ToString             '	4	65～74歳（合計）	3	定数	S0080016.H8005+S0080017.H8105	改善要求


        'H5261	数値	Decimal	5261		60～64歳					0
        'H5262	数値	Decimal	5262		60～64歳					0
        'H5264	数値	Decimal	5264		60～64歳					0
        strSql = strSql & ",H5261 =  "
        decWork = Decimal.Parse(H5261.Text)
        strSql = strSql & decWork.ToString             '	5	60～64歳	2	デバッグで会わせる	S0080016.H8006+S0080017.H8107	改善要求
        strSql = strSql & ",H5262 =  "
        decWork = Decimal.Parse(H5262.Text)
        strSql = strSql & decWork.ToString             '	5	60～64歳	2	デバッグで会わせる	S0080016.H8006+S0080017.H8107	改善要求
        strSql = strSql & ",H5264 =  "
        decWork = Decimal.Parse(H5264.Text)
        strSql = strSql & decWork.ToString             '	5	60～64歳	2	デバッグで会わせる	S0080016.H8006+S0080017.H8107	改善要求

        'H5271	数値	Decimal	5271		40～59歳					0
        'H5272	数値	Decimal	5272		40～59歳					0
        'H5274	数値	Decimal	5274		40～59歳					0
        strSql = strSql & ",H5271 =  "
        decWork = Decimal.Parse(H5271.Text)
        strSql = strSql & decWork.ToString             '	6	40～59歳	2	デバッグで会わせる	S0080017.H8108	改善要求
        strSql = strSql & ",H5272 =  "
        decWork = Decimal.Parse(H5272.Text)
        strSql = strSql & decWork.ToString             '	6	40～59歳	2	デバッグで会わせる	S0080017.H8108	改善要求
        strSql = strSql & ",H5274 =  "
        decWork = Decimal.Parse(H5274.Text)
        strSql = strSql & decWork.ToString             '	6	40～59歳	2	デバッグで会わせる	S0080017.H8108	改善要求

        'H5361	数値	Decimal	5361		後期高齢者					0
        'H5362	数値	Decimal	5362		後期高齢者					0
        'H5363	数値	Decimal	5363		後期高齢者					0
        strSql = strSql & ",H5361 =  "
        ' H536x, H537x, H538x, H539x, H540x and H541x go back to suffixes 1 to 3.
        decWork = Decimal.Parse(H5361.Text)
        strSql = strSql & decWork.ToString             '	7	後期高齢者	3	定数	（集約）	改善要求
        strSql = strSql & ",H5362 =  "
        decWork = Decimal.Parse(H5362.Text)
        strSql = strSql & decWork.ToString             '	7	後期高齢者	3	定数	（集約）	改善要求
        strSql = strSql & ",H5363 =  "
        decWork = Decimal.Parse(H5363.Text)
        strSql = strSql & decWork.ToString             '	7	後期高齢者	3	定数	（集約）	改善要求


        'H5371	数値	Decimal	5371		経過的老人					0
        'H5372	数値	Decimal	5372		経過的老人					0
        'H5373	数値	Decimal	5373		経過的老人					0
        strSql = strSql & ",H5371 =  "
        decWork = Decimal.Parse(H5371.Text)
        strSql = strSql & decWork.ToString             '	8	経過的老人	2	デバッグで会わせる	S0080016.H8007	改善要求
        strSql = strSql & ",H5372 =  "
        decWork = Decimal.Parse(H5372.Text)
        strSql = strSql & decWork.ToString             '	8	経過的老人	2	デバッグで会わせる	S0080016.H8007	改善要求
        strSql = strSql & ",H5373 =  "
        decWork = Decimal.Parse(H5373.Text)
        strSql = strSql & decWork.ToString             '	8	経過的老人	2	デバッグで会わせる	S0080016.H8007	改善要求

        'H5381	数値	Decimal	5381		後期高齢者（学生）					0
        'H5382	数値	Decimal	5382		後期高齢者（学生）					0
        'H5383	数値	Decimal	5383		後期高齢者（学生）					0
        strSql = strSql & ",H5381 =  "
        decWork = Decimal.Parse(H5381.Text)
        strSql = strSql & decWork.ToString             '	9	後期高齢者（学生）	3	デバッグで会わせる	S0080016.H8008+S0080017.H8109	改善要求
        strSql = strSql & ",H5382 =  "
        decWork = Decimal.Parse(H5382.Text)
        strSql = strSql & decWork.ToString             '	9	後期高齢者（学生）	3	デバッグで会わせる	S0080016.H8008+S0080017.H8109	改善要求
        strSql = strSql & ",H5383 =  "
        decWork = Decimal.Parse(H5383.Text)
        strSql = strSql & decWork.ToString             '	9	後期高齢者（学生）	3	デバッグで会わせる	S0080016.H8008+S0080017.H8109	改善要求

        'H5391	数値	Decimal	5391		56退職被保険者					0
        'H5392	数値	Decimal	5392		56退職被保険者					0
        'H5393	数値	Decimal	5393		56退職被保険者					0
        strSql = strSql & ",H5391 =  "
        decWork = Decimal.Parse(H5391.Text)
        strSql = strSql & decWork.ToString             '	10	国費　56退職被保険者（本人）		S0080016.H8009+S0080017.H8110	改善要求
        strSql = strSql & ",H5392 =  "
        decWork = Decimal.Parse(H5392.Text)
        strSql = strSql & decWork.ToString             '	10	国費　56退職被保険者（本人）		S0080016.H8009+S0080017.H8110	改善要求
        strSql = strSql & ",H5393 =  "
        decWork = Decimal.Parse(H5393.Text)
        strSql = strSql & decWork.ToString             '	10	国費　56退職被保険者（本人）		S0080016.H8009+S0080017.H8110	改善要求

        'H5401	数値	Decimal	5401		その他の経過的被扶養者					0
        'H5402	数値	Decimal	5402		その他の経過的被扶養者					0
        'H5403	数値	Decimal	5403		その他の経過的被扶養者					0
        strSql = strSql & ",H5401 =  "
        decWork = Decimal.Parse(H5401.Text)
        strSql = strSql & decWork.ToString             '	11	被認定者　その他の経過的被扶養者		S0080016.H8010	改善要求
        strSql = strSql & ",H5402 =  "
        decWork = Decimal.Parse(H5402.Text)
        strSql = strSql & decWork.ToString             '	11	被認定者　その他の経過的被扶養者		S0080016.H8010	改善要求
        strSql = strSql & ",H5403 =  "
        decWork = Decimal.Parse(H5403.Text)
        strSql = strSql & decWork.ToString             '	11	被認定者　その他の経過的被扶養者		S0080016.H8010	改善要求

        'H5411	数値	Decimal	5411		後期高齢者					0
        'H5412	数値	Decimal	5412		後期高齢者					0
        'H5413	数値	Decimal	5413		後期高齢者					0
        strSql = strSql & ",H5411 =  "
        decWork = Decimal.Parse(H5411.Text)
        strSql = strSql & decWork.ToString             '	12	被認定者　後期高齢者	3		（集約）	改善要求
        strSql = strSql & ",H5412 =  "
        decWork = Decimal.Parse(H5412.Text)
        strSql = strSql & decWork.ToString             '	12	被認定者　後期高齢者	3		（集約）	改善要求
        strSql = strSql & ",H5413 =  "
        decWork = Decimal.Parse(H5413.Text)
        strSql = strSql & decWork.ToString             '	12	被認定者　後期高齢者	3		（集約）	改善要求

        'H5421	数値	Decimal	5421		後期高齢者（学生）					0
        'H5422	数値	Decimal	5422		後期高齢者（学生）					0
        'H5423	数値	Decimal	5423		後期高齢者（学生）					0
        'H5424	数値	Decimal	5424		後期高齢者（学生）					0
        strSql = strSql & ",H5421 =  "
        ' H542x is the only category in this stretch that writes four columns, suffixes 1 through
        ' 4.
        decWork = Decimal.Parse(H5421.Text)
        strSql = strSql & decWork.ToString             '	13	被認定者　後期高齢者（学生）		S0080016.H8011+S0080017.H8111	改善要求
        strSql = strSql & ",H5422 =  "
        decWork = Decimal.Parse(H5422.Text)
        strSql = strSql & decWork.ToString             '	13	被認定者　後期高齢者（学生）		S0080016.H8011+S0080017.H8111	改善要求
        strSql = strSql & ",H5423 =  "
        decWork = Decimal.Parse(H5423.Text)
        strSql = strSql & decWork.ToString             '	13	被認定者　後期高齢者（学生）		S0080016.H8011+S0080017.H8111	改善要求
        strSql = strSql & ",H5424 =  "
        decWork = Decimal.Parse(H5424.Text)
        strSql = strSql & decWork.ToString             '	13	被認定者　後期高齢者（学生）		S0080016.H8011+S0080017.H8111	改善要求

        'H5471	数値	Decimal	5471		40～64歳（長後）					0
        strSql = strSql & ",H5471 =  "
        ' H5471, H5481 and H5491 are single columns. Each one needs only its own text box to hold
        ' a parsable number.
        decWork = Decimal.Parse(H5471.Text)
        strSql = strSql & decWork.ToString             '	14	40～64歳（長後）	2		S0080016.H8013	改善要求

        'H5481	数値	Decimal	5481		40～64歳（被後）					0
        strSql = strSql & ",H5481 =  "
        decWork = Decimal.Parse(H5481.Text)
        strSql = strSql & decWork.ToString             '	15	40～64歳（被後）	2		S0080016.H8012	改善要求

        'H5491	数値	Decimal	5491		計					0
        strSql = strSql & ",H5491 =  "
        decWork = Decimal.Parse(H5491.Text)
        strSql = strSql & decWork.ToString             '	16	計	3			改善要求

        'H5501	数値	Decimal	5501		再掲　県単	75歳以上				0
        'H5502	数値	Decimal	5502		再掲　県単	75歳以上				0
        'H5503	数値	Decimal	5503		再掲　県単	75歳以上				0
        'H5504	数値	Decimal	5504		再掲　県単	75歳以上				0
        strSql = strSql & ",H5501 =  "
        ' H550x writes four columns, suffixes 1 through 4, each parsed separately.
        decWork = Decimal.Parse(H5501.Text)
        strSql = strSql & decWork.ToString             '	17	再掲　県単	75歳以上	2	デバッグで会わせる		同じ
        strSql = strSql & ",H5502 =  "
        decWork = Decimal.Parse(H5502.Text)
        strSql = strSql & decWork.ToString             '	17	再掲　県単	75歳以上	2	デバッグで会わせる		同じ
        strSql = strSql & ",H5503 =  "
        decWork = Decimal.Parse(H5503.Text)
        strSql = strSql & decWork.ToString             '	17	再掲　県単	75歳以上	2	デバッグで会わせる		同じ
        strSql = strSql & ",H5504 =  "
        decWork = Decimal.Parse(H5504.Text)
        strSql = strSql & decWork.ToString             '	17	再掲　県単	75歳以上	2	デバッグで会わせる		同じ

        'H5511	数値	Decimal	5511		再掲　高所得者のみ負担あり					0
        strSql = strSql & ",H5511 =  "
        ' H5511, H5521 and H5531 are the last numeric columns. Each is a single value and is
        ' followed only by the UPDCHK item.
        decWork = Decimal.Parse(H5511.Text)
        strSql = strSql & decWork.ToString

        'H5521	数値	Decimal	5521		再掲　低所得者					0
        strSql = strSql & ",H5521 =  "
        decWork = Decimal.Parse(H5521.Text)
        strSql = strSql & decWork.ToString

        'H5531	数値	Decimal	5531		再掲　鍼灸・マッサージ					0
        strSql = strSql & ",H5531 =  "
        decWork = Decimal.Parse(H5531.Text)
        strSql = strSql & decWork.ToString

        '================================================================================
        strSql = strSql & ",UPDCHK = '" & gupdchk(0) & "'"

        ' The new UPDCHK value gupdchk(0) was appended just above, as the last SET item. The row
        ' is picked by NENDO, written as a quoted string from gﾈﾝﾄﾞ's default conversion, and by
        ' TCD and HCD, which are unquoted numbers. The HCD range adds a second condition: with an
        ' insurer number of 301 the row can match, but with 888 the statement updates no rows at
        ' all.
        strSql = strSql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" & _
                          "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & _
                          "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & _
                          "  and   HCD between 300 and 887"

        ' The row is updated only if its UPDCHK still equals gupdchk(2). If another save has since
        ' changed that column, the statement matches zero rows, and this function raises no error
        ' about it.
        strSql = strSql & " AND UPDCHK = '" & gupdchk(2) & "'"
        ' The statement ends with a semicolon, so the returned text is ready to run as it stands.
        strSql = strSql & ";"

        ' The caller gets the SQL text only. Executing it and checking the affected row count
        ' happen outside this function.
        Return strSql

    End Function

    ''' <summary>
    ''' The check button runs Data_Check and nothing else. It opens no connection and saves nothing.
    ''' </summary>
    Protected Sub ﾁｪｯｸボタン_Click(sender As Object, e As EventArgs) Handles ﾁｪｯｸボタン.Click
        Call Data_Check()
    End Sub

    ''' <summary>
    ''' Saves the page inside one transaction. On failure, the update token is put back so the user
    ''' can try again without leaving the page.
    ''' </summary>
    Protected Sub 登録ボタン_Click(sender As Object, e As EventArgs) Handles 登録ボタン.Click
        Dim db As New OdbcDbIf
        ' updchk holds a copy of the three gupdchk entries, so the catch block can restore them
        ' after a failed attempt.
        Dim updchk() As String = {String.Empty, String.Empty, String.Empty}

        ' msg_midasi holds this method's own name, 登録ボタン_Click. It is used as the error message
        ' title and as a field in the log line.
        Dim msg_midasi As String = System.Reflection.MethodBase.GetCurrentMethod.Name

        ' If Gamen_Check fails, the method returns before any connection is opened, so the
        ' database and gupdchk are left unchanged.
        If Gamen_Check() = False Then
            Exit Sub
        End If
        ' The snapshot is taken before the Try block, so it holds the values as they were before
        ' Data_Update or any later call could change gupdchk.
        updchk(0) = gupdchk(0)
        updchk(1) = gupdchk(1)
        updchk(2) = gupdchk(2)
        Try
            ' The connection is opened inside the Try block, so a connection failure goes through
            ' the same catch path: token restore, log and message.
            db.Connect("kokuho")
            ' Everything from Data_Update through Data_Set runs in this one transaction, so a
            ' failure at any step undoes every earlier step.
            db.BeginTransaction()
            ' Data_Update runs first on the shared connection, and the ClsKousin calls below run
            ' after it in the same transaction.
            Call Data_Update(db)

            ' ClsKousin gets the same db object, so its work joins the open transaction. It is
            ' given the year, prefecture number and insurer number that identify the row being
            ' saved.
            Dim kousin As New ClsKousin(db) With {
                .gﾈﾝﾄﾞ = gﾈﾝﾄﾞ,
                .gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ,
                .gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
            }
            ' The five ClsKousin methods are called in a fixed order, each with the argument 0. An
            ' exception in any of them jumps to the catch block and rolls back Data_Update's
            ' changes as well.
            kousin.H0703更13(0)
            kousin.H0703更23(0)
            kousin.H0703更33(0)
            kousin.H0703更43(0)
            kousin.H0703更5(0)

            ' Data_Set runs last, on the same connection, after all the updates and still before
            ' the commit.
            Call Data_Set(db)
            ' The commit is reached only if every step above succeeded. Before this point nothing
            ' is committed.
            db.CommitTransaction()
            戻るボタン.OnClientClick = ""

            ' The success message is shown only after the commit. Clearing 戻るボタン.OnClientClick
            ' just before it means no client-side script runs when the return button is clicked
            ' after a successful save.
            Call JMsgBox("データ登録", "入力したデータを登録しました。")
            戻るボタン.Focus()

        Catch ex As Exception
            ' gupdchk(0) is emptied, while gupdchk(1) and gupdchk(2) go back to their values from
            ' before the attempt, so the next try matches the row with the same token as this one.
            gupdchk(0) = String.Empty
            gupdchk(1) = updchk(1)
            gupdchk(2) = updchk(2)
            ' The restored array is written back to Session under "UpdChk", so the next request
            ' sees the restored token values.
            Session.Item("UpdChk") = gupdchk
            ' The rollback undoes whatever Data_Update, the ClsKousin calls and Data_Set had
            ' written in this transaction.
            db.RollbackTransaction()

            ' The log line records the client address, the browser name joined directly to its
            ' version, the user id, the page name H0703画, the method name, and the exception's
            ' source and message.
            Dim ipAddress As String = HttpContext.Current.Request.UserHostAddress
            Dim brow As String = Request.Browser.Browser + Request.Browser.Version   ''ブラウザー
            Call cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, ipAddress, brow, guserid, "H0703画", msg_midasi, ex.Source, ex.Message))   ''ログファイル

            ' The user sees the exception's own message under the method name, and stays on the
            ' page with the restored token.
            Call JMsgBox(msg_midasi, ex.Message)
        Finally
            ' Disconnect runs on both the success and the failure path, so the connection is
            ' closed however the Try block ends.
            db.Disconnect()
        End Try
    End Sub

    ''' <summary>
    ''' Opens the specification PDF named after the year: the path is "PDF/H070300_" followed by
    ''' gﾈﾝﾄﾞ formatted with the yyyy pattern and ".pdf", shown under the title 計算式表示.
    ''' </summary>
    Protected Sub 仕様ボタン_Click(sender As Object, e As EventArgs) Handles 仕様ボタン.Click
        ''ファイル名（フルパス）
        Window_Open("PDF/H070300_" & gﾈﾝﾄﾞ.ToString("yyyy") & ".pdf", "計算式表示")
    End Sub

End Class
