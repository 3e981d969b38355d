Imports System.IO
Imports System.Text
Imports System.Data.Odbc
Public Class HFDMENU1

    Inherits System.Web.UI.Page

    ''' <summary>
    ''' While True, the 入出1 and 入出2 CheckedChanged handlers return without doing anything. Code that
    ''' rewrites those check boxes raises it first, so the handlers do not re-run HOUKOKU_CHK and
    ''' MES_DSP part way through. As an instance field it starts False on every request.
    ''' </summary>
    Private SKIP_FLG As Boolean = False
    ''' <summary>
    ''' Filled from the session Param on first load and again on every postback; SysLock_Get puts
    ''' it, with quotes doubled, into its KLUSER subquery.
    ''' </summary>
    Private guserid As String = ""
    Private gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As Integer = 0 '都道府県
    Private gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As Integer = 0         '保険者
    Private gﾈﾝｹﾞﾂ As Date = Nothing
    ''' <summary>
    ''' Year value from Param, restored on postbacks like guserid. MIENAI_SET_FIRST formats it into
    ''' 年度_SV, and SysLock_Get compares the lock year against it.
    ''' </summary>
    Private gﾈﾝﾄﾞ As Date = Nothing
    Private gｽｳﾁ1 As Integer = 0
    Private gｽｳﾁ16 As Integer = 0
    Private gｽｳﾁ21 As Integer = 0
    Private gdiv As Integer = 0
    ''' <summary>
    ''' URL of the calling menu. MIENAI_SET_FIRST copies it to the hidden field menu, which 終了_Click
    ''' redirects to, because this field itself is empty on postbacks.
    ''' </summary>
    Private gmenu As String = ""
    Private gikbn1 As Integer = 0
    Private gikbn2 As Integer = 0
    Private gikbn3 As Integer = 0
    Private gskbn1 As String = ""
    Private gskbn2 As String = ""
    Private gskbn3 As String = ""
    Private gchkkey As String = ""
    Private gupdchk(8) As String
    Private cm As New ClsCommon
    Private pm As New ClsCommon.Param_Struct

    ''' <summary>
    ''' gopt2 and gopt3 are copied into the hidden fields opt2 and opt3 on first load. Postbacks do
    ''' not reload them, so HOUKOKU_CHK and Button3_Click read the hidden fields instead: opt2 "1"
    ''' fixes the output target to 出力先2, and opt3 "1" or "2" lets the SysLock_Get lock apply.
    ''' </summary>
    Private gopt2 As String = "" '旧）UPDATE　組合　出力設定（組合作成日付）
    Private gopt3 As String = "" '旧）UPDATE　組合　件数の登録

    Private ky As New cls共有

    '------------------------------------------------------
    'パラメータ連結クラス
    '------------------------------------------------------
    Public Structure Param_Struct

        ''' <summary>
        ''' Snapshot of control and hidden-field values that MIENAI_SAVE stores under session key
        ''' HFDMENU1 and MIENAI_LOAD copies back field by field. A field added here needs a matching
        ''' line in both methods, or it stays at its default after a round trip.
        ''' </summary>
        Public p年度 As String
        Public pTCD As String
        Public pTNAME As String
        Public pHCD As String
        Public pHNAME As String
        Public p圧縮ファイル As Boolean
        Public pﾈｯﾄﾜｰｸ報告 As Boolean
        Public p処理1 As String
        Public p入出1 As Boolean
        Public p入出2 As Boolean
        Public p種別1 As Boolean
        Public p種別2 As Boolean
        Public p年度_SV As String
        Public pTCD_SV As String
        Public pHCD_SV As String
        Public pHNM_SV As String
        Public p運用 As String
        Public pDWNAME As String
        Public pDWPATH As String
        Public p処理 As String
        Public pYES処理 As String
        Public pNO処理 As String
        Public pupPATH As String
        Public pupNAME As String
        Public pﾈｯﾄ選択 As String
        Public pNETWORK As String
        Public pNETREPORT As String
        Public p出力先1 As Boolean
        Public p出力先2 As Boolean

    End Structure


    '------------------------------------------------------
    ' LHA エラーコードのメッセージ
    ' -----------------------------------------------------
    Public Shared Function ErrorMessage_Unlha32(ByVal errCode As Long) As String

        ' Turns an archiver exit code into a message. 出力処理 calls it with the LHA32.EXE exit code,
        ' and only when that code is not 0. Codes are matched against the Long constants declared
        ' further down; class-level constants are visible throughout the class, so they may follow
        ' this method.
        Select Case errCode
            Case ERROR_FILE_NOTFOUND '
                Return "'ファイルが見つかりません"
            Case ERROR_NOT_INSTALL
                Return "Unlha32.dllがインストールされていません"
            Case ERROR_PROSESS_DOING
                Return "DLLが動作中"
            Case ERROR_NOT_ARC
                Return "対応書庫ではありません"
            Case ERROR_NOT_CMD
                Return "コマンド引数が正しくない"

            Case 0
                Return "正常に処理が終了しました。"

            Case ERROR_DISK_SPACE
                Return "ディスクの空き容量が足りません。"
            Case ERROR_READ_ONLY
                Return "読込専用の同名ファイルが存在しています。"
            Case ERROR_USER_SKIP
                Return "ユーザによりディレクトリ作成がキャンセルされました。"
            Case ERROR_UNKNOWN_TYPE
                Return "特殊属性のファイルへ上書きできませんでした。"
            Case ERROR_FILE_CRC
                Return "ファイルのCRCが書庫の情報と異なっています。"
            Case ERROR_FILE_OPEN
                Return "ファイルの内部的なオープンエラーです。"
            Case ERROR_MORE_FRESH
                Return "展開先に同名のファイルが存在しています。"
            Case ERROR_NOT_EXIST
                Return "ファイルが展開先に存在しません｡"
            Case ERROR_ALREADY_EXIST
                Return "同名のファイルが展開先に既に存在しています｡"
            Case ERROR_MAKEDIRECTORY
                Return "ディレクトリの作成に失敗しました｡"
            Case ERROR_CANNOT_WRITE
                Return "ファイルの書き込みに失敗しました。"
            Case ERROR_HUFFMAN_CODE
                Return "書庫が壊れています｡"
            Case ERROR_HEADER_CRC
                Return "ヘッダのCRCが一致しません。"
            Case ERROR_HEADER_BROKEN
                Return "書庫のヘッダが破損しています｡"
            Case ERROR_ARC_FILE_OPEN
                Return "書庫のオープンに失敗しました。"
            Case ERROR_NOT_ARC_FILE
                Return "書庫が指定されていません。"
            Case ERROR_CANNOT_READ
                Return "ファイルの読み込みに失敗しました。"
            Case ERROR_FILE_STYLE
                Return "このファイルはLZH書庫ではありません。"
            Case ERROR_COMMAND_NAME
                Return "コマンドに誤りがあります。"
            Case ERROR_MORE_HEAP_MEMORY
                Return "作業メモリを確保できませんでした。"
            Case ERROR_ENOUGH_MEMORY
                Return "処理結果のバッファを確保できませんでした。"
            Case ERROR_ALREADY_RUNNING
                Return "UNLHA32.DLL が既に動作中です。"
            Case ERROR_USER_CANCEL
                Return "ユーザにより、処理がキャンセルされました。"
            Case ERROR_HARC_ISNOT_OPENED
                Return "HARCハンドルが不正です。"
            Case ERROR_NOT_SEARCH_MODE
                Return "書庫の検索に失敗しました。"
            Case ERROR_NOT_SUPPORT
                Return "サポートされていないAPIです。"
            Case ERROR_TIME_STAMP
                Return "日時指定に誤りがあります。"
            Case ERROR_TMP_OPEN
                Return "作業ファイルが開けません。"
            Case ERROR_LONG_FILE_NAME
                Return "パス名が長すぎます。"
            Case ERROR_ARC_READ_ONLY
                Return "読込専用の書庫です。"
            Case ERROR_SAME_NAME_FILE
                Return "書庫に同じ名前のファイルが存在しています。"
            Case ERROR_NOT_FIND_ARC_FILE
                Return "指定された書庫ファイルが見つかりません。"
            Case ERROR_RESPONSE_READ
                Return "レスポンスファイルからの読込に失敗しました。"
            Case ERROR_NOT_FILENAME
                Return "ファイルが指定されていません｡"
            Case ERROR_TMP_COPY
                Return "作業用書庫へコピーできません。"
            Case ERROR_EOF
                Return "予期しない箇所でファイルの終わりが検知されたました｡"
            Case ERROR_ADD_TO_LARC
                Return "この書庫は操作できません。"
            Case ERROR_TMP_BACK_SPACE
                Return "作業中にディスクの空き容量がなくなりました。"
            Case ERROR_SHARING
                Return "ファイルの共有エラーが発生しました。"
            Case ERROR_NOT_FIND_FILE
                Return "ファイルが見当たりません。"
            Case ERROR_LOG_FILE
                Return "ログファイルへの書き込みに失敗しました｡"
            Case ERROR_NO_DEVICE
                Return "デバイス(ドライブ) にアクセスできません。"
            Case ERROR_GET_ATTRIBUTES
                Return "ファイルの属性取得に失敗しました｡"
            Case ERROR_SET_ATTRIBUTES
                Return "ファイルの属性変更に失敗しました。"
            Case ERROR_GET_INFORMATION
                Return "ファイルの情報取得に失敗しました。"
            Case ERROR_GET_POINT
                Return "ファイル操作に失敗しました。"
            Case ERROR_SET_POINT
                Return "ファイル操作に失敗しました。"
            Case ERROR_CONVERT_TIME
                Return "タイムスタンプの変換に失敗しました。"
            Case ERROR_GET_TIME
                Return "タイムスタンプの取得に失敗しました。"
            Case ERROR_SET_TIME
                Return "タイムスタンプの設定に失敗しました。"
            Case ERROR_CLOSE_FILE
                Return "ファイルをクローズできませんでした。"
            Case ERROR_HEAP_MEMORY
                Return "ヒープメモリの解放に失敗しました。"
            Case ERROR_HANDLE
                Return "FindClose の呼び出しに失敗しました｡"
            Case ERROR_TIME_STAMP_RANGE
                Return "タイムスタンプが不正です。"
            Case ERROR_MAKE_ARCHIVE
                Return "書庫が正常に作成できませんでした。"
            Case ERROR_NOT_CONFIRM_NAME
                Return "パス名が正しく記録できませんでした。"
            Case ERROR_UNEXPECTED_EOF
                Return "ヘッダ読み込みに失敗しました｡"
            Case ERROR_INVALID_END_MARK
                Return "不正な終了情報が書庫のエンドマークとして記録されています。"
            Case ERROR_INVOLVED_LZH
                Return "他の書庫に格納されている LZH書庫です。"
            Case ERROR_NO_END_MARK
                Return "必要な終了情報が書庫のエンドマークとして記録されていません。"
            Case ERROR_HDR_INVALID_SIZE
                Return "不正なヘッダサイズです。"
            Case ERROR_UNKNOWN_LEVEL
                Return "unlha32.DLL で扱えないヘッダ形式です。"
            Case ERROR_BROKEN_DATA
                Return " 格納ファイルが壊れています。"
            Case ERROR_INVALID_PATH
                Return "パスが基準ディレクトリやルートディレクトリを越えています。"
            Case ERROR_TOO_BIG
                Return "ファイルサイズが大きすぎます。"
            Case ERROR_EXECUTABLE_FILE
                Return "この拡張子は抑止されています。"
            Case ERROR_INVALID_VALUE
                Return "パラメータの整合性がとれません。"
            Case ERROR_HDR_EXPLOIT
                Return "不正なヘッダが見つかりました。"

            ' Any code with no matching Case, such as 6 or a negative value, gets this generic
            ' unregistered-error text.
            Case Else
                Return "登録されていないエラーが発生しました。"
        End Select
    End Function

    '------------------------------------------------------
    'ｺﾝｽﾄﾗｸﾀｰ
    '------------------------------------------------------
    Public Sub New()

    End Sub


#Region "初期処理"

    ''' <summary>
    ''' Only ErrorMessage_Unlha32 reads these values. In its Select Case the first Case equal to the
    ''' code wins, so two constants sharing a value would make the later message unreachable.
    ''' </summary>
    Const ERROR_DISK_SPACE As Long = 32773
    Const ERROR_READ_ONLY As Long = 32774
    Const ERROR_USER_SKIP As Long = 32775

    Const ERROR_UNKNOWN_TYPE As Long = 32776
    Const ERROR_METHOD As Long = 32777
    Const ERROR_PASSWORD_FILE As Long = 32778
    Const ERROR_VERSION As Long = 32779
    Const ERROR_FILE_CRC As Long = 32780
    Const ERROR_FILE_OPEN As Long = 32781
    Const ERROR_MORE_FRESH As Long = 32782
    Const ERROR_NOT_EXIST As Long = 32783
    Const ERROR_ALREADY_EXIST As Long = 32784
    Const ERROR_TOO_MANY_FILES As Long = 32785

    Const ERROR_FILE_NOTFOUND As Long = 1
    Const ERROR_NOT_INSTALL As Long = 2
    Const ERROR_PROSESS_DOING As Long = 3
    Const ERROR_NOT_ARC As Long = 4
    Const ERROR_NOT_CMD As Long = 5

    Const ERROR_MAKEDIRECTORY As Long = 32786
    Const ERROR_CANNOT_WRITE As Long = 32787
    Const ERROR_HUFFMAN_CODE As Long = 32788
    Const ERROR_COMMENT_HEADER As Long = 32789
    Const ERROR_HEADER_CRC As Long = 32790
    Const ERROR_HEADER_BROKEN As Long = 32791
    Const ERROR_ARC_FILE_OPEN As Long = 32792
    Const ERROR_NOT_ARC_FILE As Long = 32793
    Const ERROR_CANNOT_READ As Long = 32794
    Const ERROR_FILE_STYLE As Long = 32795
    Const ERROR_COMMAND_NAME As Long = 32796
    Const ERROR_MORE_HEAP_MEMORY As Long = 32797
    Const ERROR_ENOUGH_MEMORY As Long = 32798
    Const ERROR_ALREADY_RUNNING As Long = 32799
    Const ERROR_USER_CANCEL As Long = 32800
    Const ERROR_HARC_ISNOT_OPENED As Long = 32801
    Const ERROR_NOT_SEARCH_MODE As Long = 32802
    Const ERROR_NOT_SUPPORT As Long = 32803
    Const ERROR_TIME_STAMP As Long = 32804
    Const ERROR_TMP_OPEN As Long = 32805
    Const ERROR_LONG_FILE_NAME As Long = 32806
    Const ERROR_ARC_READ_ONLY As Long = 32807
    Const ERROR_SAME_NAME_FILE As Long = 32808
    Const ERROR_NOT_FIND_ARC_FILE As Long = 32809
    Const ERROR_RESPONSE_READ As Long = 32810
    Const ERROR_NOT_FILENAME As Long = 32811
    Const ERROR_TMP_COPY As Long = 32812
    Const ERROR_EOF As Long = 32813
    Const ERROR_ADD_TO_LARC As Long = 32814
    Const ERROR_TMP_BACK_SPACE As Long = 32815
    Const ERROR_SHARING As Long = 32816
    Const ERROR_NOT_FIND_FILE As Long = 32817
    Const ERROR_LOG_FILE As Long = 32818
    Const ERROR_NO_DEVICE As Long = 32819
    Const ERROR_GET_ATTRIBUTES As Long = 32820
    Const ERROR_SET_ATTRIBUTES As Long = 32821
    Const ERROR_GET_INFORMATION As Long = 32822
    Const ERROR_GET_POINT As Long = 32823
    Const ERROR_SET_POINT As Long = 32824
    Const ERROR_CONVERT_TIME As Long = 32825
    Const ERROR_GET_TIME As Long = 32826
    Const ERROR_SET_TIME As Long = 32827
    Const ERROR_CLOSE_FILE As Long = 32828
    Const ERROR_HEAP_MEMORY As Long = 32829
    Const ERROR_HANDLE As Long = 32830
    Const ERROR_TIME_STAMP_RANGE As Long = 32831
    Const ERROR_MAKE_ARCHIVE As Long = 32832
    Const ERROR_NOT_CONFIRM_NAME As Long = 32833

    Const ERROR_UNEXPECTED_EOF As Long = 32834
    Const ERROR_INVALID_END_MARK As Long = 32835
    Const ERROR_INVOLVED_LZH As Long = 32836
    Const ERROR_NO_END_MARK As Long = 32837
    Const ERROR_HDR_INVALID_SIZE As Long = 32838
    Const ERROR_UNKNOWN_LEVEL As Long = 32839
    Const ERROR_BROKEN_DATA As Long = 32840
    Const ERROR_INVALID_PATH As Long = 32841
    Const ERROR_TOO_BIG As Long = 32842
    Const ERROR_EXECUTABLE_FILE As Long = 32843
    Const ERROR_INVALID_VALUE As Long = 32844
    Const ERROR_HDR_EXPLOIT As Long = 32845

    'ページロード時
    Protected Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '初回ロード時
        If IsPostBack = False Then
            'ﾊﾟﾗﾒｰﾀｰ情報を取得
            If Session("Param") Is Nothing Then
                ' Response.Redirect ends the response by default. Without a session Param nothing
                ' below runs, and the user lands on the login page with mode=timeout.
                Response.Redirect("../KLKYO/login.aspx?mode=timeout")
            Else
                ' The session structure is the only source for the g fields. They are filled here
                ' on the first GET and, apart from guserid and gﾈﾝﾄﾞ, stay at their initial values
                ' on postbacks.
                pm = CType(Session("Param"), ClsCommon.Param_Struct)
            End If

            'ﾊﾟﾗﾒｰﾀ情報を取得
            guserid = pm.guserid
            gﾈﾝﾄﾞ = pm.gﾈﾝﾄﾞ '--年度
            gﾈﾝｹﾞﾂ = pm.gﾈﾝｹﾞﾂ '--年月
            gdiv = pm.gdiv
            gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = pm.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ '--都道府県
            gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = pm.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ      '--保険者
            gmenu = pm.gmenu '--戻先メニュー

            gikbn1 = pm.gikbn1
            gikbn2 = pm.gikbn2
            gikbn3 = pm.gikbn3

            gskbn1 = pm.gskbn1
            gskbn2 = pm.gskbn2
            gskbn3 = pm.gskbn3

            gopt2 = pm.gopt2 '旧）UPDATE　組合　出力設定（組合作成日付）
            gopt3 = pm.gopt3 '旧）UPDATE　組合　件数の登録

            ' Must follow the g-field assignments, because it renders them into labels and hidden
            ' fields. The session checks below then layer a pending 処理 value or a message on top
            ' of what it set up.
            MIENAI_SET_FIRST()

            '読込選択　「戻る」の場合の対応
            If Session("NET読選") IsNot Nothing Then
                ' When NET読選 is in session, the key is consumed and 処理 is primed with 読込処理, so the
                ' next Button3_Click pass calls 読込前_処理.
                Session.Remove("NET読選")
                処理.Value = "読込処理"
            ElseIf Session("変FMENU1_FILE") IsNot Nothing Then
                'アップロード済みファイルを削除
                ky.UPFILE = CType(Session("変FMENU1_FILE"), cls共有.tag_FILE())
                ' Otherwise, any uploads still listed under 変FMENU1_FILE are deleted as PATH & "\"
                ' & FNAME, skipping entries whose file is already gone, and the key is dropped. A
                ' later 読込前_処理 therefore finds no upload in session; Button5_Click runs the same
                ' cleanup.
                If ky.UPFILE IsNot Nothing Then
                    For i As Integer = 0 To ky.UPFILE.Length - 1
                        If File.Exists(ky.UPFILE(i).PATH & "\" & ky.UPFILE(i).FNAME) Then
                            File.Delete(ky.UPFILE(i).PATH & "\" & ky.UPFILE(i).FNAME)
                        End If
                    Next
                End If
                Session.Remove("変FMENU1_FILE")
            ElseIf Session("変FMENU1R") IsNot Nothing Then
                ' A tag_FMENU1R left in session is shown once. Its MES text goes into MSG_STR with
                ' MSG_KBN "1", as on every other message path of this page, and the key is removed
                ' so a reload does not repeat it.
                Dim fmenu As New cls共有.tag_FMENU1R
                fmenu = CType(Session("変FMENU1R"), cls共有.tag_FMENU1R)
                MSG_STR.Value = fmenu.MES
                MSG_KBN.Value = "1"
                Session.Remove("変FMENU1R")
            End If
        End If

        ' Postbacks restore only guserid and gﾈﾝﾄﾞ from Param; SysLock_Get reads both when
        ' HOUKOKU_CHK runs from a CheckedChanged handler. The other g fields stay at their initial
        ' values, so postback code works from hidden fields such as 運用, TCD_SV, HCD_SV and 年度_SV
        ' instead.
        If IsPostBack Then
            If Session("Param") IsNot Nothing Then
                pm = CType(Session("Param"), ClsCommon.Param_Struct)
                guserid = pm.guserid
                gﾈﾝﾄﾞ = pm.gﾈﾝﾄﾞ
            End If
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Builds the first-load screen: reads the 運用, NETSELECT, NETREPORT and NETWORK settings into
    ''' hidden fields, fills labels and the saved keys, and picks the upload control and the 終了
    ''' prompt by 運用. It then sets default check states and lets HOUKOKU_CHK adjust them. If
    ''' HFDMENU1 is in session, MIENAI_LOAD overwrites those defaults, and MES_DSP runs last so the
    ''' guidance text matches the final radio state.
    ''' </summary>
    Private Sub MIENAI_SET_FIRST()

        'back color 
        bodyid.Style("background-color") = "#F0F8F1"

        運用.Value = cm.Refer("運用環境", "SYSTEM", "", "") '---1(県),2(市町村)
        ﾈｯﾄ選択.Value = cm.Refer("運用環境", "NETSELECT", "", "") 'ﾈｯﾄｶｰﾄﾞ使用区分
        NETREPORT.Value = cm.Refer("運用環境", "NETREPORT", "", "") 'ﾈｯﾄ報告　使用区分
        NETWORK.Value = cm.Refer("運用環境", "NETWORK", "", "") 'ネットワークの使用状況


        ' userid and menu are hidden fields because guserid comes back on postbacks only through
        ' the session, and gmenu does not come back at all; the log calls and 終了_Click read these.
        userid.Value = guserid
        menu.Value = gmenu

        年度_SV.Value = gﾈﾝﾄﾞ.ToString("yyyy/MM/dd")
        ' 年度_SV (the yyyy/MM/dd text of gﾈﾝﾄﾞ), TCD_SV and HCD_SV are the keys that later SQL
        ' conditions, ClsHan calls, file names and log entries are built from. Characters 2–3 of
        ' 年度_SV are the two-digit year that 読込前_処理 requires at the start of each HNK0010 line.
        TCD_SV.Value = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
        HCD_SV.Value = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
        ' The name is looked up once and kept in HNM_SV. MES_DSP copies it back into HNAME unless
        ' 運用 is not "1" and 入出2 is checked. When 運用 is "1", it is also the last item of the
        ' HK実行中.aspx parameter.
        HNM_SV.Value = cm.Refer("保険者マスタ", "HNM", "TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ & " AND HCD = " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, "")

        opt2.Value = gopt2  '旧）UPDATE　組合　出力設定（組合作成日付）
        opt3.Value = gopt3  '旧）UPDATE　組合　件数の登録

        '年度
        If pm.gﾈﾝﾄﾞ = CDate("2019/01/01") Then
            年度.Text = cm.GetWareki(DateAdd("M", 5, pm.gﾈﾝﾄﾞ).ToString("yyyyMMdd")) & "年度"
        Else
            年度.Text = cm.GetWareki(pm.gﾈﾝﾄﾞ.ToString("yyyyMMdd")) & "年度"
        End If

        '都道府県
        TCD.Text = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("00")
        ' TCD.Text was just padded to two digits, e.g. "07" for 7. Placed unquoted in the
        ' condition, it is a numeric literal and compares equal to 7.
        TNAME.Text = cm.Refer("都道府県ﾏｽﾀ", "TNM", "TCD = " & TCD.Text, "")

        '保険者
        If 運用.Value = "1" Then
            ' HCD and HNAME are filled only for 運用 "1". MES_DSP, at the end of this method,
            ' rewrites HCD from HCD_SV or blanks it anyway.
            HCD.Text = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("000")
            HNAME.Text = HNM_SV.Value
        End If

        lbl報告.Visible = False

        TNAME.ReadOnly = True
        HNAME.ReadOnly = True

        ﾈｯﾄﾜｰｸ報告.Visible = False

        '市町村
        If 運用.Value = "1" Then
            ' 運用 "1" uses the single-file FileUp市, which 市町村読込チェック and 報告ボタン_Click validate. Every
            ' other value uses FileUp県, whose posted files 県読込チェック reads through Request.Files.
            FileUp市.Visible = True
            FileUp県.Visible = False

            ' The confirmation on 終了 is attached only when both lookups return an empty string.
            ' That means no 報告日付 in 状況F for this year, TCD and HCD with DIV 'H', and no 県への報告（成功）
            ' entry for the year in log情報. Successful reports in Button3_Click and 報告ボタン_Click
            ' clear OnClientClick on their response.
            If cm.Refer("状況F", "報告日付", "NENDO =" & "'" & gﾈﾝﾄﾞ & "'" & " And TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ & " And HCD =" & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ & " And DIV = 'H'", "") = "" Then
                If cm.Refer("log情報", "ID", "NENDO =" & "'" & gﾈﾝﾄﾞ & "'" & " And 業務 = '変更申請' And 動作内容 = '県への報告（成功）'", "") = "" Then
                    終了.OnClientClick = "return confirm('「ネットワーク報告」を行っていません。\n終了しますか？');"
                Else

                    終了.OnClientClick = ""
                End If
            Else

                終了.OnClientClick = ""
            End If

        Else
            報告ボタン.Visible = False

            FileUp市.Visible = False
            FileUp県.Visible = True

        End If

        ' Raised while defaults are applied. HOUKOKU_CHK resets it to False on exit, so the flag
        ' is already clear when MIENAI_LOAD runs.
        SKIP_FLG = True

        圧縮ファイル.Checked = True
        圧縮ファイル.Enabled = False
        ﾈｯﾄﾜｰｸ報告.Checked = False


        '運用が市町村なら　県入力
        If 運用.Value = "1" Then
            入出1.Checked = True
            入出2.Checked = False
        Else
            入出1.Checked = False
            入出2.Checked = True
        End If

        出力先1.Checked = True
        出力先2.Checked = False

        ' 運用 "2" overrides the defaults just set: 出力先2 is checked and both are disabled.
        ' HOUKOKU_CHK below makes the same choice for any 運用 other than "1" when 入出1 is checked.
        If 運用.Value = "2" Then
            出力先1.Checked = False
            出力先2.Checked = True
            出力先1.Enabled = False
            出力先2.Enabled = False
        End If

        種別1.Checked = True
        種別2.Checked = False

        '報告チェック
        HOUKOKU_CHK()

        '他画面から戻った時
        If Session("HFDMENU1") IsNot Nothing Then
            ' Runs after HOUKOKU_CHK, so restored Checked values replace the ones HOUKOKU_CHK
            ' chose, while the Enabled states it set remain. MIENAI_LOAD removes the session key
            ' itself.
            Call MIENAI_LOAD()
        End If

        SKIP_FLG = False

        ' Placed last because it reads the final 入出 choice and HNM_SV to set 処理1, HNAME and HCD.
        Call MES_DSP()
    End Sub

    ''' <summary>
    ''' Copies every Param_Struct field from the current controls into a new structure and stores it
    ''' under HFDMENU1, replacing any earlier snapshot. Button3_Click calls it before redirecting to
    ''' HK実行中.aspx, and Button4_Click before Server.Transfer to NET読選H.aspx. MIENAI_SET_FIRST can
    ''' then restore the screen on the next fresh load.
    ''' </summary>
    Private Sub MIENAI_SAVE()

        Dim Param As New Param_Struct

        Param.p圧縮ファイル = 圧縮ファイル.Checked
        Param.pﾈｯﾄﾜｰｸ報告 = ﾈｯﾄﾜｰｸ報告.Checked
        Param.p年度 = 年度.Text
        Param.pTCD = TCD.Text
        Param.pTNAME = TNAME.Text
        Param.pHCD = HCD.Text
        Param.pHNAME = HNAME.Text
        Param.p処理1 = 処理1.Text
        Param.p入出1 = 入出1.Checked
        Param.p入出2 = 入出2.Checked
        Param.p種別1 = 種別1.Checked
        Param.p種別2 = 種別2.Checked
        Param.p年度_SV = 年度_SV.Value
        Param.pTCD_SV = TCD_SV.Value
        Param.pHCD_SV = HCD_SV.Value
        Param.pHNM_SV = HNM_SV.Value
        Param.p運用 = 運用.Value
        Param.pDWNAME = DWNAME.Value
        Param.pDWPATH = DWPATH.Value
        Param.p処理 = 処理.Value
        Param.pYES処理 = YES処理.Value
        Param.pNO処理 = NO処理.Value
        Param.pupPATH = upPATH.Value
        Param.pupNAME = upNAME.Value
        Param.pﾈｯﾄ選択 = ﾈｯﾄ選択.Value
        Param.pNETWORK = NETWORK.Value
        Param.pNETREPORT = NETREPORT.Value
        Param.p出力先1 = 出力先1.Checked
        Param.p出力先2 = 出力先2.Checked

        If Session("HFDMENU1") IsNot Nothing Then
            Session.Remove("HFDMENU1")
        End If

        Session.Add("HFDMENU1", Param)

    End Sub

    ''' <summary>
    ''' Counterpart of MIENAI_SAVE, called only from MIENAI_SET_FIRST when HFDMENU1 exists. It
    ''' writes each saved value back and then removes the key, so a snapshot is restored at most
    ''' once.
    ''' </summary>
    Private Sub MIENAI_LOAD()

        Dim Param As New Param_Struct
        Param = CType(Session("HFDMENU1"), Param_Struct)

        圧縮ファイル.Checked = Param.p圧縮ファイル
        ﾈｯﾄﾜｰｸ報告.Checked = Param.pﾈｯﾄﾜｰｸ報告
        年度.Text = Param.p年度
        TCD.Text = Param.pTCD
        TNAME.Text = Param.pTNAME
        ' HCD is re-padded through Val: "45" becomes "045", and an empty saved value becomes
        ' "000". MES_DSP later rewrites HCD again from HCD_SV or blanks it.
        HCD.Text = Val(Param.pHCD).ToString("000")
        HNAME.Text = Param.pHNAME
        処理1.Text = Param.p処理1
        入出1.Checked = Param.p入出1
        入出2.Checked = Param.p入出2
        種別1.Checked = Param.p種別1
        種別2.Checked = Param.p種別2
        年度_SV.Value = Param.p年度_SV
        TCD_SV.Value = Param.pTCD_SV
        HCD_SV.Value = Param.pHCD_SV
        HNM_SV.Value = Param.pHNM_SV
        運用.Value = Param.p運用
        DWNAME.Value = Param.pDWNAME
        DWPATH.Value = Param.pDWPATH
        処理.Value = Param.p処理
        YES処理.Value = Param.pYES処理
        NO処理.Value = Param.pNO処理
        upPATH.Value = Param.pupPATH
        upNAME.Value = Param.pupNAME
        ﾈｯﾄ選択.Value = Param.pﾈｯﾄ選択
        NETWORK.Value = Param.pNETWORK
        NETREPORT.Value = Param.pNETREPORT
        出力先1.Checked = Param.p出力先1
        出力先2.Checked = Param.p出力先2

        If Session("HFDMENU1") IsNot Nothing Then
            Session.Remove("HFDMENU1")
        End If

    End Sub

    ''' <summary>
    ''' Goes back to the menu URL held in the hidden field menu. When OnClientClick carries the
    ''' confirm script, choosing Cancel makes it return false in the browser, so no postback reaches
    ''' this handler.
    ''' </summary>
    Protected Sub 終了_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 終了.Click
        Response.Redirect(menu.Value)
    End Sub

    ''' <summary>
    ''' Derives the guidance text 処理1 from 運用 and the 入出 radios, and adjusts HNAME and HCD to match.
    ''' It runs last on first load, and after HOUKOKU_CHK in both CheckedChanged handlers.
    ''' </summary>
    Private Sub MES_DSP()
        Dim WW_DATA As String = ""
        Dim 市分 As String = ""
        Dim 市分_2 As String = ""
        Dim 市分_3 As String = ""
        Dim 組合分 As String = ""

        ' When 運用 is not "1" and 入出2 is checked, HNAME is blanked. In every other case it is
        ' restored from HNM_SV, which the 市分_3 text below then embeds.
        If 運用.Value <> "1" And 入出2.Checked Then
            HNAME.Text = ""
        Else
            HNAME.Text = HNM_SV.Value
        End If

        ' 運用 is compared as a number, so the string "1" matches 1; 運用 "3" reaches only the 組合分
        ' case. Example: 運用 "2" with 入出1 checked gives HNAME.Text followed by のデータを作成します。.
        WW_DATA = 運用.Value
        If WW_DATA = 1 And 入出1.Checked Then
            市分 = "都道府県への提出データを作成します。"
        End If

        If WW_DATA = 1 And 入出2.Checked Then
            市分_2 = "データを読み込みます。"
        End If

        If WW_DATA = 2 And 入出1.Checked Then
            市分_3 = HNAME.Text & "のデータを作成します。"
        End If

        If (WW_DATA = 2 Or WW_DATA = 3) And 入出2.Checked Then
            組合分 = "保険者からのデータを読み込みます。"
        End If

        ' The first non-empty message wins, in the order 市分, 市分_2, 市分_3, 組合分. When none applies,
        ' e.g. 運用 "3" with 入出1 checked, 処理1 is cleared.
        If 市分 <> "" Then
            処理1.Text = 市分
        ElseIf 市分_2 <> "" Then
            処理1.Text = 市分_2
        ElseIf 市分_3 <> "" Then
            処理1.Text = 市分_3
        ElseIf 組合分 <> "" Then
            処理1.Text = 組合分
        Else
            処理1.Text = ""
        End If

        ' The same read-mode rule as for HNAME. Otherwise HCD is rebuilt from HCD_SV with three
        ' digits, so "7" shows as "007".
        If 運用.Value <> "1" And 入出2.Checked Then
            HCD.Text = ""
        Else
            HCD.Text = Val(HCD_SV.Value).ToString("000")
        End If

    End Sub

    '----------------------------------------------------------------------
    '   報告ﾁｪｯｸ(県・市町 出力先の区分)
    '----------------------------------------------------------------------
    Private Sub HOUKOKU_CHK()
        'ﾁｪｯｸ時のｲﾍﾞﾝﾄﾌｧﾝｸｼｮﾝは実行されないように変更
        SKIP_FLG = True

        ' Sets which radios are usable. In read mode (入出2), the 種別 pair is enabled and both 出力先
        ' are disabled without changing their check. In output mode, 種別 is disabled and 出力先 is
        ' reset to an unlocked 出力先1 for 運用 "1", or to a locked 出力先2 otherwise. The two option
        ' blocks below run afterwards and override this.
        If 入出2.Checked Then
            種別1.Enabled = True
            種別2.Enabled = True
            出力先1.Enabled = False
            出力先2.Enabled = False
        Else
            種別1.Enabled = False
            種別2.Enabled = False

            If 運用.Value = "1" Then
                出力先1.Checked = True
                出力先2.Checked = False
                出力先1.Enabled = True
                出力先2.Enabled = True
            Else
                出力先1.Checked = False
                出力先2.Checked = True
                出力先1.Enabled = False
                出力先2.Enabled = False
            End If

        End If

        ' opt2 "1" fixes output to 出力先2 and drops the 終了 prompt. The opt3 block after it calls
        ' SysLock_Get, through AndAlso, only for opt3 "1" or "2". When that lock is on, 入出1 is
        ' forced with 入出2 disabled, and 出力先2 is checked but, unlike here, left enabled while 出力先1
        ' is disabled.
        If opt2.Value = "1" Then
            出力先1.Checked = False
            出力先2.Checked = True
            出力先1.Enabled = False
            出力先2.Enabled = False
            終了.OnClientClick = ""
        End If

        '指導開始がくるまでは、半年もの(月次報告もの)は県に持っていけないようにする
        If (opt3.Value = "1" Or opt3.Value = "2") AndAlso SysLock_Get() = 1 Then
            入出1.Checked = True
            入出2.Checked = False
            入出1.Enabled = True
            入出2.Enabled = False
            出力先1.Checked = False
            出力先2.Checked = True
            出力先1.Enabled = False
            出力先2.Enabled = True
        End If

        ' Cleared on exit whatever its value on entry. The CheckedChanged handlers clear it again
        ' after MES_DSP, and MIENAI_SET_FIRST repeats the reset at its end.
        SKIP_FLG = False
    End Sub


    '圧縮ファイル
    Protected Sub 圧縮ファイル_CheckedChanged(sender As Object, e As EventArgs) Handles 圧縮ファイル.CheckedChanged
    End Sub
    'ネットワーク報告
    Protected Sub ﾈｯﾄﾜｰｸ報告_CheckedChanged(sender As Object, e As EventArgs) Handles ﾈｯﾄﾜｰｸ報告.CheckedChanged
    End Sub

    '市町村-出力
    Protected Sub 入出1_CheckedChanged(sender As Object, e As EventArgs) Handles 入出1.CheckedChanged
        '印字設定 処理
        If SKIP_FLG = False Then
            ' Guards against re-entry. HOUKOKU_CHK changes Checked values on the 入出 and 出力先
            ' radios, and the flag keeps this handler and 入出2_CheckedChanged from repeating the
            ' recompute within the same request. MES_DSP must follow HOUKOKU_CHK because it reads
            ' the 入出 state that HOUKOKU_CHK may have forced.
            SKIP_FLG = True
            HOUKOKU_CHK()
            MES_DSP()
            SKIP_FLG = False
        End If
    End Sub

    '市町村-読込
    Protected Sub 入出2_CheckedChanged(sender As Object, e As EventArgs) Handles 入出2.CheckedChanged
        '印字設定 処理
        If SKIP_FLG = False Then
            ' Same guarded sequence as 入出1_CheckedChanged.
            SKIP_FLG = True
            HOUKOKU_CHK()
            MES_DSP()
            SKIP_FLG = False
        End If
    End Sub


    '------------------------------
    '変更申請データ 出力／読込
    '------------------------------
    Protected Sub Button1_Click(sender As Object, e As EventArgs) Handles 事業月報保険者.Click

        ' Entry point for both directions. With 入出1, it checks the year and, for 運用 "1", that 状況F
        ' marks the 変更申請 complete, then stores 出力処理 in YES処理 and shows YesNo. With 入出2, the upload
        ' check for the 運用 value saves the files and sets YES処理 to 読込選択 before the dialog opens.
        If 入出1.Checked = True Then
            ' An empty 年度_SV would break every later year condition and CDate call, so it is
            ' refused first.
            If 年度_SV.Value = "" Then
                MSG_STR.Value = "指定年度エラー" & vbCrLf & vbCrLf & "処理する年度を指定して下さい。"
                MSG_KBN.Value = "1"
                Exit Sub
            End If

            '市町村の場合の条件　対象年度の変更申請 完成していない場合　対象としない
            If 運用.Value = "1" And 入出1.Checked Then
                ' Refer2's result is compared with the number 0, so a ﾌﾛｯﾋﾟｨF of 0 stops output.
                ' The year text has its quotes doubled before going into the condition.
                If cm.Refer2("状況F", "ﾌﾛｯﾋﾟｨF", "NENDO=" & "'" & 年度_SV.Value.Replace("'", "''") & "' AND TCD=" & Val(TCD_SV.Value) & " AND HCD=" & Val(HCD_SV.Value) & " AND DIV='H'", "") = 0 Then
                    MSG_STR.Value = "処理対象年度の「変更申請」は完成されていません。" & vbCrLf & vbCrLf & "「処理進行状況」を確認して下さい。"
                    MSG_KBN.Value = "1"
                    Exit Sub
                End If
            End If

            ' Button4_Click turns this into 処理 = 出力処理, which Button3_Click then hands to 出力処理.
            YES処理.Value = "出力処理"

            ' With 出力先1, Button3_Click later copies the archive to UpPath as a report; otherwise
            ' it streams the archive as a download.
            If 出力先1.Checked = True Then
                YesNoMes.Text = "変更申請データのネットワーク報告を行います。"
            Else
                YesNoMes.Text = "変更申請データの作成を行います。"
            End If

            ' Only the confirmation is shown here; the actual work waits for Button4_Click and
            ' then Button3_Click.
            YesNo.Show()
        End If

        If 入出2.Checked = True Then
            ' The check functions both validate and save the uploads. A False return has already
            ' set MSG_STR, so the handler just stops. 処理 is cleared so that a stale value is not
            ' acted on by the next Button3_Click.
            If 運用.Value = "1" Then
                If 市町村読込チェック() = False Then
                    Exit Sub
                End If
                処理.Value = ""
                YesNoMes.Text = "「変更申請」データ入力処理を行います。"
                YesNo.Show()
            End If

            ' For any 運用 other than "1" or "2", read mode does nothing.
            If 運用.Value = "2" Then
                If 県読込チェック() = False Then
                    Exit Sub
                End If
                処理.Value = ""
                YesNoMes.Text = "「変更申請」データ入力処理を行います。"
                YesNo.Show()

            End If
        End If

    End Sub

    ''' <summary>
    ''' Acts on the hidden 処理 value. ダウンロード, set by 出力処理, delivers the archive named by
    ''' DWNAME/DWPATH: it is copied to UpPath when 出力先1 is checked, or streamed otherwise. 出力処理 runs
    ''' the output; 読込処理 runs 読込前_処理 and on success arms 読込後処理; 読込後処理 saves the screen and redirects
    ''' to HK実行中.aspx. Every branch leaves 処理 empty unless it arms the next step.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click

        If 処理.Value = "ダウンロード" Then
            処理.Value = ""

            ' Report path: the archive is copied into the UpPath folder, the two ClsHan methods
            ' are called, and success is logged. That log entry is what MIENAI_SET_FIRST looks up
            ' to drop the 終了 prompt on later first loads.
            If 出力先1.Checked = True Then
                Dim FP_NAME As String
                Dim sv_nendo As String
                Dim sv_tcd As Integer
                Dim sv_hcd As Integer


                FP_NAME = DWNAME.Value
                sv_nendo = 年度_SV.Value
                sv_tcd = Val(TCD_SV.Value) '都道府県
                sv_hcd = Val(HCD_SV.Value) '市町村番号

                ' The completeness lookup from Button1_Click is repeated at delivery time. Here,
                ' Refer's text result "0" aborts before anything is copied.
                Try
                    '変更申請が完了していない場合の処理
                    If cm.Refer("状況F", "ﾌﾛｯﾋﾟｨF", "NENDO=" & "'" & sv_nendo.Replace("'", "''") & "' AND TCD=" & sv_tcd & " AND HCD=" & sv_hcd & " AND DIV='H'", "") = "0" Then
                        MSG_STR.Value = "処理対象年度「変更申請」が完成されていません。" & vbCrLf & vbCrLf & "「処理進行状況」を確認して下さい。"
                        MSG_KBN.Value = "1"
                        Exit Sub
                    End If

                    '県への報告にデータコピー
                    Dim sUpPATH As String
                    sUpPATH = System.Configuration.ConfigurationManager.AppSettings("UpPath")
                    ' DWPATH is a hidden field posted back from the browser, so it is resolved and
                    ' required to lie under WorkPath before use. A failing check throws into the
                    ' Catch below, which shows a message and logs a failure.
                    If Not IsUnderWorkPath(DWPATH.Value) Then
                        Throw New UnauthorizedAccessException("ファイルのパスが正しくありません。")
                    End If
                    ' Only the file-name part of DWNAME is kept, and any same-named file in UpPath
                    ' is overwritten. For example, DWNAME dh07045 plus year plus .lzh ends up in
                    ' UpPath under that same name.
                    File.Copy(DWPATH.Value, sUpPATH & "\" & Path.GetFileName(DWNAME.Value), True)

                    '連携したことで更新
                    Dim BD As New ClsHan
                    ' 年度_SV is yyyy/MM/dd text, so CDate parses it back into the year's Date for
                    ' both calls.
                    BD.HSFD1(CDate(sv_nendo), sv_tcd, sv_hcd)
                    BD.HTFD1(CDate(sv_nendo), sv_tcd, sv_hcd)

                    '履歴情報の書き込み
                    cm.Log_Put(userid.Value, sv_nendo, sv_nendo, HNAME.Text, "変更申請", "県への報告（成功）", "")

                    終了.OnClientClick = ""
                    MSG_STR.Value = "県への報告を行いました。"
                    MSG_KBN.Value = "1"

                Catch ex As Exception
                    ' The message includes the exception text. Only the success wording 県への報告（成功）
                    ' is what MIENAI_SET_FIRST and 県報告状態 search for.
                    MSG_STR.Value = "県への報告に失敗しました。" & vbCrLf & ex.Message
                    MSG_KBN.Value = "1"

                    '履歴情報の書き込み
                    cm.Log_Put(userid.Value, sv_nendo, sv_nendo, HNAME.Text, "変更申請", "都道府県への報告（失敗）", "")

                Finally

                End Try

            End If

            ' Download path, taken whenever 出力先1 is unchecked. The archive is streamed to the
            ' browser, and the server copy stays where 出力処理 wrote it.
            If 出力先1.Checked = False Then
                Dim sv_nendo As String
                Dim sv_tcd As Integer
                Dim sv_hcd As Integer
                Dim sDWNAME As String    'ダウンロード用
                Dim sDWPATH As String    '同上
                Dim bFlush As Boolean = False

                sv_nendo = 年度_SV.Value
                sv_tcd = Val(TCD_SV.Value) '都道府県
                sv_hcd = Val(HCD_SV.Value) '市町村番号

                Try
                    sDWNAME = DWNAME.Value
                    sDWPATH = DWPATH.Value
                    ' The hidden fields are emptied before streaming, so a repeated postback has
                    ' no path left to send.
                    DWNAME.Value = ""
                    DWPATH.Value = ""

                    ' Same containment check as the copy path, applied to the value saved before
                    ' the fields were cleared.
                    If Not IsUnderWorkPath(sDWPATH) Then
                        Throw New UnauthorizedAccessException("ファイルのパスが正しくありません。")
                    End If

                    ' Clear discards output buffered so far, so the body carries only the file.
                    ' With Buffer True nothing is sent before Flush, which lets the Catch still
                    ' reset the headers.
                    Dim FRes As System.Web.HttpResponse = System.Web.HttpContext.Current.Response
                    FRes.Clear()
                    FRes.Buffer = True

                    'ﾀﾞｳﾝﾛｰﾄﾞさせるファイルの
                    'ContentTypeを"application/octet-stream"に指定する
                    FRes.ContentType = "application/octet-stream"
                    'エンコードを指定
                    FRes.ContentEncoding = System.Text.Encoding.GetEncoding("shift_jis")
                    'ファイル名を指定
                    FRes.AddHeader("content-disposition", "attachment; filename=" & System.Web.HttpUtility.UrlEncode(sDWNAME))
                    'ファイルパスを指定

                    FRes.TransmitFile(sDWPATH)

                    ' After Flush, headers and file have been sent, so bFlush marks the point
                    ' after which the Catch leaves the response alone. SuppressContent then stops
                    ' the page's own markup from being appended to the file.
                    FRes.Flush()
                    bFlush = True
                    FRes.SuppressContent = True

                    '組合の場合
                    If opt2.Value = "1" Then
                        ' Only when opt2 is "1" does a download also call the two ClsHan methods
                        ' and log success; other downloads make neither call.
                        Dim BD As New ClsHan
                        BD.HSFD1(CDate(sv_nendo), sv_tcd, sv_hcd)

                        '連携したことで更新
                        BD.HTFD1(CDate(sv_nendo), sv_tcd, sv_hcd)

                        '履歴情報の書き込み
                        cm.Log_Put(userid.Value, sv_nendo, sv_nendo, HNAME.Text, "変更申請", "データ出力処理（成功）", "")

                    End If

                Catch ex As Exception

                    '履歴情報の書き込み
                    cm.Log_Put(userid.Value, sv_nendo, sv_nendo, HNAME.Text, "変更申請", "データ出力処理（失敗）", "")

                    ' Before the flush, the response can still become a page again: headers are
                    ' dropped, the encoding returns from shift_jis to UTF-8, and the error goes to
                    ' MSG_STR. After the flush, only the failure log is written.
                    If bFlush = False Then
                        Response.ClearHeaders()
                        Response.ContentEncoding = System.Text.Encoding.UTF8
                        MSG_STR.Value = "データの出力に失敗しました。" & vbCrLf & ex.Message
                        MSG_KBN.Value = "1"
                    End If

                End Try
            End If

        End If

        ' Evaluated after the ダウンロード block, which leaves 処理 empty, so one postback never both
        ' delivers an archive and starts another job.
        If 処理.Value = "出力処理" Then
            処理.Value = ""
            ' On success, 出力処理 sets 処理 to ダウンロード and fills DWNAME/DWPATH, arming delivery for the
            ' next Button3_Click.
            Call 出力処理()
        ElseIf 処理.Value = "読込処理" Then
            処理.Value = ""
            ' On failure, 処理 stays empty and MSG_STR carries the reason.
            If 読込前_処理() = True Then
                処理.Value = "読込後処理"
            End If
        ElseIf 処理.Value = "読込後処理" Then
            処理.Value = ""
            実行中.Hide()
            ' Saved before leaving, so MIENAI_SET_FIRST can restore the screen when this page is
            ' loaded again.
            MIENAI_SAVE()

            ' Parameter layout is P=I1,運用,0,種別 flag,name. For example, 運用 "1" with 種別1 checked and
            ' HNM_SV X gives HK実行中.aspx?P=I1,1,0,0,X. 運用 "2" with 種別2 uses TNAME and gives
            ' ?P=I1,2,0,1 plus that name.
            Dim sDispID As String = ""
            sDispID += "HK実行中.aspx"
            sDispID += "?P=I1" 'Import
            sDispID += "," + 運用.Value
            sDispID += ",0"

            If 種別2.Checked = True Then
                sDispID += ",1"
            Else
                sDispID += ",0"

            End If

            If 運用.Value = "1" Then
                sDispID += "," + HNM_SV.Value
            Else
                sDispID += "," + TNAME.Text

            End If

            ' 運用 "2" logs the read under 全保険者; any other value logs it under the saved insurer
            ' name.
            If 運用.Value = "2" Then
                cm.Log_Put(userid.Value, 年度_SV.Value, 年度_SV.Value, "全保険者", "変更申請", "読込処理", "")
            Else
                cm.Log_Put(userid.Value, 年度_SV.Value, 年度_SV.Value, HNM_SV.Value, "変更申請", "読込処理", "")
            End If

            ' endResponse True ends the request here, so nothing after the redirect runs.
            Response.Redirect(sDispID, True)
        Else
            処理.Value = ""
        End If


    End Sub
    ''' <summary>
    ''' Acts on the YES処理 value set before YesNo was shown. 読込選択 saves the screen and transfers to
    ''' NET読選H.aspx; 出力処理 is promoted into 処理 for Button3_Click. YES処理 is emptied on every path, so
    ''' the choice cannot be replayed.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        If YES処理.Value = "読込選択" Then
            YES処理.Value = ""

            'パラ情報保存
            MIENAI_SAVE()

            '画面遷移
            Server.Transfer("NET読選H.aspx")
        End If

        If YES処理.Value = "出力処理" Then
            YES処理.Value = ""
            処理.Value = "出力処理"
        End If

        YES処理.Value = ""
    End Sub
    ''' <summary>
    ''' Counterpart of Button4_Click. For 読込選択, the uploads saved by the check functions are deleted
    ''' and 変FMENU1_FILE is dropped, the same cleanup Page_Load performs. YES処理 is cleared in every
    ''' case.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        If YES処理.Value = "読込選択" Then

            'アップロード済みファイルを削除
            If Session("変FMENU1_FILE") IsNot Nothing Then
                ky.UPFILE = CType(Session("変FMENU1_FILE"), cls共有.tag_FILE())
                If ky.UPFILE IsNot Nothing Then
                    For i As Integer = 0 To ky.UPFILE.Length - 1
                        If File.Exists(ky.UPFILE(i).PATH & "\" & ky.UPFILE(i).FNAME) Then
                            File.Delete(ky.UPFILE(i).PATH & "\" & ky.UPFILE(i).FNAME)
                        End If
                    Next
                End If
                Session.Remove("変FMENU1_FILE")
            End If
        End If

        YES処理.Value = ""
    End Sub
    '----------------------------------------------------------------------------------
    '   作業フォルダ配下のパスか確認
    '----------------------------------------------------------------------------------
    Public Shared Function IsUnderWorkPath(ByVal target As String) As Boolean
        ' Resolves both paths with Path.GetFullPath, which collapses ".." segments, and appends
        ' "\" to the base so a sibling folder sharing the prefix is rejected. With WorkPath C:\w,
        ' C:\w\OUT_1\a.lzh passes; C:\w\..\x.lzh resolves to C:\x.lzh and fails; C:\wx\a.lzh fails
        ' on the separator. An empty target makes GetFullPath throw, and both callers catch that.
        Dim basePath As String = Path.GetFullPath(System.Configuration.ConfigurationManager.AppSettings("WorkPath") & "\")
        Dim fullPath As String = Path.GetFullPath(target)
        ' Case is ignored, so C:\W\a and c:\w\a are treated alike.
        Return fullPath.StartsWith(basePath, StringComparison.OrdinalIgnoreCase)
    End Function

    '----------------------------------------------------------------------------------
    '   出力処理
    '----------------------------------------------------------------------------------
    Private Function 出力処理() As Boolean
        ' Writes all output files into a new timestamped folder under WorkPath, archives them, and
        ' on success sets DWNAME, DWPATH and 処理 = ダウンロード for Button3_Click. It opens FD with the
        ' session DSN (default kokuho), resets HENCNT, writes HNK0010, then the 出力市町村 and 出力組合
        ' sets. A HENCNT still 0 afterwards ends with a no-data message and no archive. Failures
        ' are reported through MSG_STR, and FD is closed in Finally.
        Dim sv_nendo As String = ""
        Dim sv_tcd As String = ""
        Dim sv_hcd As String = ""
        Dim FD As New FPDCLASShH30
        Dim flgOpen_FD As Boolean = False

        Dim flgFInsert_FD As Boolean = False

        出力処理 = False

        '指定項目取得
        sv_nendo = 年度_SV.Value
        ' Val, then pad: TCD_SV "7" becomes "07" and HCD_SV "45" becomes "045". These padded texts
        ' go into the folder name, the archive name and every writer call.
        sv_tcd = Val(TCD_SV.Value).ToString("00")
        sv_hcd = Val(HCD_SV.Value).ToString("000")

        Dim WorkPath As String = System.Configuration.ConfigurationManager.AppSettings("WorkPath")
        ' The folder name looks like OUT_07045_, then yyyyMMdd, _, HHmmss and three millisecond
        ' digits. This keeps separate runs for the same TCD/HCD apart unless they start within the
        ' same millisecond.
        Dim gGenpyoPath As String = "OUT_" & sv_tcd & sv_hcd & "_" & System.DateTime.Now.ToString("yyyyMMdd") & "_" & System.DateTime.Now.ToString("HHmmss") & System.DateTime.Now.Millisecond.ToString("000")
        Try

            Dim DSN As String = "kokuho"
            ' A DSN kept in session overrides the default "kokuho"; 読込前_処理 uses the same rule.
            If Session("DSN") IsNot Nothing Then DSN = CType(Session("DSN"), String)
            FD.Open(DSN)
            flgOpen_FD = True

            'ﾊﾟｽ作成
            System.IO.Directory.CreateDirectory(WorkPath & "\" & gGenpyoPath)

            ' Reset before any writer runs. The check after 出力組合 reads it, so this must stay ahead
            ' of the DHOY0100 call.
            FD.HENCNT = 0 '件数初期化

            '市町村の出力
            '-----------------
            Try
                ' HNK0010 gets its own Try, so a failure here reaches the user as a retry message
                ' with the original as InnerException. 読込前_処理 later rejects any merged input that
                ' lacks this file.
                FD.DHOY0100(sv_nendo, sv_nendo, WorkPath & "\" & gGenpyoPath & "\HNK0010", sv_tcd, sv_hcd)
            Catch ex As Exception
                Throw New Exception("データの出力に失敗しました。 再度、やり直して下さい。", ex)
            End Try


            FD.WORK_SET("0") '☆WORKへのセット区分　0:計算用データ作成時 9:画面表示用のデータ作成時
            'すべての帳票データを作成するメソッドを実行する(市町村)
            '-----------------------------------------------------
            出力市町村(FD, sv_nendo, sv_tcd, sv_hcd, WorkPath & "\" & gGenpyoPath)

            'すべての帳票データを作成するメソッドを実行する(健保組合)
            '-----------------------------------------------------
            出力組合(FD, sv_nendo, sv_tcd, sv_hcd, WorkPath & "\" & gGenpyoPath)

            ' With a zero count, no archive is built and DWNAME, DWPATH and 処理 are not set.
            If FD.HENCNT = 0 Then
                MSG_STR.Value = "出力対象のデータが有りませんでした。"
                MSG_KBN.Value = "1"
                Return False
            End If


            ' The archive name is dh, the 2-digit TCD, the 3-digit HCD, the 4-digit year and .lzh.
            ' For TCD 7 and HCD 45 that is dh07045 plus year plus .lzh: 2+2+3+4+4 = 15 characters,
            ' the shape 市町村読込チェック and 報告ボタン_Click accept. Integer.Parse works on sv_tcd/sv_hcd
            ' because they came from ToString above; Date.Parse needs 年度_SV to hold a date.
            Dim WW_genpyouhozonfolder As String = "dh" & Integer.Parse(sv_tcd).ToString("00") & Integer.Parse(sv_hcd).ToString("000") & Date.Parse(sv_nendo).ToString("yyyy") & ".lzh"

            'aは圧縮
            Dim lzhKouhyou1 As String = """" & "a" & """"

            '-r1：フォルダーストレージ方式
            '-jp0：オリジナルパス保存
            '-c1：コメント保存しない
            Dim lzhKouhyou2 As String = """" & "-r1 -jp0 -c1 -m1 -n1" & """"
            ' Each argument is wrapped in double quotes, so paths containing spaces stay single
            ' arguments. The archive is written inside the same folder whose *.* forms the file
            ' list.
            Dim lzhKouhyou3 As String = """" & WorkPath & "\" & gGenpyoPath & "\" & WW_genpyouhozonfolder & """"
            Dim lzhKouhyou4 As String = ""

            lzhKouhyou4 = """" & WorkPath & "\" & gGenpyoPath & "\*.*" & """"

            ' The archiver is started from the bin folder under the path MapPath("./") returns for
            ' this page, with the a command and the switches above. WaitForExit blocks this
            ' request until it finishes, and its exit code is the only result read.
            Dim lhaPS As Process = System.Diagnostics.Process.Start(System.Web.HttpContext.Current.Server.MapPath("./") + "/bin/LHA32.EXE", lzhKouhyou1 & " " & lzhKouhyou2 & " " & lzhKouhyou3 & " " & lzhKouhyou4)
            lhaPS.WaitForExit()

            Dim ReturnCode As Long = lhaPS.ExitCode
            lhaPS.Dispose()

            ' Any non-zero code aborts with the mapped message. DWPATH is set only after a zero
            ' code, so Button3_Click never offers an archive from a failed run.
            If ReturnCode <> 0 Then
                MSG_STR.Value = "ファイルの圧縮に失敗しました。ERR:" & ErrorMessage_Unlha32(ReturnCode)
                MSG_KBN.Value = "1"
                Return False
            End If

            ' DWNAME holds only the archive name, used as the download name and the copy target
            ' name. DWPATH holds the full server path, which IsUnderWorkPath must accept.
            DWNAME.Value = WW_genpyouhozonfolder
            DWPATH.Value = WorkPath & "\" & gGenpyoPath & "\" & WW_genpyouhozonfolder
            処理.Value = "ダウンロード"

            cm.Log_Put(userid.Value, sv_nendo, sv_nendo, HNAME.Text, "変更申請", "データ出力処理（正常終了）", "")


        Catch ex As System.Threading.ThreadAbortException

        Catch ex As Exception

            ' Reached for failures in FD.Open, folder creation, any writer or Process.Start; the
            ' ThreadAbortException caught just above ends without a log or message. The message
            ' shown is the exception's own, which for writer failures carries the 出力市町村 or 出力組合
            ' prefix.
            cm.Log_Put(userid.Value, sv_nendo, sv_nendo, HNAME.Text, "変更申請", "データ出力処理（失敗）", "")

            If flgFInsert_FD = True Then
                flgFInsert_FD = False
                FD.dbj.RollbackTransaction()
            End If
            MSG_STR.Value = ex.Message
            MSG_KBN.Value = "1"
            Return False

        Finally

            ' FD is closed only if Open succeeded, on success and failure alike.
            If flgOpen_FD = True Then FD.Close()

        End Try

    End Function
    '----------------------------------------------------------------------------------
    '   チェック処理
    '----------------------------------------------------------------------------------
    Private Function 市町村読込チェック() As Boolean

        ' Validates the FileUp市 name and saves the upload into WorkPath under a new unique name.
        ' The file is recorded as the single entry of ky.UPFILE in session 変FMENU1_FILE, and YES処理
        ' is armed with 読込選択. For 運用 "1", 読込前_処理 later reads that entry's FNAME from WorkPath.
        Dim sv_nendo As String = ""
        Dim i As Integer = -1


        '指定項目取得
        sv_nendo = 年度_SV.Value

        ' Starts a one-element array; the save step below grows it to index 0, so the result still
        ' has exactly one entry.
        ky.UPFILE = New cls共有.tag_FILE(0) {}
        ky.UPFILE(0).Initialize()

        ' The checks run in an order that keeps each Substring in range: the under-4 test comes
        ' before the extension test, and the length-15 test before Substring(2, 9). A valid name
        ' is dh, nine digits (TCD 2, HCD 3, year 4) and .lzh or .zip, e.g. dh07045 plus four year
        ' digits plus .lzh = 15 characters. The extension and dh tests ignore case.
        If FileUp市.FileName.Length = 0 Then
            MSG_STR.Value = "入力ファイルを選択して下さい。"
            MSG_KBN.Value = "1"
            Return False
        ElseIf FileUp市.FileName.Length < 4 Then
            MSG_STR.Value = "正しい入力ファイルを選択して下さい。"
            MSG_KBN.Value = "1"
            Return False
        ElseIf (FileUp市.FileName.Substring(FileUp市.FileName.Length - 4, 4).ToLower = ".lzh" Or FileUp市.FileName.Substring(FileUp市.FileName.Length - 4, 4).ToLower = ".zip") = False Then
            MSG_STR.Value = "圧縮ファイルを選択して下さい。"
            MSG_KBN.Value = "1"
            Return False
        ElseIf FileUp市.FileName.Substring(0, 2).ToLower <> "dh" Then
            MSG_STR.Value = "正しいファイルを選択して下さい。"
            MSG_KBN.Value = "1"
            Return False
        ElseIf FileUp市.FileName.Length <> 15 Then
            MSG_STR.Value = "正しい入力ファイルを選択して下さい。"
            MSG_KBN.Value = "1"
            Return False
        ElseIf IsNumeric(FileUp市.FileName.Substring(2, 9)) = False Then
            MSG_STR.Value = "正しい入力ファイルを選択して下さい。"
            MSG_KBN.Value = "1"
            Return False
        End If

        Dim WW_TCD As String = ""
        Dim WW_HCD As String = ""

        ' Characters 2–3 and 4–6 give the TCD and HCD used in the stored name, e.g. 07 and 045.
        ' They are not compared with TCD_SV or HCD_SV here.
        WW_TCD = FileUp市.FileName.Substring(2, 2)
        WW_HCD = FileUp市.FileName.Substring(4, 3)

        Dim gUpPath As String = System.Configuration.ConfigurationManager.AppSettings("WorkPath")
        ' The stored name is DATA_, TCD, HCD, _, a timestamp and up.zip or up.lzh. The extension
        ' that 読込前_処理 tests still reflects the upload, while the client's own name is kept only in
        ' MOTO.
        Dim LzhFileName As String = "DATA_" & WW_TCD & WW_HCD & "_" & System.DateTime.Now.ToString("yyyyMMdd") & "_" & System.DateTime.Now.ToString("HHmmss") & System.DateTime.Now.Millisecond.ToString("000")
        If FileUp市.FileName.Substring(FileUp市.FileName.Length - 4, 4).ToLower.Equals(".zip") Then
            LzhFileName = LzhFileName & "up.zip"
        Else
            LzhFileName = LzhFileName & "up.lzh"
        End If

        'lhaファイル　をサーバに保存
        Try
            ' A failed save returns False with a generic message and leaves 変FMENU1_FILE
            ' unchanged.
            FileUp市.PostedFile.SaveAs(gUpPath & "\" & LzhFileName)

            ' i goes from -1 to 0, so ReDim Preserve keeps the single element created above.
            i = i + 1
            ReDim Preserve ky.UPFILE(i)
            ky.UPFILE(i).Initialize()
            ky.UPFILE(i).PATH = gUpPath
            ky.UPFILE(i).FNAME = LzhFileName
            ky.UPFILE(i).MOTO = FileUp市.FileName

            ' Always true after the increment, so the previous session entry is replaced by this
            ' one-entry array.
            If i > -1 Then
                If Session("変FMENU1_FILE") IsNot Nothing Then
                    Session.Remove("変FMENU1_FILE")
                End If

                Session.Add("変FMENU1_FILE", ky.UPFILE)
            End If


        Catch ex As Exception
            MSG_STR.Value = "サーバーへのファイルアップロードに失敗しました。"
            MSG_KBN.Value = "1"
            Return False
        End Try

        ' Button4_Click acts on this by saving the screen and transferring to NET読選H.aspx.
        YES処理.Value = "読込選択"

        Return True

    End Function
    ''' <summary>
    ''' Checks every file posted with the request, saves each under its own file name in UpPath,
    ''' lists them in 変FMENU1_FILE and arms YES処理 with 読込選択. Unlike 市町村読込チェック, nothing is renamed.
    ''' For 運用 other than "1", 読込前_処理 opens the archives named in the ﾈｯﾄﾜｰｸＦ 圧縮ファイル column under
    ''' UpPath, so uploads reach their rows by file name.
    ''' </summary>
    Private Function 県読込チェック() As Boolean

        Dim i As Integer = -1

        ky.UPFILE = New cls共有.tag_FILE(0) {}
        ky.UPFILE(0).Initialize()

        県読込チェック = False

        Dim gUpPath As String = System.Configuration.ConfigurationManager.AppSettings("UpPath")

        ' With no file chosen in FileUp県, nothing is validated or saved, and the jump to Check
        ' returns True. The dialog still opens, and 読込前_処理 works from the archives already in
        ' UpPath.
        If FileUp県.FileName.Length = 0 Then
            GoTo Check
        End If

        Try


            Dim upfilecnt As Integer
            Dim postedFile As System.Web.HttpPostedFile

            ' Request.Files holds every file input in the posted form, not only FileUp県. All of
            ' them must pass, and the first failure returns False before anything is saved.
            upfilecnt = Request.Files.Count

            For iFLIE As Integer = 0 To upfilecnt - 1
                postedFile = Request.Files(iFLIE)
                Dim WW_NAME As String = System.IO.Path.GetFileName(postedFile.FileName)

                ' The under-4 test keeps the extension Substring in range; the dh test needs only
                ' two characters.
                If WW_NAME.Length < 4 Then
                    MSG_STR.Value = "正しい入力ファイルを選択して下さい。"
                    MSG_KBN.Value = "1"
                    Return False
                ElseIf (WW_NAME.Substring(WW_NAME.Length - 4, 4).ToLower = ".lzh" Or WW_NAME.Substring(WW_NAME.Length - 4, 4).ToLower = ".zip") = False Then
                    MSG_STR.Value = "圧縮ファイルを選択して下さい。"
                    MSG_KBN.Value = "1"
                    Return False
                ElseIf WW_NAME.Substring(0, 2).ToLower <> "dh" Then
                    MSG_STR.Value = "正しいファイルを選択して下さい。"
                    MSG_KBN.Value = "1"
                    Return False
                End If

            Next

        Catch ex As Exception
            MSG_STR.Value = "サーバーへのファイルアップロードに失敗しました。"
            MSG_KBN.Value = "1"
            Return False
        End Try

        'lhaファイル　をサーバに保存
        Try
            Dim upfilecnt As Integer
            Dim postedFile As System.Web.HttpPostedFile

            'ファイル数の確認
            upfilecnt = Request.Files.Count

            For iFLIE As Integer = 0 To upfilecnt - 1
                ' Each file is saved under GetFileName of the posted name, which drops any
                ' client-side folder part sent with it.
                postedFile = Request.Files(iFLIE)

                'ファイルを保存
                postedFile.SaveAs(gUpPath & "\" & System.IO.Path.GetFileName(postedFile.FileName))


                ' The first save moves i from -1 to 0 and reuses the pre-created element. Each
                ' later save grows the array by one, so n files give entries 0 to n-1.
                i = i + 1
                ReDim Preserve ky.UPFILE(i)
                ky.UPFILE(i).Initialize()
                ky.UPFILE(i).PATH = gUpPath
                ky.UPFILE(i).FNAME = System.IO.Path.GetFileName(postedFile.FileName)


            Next

            If i > -1 Then
                If Session("変FMENU1_FILE") IsNot Nothing Then
                    Session.Remove("変FMENU1_FILE")
                End If

                Session.Add("変FMENU1_FILE", ky.UPFILE)
            End If
        Catch ex As Exception
            MSG_STR.Value = ex.Message
            MSG_KBN.Value = "1"
            Return False
        End Try

' Reached both after successful saves and directly when no file was chosen.
Check:
        YES処理.Value = "読込選択"

        Return True

    End Function

    '----------------------------------------------------------------------------------
    '   読込前処理
    '----------------------------------------------------------------------------------
    Private Function 読込前_処理() As Boolean
        ' Extracts every selected archive into a new IN_ folder under WorkPath, merging same-named
        ' files by concatenation. It checks that HNK0010's lines belong to 年度_SV and TCD_SV,
        ' records the merged file names in FILENAME and leaves a tag_FMENU1R under 変FMENU1R. The
        ' work runs in one FD transaction, committed on success and rolled back, with the folder
        ' deleted, on any exception. True arms 読込後処理; False comes with a message, except when 運用
        ' "1" has no upload in session.
        Dim FD As New FPDCLASShH30
        Dim flgOpen_FD As Boolean = False
        Dim flgFInsert_FD As Boolean = False
        Dim SQL As String = ""

        Dim dr As OdbcDataReader = Nothing
        Dim UpLoadPath As String = System.Configuration.ConfigurationManager.AppSettings("UpPath")

        Dim WorkPath As String = System.Configuration.ConfigurationManager.AppSettings("WorkPath")

        Dim sv_tcd As String
        Dim sv_hcd As String


        sv_tcd = Val(TCD_SV.Value).ToString("00")
        sv_hcd = Val(HCD_SV.Value).ToString("000")

        ' Base folder that all archives end up in; it uses the same timestamp pattern as the OUT_
        ' folder in 出力処理.
        Dim gGenpyoPath As String = "IN_" & sv_tcd & sv_hcd & "_" & System.DateTime.Now.ToString("yyyyMMdd") & "_" & System.DateTime.Now.ToString("HHmmss") & System.DateTime.Now.Millisecond.ToString("000")

        Dim Temp As String = ""
        ' Code page 932 is used for every read and write of the merged text files.
        Dim enc As Encoding = Encoding.GetEncoding(932)
        Dim FD_TXT As String = ""
        Dim FD_TXT2 As String = ""
        Dim gIN_CNT As Integer = 0
        Dim gKILLBUF() As String = Nothing      '削除用受信ファイル名
        ' ZIPCNT counts the archives that got past extraction, minus one. -1 means none so far, 0
        ' means the base folder is filled, and each later value triggers a merge.
        Dim ZIPCNT As Integer = -1

        ' Starts with one element, so the first ReDim Preserve to index 0 keeps its size. It ends
        ' holding one archive name per counted archive.
        ReDim gKILLBUF(0)

        読込前_処理 = False

        ' For 運用 "1" without an upload in session, nothing is read: no database work, no message,
        ' and the function returns False.
        If Session("変FMENU1_FILE") Is Nothing And 運用.Value = "1" Then '市町村の場合

        Else

            ' The key is consumed here, so neither Page_Load nor Button5_Click deletes these
            ' uploads afterwards; the names move on in gKILLBUF instead.
            If Session("変FMENU1_FILE") IsNot Nothing Then
                ky.UPFILE = CType(Session("変FMENU1_FILE"), cls共有.tag_FILE())
                Session.Remove("変FMENU1_FILE")
            End If

            Dim DSN As String = "kokuho"
            If Session("DSN") IsNot Nothing Then DSN = CType(Session("DSN"), String)
            FD.Open(DSN)
            flgOpen_FD = True


            ' Begun before ワーク削除 and the FILENAME rewrite, so both are committed together near the
            ' end or rolled back in the Catch.
            FD.dbj.BeginTransaction()
            flgFInsert_FD = True

            Try

                FD.ワーク削除()

                'SQL分
                SQL += "SELECT * FROM ﾈｯﾄﾜｰｸＦ"
                ' Only rows flagged 読込Ｆ = 1 for this TCD, year and DIV 'H' are processed, ordered
                ' by HCD. That order decides whose text comes first in each concatenated file. No
                ' rows is reported as 保険者を選択して下さい。.
                SQL += " WHERE TCD = " & Val(TCD_SV.Value)
                SQL += " AND HCD >= 1 AND HCD <= 887"
                SQL += " AND NENDO = '" & 年度_SV.Value.Replace("'", "''") & "'"
                SQL += " AND DIV='H'"
                SQL += " AND 読込Ｆ = 1"
                SQL += " ORDER BY HCD ASC"
                dr = CType(FD.dbj.ExecuteSql2(SQL), OdbcDataReader)

                If dr.HasRows = False Then
                    MSG_STR.Value = "保険者を選択して下さい。"
                    MSG_KBN.Value = "1"
                    Return False
                End If

                Temp = gGenpyoPath


                ' One pass per selected row. Each row's archive is extracted to Temp and, from the
                ' second counted archive on, merged into gGenpyoPath.
                Do Until dr.Read() = False '---トラッキング用データ--
                    Dim SKFILE As String = dr!圧縮ファイル.ToString()
                    Dim ZIPFILE As String = ""
                    ' For 運用 "1", every row uses the one uploaded archive from WorkPath. Otherwise
                    ' each row names its own archive in 圧縮ファイル, read from UpPath. SKFILE keeps the
                    ' row's value for the error log.
                    If 運用.Value = "1" Then
                        ZIPFILE = ky.UPFILE(0).FNAME
                        UpLoadPath = WorkPath
                    Else
                        ZIPFILE = dr!圧縮ファイル.ToString()
                    End If

                    ' Until the first archive is counted, Temp equals gGenpyoPath, so that archive
                    ' extracts straight into the base folder. Later rows pause 100 ms so the
                    ' millisecond timestamp, and with it the Temp folder name, differs from the
                    ' one just used.
                    If ZIPCNT > -1 Then
                        Threading.Thread.Sleep(100)

                        Temp = "IN_" & sv_tcd & sv_hcd & "_" & System.DateTime.Now.ToString("yyyyMMdd") & "_" & System.DateTime.Now.ToString("HHmmss") & System.DateTime.Now.Millisecond.ToString("000")

                    End If

                    If ZIPFILE.Substring(ZIPFILE.Length - 4, 4).ToLower.Equals(".lzh") Then


                        Dim lzhKouhyou1 As String = """" & "e" & """"
                        Dim lzhKouhyou2 As String = """" & "-a1 -r2 -jp0 -c1 -m1 -n1" & """"              '-a1カレントフォルダーを作成 jp0パス保持 m1 メッセージ非表示
                        Dim lzhKouhyou3 As String = """" & UpLoadPath & "\" & ZIPFILE & """"
                        Dim lzhKouhyou4 As String = """" & WorkPath & "\" & Temp & """"

                        ' Same archiver as in 出力処理, this time with the e command, extracting into
                        ' WorkPath\Temp; the request waits for it.
                        Dim lhaPS As Process = System.Diagnostics.Process.Start(System.Web.HttpContext.Current.Server.MapPath("./") + "/bin/LHA32.EXE", lzhKouhyou1 & " " & lzhKouhyou2 & " " & lzhKouhyou3 & " " & lzhKouhyou4)
                        lhaPS.WaitForExit()
                        Dim lhaRC As Integer = lhaPS.ExitCode
                        lhaPS.Dispose()

                        ' A non-zero exit skips the row without counting it: gIN_CNT rises, a log
                        ' entry names the row's archive, and ZIPCNT and Temp stay unchanged. If
                        ' the first row fails, the next one still extracts into the base folder.
                        If lhaRC <> 0 Then
                            gIN_CNT = gIN_CNT + 1
                            cm.Log_Put(userid.Value, 年度_SV.Value, 年度_SV.Value, TNAME.Text, "変更申請", "データ入力：LHA解凍エラー:" & SKFILE, "")
                            Continue Do
                        End If

                    End If

                    ' .zip archives are unpacked with ZipFile.ExtractToDirectory, reading entry
                    ' names as shift_jis. An exception here goes to the Catch and aborts the whole
                    ' read.
                    If ZIPFILE.Substring(ZIPFILE.Length - 4, 4).ToLower.Equals(".zip") Then
                        Dim strPathSrc As String = UpLoadPath & "\" & ZIPFILE
                        Dim strPathDst As String = WorkPath & "\" & Temp
                        System.IO.Compression.ZipFile.ExtractToDirectory(strPathSrc, strPathDst, System.Text.Encoding.GetEncoding("shift_jis"))
                    End If


                    ' Counted after extraction; gKILLBUF collects the archive names in the same
                    ' order.
                    ZIPCNT = ZIPCNT + 1
                    ReDim Preserve gKILLBUF(ZIPCNT)
                    gKILLBUF(ZIPCNT) = ZIPFILE
                    '二件目以降の場合　1つ目のフォルダへ結合
                    If ZIPCNT > 0 Then
                        ' Each file found anywhere under Temp is matched by name alone against the
                        ' top level of the base folder, so subfolders are flattened. Example: a
                        ' base HNK0010 with lines A and B, plus this archive's HNK0010 with C,
                        ' gives a base HNK0010 of A, B, C. A name missing from the base is copied
                        ' in, and Temp is then deleted.
                        Dim di As New System.IO.DirectoryInfo(WorkPath & "\" & Temp)

                        For Each FD_file As System.IO.FileInfo In di.EnumerateFiles("*.*", System.IO.SearchOption.AllDirectories)

                            ' For an existing file, both texts are read with code page 932. The
                            ' base file is deleted and rewritten as first text plus second text,
                            ' with nothing inserted between them.
                            If File.Exists(WorkPath & "\" & gGenpyoPath & "\" & FD_file.Name) = True Then
                                Dim objReader As System.IO.StreamReader
                                objReader = New  _
                                  System.IO.StreamReader(WorkPath & "\" & gGenpyoPath & "\" & FD_file.Name, enc)
                                FD_TXT = objReader.ReadToEnd '1つ目のファイル内容
                                objReader.Close()

                                File.Delete(WorkPath & "\" & gGenpyoPath & "\" & FD_file.Name)

                                objReader = New  _
                                  System.IO.StreamReader(WorkPath & "\" & Temp & "\" & FD_file.Name, enc)
                                FD_TXT2 = objReader.ReadToEnd '2つ目のファイル内容
                                objReader.Close()

                                ' The file was just deleted, so append mode creates it afresh and
                                ' the combined text is its whole content.
                                Dim objWriter As New  _
                                    System.IO.StreamWriter(WorkPath & "\" & gGenpyoPath & "\" & FD_file.Name, True, enc)
                                objWriter.Write(FD_TXT + FD_TXT2) '1つ目に2つ目の内容を追加
                                objWriter.Close()

                            Else
                                ' No same-named file exists yet, so the new one is copied in
                                ' unchanged.
                                File.Copy(FD_file.FullName, WorkPath & "\" & gGenpyoPath & "\" & FD_file.Name)
                            End If

                        Next

                        System.IO.Directory.Delete(WorkPath & "\" & Temp, True)
                    End If

                Loop

                ' The reader is disposed once all rows are handled, before the checks and the
                ' FILENAME statements below.
                dr.Dispose()

                'チェック
                If ZIPCNT > -1 Then
                    ' HNK0010 is the path 出力処理 passes to DHOY0100. A merged set without it is
                    ' rejected here, before anything is written to FILENAME.
                    If File.Exists(WorkPath & "\" & gGenpyoPath & "\HNK0010") = False Then
                        MSG_STR.Value = "「変更申請」のデータではありません。確認して下さい。"
                        MSG_KBN.Value = "1"
                        Return False
                    End If

                    Dim objReader As System.IO.StreamReader
                    objReader = New  _
                      System.IO.StreamReader(WorkPath & "\" & gGenpyoPath & "\HNK0010", enc)
                    FD_TXT = objReader.ReadToEnd '1つ目のファイル内容
                    objReader.Close()

                    '対象年度の読込み確認
                    Dim LINE() As String = Split(FD_TXT, vbCrLf)
                    ' Characters 2–3 of 年度_SV are the last two digits of its year. For example, a
                    ' year ending in 21 with TCD_SV "13" accepts lines beginning 2113 and rejects
                    ' lines beginning 2013 or 2114.
                    Dim sv_nendo_m As String = 年度_SV.Value.Substring(2, 2)
                    Dim cbERROR As Boolean = False


                    For ilin As Integer = 0 To LINE.Length - 1
                        ' Lines shorter than 7 characters, such as the empty piece after a final
                        ' CRLF, are skipped. Any other line, from every merged archive, must start
                        ' with the two-digit year and a TCD whose Val equals TCD_SV.
                        If LINE(ilin).Length >= 7 Then
                            If (LINE(ilin).Substring(0, 2) <> sv_nendo_m Or Not (Val(LINE(ilin).Substring(2, 2)) = CDbl(TCD_SV.Value))) Then
                                cbERROR = True
                            End If
                        End If
                    Next

                    If cbERROR = True Then
                        MSG_STR.Value = "読込みデータの「年度」又は「都道府県番号」が違います。確認して下さい。"
                        MSG_KBN.Value = "1"
                        Return False
                    End If


                    Dim di_ As New System.IO.DirectoryInfo(WorkPath & "\" & gGenpyoPath)
                    Dim FD_files As IEnumerable(Of System.IO.FileInfo) = di_.EnumerateFiles("*.*", System.IO.SearchOption.AllDirectories)

                    ' FILENAME is emptied and refilled with one row per merged file (upper-cased
                    ' name, year, TCD), inside the same transaction.
                    SQL = "DELETE FROM FILENAME"
                    FD.dbj.ExecuteSql5(SQL)

                    For Each FD_file1 As System.IO.FileInfo In FD_files
                        SQL = ""
                        SQL += "INSERT INTO FILENAME"
                        SQL += "(ファイル名"
                        SQL += ",NENDO"
                        SQL += ",TCD) VALUES("
                        SQL += "'" & FD_file1.Name.ToUpper.Replace("'", "''") & "'"
                        SQL += ",'" & 年度_SV.Value.Replace("'", "''") & "'"
                        SQL += "," & Val(TCD_SV.Value)
                        SQL += ")"
                        FD.dbj.ExecuteSql5(SQL)
                    Next

                    ' Read-commited　Readloop中にコミットした場合、 テーブル削除ができない為、ここでコミットを行う.
                    If flgFInsert_FD = True Then
                        flgFInsert_FD = False
                        FD.dbj.CommitTransaction()
                    End If

                    ' Hand-over for the next step: KILLBUF lists the source archive names, IN_CNT
                    ' the last ZIPCNT, and pPath with pFold1 the merged folder's location. It
                    ' replaces any earlier 変FMENU1R entry.
                    ky.FMENU1R.Initialize()
                    ky.FMENU1R.KILLBUF = gKILLBUF      '削除用zipファイル名
                    ' IN_CNT is zero-based: three counted archives give ZIPCNT 2, so IN_CNT is 2
                    ' and KILLBUF has indices 0 to 2.
                    ky.FMENU1R.IN_CNT = ZIPCNT
                    ky.FMENU1R.pPath = WorkPath
                    ky.FMENU1R.pFold1 = gGenpyoPath

                    If Session("変FMENU1R") IsNot Nothing Then
                        Session.Remove("変FMENU1R")
                    End If

                    Session.Add("変FMENU1R", ky.FMENU1R)

                    読込前_処理 = True

                    ' Exit Try skips the failure messages below. Finally still closes FD and hides
                    ' 実行中, and the function returns the True just assigned.
                    Exit Try
                End If

                ' Reached when no archive was counted: LHA32.EXE failures give 読込に失敗しました。,
                ' otherwise 処理を中断しました。.
                If gIN_CNT > 0 Then
                    MSG_STR.Value = "読込に失敗しました。"
                    MSG_KBN.Value = "1"
                    Return False
                End If

                MSG_STR.Value = "処理を中断しました。"
                MSG_KBN.Value = "1"
                Return False

            Catch ex As Exception
                If 運用.Value = "1" Then
                    cm.Log_Put(userid.Value, 年度_SV.Value, 年度_SV.Value, HNAME.Text, "変更申請", "データ入力処理（失敗）", "")
                Else
                    cm.Log_Put(userid.Value, 年度_SV.Value, 年度_SV.Value, TNAME.Text, "変更申請", "データ入力処理（失敗）", "")
                End If

                If flgFInsert_FD = True Then
                    flgFInsert_FD = False
                    FD.dbj.RollbackTransaction()
                End If

                ' The base IN_ folder is removed so a failed read leaves no partly merged set
                ' behind.
                If Directory.Exists(WorkPath & "\" & gGenpyoPath) Then
                    System.IO.Directory.Delete(WorkPath & "\" & gGenpyoPath, True)

                End If

                MSG_STR.Value = ex.Message
                MSG_KBN.Value = "1"
                Return False

            Finally
                ' FD is closed only if it was opened, and 実行中 is hidden on every exit from the
                ' Try, including the early returns.
                If flgOpen_FD = True Then FD.Close()
                実行中.Hide()

            End Try

        End If

    End Function

#Region "  出力市町村作成　"

    ''' <summary>
    ''' Calls the FD methods for the 市町村 side in a fixed sequence on the FD instance opened by 出力処理.
    ''' Calls given a path receive a file path HNKxxxx inside gPATH; the others take only year, TCD
    ''' and HCD. Any exception stops the remaining calls and is rethrown with the 出力市町村 prefix and
    ''' the original as InnerException. 出力処理 ignores the Boolean result and relies on that
    ''' exception.
    ''' </summary>
    Private Function 出力市町村(ByVal FD As FPDCLASShH30, ByVal NENDO As String, ByVal TCD As String, ByVal HCD As String, ByVal gPATH As String) As Boolean
        Dim WW_Flg2 As Boolean = False
        Try
            FD.DHOY0600(NENDO, NENDO, gPATH & "\HNK0060", TCD, HCD) '--3
            FD.DHOY081F01(NENDO, NENDO, TCD, HCD)
            FD.DHOY081F02(NENDO, NENDO, TCD, HCD)
            FD.DHOY081F03(NENDO, NENDO, TCD, HCD)
            FD.DHOY081F04(NENDO, NENDO, TCD, HCD)
            FD.DHOY081F05(NENDO, NENDO, TCD, HCD)
            FD.DHOY081F06(NENDO, NENDO, TCD, HCD)
            FD.DHOY081F07(NENDO, NENDO, TCD, HCD)
            FD.DHOY081F08(NENDO, NENDO, TCD, HCD)
            FD.DHOY081F09(NENDO, NENDO, TCD, HCD)
            FD.DHOY081F10(NENDO, NENDO, TCD, HCD)
            FD.DHOY081F11(NENDO, NENDO, TCD, HCD)
            FD.DHOY081F12(NENDO, NENDO, TCD, HCD)
            FD.DHOY081F13(NENDO, NENDO, TCD, HCD)
            FD.DHOY081F14(NENDO, NENDO, gPATH & "\HNK0814", TCD, HCD)
            FD.DHOY081FZ01(NENDO, NENDO, TCD, HCD)
            FD.DHOY081FZ02(NENDO, NENDO, TCD, HCD)
            FD.DHOY081FZ03(NENDO, NENDO, TCD, HCD)
            FD.DHOY081FZ04(NENDO, NENDO, TCD, HCD)
            FD.DHOY081FZ05(NENDO, NENDO, TCD, HCD)
            FD.DHOY081FZ06(NENDO, NENDO, TCD, HCD)
            FD.DHOY081FZ07(NENDO, NENDO, TCD, HCD)
            FD.DHOY081FZ08(NENDO, NENDO, TCD, HCD)
            FD.DHOY081FZ09(NENDO, NENDO, TCD, HCD)
            FD.DHOY081FZ10(NENDO, NENDO, TCD, HCD)
            FD.DHOY081FZ11(NENDO, NENDO, TCD, HCD)
            FD.DHOY081FZ12(NENDO, NENDO, TCD, HCD)
            FD.DHOY081FZ14(NENDO, NENDO, gPATH & "\HNK0815", TCD, HCD)
            FD.DHOY0801(NENDO, NENDO, gPATH & "\HNK0810", TCD, HCD) '--5
            FD.DHOY082F01(NENDO, NENDO, TCD, HCD)
            FD.DHOY082F02(NENDO, NENDO, TCD, HCD)
            FD.DHOY082F03(NENDO, NENDO, TCD, HCD)
            FD.DHOY082F04(NENDO, NENDO, TCD, HCD)
            FD.DHOY082F05(NENDO, NENDO, TCD, HCD)
            FD.DHOY082F06(NENDO, NENDO, TCD, HCD)
            FD.DHOY082F07(NENDO, NENDO, TCD, HCD)
            FD.DHOY082F08(NENDO, NENDO, TCD, HCD)
            FD.DHOY082F09(NENDO, NENDO, TCD, HCD)
            FD.DHOY082F10(NENDO, NENDO, TCD, HCD)
            FD.DHOY082F11(NENDO, NENDO, TCD, HCD)
            FD.DHOY082F12(NENDO, NENDO, TCD, HCD)
            FD.DHOY082F13(NENDO, NENDO, gPATH & "\HNK0824", TCD, HCD)
            FD.DHOY082FZ01(NENDO, NENDO, TCD, HCD)
            FD.DHOY082FZ02(NENDO, NENDO, TCD, HCD)
            FD.DHOY082FZ03(NENDO, NENDO, TCD, HCD)
            FD.DHOY082FZ04(NENDO, NENDO, TCD, HCD)
            FD.DHOY082FZ05(NENDO, NENDO, TCD, HCD)
            FD.DHOY082FZ06(NENDO, NENDO, TCD, HCD)
            FD.DHOY082FZ07(NENDO, NENDO, TCD, HCD)
            FD.DHOY082FZ08(NENDO, NENDO, TCD, HCD)
            FD.DHOY082FZ09(NENDO, NENDO, TCD, HCD)
            FD.DHOY082FZ10(NENDO, NENDO, TCD, HCD)
            FD.DHOY082FZ11(NENDO, NENDO, TCD, HCD)
            FD.DHOY082FZ12(NENDO, NENDO, TCD, HCD)
            FD.DHOY082FZ13(NENDO, NENDO, TCD, HCD)
            FD.DHOY082FZ14(NENDO, NENDO, gPATH & "\HNK0825", TCD, HCD)
            FD.DHOY0802(NENDO, NENDO, gPATH & "\HNK0820", TCD, HCD) '--7
            FD.DHOY083F01(NENDO, NENDO, TCD, HCD)
            FD.DHOY083F02(NENDO, NENDO, TCD, HCD)
            FD.DHOY083F03(NENDO, NENDO, TCD, HCD)
            FD.DHOY083F04(NENDO, NENDO, TCD, HCD)
            FD.DHOY083F05(NENDO, NENDO, TCD, HCD)
            FD.DHOY083F06(NENDO, NENDO, TCD, HCD)
            FD.DHOY083F07(NENDO, NENDO, TCD, HCD)
            FD.DHOY083F08(NENDO, NENDO, TCD, HCD)
            FD.DHOY083F09(NENDO, NENDO, TCD, HCD)
            FD.DHOY083F10(NENDO, NENDO, gPATH & "\HNK0834", TCD, HCD)
            FD.DHOY0803(NENDO, NENDO, gPATH & "\HNK0830", TCD, HCD) '--8
            FD.DHOY084F01(NENDO, NENDO, TCD, HCD)
            FD.DHOY084F02(NENDO, NENDO, TCD, HCD)
            FD.DHOY084F03(NENDO, NENDO, TCD, HCD)
            FD.DHOY084F04(NENDO, NENDO, TCD, HCD)
            FD.DHOY084F05(NENDO, NENDO, TCD, HCD)
            FD.DHOY084F06(NENDO, NENDO, TCD, HCD)
            FD.DHOY084F07(NENDO, NENDO, TCD, HCD)
            FD.DHOY084F08(NENDO, NENDO, TCD, HCD)
            FD.DHOY084F09(NENDO, NENDO, TCD, HCD)
            FD.DHOY084F10(NENDO, NENDO, gPATH & "\HNK0844", TCD, HCD)
            FD.DHOY0804(NENDO, NENDO, gPATH & "\HNK0840", TCD, HCD) '--9
            FD.DHOY07A01(NENDO, NENDO, TCD, HCD)
            FD.DHOY07A02(NENDO, NENDO, TCD, HCD)
            FD.DHOY07A03(NENDO, NENDO, TCD, HCD)
            FD.DHOY07A04(NENDO, NENDO, TCD, HCD)
            FD.DHOY07A05(NENDO, NENDO, TCD, HCD)
            FD.DHOY07A06(NENDO, NENDO, TCD, HCD)
            FD.DHOY07A07(NENDO, NENDO, TCD, HCD)
            FD.DHOY07A08(NENDO, NENDO, TCD, HCD)
            FD.DHOY07A09(NENDO, NENDO, TCD, HCD)
            FD.DHOY07A10(NENDO, NENDO, TCD, HCD)
            FD.DHOY07A11(NENDO, NENDO, gPATH & "\HNK070A", TCD, HCD)
            FD.DHOY07AZ01(NENDO, NENDO, TCD, HCD)
            FD.DHOY07AZ02(NENDO, NENDO, TCD, HCD)
            FD.DHOY07AZ03(NENDO, NENDO, TCD, HCD)
            FD.DHOY07AZ04(NENDO, NENDO, TCD, HCD)
            FD.DHOY07AZ05(NENDO, NENDO, TCD, HCD)
            FD.DHOY07AZ06(NENDO, NENDO, TCD, HCD)
            FD.DHOY07AZ07(NENDO, NENDO, gPATH & "\HNK071A", TCD, HCD)
            FD.DHOY07B(NENDO, NENDO, gPATH & "\HNK070B", TCD, HCD) '--10
            FD.DHOY1000(NENDO, NENDO, gPATH & "\HNK0100", TCD, HCD) '--11
            FD.DHOY1100(NENDO, NENDO, gPATH & "\HNK0110", TCD, HCD) '--12

            WW_Flg2 = True
        Catch ex As Exception
            Throw New Exception("出力市町村 " & ex.Message, ex)
        End Try

        Return WW_Flg2
    End Function

#End Region

#Region "  出力組合作成　"

    ''' <summary>
    ''' Same pattern as 出力市町村 for the 組合 side, run after it into the same folder, with the 出力組合
    ''' prefix on rethrow. None of the paths it passes repeats one passed by 出力市町村, or the HNK0010
    ''' of 出力処理.
    ''' </summary>
    Private Function 出力組合(ByVal FD As FPDCLASShH30, ByVal NENDO As String, ByVal TCD As String, ByVal HCD As String, ByVal gPATH As String) As Boolean
        Dim WW_Flg2 As Boolean = False
        Try
            FD.DHOY0200(NENDO, NENDO, gPATH & "\HNK0020", TCD, HCD)
            FD.DHOY0400(NENDO, NENDO, gPATH & "\HNK0040", TCD, HCD)
            FD.DHOY0500(NENDO, NENDO, gPATH & "\HNK0050", TCD, HCD)
            FD.DHOY0610(NENDO, NENDO, gPATH & "\HNK0061", TCD, HCD)
            FD.DHOY0620(NENDO, NENDO, gPATH & "\HNK0062", TCD, HCD)
            FD.DHOY091F1(NENDO, NENDO, TCD, HCD)
            FD.DHOY091F2(NENDO, NENDO, TCD, HCD)
            FD.DHOY091F3(NENDO, NENDO, TCD, HCD)
            FD.DHOY091F4(NENDO, NENDO, TCD, HCD)
            FD.DHOY091F5(NENDO, NENDO, TCD, HCD)
            FD.DHOY091F6(NENDO, NENDO, TCD, HCD)
            FD.DHOY091F7(NENDO, NENDO, TCD, HCD)
            FD.DHOY091F8(NENDO, NENDO, TCD, HCD)
            FD.DHOY091F9(NENDO, NENDO, TCD, HCD)
            FD.DHOY091F10(NENDO, NENDO, gPATH & "\HNK0914", TCD, HCD)
            FD.DHOY0901(NENDO, NENDO, gPATH & "\HNK0910", TCD, HCD)
            FD.DHOY092F1(NENDO, NENDO, TCD, HCD)
            FD.DHOY092F2(NENDO, NENDO, TCD, HCD)
            FD.DHOY092F3(NENDO, NENDO, TCD, HCD)
            FD.DHOY092F4(NENDO, NENDO, TCD, HCD)
            FD.DHOY092F5(NENDO, NENDO, TCD, HCD)
            FD.DHOY092F6(NENDO, NENDO, TCD, HCD)
            FD.DHOY092F7(NENDO, NENDO, TCD, HCD)
            FD.DHOY092F8(NENDO, NENDO, TCD, HCD)
            FD.DHOY092F9(NENDO, NENDO, gPATH & "\HNK0924", TCD, HCD)
            FD.DHOY092FZ1(NENDO, NENDO, TCD, HCD)
            FD.DHOY092FZ2(NENDO, NENDO, TCD, HCD)
            FD.DHOY092FZ3(NENDO, NENDO, TCD, HCD)
            FD.DHOY092FZ4(NENDO, NENDO, TCD, HCD)
            FD.DHOY092FZ5(NENDO, NENDO, TCD, HCD)
            FD.DHOY092FZ6(NENDO, NENDO, TCD, HCD)
            FD.DHOY092FZ7(NENDO, NENDO, TCD, HCD)
            FD.DHOY092FZ8(NENDO, NENDO, TCD, HCD)
            FD.DHOY092FZ9(NENDO, NENDO, TCD, HCD)
            FD.DHOY092FZ10(NENDO, NENDO, gPATH & "\HNK0925", TCD, HCD)
            FD.DHOY0902(NENDO, NENDO, gPATH & "\HNK0920", TCD, HCD)
            FD.DHOY093F1(NENDO, NENDO, TCD, HCD)
            FD.DHOY093F2(NENDO, NENDO, TCD, HCD)
            FD.DHOY093F3(NENDO, NENDO, TCD, HCD)
            FD.DHOY093F4(NENDO, NENDO, TCD, HCD)
            FD.DHOY093F5(NENDO, NENDO, TCD, HCD)
            FD.DHOY093F6(NENDO, NENDO, TCD, HCD)
            FD.DHOY093F7(NENDO, NENDO, TCD, HCD)
            FD.DHOY093F9(NENDO, NENDO, gPATH & "\HNK0934", TCD, HCD)
            FD.DHOY0903(NENDO, NENDO, gPATH & "\HNK0930", TCD, HCD)
            FD.DHOY094F1(NENDO, NENDO, TCD, HCD)
            FD.DHOY094F2(NENDO, NENDO, TCD, HCD)
            FD.DHOY094F3(NENDO, NENDO, TCD, HCD)
            FD.DHOY094F4(NENDO, NENDO, TCD, HCD)
            FD.DHOY094F5(NENDO, NENDO, TCD, HCD)
            FD.DHOY094F6(NENDO, NENDO, TCD, HCD)
            FD.DHOY094F7(NENDO, NENDO, TCD, HCD)
            FD.DHOY094F9(NENDO, NENDO, gPATH & "\HNK0944", TCD, HCD)
            FD.DHOY0904(NENDO, NENDO, gPATH & "\HNK0940", TCD, HCD)
            FD.DHOY07101(NENDO, NENDO, TCD, HCD)
            FD.DHOY07102(NENDO, NENDO, TCD, HCD)
            FD.DHOY07103(NENDO, NENDO, TCD, HCD)
            FD.DHOY07104(NENDO, NENDO, TCD, HCD)
            FD.DHOY07105(NENDO, NENDO, TCD, HCD)
            FD.DHOY07106(NENDO, NENDO, gPATH & "\HNK0710", TCD, HCD)
            FD.DHOY071Z(NENDO, NENDO, gPATH & "\HNK0711", TCD, HCD)
            FD.DHOY07201(NENDO, NENDO, TCD, HCD)
            FD.DHOY07202(NENDO, NENDO, TCD, HCD)
            FD.DHOY07203(NENDO, NENDO, TCD, HCD)
            FD.DHOY07204(NENDO, NENDO, TCD, HCD)
            FD.DHOY07205(NENDO, NENDO, TCD, HCD)
            FD.DHOY07206(NENDO, NENDO, gPATH & "\HNK0720", TCD, HCD)
            FD.DHOY072Z(NENDO, NENDO, gPATH & "\HNK0721", TCD, HCD)
            FD.DHOY07301(NENDO, NENDO, TCD, HCD)
            FD.DHOY07302(NENDO, NENDO, TCD, HCD)
            FD.DHOY07303(NENDO, NENDO, TCD, HCD)
            FD.DHOY07304(NENDO, NENDO, TCD, HCD)
            FD.DHOY07305(NENDO, NENDO, TCD, HCD)
            FD.DHOY07306(NENDO, NENDO, TCD, HCD)
            FD.DHOY07307(NENDO, NENDO, TCD, HCD)
            FD.DHOY07308(NENDO, NENDO, TCD, HCD)
            FD.DHOY07309(NENDO, NENDO, gPATH & "\HNK0730", TCD, HCD)
            FD.DHOY073Z01(NENDO, NENDO, TCD, HCD)
            FD.DHOY073Z02(NENDO, NENDO, TCD, HCD)
            FD.DHOY073Z03(NENDO, NENDO, gPATH & "\HNK0731", TCD, HCD)
            FD.DHOY074(NENDO, NENDO, gPATH & "\HNK0740", TCD, HCD)
            FD.DHOY1010(NENDO, NENDO, gPATH & "\HNK0101", TCD, HCD)
            FD.DHOY1020(NENDO, NENDO, gPATH & "\HNK0102", TCD, HCD)
            FD.DHOY1200(NENDO, NENDO, gPATH & "\HNK0120", TCD, HCD)
            FD.DHOY012(NENDO, NENDO, gPATH & "\HNK0012", TCD, HCD)
            FD.DHOK034(NENDO, NENDO, gPATH & "\HNK0000", TCD, HCD)
            FD.DHOK034B(NENDO, NENDO, gPATH & "\HNK0990", TCD, HCD)
            FD.DHOK035(NENDO, NENDO, gPATH & "\HNK0002", TCD, HCD)
            FD.DHOK035B(NENDO, NENDO, gPATH & "\HNK0992", TCD, HCD)
            FD.DHOK2000(NENDO, NENDO, gPATH & "\HNK2000", TCD, HCD)
            FD.DHOK2211(NENDO, NENDO, TCD, HCD)
            FD.DHOK2212(NENDO, NENDO, TCD, HCD)
            FD.DHOK2213(NENDO, NENDO, TCD, HCD)
            FD.DHOK2215(NENDO, NENDO, gPATH & "\HNK2201", TCD, HCD)
            FD.DHOK2221(NENDO, NENDO, TCD, HCD)
            FD.DHOK2222(NENDO, NENDO, TCD, HCD)
            FD.DHOK2225(NENDO, NENDO, gPATH & "\HNK2202", TCD, HCD)
            FD.DHOK2231(NENDO, NENDO, TCD, HCD)
            FD.DHOK2232(NENDO, NENDO, TCD, HCD)
            FD.DHOK2235(NENDO, NENDO, gPATH & "\HNK2203", TCD, HCD)

            WW_Flg2 = True
        Catch ex As Exception
            Throw New Exception("出力組合 " & ex.Message, ex)
        End Try

        Return WW_Flg2
    End Function

#End Region

    ''' <summary>
    ''' Report step for 運用 "1" using an existing dh archive chosen in FileUp市. The name is checked
    ''' against TCD_SV/HCD_SV and 状況F, and the file is saved under its own name in UpPath. It then
    ''' makes the same two ClsHan calls and success log as Button3_Click's copy path.
    ''' </summary>
    Protected Sub 報告ボタン_Click(sender As Object, e As EventArgs) Handles 報告ボタン.Click


        ' The length-15 test comes before every Substring, which keeps them in range; unlike
        ' 市町村読込チェック, only .lzh is accepted here.
        If FileUp市.FileName.Length = 0 Then
            MSG_STR.Value = "報告ファイルを選択して下さい。"
            MSG_KBN.Value = "1"
            Exit Sub
        ElseIf FileUp市.FileName.Length <> 15 Then
            MSG_STR.Value = "正しい入力ファイルを選択して下さい。"
            MSG_KBN.Value = "1"
            Exit Sub
        ElseIf FileUp市.FileName.Substring(FileUp市.FileName.Length - 4, 4).ToLower <> ".lzh" Then
            MSG_STR.Value = "正しい報告ファイルを選択して下さい。"
            MSG_KBN.Value = "1"
            Exit Sub
        ElseIf FileUp市.FileName.Substring(0, 2).ToLower <> "dh" Then
            MSG_STR.Value = "正しい報告ファイルを選択して下さい。"
            MSG_KBN.Value = "1"
            Exit Sub
        ElseIf IsNumeric(FileUp市.FileName.Substring(2, 9)) = False Then
            MSG_STR.Value = "正しい報告ファイルを選択して下さい。"
            MSG_KBN.Value = "1"
            Exit Sub
        End If

        Dim WW_FileName As String = FileUp市.FileName
        ' Fields are sliced from a name like dh07045 plus year plus .lzh: TCD "07" from index 2,
        ' HCD "045" from index 4, and the four digits from index 7 plus /01/01 as the year.
        Dim WW_NENDO As String = WW_FileName.Substring(7, 4) & "/01/01"
        Dim WW_TCD As String = WW_FileName.Substring(2, 2)
        Dim WW_HCD As String = WW_FileName.Substring(4, 3)

        ' Compared through Val, so "07" equals TCD_SV "7" and "045" equals HCD_SV "45"; a file for
        ' another TCD or HCD is refused. The completeness lookup after this uses the year from the
        ' file name, not 年度_SV.
        If Val(WW_TCD) <> Val(TCD_SV.Value) OrElse Val(WW_HCD) <> Val(HCD_SV.Value) Then
            MSG_STR.Value = "正しい報告ファイルを選択して下さい。"
            MSG_KBN.Value = "1"
            Exit Sub
        End If

        '変更申請が完了していない場合の処理
        If cm.Refer("状況F", "ﾌﾛｯﾋﾟｨF", "NENDO=" & "'" & WW_NENDO & "' AND TCD=" & Val(WW_TCD) & " AND HCD=" & Val(WW_HCD) & " AND DIV='H'", "") = "0" Then
            MSG_STR.Value = "処理対象年度「変更申請」が完成されていません。" & vbCrLf & vbCrLf & "「処理進行状況」を確認して下さい。"
            MSG_KBN.Value = "1"
            Exit Sub
        End If

        Dim gUpPath As String = System.Configuration.ConfigurationManager.AppSettings("UpPath")
        Dim LzhFileName As String = ""


        'lhaファイル　をサーバーに保存
        Try
            ' The file keeps its uploaded name, joined to UpPath with a forward slash, which the
            ' file APIs accept as a separator.
            LzhFileName = "/" & FileUp市.FileName
            FileUp市.PostedFile.SaveAs(gUpPath & LzhFileName)

            Dim BD As New ClsHan
            ' The ClsHan calls and the log use 年度_SV, not the year taken from the file name.
            Dim SV_NENDO As String = 年度_SV.Value
            Dim sv_tcd As Integer = Val(TCD_SV.Value)
            Dim sv_hcd As Integer = Val(HCD_SV.Value)


            '連携したことで更新
            BD.HSFD1(CDate(SV_NENDO), sv_tcd, sv_hcd)

            '連携したことで更新
            BD.HTFD1(CDate(SV_NENDO), sv_tcd, sv_hcd)

            '履歴情報の書き込み
            cm.Log_Put(userid.Value, SV_NENDO, SV_NENDO, HNAME.Text, "変更申請", "県への報告（成功）", "")

            終了.OnClientClick = ""
            MSG_STR.Value = "県への報告を行いました。"
            MSG_KBN.Value = "1"

        Catch ex As Exception
            ' Failures show a fixed message and, unlike Button3_Click, write no log entry.
            MSG_STR.Value = "県への報告に失敗しました。"
            MSG_KBN.Value = "1"
        End Try

    End Sub

    ''' <summary>
    ''' Sets lbl報告 to 未報告 in red, then looks up the newest 県への報告（成功） entry in log情報 for the given
    ''' year. If it has a 日付, the label shows 報告済 with that date in black. It uses the fixed DSN
    ''' kokuho, returns True once the lookup completes, and swallows any exception, leaving the
    ''' label as last set.
    ''' </summary>
    Private Function 県報告状態(ByVal NENDO As String) As Boolean

        Dim FD As New OdbcDbIf
        Dim flgOpen_FD As Boolean = False
        Dim SQL As String = ""
        Dim dr As OdbcDataReader = Nothing
        Dim Wdat As String = ""

        県報告状態 = False

        Try

            lbl報告.Text = "未報告"
            lbl報告.Style("color") = "#FF0000"

            FD.Connect("kokuho")
            flgOpen_FD = True

            SQL = ""
            SQL += "SELECT 日付 FROM log情報"
            SQL += " WHERE 業務     = '変更申請'"
            SQL += "   AND NENDO    = '" & NENDO & "'"
            SQL += "   AND 動作内容 = '県への報告（成功）'"
            SQL += " ORDER BY 日付 DESC"
            dr = FD.ExecuteSql2(SQL, -1)

            If dr.HasRows Then
                dr.Read()

                Wdat = dr!日付
            End If

            ' Wdat stays "" when there are no rows. A 日付 that Date.Parse cannot read throws into
            ' the silent Catch, leaving the label at 未報告.
            If Wdat <> "" Then
                lbl報告.Text = "報告済 " & Date.Parse(Wdat).ToString("yyyy/MM/dd")
                lbl報告.Style("color") = "#000000"
            End If

            dr.Dispose()

            県報告状態 = True

        Catch ex As Exception

        Finally
            ' Disconnect and Dispose run only if Connect succeeded.
            If flgOpen_FD = True Then
                FD.Disconnect()
                FD.Dispose()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Returns 1 when KLSYSLOCK has a SELNETIX = 1 row for TCD_SV and the KLUSER HCD of guserid,
    ''' and its SELNETIX_YM plus /01/01 parses as a date not earlier than gﾈﾝﾄﾞ; otherwise 0. Any
    ''' exception, including a failed connection, yields 1, so HOUKOKU_CHK then applies the locked
    ''' layout.
    ''' </summary>
    Protected Function SysLock_Get() As Integer
        Dim FD As New OdbcDbIf
        Dim dr As OdbcDataReader = Nothing
        Dim SQL As String = ""
        Dim kaigosipThisYM As String = ""

        SysLock_Get = 0

        Try

            FD.ConnectKyo("klkyo")

            SQL = ""
            SQL += " select"
            SQL += " SELNETIX_YM"
            SQL += " from KLSYSLOCK"
            SQL += " where SELNETIX = 1"
            SQL += "   and TCD = " & Val(TCD_SV.Value)
            ' The user id has its quotes doubled. The HCD comes from the user's KLUSER row, not
            ' from HCD_SV.
            SQL += "   and HCD = (select HCD from KLUSER where ID = '" & Replace(guserid, "'", "''") & "')"
            SQL += ";"

            dr = FD.ExecuteSql2(SQL, -1)

            If dr.HasRows Then
                dr.Read()

                If IsDBNull(dr!SELNETIX_YM) = False Then
                    ' The column value gets /01/01 appended, so four year digits become 1 January
                    ' of that year. NULL, or any value that fails IsDate with the suffix, returns
                    ' 0.
                    kaigosipThisYM = dr!SELNETIX_YM & "/01/01"
                Else
                    kaigosipThisYM = ""
                End If

                If IsDate(kaigosipThisYM) = False Then
                    SysLock_Get = 0
                Else
                    ' A lock date equal to or later than gﾈﾝﾄﾞ returns 1; an earlier one returns
                    ' 0.
                    If Date.Parse(kaigosipThisYM) >= gﾈﾝﾄﾞ Then
                        SysLock_Get = 1
                    Else
                        SysLock_Get = 0
                    End If
                End If
            Else
                SysLock_Get = 0
            End If

        Catch ex As Exception
            ' The error path forces 1. Finally disposes the reader only if one was created.
            SysLock_Get = 1

        Finally
            If dr IsNot Nothing Then dr.Dispose()
            FD.Dispose()
            FD.Disconnect()
        End Try

    End Function
    '------------------------------------------------------
    '日付処理
    '------------------------------------------------------
    Public Function HIdukeWA(ByVal pDate As String, ByVal KAZU As String, ByVal pYM As String) As String

        ' Shifts a date string by KAZU years, months or days, chosen by pYM "Y", "M" or "D", and
        ' returns the result as Date.ToString() text. An empty pDate is returned unchanged, and
        ' parse or conversion errors are rethrown with the HizukeWa prefix.
        Dim wRtn As String = pDate

        Try

            If pDate = "" Then Return (wRtn)
            ' Eight characters are read as yyyyMMdd and cut 4+2+2 with slashes into yyyy/MM/dd
            ' before Date.Parse; other lengths go to Date.Parse as given.
            If Len(pDate) = 8 Then
                pDate = Mid(pDate, 1, 4) & "/" & Mid(pDate, 5, 2) & "/" & Mid(pDate, 7, 2)
            End If

            Dim wDate As Date = Date.Parse(pDate)

            If pYM = "Y" Then
                wDate = wDate.AddYears(CInt(KAZU))
            End If

            If pYM = "M" Then
                wDate = wDate.AddMonths(CInt(KAZU))
            End If

            If pYM = "D" Then
                wDate = wDate.AddDays(CInt(KAZU))
            End If

            ' With none of Y, M or D, the parsed date is returned unchanged. ToString uses the
            ' current culture and includes the time part.
            wRtn = wDate.ToString()


            Return (wRtn)

        Catch ex As Exception
            Throw New Exception("HizukeWa " & ex.Message, ex)
        Finally

        End Try

    End Function

End Class
