' Handles the save, recalculation, exit and help actions of the H0702画 entry page and builds the
' two UPDATE statements that write its text boxes to HENY08021 and HENY08022. 登録ボタン_Click runs
' Gamen_Check, then, inside one ODBC transaction, calls Data_Update, the five ClsKousin
' recalculations and Data_Set, and commits only if none of them throws. The page-level keys gﾈﾝﾄﾞ,
' gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ select the rows in every statement built here, and the gupdchk
' array supplies the values written to and compared against the UPDCHK column. After a committed
' save, 戻るボタン's OnClientClick is blanked, and 戻るボタン_Click reads that to choose between a normal
' exit and deleting the stored rows. Messages reach the browser through alert scripts registered
' by JMsgBox.
Imports System.Data.Odbc
Imports System.Web.UI.WebControls
Partial Public Class H0702画
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Returns False after showing one alert and focusing wFocusCtrl when cErr is nonzero, and True
    ''' otherwise; 登録ボタン_Click stops before creating any connection or transaction when it gets
    ''' False.
    ''' </summary>
    Private Function Gamen_Check() As Boolean
        ' Error counter; any nonzero value makes the function report failure.
        Dim cErr As Integer = 0
        Dim wFocusCtrl As TextBox = Nothing

        If cErr <> 0 Then
            JMsgBox("データチェック", "入力内容を確認して下さい。")
            wFocusCtrl.Focus()
            Gamen_Check = False
        Else
            Gamen_Check = True
        End If
    End Function

    ''' <summary>
    ''' Builds one UPDATE statement for HENY08021 from the page's text boxes, one SET item per
    ''' column. Numeric boxes go through Decimal.Parse, so an empty or non-numeric box throws a
    ''' FormatException here and no SQL is returned. Text columns are passed through cm.SanitizeSQL
    ''' and wrapped in single quotes. The column list must match the table exactly, because a
    ''' misspelt name fails only when the statement runs.
    ''' </summary>
    Private Function Sql_Update_Set_01() As String
        Sql_Update_Set_01 = "UPDATE HENY08021 SET "
        ' With H1021.Text = "12.50" and a culture using '.' as the decimal separator,
        ' Decimal.Parse keeps both decimal places and this line appends " H1021 =  12.50". Only
        ' this first item has no leading comma, so it has to stay first in the list.
        Sql_Update_Set_01 += " H1021 =  " & Decimal.Parse(H1021.Text).ToString
        Sql_Update_Set_01 += ",H1022 =  " & Decimal.Parse(H1022.Text).ToString
        Sql_Update_Set_01 += ",H1023 =  " & Decimal.Parse(H1023.Text).ToString
        Sql_Update_Set_01 += ",H1031 =  " & Decimal.Parse(H1031.Text).ToString
        Sql_Update_Set_01 += ",H1032 =  " & Decimal.Parse(H1032.Text).ToString
        Sql_Update_Set_01 += ",H1033 =  " & Decimal.Parse(H1033.Text).ToString
        ' Rows 01 to 09 each contribute one quoted text column H10400n, followed by the numeric
        ' columns H1041n, H1042n, H1043n, H1046n and H1047n with the same row suffix. The quotes
        ' make the box content a string literal rather than a number.
        Sql_Update_Set_01 += ",H104001 = '" & cm.SanitizeSQL(H104001.Text) & "'"
        Sql_Update_Set_01 += ",H104101 =  " & Decimal.Parse(H104101.Text).ToString
        Sql_Update_Set_01 += ",H104201 =  " & Decimal.Parse(H104201.Text).ToString
        Sql_Update_Set_01 += ",H104301 =  " & Decimal.Parse(H104301.Text).ToString
        Sql_Update_Set_01 += ",H104601 =  " & Decimal.Parse(H104601.Text).ToString
        Sql_Update_Set_01 += ",H104701 =  " & Decimal.Parse(H104701.Text).ToString
        Sql_Update_Set_01 += ",H104002 = '" & cm.SanitizeSQL(H104002.Text) & "'"
        Sql_Update_Set_01 += ",H104102 =  " & Decimal.Parse(H104102.Text).ToString
        Sql_Update_Set_01 += ",H104202 =  " & Decimal.Parse(H104202.Text).ToString
        Sql_Update_Set_01 += ",H104302 =  " & Decimal.Parse(H104302.Text).ToString
        Sql_Update_Set_01 += ",H104602 =  " & Decimal.Parse(H104602.Text).ToString
        Sql_Update_Set_01 += ",H104702 =  " & Decimal.Parse(H104702.Text).ToString
        Sql_Update_Set_01 += ",H104003 = '" & cm.SanitizeSQL(H104003.Text) & "'"
        Sql_Update_Set_01 += ",H104103 =  " & Decimal.Parse(H104103.Text).ToString
        Sql_Update_Set_01 += ",H104203 =  " & Decimal.Parse(H104203.Text).ToString
        Sql_Update_Set_01 += ",H104303 =  " & Decimal.Parse(H104303.Text).ToString
        Sql_Update_Set_01 += ",H104603 =  " & Decimal.Parse(H104603.Text).ToString
        Sql_Update_Set_01 += ",H104703 =  " & Decimal.Parse(H104703.Text).ToString
        Sql_Update_Set_01 += ",H104004 = '" & cm.SanitizeSQL(H104004.Text) & "'"
        Sql_Update_Set_01 += ",H104104 =  " & Decimal.Parse(H104104.Text).ToString
        Sql_Update_Set_01 += ",H104204 =  " & Decimal.Parse(H104204.Text).ToString
        Sql_Update_Set_01 += ",H104304 =  " & Decimal.Parse(H104304.Text).ToString
        Sql_Update_Set_01 += ",H104604 =  " & Decimal.Parse(H104604.Text).ToString
        Sql_Update_Set_01 += ",H104704 =  " & Decimal.Parse(H104704.Text).ToString
        Sql_Update_Set_01 += ",H104005 = '" & cm.SanitizeSQL(H104005.Text) & "'"
        Sql_Update_Set_01 += ",H104105 =  " & Decimal.Parse(H104105.Text).ToString
        Sql_Update_Set_01 += ",H104205 =  " & Decimal.Parse(H104205.Text).ToString
        Sql_Update_Set_01 += ",H104305 =  " & Decimal.Parse(H104305.Text).ToString
        Sql_Update_Set_01 += ",H104605 =  " & Decimal.Parse(H104605.Text).ToString
        Sql_Update_Set_01 += ",H104705 =  " & Decimal.Parse(H104705.Text).ToString
        Sql_Update_Set_01 += ",H104006 = '" & cm.SanitizeSQL(H104006.Text) & "'"
        Sql_Update_Set_01 += ",H104106 =  " & Decimal.Parse(H104106.Text).ToString
        Sql_Update_Set_01 += ",H104206 =  " & Decimal.Parse(H104206.Text).ToString
        Sql_Update_Set_01 += ",H104306 =  " & Decimal.Parse(H104306.Text).ToString
        Sql_Update_Set_01 += ",H104606 =  " & Decimal.Parse(H104606.Text).ToString
        Sql_Update_Set_01 += ",H104706 =  " & Decimal.Parse(H104706.Text).ToString
        Sql_Update_Set_01 += ",H104007 = '" & cm.SanitizeSQL(H104007.Text) & "'"
        Sql_Update_Set_01 += ",H104107 =  " & Decimal.Parse(H104107.Text).ToString
        Sql_Update_Set_01 += ",H104207 =  " & Decimal.Parse(H104207.Text).ToString
        Sql_Update_Set_01 += ",H104307 =  " & Decimal.Parse(H104307.Text).ToString
        Sql_Update_Set_01 += ",H104607 =  " & Decimal.Parse(H104607.Text).ToString
        Sql_Update_Set_01 += ",H104707 =  " & Decimal.Parse(H104707.Text).ToString
        Sql_Update_Set_01 += ",H104008 = '" & cm.SanitizeSQL(H104008.Text) & "'"
        Sql_Update_Set_01 += ",H104108 =  " & Decimal.Parse(H104108.Text).ToString
        Sql_Update_Set_01 += ",H104208 =  " & Decimal.Parse(H104208.Text).ToString
        Sql_Update_Set_01 += ",H104308 =  " & Decimal.Parse(H104308.Text).ToString
        Sql_Update_Set_01 += ",H104608 =  " & Decimal.Parse(H104608.Text).ToString
        Sql_Update_Set_01 += ",H104708 =  " & Decimal.Parse(H104708.Text).ToString
        Sql_Update_Set_01 += ",H104009 = '" & cm.SanitizeSQL(H104009.Text) & "'"
        Sql_Update_Set_01 += ",H104109 =  " & Decimal.Parse(H104109.Text).ToString
        Sql_Update_Set_01 += ",H104209 =  " & Decimal.Parse(H104209.Text).ToString
        Sql_Update_Set_01 += ",H104309 =  " & Decimal.Parse(H104309.Text).ToString
        Sql_Update_Set_01 += ",H104609 =  " & Decimal.Parse(H104609.Text).ToString
        Sql_Update_Set_01 += ",H104709 =  " & Decimal.Parse(H104709.Text).ToString
        ' The six x17x/x18x columns close each group. Every group in both statements follows the
        ' same order: 021–023, 031–033, the row block, then 171/173/177/181/183/187.
        Sql_Update_Set_01 += ",H1171 =  " & Decimal.Parse(H1171.Text).ToString
        Sql_Update_Set_01 += ",H1173 =  " & Decimal.Parse(H1173.Text).ToString
        Sql_Update_Set_01 += ",H1177 =  " & Decimal.Parse(H1177.Text).ToString
        Sql_Update_Set_01 += ",H1181 =  " & Decimal.Parse(H1181.Text).ToString
        Sql_Update_Set_01 += ",H1183 =  " & Decimal.Parse(H1183.Text).ToString
        Sql_Update_Set_01 += ",H1187 =  " & Decimal.Parse(H1187.Text).ToString
        ' The H2 group repeats the H1 layout column for column, with rows 01 to 09.
        Sql_Update_Set_01 += ",H2021 =  " & Decimal.Parse(H2021.Text).ToString
        Sql_Update_Set_01 += ",H2022 =  " & Decimal.Parse(H2022.Text).ToString
        Sql_Update_Set_01 += ",H2023 =  " & Decimal.Parse(H2023.Text).ToString
        Sql_Update_Set_01 += ",H2031 =  " & Decimal.Parse(H2031.Text).ToString
        Sql_Update_Set_01 += ",H2032 =  " & Decimal.Parse(H2032.Text).ToString
        Sql_Update_Set_01 += ",H2033 =  " & Decimal.Parse(H2033.Text).ToString
        Sql_Update_Set_01 += ",H204001 = '" & cm.SanitizeSQL(H204001.Text) & "'"
        Sql_Update_Set_01 += ",H204101 =  " & Decimal.Parse(H204101.Text).ToString
        Sql_Update_Set_01 += ",H204201 =  " & Decimal.Parse(H204201.Text).ToString
        Sql_Update_Set_01 += ",H204301 =  " & Decimal.Parse(H204301.Text).ToString
        Sql_Update_Set_01 += ",H204601 =  " & Decimal.Parse(H204601.Text).ToString
        Sql_Update_Set_01 += ",H204701 =  " & Decimal.Parse(H204701.Text).ToString
        Sql_Update_Set_01 += ",H204002 = '" & cm.SanitizeSQL(H204002.Text) & "'"
        Sql_Update_Set_01 += ",H204102 =  " & Decimal.Parse(H204102.Text).ToString
        Sql_Update_Set_01 += ",H204202 =  " & Decimal.Parse(H204202.Text).ToString
        Sql_Update_Set_01 += ",H204302 =  " & Decimal.Parse(H204302.Text).ToString
        Sql_Update_Set_01 += ",H204602 =  " & Decimal.Parse(H204602.Text).ToString
        Sql_Update_Set_01 += ",H204702 =  " & Decimal.Parse(H204702.Text).ToString
        Sql_Update_Set_01 += ",H204003 = '" & cm.SanitizeSQL(H204003.Text) & "'"
        Sql_Update_Set_01 += ",H204103 =  " & Decimal.Parse(H204103.Text).ToString
        Sql_Update_Set_01 += ",H204203 =  " & Decimal.Parse(H204203.Text).ToString
        Sql_Update_Set_01 += ",H204303 =  " & Decimal.Parse(H204303.Text).ToString
        Sql_Update_Set_01 += ",H204603 =  " & Decimal.Parse(H204603.Text).ToString
        Sql_Update_Set_01 += ",H204703 =  " & Decimal.Parse(H204703.Text).ToString
        Sql_Update_Set_01 += ",H204004 = '" & cm.SanitizeSQL(H204004.Text) & "'"
        Sql_Update_Set_01 += ",H204104 =  " & Decimal.Parse(H204104.Text).ToString
        Sql_Update_Set_01 += ",H204204 =  " & Decimal.Parse(H204204.Text).ToString
        Sql_Update_Set_01 += ",H204304 =  " & Decimal.Parse(H204304.Text).ToString
        Sql_Update_Set_01 += ",H204604 =  " & Decimal.Parse(H204604.Text).ToString
        Sql_Update_Set_01 += ",H204704 =  " & Decimal.Parse(H204704.Text).ToString
        Sql_Update_Set_01 += ",H204005 = '" & cm.SanitizeSQL(H204005.Text) & "'"
        Sql_Update_Set_01 += ",H204105 =  " & Decimal.Parse(H204105.Text).ToString
        Sql_Update_Set_01 += ",H204205 =  " & Decimal.Parse(H204205.Text).ToString
        Sql_Update_Set_01 += ",H204305 =  " & Decimal.Parse(H204305.Text).ToString
        Sql_Update_Set_01 += ",H204605 =  " & Decimal.Parse(H204605.Text).ToString
        Sql_Update_Set_01 += ",H204705 =  " & Decimal.Parse(H204705.Text).ToString
        Sql_Update_Set_01 += ",H204006 = '" & cm.SanitizeSQL(H204006.Text) & "'"
        Sql_Update_Set_01 += ",H204106 =  " & Decimal.Parse(H204106.Text).ToString
        Sql_Update_Set_01 += ",H204206 =  " & Decimal.Parse(H204206.Text).ToString
        Sql_Update_Set_01 += ",H204306 =  " & Decimal.Parse(H204306.Text).ToString
        Sql_Update_Set_01 += ",H204606 =  " & Decimal.Parse(H204606.Text).ToString
        Sql_Update_Set_01 += ",H204706 =  " & Decimal.Parse(H204706.Text).ToString
        Sql_Update_Set_01 += ",H204007 = '" & cm.SanitizeSQL(H204007.Text) & "'"
        Sql_Update_Set_01 += ",H204107 =  " & Decimal.Parse(H204107.Text).ToString
        Sql_Update_Set_01 += ",H204207 =  " & Decimal.Parse(H204207.Text).ToString
        Sql_Update_Set_01 += ",H204307 =  " & Decimal.Parse(H204307.Text).ToString
        Sql_Update_Set_01 += ",H204607 =  " & Decimal.Parse(H204607.Text).ToString
        Sql_Update_Set_01 += ",H204707 =  " & Decimal.Parse(H204707.Text).ToString
        Sql_Update_Set_01 += ",H204008 = '" & cm.SanitizeSQL(H204008.Text) & "'"
        Sql_Update_Set_01 += ",H204108 =  " & Decimal.Parse(H204108.Text).ToString
        Sql_Update_Set_01 += ",H204208 =  " & Decimal.Parse(H204208.Text).ToString
        Sql_Update_Set_01 += ",H204308 =  " & Decimal.Parse(H204308.Text).ToString
        Sql_Update_Set_01 += ",H204608 =  " & Decimal.Parse(H204608.Text).ToString
        Sql_Update_Set_01 += ",H204708 =  " & Decimal.Parse(H204708.Text).ToString
        Sql_Update_Set_01 += ",H204009 = '" & cm.SanitizeSQL(H204009.Text) & "'"
        Sql_Update_Set_01 += ",H204109 =  " & Decimal.Parse(H204109.Text).ToString
        Sql_Update_Set_01 += ",H204209 =  " & Decimal.Parse(H204209.Text).ToString
        Sql_Update_Set_01 += ",H204309 =  " & Decimal.Parse(H204309.Text).ToString
        Sql_Update_Set_01 += ",H204609 =  " & Decimal.Parse(H204609.Text).ToString
        Sql_Update_Set_01 += ",H204709 =  " & Decimal.Parse(H204709.Text).ToString
        Sql_Update_Set_01 += ",H2171 =  " & Decimal.Parse(H2171.Text).ToString
        Sql_Update_Set_01 += ",H2173 =  " & Decimal.Parse(H2173.Text).ToString
        Sql_Update_Set_01 += ",H2177 =  " & Decimal.Parse(H2177.Text).ToString
        Sql_Update_Set_01 += ",H2181 =  " & Decimal.Parse(H2181.Text).ToString
        Sql_Update_Set_01 += ",H2183 =  " & Decimal.Parse(H2183.Text).ToString
        Sql_Update_Set_01 += ",H2187 =  " & Decimal.Parse(H2187.Text).ToString
        '20240812
        Sql_Update_Set_01 += ",UPDCHK = '" & gupdchk(0) & "'"
        '20250413
        Sql_Update_Set_01 += "  where NENDO =  '" & CStr(gﾈﾝﾄﾞ) & "'"
        ' TCD and HCD are written as bare numbers, while NENDO is compared with the quoted CStr
        ' form of gﾈﾝﾄﾞ. Together they select one row. The SET part writes gupdchk(0) to UPDCHK,
        ' and the final condition requires the stored UPDCHK to equal gupdchk(1). If the stored
        ' value differs, for example because the row was saved from another session, the statement
        ' matches zero rows instead of overwriting it.
        Sql_Update_Set_01 += "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString
        Sql_Update_Set_01 += "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString
        ' The range filter means an insurer number outside 300–887 matches no row. With
        ' gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 250, the update changes nothing even when NENDO and TCD match.
        Sql_Update_Set_01 += "  and   HCD between 300 and 887"
        '20240812
        Sql_Update_Set_01 += " AND UPDCHK = '" & gupdchk(1) & "';"
    End Function

    ''' <summary>
    ''' Uses the same construction as Sql_Update_Set_01, but for HENY08022. The H3 and H4 groups use
    ''' rows 01 to 07 only. H4201, H4203 and H4207 and the five x191 columns are also written here.
    ''' The WHERE clause checks UPDCHK against gupdchk(2), so each table has its own expected value,
    ''' while both receive gupdchk(0) as the new one.
    ''' </summary>
    Private Function Sql_Update_Set_02() As String
        Sql_Update_Set_02 = "UPDATE HENY08022 SET "
        Sql_Update_Set_02 += " H3021 =  " & Decimal.Parse(H3021.Text).ToString
        Sql_Update_Set_02 += ",H3022 =  " & Decimal.Parse(H3022.Text).ToString
        Sql_Update_Set_02 += ",H3023 =  " & Decimal.Parse(H3023.Text).ToString
        Sql_Update_Set_02 += ",H3031 =  " & Decimal.Parse(H3031.Text).ToString
        Sql_Update_Set_02 += ",H3032 =  " & Decimal.Parse(H3032.Text).ToString
        Sql_Update_Set_02 += ",H3033 =  " & Decimal.Parse(H3033.Text).ToString
        ' Rows 01 to 07 each give one quoted text column H30400n and five numeric columns with the
        ' same suffix; the H4 block below has the same shape.
        Sql_Update_Set_02 += ",H304001 = '" & cm.SanitizeSQL(H304001.Text) & "'"
        Sql_Update_Set_02 += ",H304101 =  " & Decimal.Parse(H304101.Text).ToString
        Sql_Update_Set_02 += ",H304201 =  " & Decimal.Parse(H304201.Text).ToString
        Sql_Update_Set_02 += ",H304301 =  " & Decimal.Parse(H304301.Text).ToString
        Sql_Update_Set_02 += ",H304601 =  " & Decimal.Parse(H304601.Text).ToString
        Sql_Update_Set_02 += ",H304701 =  " & Decimal.Parse(H304701.Text).ToString
        Sql_Update_Set_02 += ",H304002 = '" & cm.SanitizeSQL(H304002.Text) & "'"
        Sql_Update_Set_02 += ",H304102 =  " & Decimal.Parse(H304102.Text).ToString
        Sql_Update_Set_02 += ",H304202 =  " & Decimal.Parse(H304202.Text).ToString
        Sql_Update_Set_02 += ",H304302 =  " & Decimal.Parse(H304302.Text).ToString
        Sql_Update_Set_02 += ",H304602 =  " & Decimal.Parse(H304602.Text).ToString
        Sql_Update_Set_02 += ",H304702 =  " & Decimal.Parse(H304702.Text).ToString
        Sql_Update_Set_02 += ",H304003 = '" & cm.SanitizeSQL(H304003.Text) & "'"
        Sql_Update_Set_02 += ",H304103 =  " & Decimal.Parse(H304103.Text).ToString
        Sql_Update_Set_02 += ",H304203 =  " & Decimal.Parse(H304203.Text).ToString
        Sql_Update_Set_02 += ",H304303 =  " & Decimal.Parse(H304303.Text).ToString
        Sql_Update_Set_02 += ",H304603 =  " & Decimal.Parse(H304603.Text).ToString
        Sql_Update_Set_02 += ",H304703 =  " & Decimal.Parse(H304703.Text).ToString
        Sql_Update_Set_02 += ",H304004 = '" & cm.SanitizeSQL(H304004.Text) & "'"
        Sql_Update_Set_02 += ",H304104 =  " & Decimal.Parse(H304104.Text).ToString
        Sql_Update_Set_02 += ",H304204 =  " & Decimal.Parse(H304204.Text).ToString
        Sql_Update_Set_02 += ",H304304 =  " & Decimal.Parse(H304304.Text).ToString
        Sql_Update_Set_02 += ",H304604 =  " & Decimal.Parse(H304604.Text).ToString
        Sql_Update_Set_02 += ",H304704 =  " & Decimal.Parse(H304704.Text).ToString
        Sql_Update_Set_02 += ",H304005 = '" & cm.SanitizeSQL(H304005.Text) & "'"
        Sql_Update_Set_02 += ",H304105 =  " & Decimal.Parse(H304105.Text).ToString
        Sql_Update_Set_02 += ",H304205 =  " & Decimal.Parse(H304205.Text).ToString
        Sql_Update_Set_02 += ",H304305 =  " & Decimal.Parse(H304305.Text).ToString
        Sql_Update_Set_02 += ",H304605 =  " & Decimal.Parse(H304605.Text).ToString
        Sql_Update_Set_02 += ",H304705 =  " & Decimal.Parse(H304705.Text).ToString
        Sql_Update_Set_02 += ",H304006 = '" & cm.SanitizeSQL(H304006.Text) & "'"
        Sql_Update_Set_02 += ",H304106 =  " & Decimal.Parse(H304106.Text).ToString
        Sql_Update_Set_02 += ",H304206 =  " & Decimal.Parse(H304206.Text).ToString
        Sql_Update_Set_02 += ",H304306 =  " & Decimal.Parse(H304306.Text).ToString
        Sql_Update_Set_02 += ",H304606 =  " & Decimal.Parse(H304606.Text).ToString
        Sql_Update_Set_02 += ",H304706 =  " & Decimal.Parse(H304706.Text).ToString
        Sql_Update_Set_02 += ",H304007 = '" & cm.SanitizeSQL(H304007.Text) & "'"
        Sql_Update_Set_02 += ",H304107 =  " & Decimal.Parse(H304107.Text).ToString
        Sql_Update_Set_02 += ",H304207 =  " & Decimal.Parse(H304207.Text).ToString
        Sql_Update_Set_02 += ",H304307 =  " & Decimal.Parse(H304307.Text).ToString
        Sql_Update_Set_02 += ",H304607 =  " & Decimal.Parse(H304607.Text).ToString
        Sql_Update_Set_02 += ",H304707 =  " & Decimal.Parse(H304707.Text).ToString
        Sql_Update_Set_02 += ",H3171 =  " & Decimal.Parse(H3171.Text).ToString
        Sql_Update_Set_02 += ",H3173 =  " & Decimal.Parse(H3173.Text).ToString
        Sql_Update_Set_02 += ",H3177 =  " & Decimal.Parse(H3177.Text).ToString
        Sql_Update_Set_02 += ",H3181 =  " & Decimal.Parse(H3181.Text).ToString
        Sql_Update_Set_02 += ",H3183 =  " & Decimal.Parse(H3183.Text).ToString
        Sql_Update_Set_02 += ",H3187 =  " & Decimal.Parse(H3187.Text).ToString
        Sql_Update_Set_02 += ",H4021 =  " & Decimal.Parse(H4021.Text).ToString
        Sql_Update_Set_02 += ",H4022 =  " & Decimal.Parse(H4022.Text).ToString
        Sql_Update_Set_02 += ",H4023 =  " & Decimal.Parse(H4023.Text).ToString
        Sql_Update_Set_02 += ",H4031 =  " & Decimal.Parse(H4031.Text).ToString
        Sql_Update_Set_02 += ",H4032 =  " & Decimal.Parse(H4032.Text).ToString
        Sql_Update_Set_02 += ",H4033 =  " & Decimal.Parse(H4033.Text).ToString
        Sql_Update_Set_02 += ",H404001 = '" & cm.SanitizeSQL(H404001.Text) & "'"
        Sql_Update_Set_02 += ",H404101 =  " & Decimal.Parse(H404101.Text).ToString
        Sql_Update_Set_02 += ",H404201 =  " & Decimal.Parse(H404201.Text).ToString
        Sql_Update_Set_02 += ",H404301 =  " & Decimal.Parse(H404301.Text).ToString
        Sql_Update_Set_02 += ",H404601 =  " & Decimal.Parse(H404601.Text).ToString
        Sql_Update_Set_02 += ",H404701 =  " & Decimal.Parse(H404701.Text).ToString
        Sql_Update_Set_02 += ",H404002 = '" & cm.SanitizeSQL(H404002.Text) & "'"
        Sql_Update_Set_02 += ",H404102 =  " & Decimal.Parse(H404102.Text).ToString
        Sql_Update_Set_02 += ",H404202 =  " & Decimal.Parse(H404202.Text).ToString
        Sql_Update_Set_02 += ",H404302 =  " & Decimal.Parse(H404302.Text).ToString
        Sql_Update_Set_02 += ",H404602 =  " & Decimal.Parse(H404602.Text).ToString
        Sql_Update_Set_02 += ",H404702 =  " & Decimal.Parse(H404702.Text).ToString
        Sql_Update_Set_02 += ",H404003 = '" & cm.SanitizeSQL(H404003.Text) & "'"
        Sql_Update_Set_02 += ",H404103 =  " & Decimal.Parse(H404103.Text).ToString
        Sql_Update_Set_02 += ",H404203 =  " & Decimal.Parse(H404203.Text).ToString
        Sql_Update_Set_02 += ",H404303 =  " & Decimal.Parse(H404303.Text).ToString
        Sql_Update_Set_02 += ",H404603 =  " & Decimal.Parse(H404603.Text).ToString
        Sql_Update_Set_02 += ",H404703 =  " & Decimal.Parse(H404703.Text).ToString
        Sql_Update_Set_02 += ",H404004 = '" & cm.SanitizeSQL(H404004.Text) & "'"
        Sql_Update_Set_02 += ",H404104 =  " & Decimal.Parse(H404104.Text).ToString
        Sql_Update_Set_02 += ",H404204 =  " & Decimal.Parse(H404204.Text).ToString
        Sql_Update_Set_02 += ",H404304 =  " & Decimal.Parse(H404304.Text).ToString
        Sql_Update_Set_02 += ",H404604 =  " & Decimal.Parse(H404604.Text).ToString
        Sql_Update_Set_02 += ",H404704 =  " & Decimal.Parse(H404704.Text).ToString
        Sql_Update_Set_02 += ",H404005 = '" & cm.SanitizeSQL(H404005.Text) & "'"
        Sql_Update_Set_02 += ",H404105 =  " & Decimal.Parse(H404105.Text).ToString
        Sql_Update_Set_02 += ",H404205 =  " & Decimal.Parse(H404205.Text).ToString
        Sql_Update_Set_02 += ",H404305 =  " & Decimal.Parse(H404305.Text).ToString
        Sql_Update_Set_02 += ",H404605 =  " & Decimal.Parse(H404605.Text).ToString
        Sql_Update_Set_02 += ",H404705 =  " & Decimal.Parse(H404705.Text).ToString
        Sql_Update_Set_02 += ",H404006 = '" & cm.SanitizeSQL(H404006.Text) & "'"
        Sql_Update_Set_02 += ",H404106 =  " & Decimal.Parse(H404106.Text).ToString
        Sql_Update_Set_02 += ",H404206 =  " & Decimal.Parse(H404206.Text).ToString
        Sql_Update_Set_02 += ",H404306 =  " & Decimal.Parse(H404306.Text).ToString
        Sql_Update_Set_02 += ",H404606 =  " & Decimal.Parse(H404606.Text).ToString
        Sql_Update_Set_02 += ",H404706 =  " & Decimal.Parse(H404706.Text).ToString
        Sql_Update_Set_02 += ",H404007 = '" & cm.SanitizeSQL(H404007.Text) & "'"
        Sql_Update_Set_02 += ",H404107 =  " & Decimal.Parse(H404107.Text).ToString
        Sql_Update_Set_02 += ",H404207 =  " & Decimal.Parse(H404207.Text).ToString
        Sql_Update_Set_02 += ",H404307 =  " & Decimal.Parse(H404307.Text).ToString
        Sql_Update_Set_02 += ",H404607 =  " & Decimal.Parse(H404607.Text).ToString
        Sql_Update_Set_02 += ",H404707 =  " & Decimal.Parse(H404707.Text).ToString
        Sql_Update_Set_02 += ",H4171 =  " & Decimal.Parse(H4171.Text).ToString
        Sql_Update_Set_02 += ",H4173 =  " & Decimal.Parse(H4173.Text).ToString
        Sql_Update_Set_02 += ",H4177 =  " & Decimal.Parse(H4177.Text).ToString
        Sql_Update_Set_02 += ",H4181 =  " & Decimal.Parse(H4181.Text).ToString
        Sql_Update_Set_02 += ",H4183 =  " & Decimal.Parse(H4183.Text).ToString
        Sql_Update_Set_02 += ",H4187 =  " & Decimal.Parse(H4187.Text).ToString
        Sql_Update_Set_02 += ",H4201 =  " & Decimal.Parse(H4201.Text).ToString
        Sql_Update_Set_02 += ",H4203 =  " & Decimal.Parse(H4203.Text).ToString
        Sql_Update_Set_02 += ",H4207 =  " & Decimal.Parse(H4207.Text).ToString
        ' The 191 columns for groups 1 to 5 are all stored in HENY08022, even though groups 1 and
        ' 2 keep their other columns in HENY08021.
        Sql_Update_Set_02 += ",H1191 =  " & Decimal.Parse(H1191.Text).ToString
        Sql_Update_Set_02 += ",H2191 =  " & Decimal.Parse(H2191.Text).ToString
        Sql_Update_Set_02 += ",H3191 =  " & Decimal.Parse(H3191.Text).ToString
        Sql_Update_Set_02 += ",H4191 =  " & Decimal.Parse(H4191.Text).ToString
        Sql_Update_Set_02 += ",H5191 =  " & Decimal.Parse(H5191.Text).ToString
        '20240812
        Sql_Update_Set_02 += ",UPDCHK = '" & gupdchk(0) & "'"
        '20250413
        Sql_Update_Set_02 += "  where NENDO =  '" & CStr(gﾈﾝﾄﾞ) & "'"
        Sql_Update_Set_02 += "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString
        Sql_Update_Set_02 += "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString
        ' Uses the same key and range filter as the first statement, so a row outside HCD 300–887
        ' is left untouched.
        Sql_Update_Set_02 += "  and   HCD between 300 and 887"
        '20240812
        Sql_Update_Set_02 += " AND UPDCHK = '" & gupdchk(2) & "';"
    End Function

    ''' <summary>
    ''' Runs Data_Check only; this button opens no transaction and saves nothing.
    ''' </summary>
    Protected Sub ﾁｪｯｸボタン_Click(sender As Object, e As EventArgs) Handles ﾁｪｯｸボタン.Click
        Call Data_Check()
    End Sub

    ''' <summary>
    ''' Saves the page. Validation comes first. Then every database write runs on one connection and
    ''' in one transaction, so Data_Update, the recalculations and Data_Set either all commit or all
    ''' roll back.
    ''' </summary>
    Protected Sub 登録ボタン_Click(sender As Object, e As EventArgs) Handles 登録ボタン.Click
        ' Created before the Try so the Finally block can always call Disconnect on it.
        Dim cnDB As New OdbcDbIf
        ' Holds a copy of the three UPDCHK values taken just before the attempt. The Catch block
        ' uses it to restore the session state after a failure.
        Dim retUpdChk() As String = {String.Empty, String.Empty, String.Empty}

        ' Name of this method, used as the alert title and in the error log entry.
        Dim sFncName As String = System.Reflection.MethodBase.GetCurrentMethod().Name


        ' Checked before connecting, so an invalid page never opens a connection or transaction.
        If Gamen_Check() = False Then
            Exit Sub
        End If
        ' Copied only after validation passes, so the snapshot matches what the transaction is
        ' about to use.
        retUpdChk(0) = gupdchk(0)
        retUpdChk(1) = gupdchk(1)
        retUpdChk(2) = gupdchk(2)

        Try
            ' Connect sits inside the Try, so a connection failure is logged and reported like any
            ' other error.
            cnDB.Connect("kokuho")

            cnDB.BeginTransaction()

            'レコードロック確認
            Data_Update(cnDB)



            ' ClsKousin receives cnDB, so its work runs on the open connection inside the current
            ' transaction. The three key properties are set before any H0702更 call.
            Dim kousin As New ClsKousin(cnDB)
            kousin.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
            kousin.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
            kousin.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
            ' The five calls run in this fixed order, after Data_Update and before Data_Set, each
            ' with 0. An exception from any one skips the rest and leads to a rollback of
            ' everything done so far, including Data_Update.
            kousin.H0702更13(0)
            kousin.H0702更23(0)
            kousin.H0702更33(0)
            kousin.H0702更43(0)
            kousin.H0702更5(0)

            Call Data_Set(cnDB)
            ' Commit comes before the OnClientClick change and the success alert. That way the
            ' page marks the data as saved only once the transaction has committed.
            cnDB.CommitTransaction()
            戻るボタン.OnClientClick = ""
            '登録完了
            JMsgBox("データ登録", "入力したデータを登録しました。")

            戻るボタン.Focus()
        Catch ex As Exception
            ' gupdchk(0) is cleared, and slots 1 and 2 are put back to their pre-attempt values.
            ' The array is then stored in Session("UpdChk"), so the next postback starts from the
            ' state held before this failed save.
            gupdchk(0) = String.Empty
            gupdchk(1) = retUpdChk(1)
            gupdchk(2) = retUpdChk(2)
            Session("UpdChk") = gupdchk

            ' Undoes Data_Update, the recalculations and Data_Set together.
            cnDB.RollbackTransaction()
            '例外が発生した時の処理
            Dim ipaddress As String = Web.HttpContext.Current.Request.UserHostAddress
            ' Browser name and version are concatenated with no separator, e.g. "Chrome" and "120"
            ' become "Chrome120".
            Dim browsinfo As String = Request.Browser.Browser + Request.Browser.Version '閲覧に利用しているブラウザ情報
            ' Logs client address, browser, user, page name, method name, and the exception's
            ' source and message, using cm.ErrorLogMessageFormat.
            cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, ipaddress, browsinfo, guserid, "H0702画", sFncName,
                ex.Source, ex.Message))
            ' Only the exception message is shown. JMsgBox strips quotes and line breaks from it
            ' so it fits inside the alert string.
            JMsgBox(sFncName, ex.Message)
        Finally
            ' Runs on both paths, after either CommitTransaction or RollbackTransaction.
            cnDB.Disconnect()
        End Try

    End Sub

    Protected Sub 仕様ボタン_Click(sender As Object, e As EventArgs) Handles 仕様ボタン.Click
        ' The path uses the four-digit year from gﾈﾝﾄﾞ.ToString("yyyy"), so each year needs its
        ' own file named H070200_ plus that year plus .pdf under PDF/. The window title is 計算式表示.
        Call Window_Open("PDF/H070200_" & gﾈﾝﾄﾞ.ToString("yyyy") & ".pdf", "計算式表示")
    End Sub

    Protected Sub 戻るボタン_Click(sender As Object, e As EventArgs) Handles 戻るボタン.Click

        ' When pm.gLock is 1 the page leaves at once. Response.Redirect with one argument ends the
        ' response, so the flag update, the deletion and the history entry below do not run.
        If pm.gLock = 1 Then
            If gmenu = "" Then
                Response.Redirect("HMENU1.aspx")
            Else
                Response.Redirect(gmenu)
            End If
        End If

        ' An empty OnClientClick is the marker set in 登録ボタン_Click once the save is committed. In
        ' that case leaving is treated as a normal exit. Otherwise the rows stored for this year,
        ' prefecture and insurer are deleted.
        If 戻るボタン.OnClientClick = "" Then
            'ﾌﾗｸﾞ更新(入力・変更無)
            Dim han As New ClsHan
            ' Receives the year, prefecture and insurer keys plus 0, 0 and the same 300–887 range
            ' used by the UPDATE filters.
            Call han.HS画(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, 0, 300, 887)
            '履歴出力
            Call cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "入力処理　様式７－２", "")
        Else
            'キャンセルの場合、登録してしまったデータを削除
            Dim cnDB As New OdbcDbIf

            ' Both DELETE statements are joined into one batch string separated by semicolons and
            ' sent in a single ExecuteSql5 call. They filter only on NENDO, TCD and HCD, without
            ' the HCD range or the UPDCHK condition used by the updates.
            Dim AllSQL As String = ""
            Dim SQL As String = ""
            SQL = "Delete From HENY08021 "
            SQL += "Where NENDO ='" & CStr(gﾈﾝﾄﾞ) & "' And TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ & " And HCD = " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ & ";"

            AllSQL += SQL
            SQL = "Delete From HENY08022 "
            SQL += "Where NENDO ='" & CStr(gﾈﾝﾄﾞ) & "' And TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ & " And HCD = " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ & ";"

            AllSQL += SQL

            ' FLG22 is read from 変更有無表 for the same three keys. The rows are deleted only when it
            ' is 0; any other value keeps them, and the cancellation is still written to the
            ' history.
            Dim FLG22 As Decimal = cm.Refer2("変更有無表", "FLG22", "NENDO ='" & CStr(gﾈﾝﾄﾞ) & "' And TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ & " And HCD = " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, "")
            '上位互換フラグが立っていない場合
            If FLG22 = 0 Then
                cnDB.Connect("kokuho")
                ' Finally closes and disposes the connection even when the delete throws. The
                ' exception still propagates, so in that case the history entry and the redirect
                ' below are skipped.
                Try
                    cnDB.ExecuteSql5(AllSQL, -1)
                Finally
                    cnDB.Disconnect()
                    cnDB.Dispose()
                End Try
            End If
            '履歴出力
            Call cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "入力処理　様式７－２（キャンセル）", "")
        End If

        ' Goes to gmenu when it is set, otherwise to HMENU1.aspx, the same choice as in the lock
        ' branch.
        If gmenu = "" Then
            Response.Redirect("HMENU1.aspx")
        Else
            Response.Redirect(gmenu)
        End If

    End Sub

    '20231122
    ''' <summary>
    ''' 新規ウィンドウオープン
    ''' </summary>
    ''' <param name="pName">開くファイル</param>
    ''' <param name="pTitle">ウィンドウタイトル</param>
    ''' <remarks>別ウィンドウで印刷画面を表示を行います</remarks>
    Private Sub Window_Open(pName As String, Optional ByVal pTitle As String = "印刷画面")
        ' Next(99999) returns 0 to 99998, formatted to five digits; a draw of 42 gives the key
        ' Key00042. RegisterStartupScript skips a script whose type and key are already
        ' registered, so the random key lets separate calls register separate scripts.
        Dim rnd = New Random
        ' pName and pTitle go directly inside single-quoted JavaScript strings, so callers must
        ' pass values without a single quote.
        ClientScript.RegisterStartupScript(Me.GetType(),
                       "Key" & rnd.Next(99999).ToString("00000"),
                       "<script type='text/javascript'>window.open('" & pName & "','" & pTitle & "','scrollbars=yes,left=0,top=0,resizable=yes,width=900,height=750')</script>")
    End Sub

    ''' <summary>
    ''' Shows pMsg1 and pMsg2 on two lines of a browser alert when the page renders. pMsg1 is
    ''' inserted unchanged, so the callers shown pass fixed titles or a method name there.
    ''' </summary>
    Private Sub JMsgBox(ByVal pMsg1 As String, ByVal pMsg2 As String)
        ' Backslashes are doubled first, then CR, LF, single quotes and double quotes are removed,
        ' so pMsg2 cannot end the JavaScript string early. For example, C:\a 'b' becomes C:\\a b,
        ' which the alert displays as C:\a b.
        pMsg2 = pMsg2.Replace("\", "\\").Replace(vbCr, "").Replace(vbLf, "").Replace("'", "").Replace(ControlChars.Quote, "")
        ' The key is always "Mess1". RegisterClientScriptBlock keeps only the first block per type
        ' and key, so when JMsgBox runs twice in one request only the first message appears. The
        ' literal \n is the two-character JavaScript escape that puts title and message on
        ' separate lines.
        ClientScript.RegisterClientScriptBlock(Me.GetType(), "Mess1", "<script type='text/javascript'>alert('" + pMsg1 + "\n" + pMsg2 + "'); </script>")
    End Sub

End Class
