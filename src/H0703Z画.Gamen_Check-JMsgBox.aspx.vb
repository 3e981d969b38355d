' Validates and normalizes the amount boxes of a page, builds the UPDATE statement for table
' HENY08031A, and handles the register, back, specification and check buttons. Registration runs
' Gamen_Check first. Only when it returns True does it open a "kokuho" connection and run
' Data_Update, the ClsKousin calls and Data_Set in one transaction, which it then commits or rolls
' back. The gupdchk array carries a concurrency stamp: Sql_Update_Set_01 writes slot 0 and matches
' on slot 1, and a failed registration resets the slots and stores the array in Session("UpdChk").
' 戻るボタン.OnClientClick also acts as a flag: registration clears it, and the back button deletes the
' row only while it is not empty. Alerts and pop-up windows reach the browser as registered client
' scripts.
Option Explicit On

Imports System.Web.UI
Imports System.Web.UI.WebControls


Partial Public Class H0703Z画
    Inherits System.Web.UI.Page
    '--------------------------------------------------------------------------------------------------
    '   チェック処理
    '   戻り値：True=OK、False=NG
    '--------------------------------------------------------------------------------------------------
    Private Function Gamen_Check() As Boolean
        ' wAns holds the result and is set only after every box has been processed, so one bad box
        ' never stops the others from being normalized.
        Dim wAns As Boolean
        ' wFirstErr records whether any box failed. wFocus keeps the first failing box so the
        ' cursor can go back there, and it stays Nothing when all boxes pass.
        Dim wFirstErr As Boolean = False
        Dim wFocus As TextBox = Nothing
        ' Numeric test used by every box below. It accepts the same text that Decimal.Parse reads
        ' (Number style, current culture), so the formatting step only ever sees text it can parse.
        Dim parsedValue As Decimal
        ' Because this local lambda is named IsNumeric, every IsNumeric call below in this method
        ' uses it rather than the Visual Basic runtime function of the same name.
        Dim IsNumeric As Func(Of String, Boolean) = Function(s As String) Decimal.TryParse(s, parsedValue)

        '金額
        H204401.text = StrConv(H204401.text, VbStrConv.Narrow, 0)
        ' Each of the 27 boxes (the H2044, H2048 and H2049 series, suffixes 01 to 09, in row
        ' order) gets the same treatment. The StrConv narrowing just above turns full-width digits
        ' such as １２３ into 123 before the test, so full-width input passes.
        If IsNumeric(H204401.text) = False Then
            ' A failing box, including an empty one, is overwritten with 0 rather than left as
            ' typed. Processing goes on, so every failing box is reset, not only the first.
            H204401.text = 0
            ' Only the first failure in top-to-bottom order sets wFocus. Later failures still
            ' reset their text but do not move the focus target.
            If wFirstErr = False Then
                wFirstErr = True
                wFocus = H204401
            End If
        Else
            ' Reformats to grouped whole numbers: "1234567.8" becomes "1,234,568" and "-1500"
            ' becomes "-1,500" under a culture whose group separator is a comma. Decimal.Parse in
            ' Sql_Update_Set_01 accepts these commas again, because its default Number style
            ' allows group separators.
            H204401.text = String.Format("{0:###,###,##0}", Decimal.Parse(H204401.text))
        End If
        '金額
        H204801.text = StrConv(H204801.text, VbStrConv.Narrow, 0)
        ' Same steps as the block above. The order of these blocks decides which box gets the
        ' focus when several fail.
        If IsNumeric(H204801.text) = False Then
            H204801.text = 0
            If wFirstErr = False Then
                wFirstErr = True
                wFocus = H204801
            End If
        Else
            H204801.text = String.Format("{0:###,###,##0}", Decimal.Parse(H204801.text))
        End If
        '金額
        H204901.text = StrConv(H204901.text, VbStrConv.Narrow, 0)
        If IsNumeric(H204901.text) = False Then
            H204901.text = 0
            If wFirstErr = False Then
                wFirstErr = True
                wFocus = H204901
            End If
        Else
            H204901.text = String.Format("{0:###,###,##0}", Decimal.Parse(H204901.text))
        End If
        '金額
        H204402.text = StrConv(H204402.text, VbStrConv.Narrow, 0)
        If IsNumeric(H204402.text) = False Then
            H204402.text = 0
            If wFirstErr = False Then
                wFirstErr = True
                wFocus = H204402
            End If
        Else
            H204402.text = String.Format("{0:###,###,##0}", Decimal.Parse(H204402.text))
        End If
        '金額
        H204802.text = StrConv(H204802.text, VbStrConv.Narrow, 0)
        If IsNumeric(H204802.text) = False Then
            H204802.text = 0
            If wFirstErr = False Then
                wFirstErr = True
                wFocus = H204802
            End If
        Else
            H204802.text = String.Format("{0:###,###,##0}", Decimal.Parse(H204802.text))
        End If
        '金額
        H204902.text = StrConv(H204902.text, VbStrConv.Narrow, 0)
        If IsNumeric(H204902.text) = False Then
            H204902.text = 0
            If wFirstErr = False Then
                wFirstErr = True
                wFocus = H204902
            End If
        Else
            H204902.text = String.Format("{0:###,###,##0}", Decimal.Parse(H204902.text))
        End If
        '金額
        H204403.text = StrConv(H204403.text, VbStrConv.Narrow, 0)
        If IsNumeric(H204403.text) = False Then
            H204403.text = 0
            If wFirstErr = False Then
                wFirstErr = True
                wFocus = H204403
            End If
        Else
            H204403.text = String.Format("{0:###,###,##0}", Decimal.Parse(H204403.text))
        End If
        '金額
        H204803.text = StrConv(H204803.text, VbStrConv.Narrow, 0)
        If IsNumeric(H204803.text) = False Then
            H204803.text = 0
            If wFirstErr = False Then
                wFirstErr = True
                wFocus = H204803
            End If
        Else
            H204803.text = String.Format("{0:###,###,##0}", Decimal.Parse(H204803.text))
        End If
        '金額
        H204903.text = StrConv(H204903.text, VbStrConv.Narrow, 0)
        If IsNumeric(H204903.text) = False Then
            H204903.text = 0
            If wFirstErr = False Then
                wFirstErr = True
                wFocus = H204903
            End If
        Else
            H204903.text = String.Format("{0:###,###,##0}", Decimal.Parse(H204903.text))
        End If
        '金額
        H204404.text = StrConv(H204404.text, VbStrConv.Narrow, 0)
        If IsNumeric(H204404.text) = False Then
            H204404.text = 0
            If wFirstErr = False Then
                wFirstErr = True
                wFocus = H204404
            End If
        Else
            H204404.text = String.Format("{0:###,###,##0}", Decimal.Parse(H204404.text))
        End If
        '金額
        H204804.text = StrConv(H204804.text, VbStrConv.Narrow, 0)
        If IsNumeric(H204804.text) = False Then
            H204804.text = 0
            If wFirstErr = False Then
                wFirstErr = True
                wFocus = H204804
            End If
        Else
            H204804.text = String.Format("{0:###,###,##0}", Decimal.Parse(H204804.text))
        End If
        '金額
        H204904.text = StrConv(H204904.text, VbStrConv.Narrow, 0)
        If IsNumeric(H204904.text) = False Then
            H204904.text = 0
            If wFirstErr = False Then
                wFirstErr = True
                wFocus = H204904
            End If
        Else
            H204904.text = String.Format("{0:###,###,##0}", Decimal.Parse(H204904.text))
        End If
        '金額
        H204405.text = StrConv(H204405.text, VbStrConv.Narrow, 0)
        If IsNumeric(H204405.text) = False Then
            H204405.text = 0
            If wFirstErr = False Then
                wFirstErr = True
                wFocus = H204405
            End If
        Else
            H204405.text = String.Format("{0:###,###,##0}", Decimal.Parse(H204405.text))
        End If
        '金額
        H204805.text = StrConv(H204805.text, VbStrConv.Narrow, 0)
        If IsNumeric(H204805.text) = False Then
            H204805.text = 0
            If wFirstErr = False Then
                wFirstErr = True
                wFocus = H204805
            End If
        Else
            H204805.text = String.Format("{0:###,###,##0}", Decimal.Parse(H204805.text))
        End If
        '金額
        H204905.text = StrConv(H204905.text, VbStrConv.Narrow, 0)
        If IsNumeric(H204905.text) = False Then
            H204905.text = 0
            If wFirstErr = False Then
                wFirstErr = True
                wFocus = H204905
            End If
        Else
            H204905.text = String.Format("{0:###,###,##0}", Decimal.Parse(H204905.text))
        End If
        '金額
        H204406.text = StrConv(H204406.text, VbStrConv.Narrow, 0)
        If IsNumeric(H204406.text) = False Then
            H204406.text = 0
            If wFirstErr = False Then
                wFirstErr = True
                wFocus = H204406
            End If
        Else
            H204406.text = String.Format("{0:###,###,##0}", Decimal.Parse(H204406.text))
        End If
        '金額
        H204806.text = StrConv(H204806.text, VbStrConv.Narrow, 0)
        If IsNumeric(H204806.text) = False Then
            H204806.text = 0
            If wFirstErr = False Then
                wFirstErr = True
                wFocus = H204806
            End If
        Else
            H204806.text = String.Format("{0:###,###,##0}", Decimal.Parse(H204806.text))
        End If
        '金額
        H204906.text = StrConv(H204906.text, VbStrConv.Narrow, 0)
        If IsNumeric(H204906.text) = False Then
            H204906.text = 0
            If wFirstErr = False Then
                wFirstErr = True
                wFocus = H204906
            End If
        Else
            H204906.text = String.Format("{0:###,###,##0}", Decimal.Parse(H204906.text))
        End If
        '金額
        H204407.text = StrConv(H204407.text, VbStrConv.Narrow, 0)
        If IsNumeric(H204407.text) = False Then
            H204407.text = 0
            If wFirstErr = False Then
                wFirstErr = True
                wFocus = H204407
            End If
        Else
            H204407.text = String.Format("{0:###,###,##0}", Decimal.Parse(H204407.text))
        End If
        '金額
        H204807.text = StrConv(H204807.text, VbStrConv.Narrow, 0)
        If IsNumeric(H204807.text) = False Then
            H204807.text = 0
            If wFirstErr = False Then
                wFirstErr = True
                wFocus = H204807
            End If
        Else
            H204807.text = String.Format("{0:###,###,##0}", Decimal.Parse(H204807.text))
        End If
        '金額
        H204907.text = StrConv(H204907.text, VbStrConv.Narrow, 0)
        If IsNumeric(H204907.text) = False Then
            H204907.text = 0
            If wFirstErr = False Then
                wFirstErr = True
                wFocus = H204907
            End If
        Else
            H204907.text = String.Format("{0:###,###,##0}", Decimal.Parse(H204907.text))
        End If
        '金額
        H204408.text = StrConv(H204408.text, VbStrConv.Narrow, 0)
        If IsNumeric(H204408.text) = False Then
            H204408.text = 0
            If wFirstErr = False Then
                wFirstErr = True
                wFocus = H204408
            End If
        Else
            H204408.text = String.Format("{0:###,###,##0}", Decimal.Parse(H204408.text))
        End If
        '金額
        H204808.text = StrConv(H204808.text, VbStrConv.Narrow, 0)
        If IsNumeric(H204808.text) = False Then
            H204808.text = 0
            If wFirstErr = False Then
                wFirstErr = True
                wFocus = H204808
            End If
        Else
            H204808.text = String.Format("{0:###,###,##0}", Decimal.Parse(H204808.text))
        End If
        '金額
        H204908.text = StrConv(H204908.text, VbStrConv.Narrow, 0)
        If IsNumeric(H204908.text) = False Then
            H204908.text = 0
            If wFirstErr = False Then
                wFirstErr = True
                wFocus = H204908
            End If
        Else
            H204908.text = String.Format("{0:###,###,##0}", Decimal.Parse(H204908.text))
        End If
        '金額
        H204409.text = StrConv(H204409.text, VbStrConv.Narrow, 0)
        If IsNumeric(H204409.text) = False Then
            H204409.text = 0
            If wFirstErr = False Then
                wFirstErr = True
                wFocus = H204409
            End If
        Else
            H204409.text = String.Format("{0:###,###,##0}", Decimal.Parse(H204409.text))
        End If
        '金額
        H204809.text = StrConv(H204809.text, VbStrConv.Narrow, 0)
        If IsNumeric(H204809.text) = False Then
            H204809.text = 0
            If wFirstErr = False Then
                wFirstErr = True
                wFocus = H204809
            End If
        Else
            H204809.text = String.Format("{0:###,###,##0}", Decimal.Parse(H204809.text))
        End If
        '金額
        H204909.text = StrConv(H204909.text, VbStrConv.Narrow, 0)
        If IsNumeric(H204909.text) = False Then
            H204909.text = 0
            If wFirstErr = False Then
                wFirstErr = True
                wFocus = H204909
            End If
        Else
            H204909.text = String.Format("{0:###,###,##0}", Decimal.Parse(H204909.text))
        End If
        ' Any failure, however many boxes failed, leads to the single alert below and a False
        ' result.
        If wFirstErr = True Then
            ' JMsgBox registers under a fixed script key, so this is the only alert it can emit in
            ' this request.
            JMsgBox("データチェック", "入力内容を確認して下さい。")
            ' wFocus cannot be Nothing here, because it is assigned in the same step that first
            ' sets wFirstErr to True.
            wFocus.Focus()
            wAns = False
        Else
            wAns = True
        End If
        ' A False result stops 登録ボタン_Click before any connection is opened.
        Return wAns
    End Function
    '--------------------------------------------- 
    '   更新用SQL文の編集
    '--------------------------------------------- 
    Private Function Sql_Update_Set_01() As String
        ' Builds one UPDATE for nine row suffixes 01 to 09. Each row has a quoted text column
        ' H2040xx and unquoted numeric columns H2041xx, H2043xx, H2044xx, H2048xx, H2049xx,
        ' H2046xx and H2047xx. The six H217x columns come after the nine rows.
        Dim wSql As String = "UPDATE HENY08031A SET "
        ' The H2040xx columns are the only ones wrapped in single quotes. Their text passes
        ' through cm.SanitizeSQL before it is concatenated.
        wSql &= " H204001 = '" & cm.SanitizeSQL(H204001.Text) & "'"
        ' Numeric values are written without quotes as Decimal.ToString output. Text that
        ' Decimal.Parse cannot read throws a FormatException out of this function. Of these boxes,
        ' only the H2044, H2048 and H2049 series pass through Gamen_Check first.
        wSql &= ",H204101 =  " & Decimal.Parse(H204101.Text).ToString()
        wSql &= ",H204301 =  " & Decimal.Parse(H204301.Text).ToString()
        ' A value such as "1,234,568" left by Gamen_Check parses back to 1234568 and goes into the
        ' SQL without commas.
        wSql &= ",H204401 =  " & Decimal.Parse(H204401.Text).ToString()
        wSql &= ",H204801 =  " & Decimal.Parse(H204801.Text).ToString()
        wSql &= ",H204901 =  " & Decimal.Parse(H204901.Text).ToString()
        wSql &= ",H204601 =  " & Decimal.Parse(H204601.Text).ToString()
        wSql &= ",H204701 =  " & Decimal.Parse(H204701.Text).ToString()
        wSql &= ",H204002 = '" & cm.SanitizeSQL(H204002.Text) & "'"
        wSql &= ",H204102 =  " & Decimal.Parse(H204102.Text).ToString()
        wSql &= ",H204302 =  " & Decimal.Parse(H204302.Text).ToString()
        wSql &= ",H204402 =  " & Decimal.Parse(H204402.Text).ToString()
        wSql &= ",H204802 =  " & Decimal.Parse(H204802.Text).ToString()
        wSql &= ",H204902 =  " & Decimal.Parse(H204902.Text).ToString()
        wSql &= ",H204602 =  " & Decimal.Parse(H204602.Text).ToString()
        wSql &= ",H204702 =  " & Decimal.Parse(H204702.Text).ToString()
        wSql &= ",H204003 = '" & cm.SanitizeSQL(H204003.Text) & "'"
        wSql &= ",H204103 =  " & Decimal.Parse(H204103.Text).ToString()
        wSql &= ",H204303 =  " & Decimal.Parse(H204303.Text).ToString()
        wSql &= ",H204403 =  " & Decimal.Parse(H204403.Text).ToString()
        wSql &= ",H204803 =  " & Decimal.Parse(H204803.Text).ToString()
        wSql &= ",H204903 =  " & Decimal.Parse(H204903.Text).ToString()
        wSql &= ",H204603 =  " & Decimal.Parse(H204603.Text).ToString()
        wSql &= ",H204703 =  " & Decimal.Parse(H204703.Text).ToString()
        wSql &= ",H204004 = '" & cm.SanitizeSQL(H204004.Text) & "'"
        wSql &= ",H204104 =  " & Decimal.Parse(H204104.Text).ToString()
        wSql &= ",H204304 =  " & Decimal.Parse(H204304.Text).ToString()
        wSql &= ",H204404 =  " & Decimal.Parse(H204404.Text).ToString()
        wSql &= ",H204804 =  " & Decimal.Parse(H204804.Text).ToString()
        wSql &= ",H204904 =  " & Decimal.Parse(H204904.Text).ToString()
        wSql &= ",H204604 =  " & Decimal.Parse(H204604.Text).ToString()
        wSql &= ",H204704 =  " & Decimal.Parse(H204704.Text).ToString()
        wSql &= ",H204005 = '" & cm.SanitizeSQL(H204005.Text) & "'"
        wSql &= ",H204105 =  " & Decimal.Parse(H204105.Text).ToString()
        wSql &= ",H204305 =  " & Decimal.Parse(H204305.Text).ToString()
        wSql &= ",H204405 =  " & Decimal.Parse(H204405.Text).ToString()
        wSql &= ",H204805 =  " & Decimal.Parse(H204805.Text).ToString()
        wSql &= ",H204905 =  " & Decimal.Parse(H204905.Text).ToString()
        wSql &= ",H204605 =  " & Decimal.Parse(H204605.Text).ToString()
        wSql &= ",H204705 =  " & Decimal.Parse(H204705.Text).ToString()
        wSql &= ",H204006 = '" & cm.SanitizeSQL(H204006.Text) & "'"
        wSql &= ",H204106 =  " & Decimal.Parse(H204106.Text).ToString()
        wSql &= ",H204306 =  " & Decimal.Parse(H204306.Text).ToString()
        wSql &= ",H204406 =  " & Decimal.Parse(H204406.Text).ToString()
        wSql &= ",H204806 =  " & Decimal.Parse(H204806.Text).ToString()
        wSql &= ",H204906 =  " & Decimal.Parse(H204906.Text).ToString()
        wSql &= ",H204606 =  " & Decimal.Parse(H204606.Text).ToString()
        wSql &= ",H204706 =  " & Decimal.Parse(H204706.Text).ToString()
        wSql &= ",H204007 = '" & cm.SanitizeSQL(H204007.Text) & "'"
        wSql &= ",H204107 =  " & Decimal.Parse(H204107.Text).ToString()
        wSql &= ",H204307 =  " & Decimal.Parse(H204307.Text).ToString()
        wSql &= ",H204407 =  " & Decimal.Parse(H204407.Text).ToString()
        wSql &= ",H204807 =  " & Decimal.Parse(H204807.Text).ToString()
        wSql &= ",H204907 =  " & Decimal.Parse(H204907.Text).ToString()
        wSql &= ",H204607 =  " & Decimal.Parse(H204607.Text).ToString()
        wSql &= ",H204707 =  " & Decimal.Parse(H204707.Text).ToString()
        wSql &= ",H204008 = '" & cm.SanitizeSQL(H204008.Text) & "'"
        wSql &= ",H204108 =  " & Decimal.Parse(H204108.Text).ToString()
        wSql &= ",H204308 =  " & Decimal.Parse(H204308.Text).ToString()
        wSql &= ",H204408 =  " & Decimal.Parse(H204408.Text).ToString()
        wSql &= ",H204808 =  " & Decimal.Parse(H204808.Text).ToString()
        wSql &= ",H204908 =  " & Decimal.Parse(H204908.Text).ToString()
        wSql &= ",H204608 =  " & Decimal.Parse(H204608.Text).ToString()
        wSql &= ",H204708 =  " & Decimal.Parse(H204708.Text).ToString()
        wSql &= ",H204009 = '" & cm.SanitizeSQL(H204009.Text) & "'"
        wSql &= ",H204109 =  " & Decimal.Parse(H204109.Text).ToString()
        wSql &= ",H204309 =  " & Decimal.Parse(H204309.Text).ToString()
        wSql &= ",H204409 =  " & Decimal.Parse(H204409.Text).ToString()
        wSql &= ",H204809 =  " & Decimal.Parse(H204809.Text).ToString()
        wSql &= ",H204909 =  " & Decimal.Parse(H204909.Text).ToString()
        wSql &= ",H204609 =  " & Decimal.Parse(H204609.Text).ToString()
        wSql &= ",H204709 =  " & Decimal.Parse(H204709.Text).ToString()
        wSql &= ",H2171 =  " & Decimal.Parse(H2171.Text).ToString()
        wSql &= ",H2173 =  " & Decimal.Parse(H2173.Text).ToString()
        wSql &= ",H2174 =  " & Decimal.Parse(H2174.Text).ToString()
        wSql &= ",H2178 =  " & Decimal.Parse(H2178.Text).ToString()
        wSql &= ",H2179 =  " & Decimal.Parse(H2179.Text).ToString()
        wSql &= ",H2177 =  " & Decimal.Parse(H2177.Text).ToString()

        '20210209 タイムスタンプ対応 

        wSql &= ",UPDCHK = '" & gupdchk(0) & "'"

        ' The WHERE clause selects the row by year, TCD and HCD, and also limits HCD to 300
        ' through 887. The back button passes the same range to HS画. A key outside that range
        ' matches no row, so nothing is updated.
        wSql &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "' " & " and  TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & " " & " and  HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & " and  HCD between 300 and 887"
        ' The row changes only if its UPDCHK still equals gupdchk(1), and the same statement sets
        ' it to gupdchk(0). If another update changed UPDCHK in the meantime, zero rows match and
        ' nothing is written.
        wSql &= " AND UPDCHK = '" & gupdchk(1) & "';"
        ' The returned text ends in a semicolon and is ready to run as a single statement.
        Return wSql
    End Function

    Protected Sub ﾁｪｯｸボタン_Click(sender As Object, e As EventArgs) Handles ﾁｪｯｸボタン.Click

        ' Only Data_Check runs here. The normalization and focus handling of Gamen_Check do not
        ' happen on this path.
        Data_Check()
    End Sub

    '****************************************************
    '   登録ボタンクリック
    '****************************************************
    Protected Sub 登録ボタン_Click(sender As Object, e As EventArgs) Handles 登録ボタン.Click
        ' The connection is created here but opened only inside the Try, and only after validation
        ' passes.
        Dim dbItem As New OdbcDbIf
        ' UpdChkTmp keeps a copy of the three stamp slots from before the transaction, so the
        ' Catch block can put slots 1 and 2 back after a rollback.
        Dim UpdChkTmp(2) As String '-20210209 タイムスタンプ対応 
        UpdChkTmp(0) = String.Empty
        UpdChkTmp(1) = String.Empty
        UpdChkTmp(2) = String.Empty

        ' Reflection returns the name of the running method, 登録ボタン_Click. It serves as the program
        ' id in the error log and as the title of the error alert.
        Dim pProgramId As String = System.Reflection.MethodBase.GetCurrentMethod.Name '++20210210 タイムスタンプ対応 削除不可
        ' When validation fails nothing touches the database. The user has already received the
        ' alert and focus from Gamen_Check.
        If Gamen_Check() = True Then


            UpdChkTmp(0) = gupdchk(0) '-20210209 タイムスタンプ対応 
            UpdChkTmp(1) = gupdchk(1) '-20210209 タイムスタンプ対応 
            UpdChkTmp(2) = gupdchk(2) '-20210209 タイムスタンプ対応 
            Try
                ' Every step from Data_Update to Data_Set shares this connection and one
                ' transaction. If any of them throws, the rollback in Catch undoes all of their
                ' writes.
                dbItem.Connect("kokuho")
                dbItem.BeginTransaction()

                ' Data_Update runs first, before the ClsKousin calls and Data_Set, inside the open
                ' transaction.
                Data_Update(dbItem)


                'データセット
                Dim jclass As New ClsKousin(dbItem)
                ' ClsKousin receives the same dbItem, so its three calls work within the open
                ' transaction. The three key values are copied in before those calls, which each
                ' get 0.
                jclass.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
                jclass.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
                jclass.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
                jclass.H0703Z更23(0)
                jclass.H0703更23(0)
                jclass.H0703更5(0)

                ' Data_Set runs after the ClsKousin calls and still inside the same transaction.
                Data_Set(dbItem)

                ' After the commit, the back button's OnClientClick is set to empty. 戻るボタン_Click
                ' reads that as saved data and takes its branch that does not delete the row.
                dbItem.CommitTransaction()
                戻るボタン.OnClientClick = ""


                ' The success alert is registered only after the commit, so it never appears for a
                ' rolled-back attempt.
                JMsgBox("データ登録", "入力したデータを登録しました。")

                戻るボタン.Focus()

            Catch ex As Exception
                ' Slot 0 is emptied while slots 1 and 2 get the values saved before the
                ' transaction. The array is then written to Session("UpdChk") so the session copy
                ' matches these values.
                gupdchk(0) = String.Empty  '-20210209 タイムスタンプ対応 
                gupdchk(1) = UpdChkTmp(1) '-20210209 タイムスタンプ対応 
                gupdchk(2) = UpdChkTmp(2) '-20210209 タイムスタンプ対応 
                Session("UpdChk") = gupdchk
                ' The rollback follows the stamp reset. The exception is not rethrown, so the user
                ' sees only the alert below.
                dbItem.RollbackTransaction()

                'ログ出力
                Dim HostAddress As String = System.Web.HttpContext.Current.Request.UserHostAddress
                ' The user agent is the browser name and version joined together; for example,
                ' "IE" and "11.0" give "IE11.0".
                Dim UserAgent As String = Request.Browser.Browser & Request.Browser.Version
                ' The log line combines host address, user agent, guserid, the page name, the
                ' method name, and the exception source and message, arranged by
                ' cm.ErrorLogMessageFormat.
                cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, HostAddress, UserAgent, guserid, "H0703Z画", pProgramId, ex.Source, ex.Message))

                ' The alert shows the raw exception message. JMsgBox strips quotes and line breaks
                ' from it so the script string stays intact.
                JMsgBox(pProgramId, ex.Message)
            Finally
                ' Disconnect runs on both paths, after the commit or after the rollback.
                dbItem.Disconnect()
            End Try
        End If

    End Sub
    Protected Sub 仕様ボタン_Click(sender As Object, e As EventArgs) Handles 仕様ボタン.Click
        ' If gﾈﾝﾄﾞ formats to 2021 under "yyyy", this opens "PDF/H070300Z_2021.pdf" in a window
        ' named 計算式表示.
        Window_Open("PDF/H070300Z_" & gﾈﾝﾄﾞ.ToString("yyyy") & ".pdf", "計算式表示")

    End Sub
    Protected Sub 戻るボタン_Click(sender As Object, e As EventArgs) Handles 戻るボタン.Click

        ' When pm.gLock is 1 the user leaves at once. Response.Redirect ends the request, so
        ' neither the deletion nor the logging below runs.
        If pm.gLock = 1 Then
            If gmenu = "" Then
                Response.Redirect("HMENU1.aspx")
            Else
                Response.Redirect(gmenu)
            End If
        End If

        ' A non-empty OnClientClick means no registration has succeeded (registration clears it),
        ' so the other branch treats leaving as a cancel.
        If 戻るボタン.OnClientClick = "" Then
            Dim jclass As New ClsHan
            ' The values 300 and 887 match the HCD range in the WHERE clause of Sql_Update_Set_01.
            jclass.HS画(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, 0, 300, 887)
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "入力処理　様式７－３続紙", "")
        Else
            Dim dbItem As New OdbcDbIf
            ' The delete matches on year, TCD and HCD only. It has no HCD range and no UPDCHK
            ' condition.
            Dim wSql As String = "Delete From HENY08031A Where NENDO ='" & gﾈﾝﾄﾞ & "' And TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ & " And HCD = " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ & ";"
            ' The row is deleted only when cm.Refer2 returns 0 for FLG62 of 変更有無表 under the same
            ' key. Any other result keeps the row, and the cancel is still logged.
            If cm.Refer2("変更有無表", "FLG62", "NENDO ='" & gﾈﾝﾄﾞ & "' And TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ & " And HCD = " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, "") = 0 Then
                Try
                    dbItem.Connect("kokuho")
                    dbItem.ExecuteSql5(wSql, -1)
                Finally
                    ' Disconnect and Dispose run even if the delete throws. In that case the
                    ' exception propagates and the redirect below is never reached.
                    dbItem.Disconnect()
                    dbItem.Dispose()
                End Try
            End If
            ' The cancel is logged whether or not the delete ran.
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "入力処理　様式７－３続紙（キャンセル）", "")
        End If

        ' Both branches end here. An empty gmenu falls back to HMENU1.aspx.
        If gmenu = "" Then
            Response.Redirect("HMENU1.aspx")
        Else
            Response.Redirect(gmenu)
        End If

    End Sub
    '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    '　別ウインドウにて表示
    '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    Private Sub Window_Open(ByVal pName As String, Optional ByVal pTitle As String = "印刷画面")
        Dim wStartupScript As String
        ' Random.Next(99999) yields 0 to 99998, and "00000" pads it, so 42 becomes the key
        ' "Key00042". ClientScriptManager ignores a second script registered under the same type
        ' and key, so the keys must differ for several windows to open in one response.
        Dim RndNum As Integer = New Random().Next(99999)

        ' pTitle becomes the window name. window.open reuses an open window with the same name, so
        ' a second call with the same title loads into that window.
        wStartupScript = "<script type='text/javascript'>" & _
                         "window.open('" & pName & "','" & pTitle & "','scrollbars=yes,left=0,top=0,resizable=yes,width=900,height=750')" & _
                         "</script>"
        ' Startup scripts are emitted at the end of the form, so the window opens after the page's
        ' controls are rendered.
        ClientScript.RegisterStartupScript(Me.GetType, "Key" & RndNum.ToString("00000"), wStartupScript)
    End Sub
    '****************************************************
    'メッセージBox表示
    '****************************************************
    Private Sub JMsgBox(ByVal pMsg1 As String, ByVal pMsg2 As String)
        'エラーMSG「'」により表示されないことを回避
        pMsg2 = pMsg2.Replace("\", "\\").Replace(vbCr, "").Replace(vbLf, "").Replace("'", "").Replace(Chr(34), "")

        ' After the replacements above, a message such as C:\data's file becomes C:\\datas file,
        ' which no longer ends the single-quoted JavaScript string early. pMsg1 is inserted as
        ' given.
        Dim wStartupScript As String
        ' The \n between the two parts is a JavaScript escape, so the alert shows the title and
        ' the message on separate lines.
        wStartupScript = "<script type='text/javascript'>" & _
                         "alert('" & pMsg1 & "\n" & pMsg2 & "'); " & _
                         "</script>"
        ' Because the key "Mess1" is fixed, only the first JMsgBox call in a request reaches the
        ' browser, and later calls are ignored. The block is emitted near the top of the form, so
        ' the alert shows before the page's controls finish loading.
        ClientScript.RegisterClientScriptBlock(Me.GetType, "Mess1", wStartupScript)
    End Sub
End Class
