' Declares the server controls and page-level state of an ASP.NET web form whose markup pairs with
' this partial class, and names a set of Long error codes. The WithEvents control fields let event
' handlers in the partial class attach through Handles clauses. The ScriptManager and the two
' UpdatePanels let parts of the page refresh by partial postback. Values that must outlive one
' request are carried in the HiddenField controls, because the plain Dim fields belong to a Page
' instance that ASP.NET builds anew for every request. The error constants form one contiguous run
' from &H8005 to &H804D and a separate run from 1 to 5, so no code in one group can be mistaken
' for a code in the other.
Imports System.IO.Compression

Partial Public Class HFDMENU2
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' ASP.NET binds each control field to the markup element with the same ID. A field whose ID
    ''' has no matching element in the markup stays Nothing at run time, so a field and its markup
    ''' ID must be renamed together.
    ''' </summary>
    Protected WithEvents bodyid As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents form1 As Global.System.Web.UI.HtmlControls.HtmlForm
    Protected WithEvents Label1 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label5 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents 年度 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label6 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents TCD As Global.System.Web.UI.WebControls.Label
    ''' <summary>
    ''' On each postback the text posted by the browser replaces the TextBox value restored from
    ''' view state, so server code sees what the user last typed.
    ''' </summary>
    Protected WithEvents TNAME As Global.System.Web.UI.WebControls.TextBox
    ''' <summary>
    ''' The UpdatePanels and the AJAX Control Toolkit extenders below only work when a ScriptManager
    ''' is on the page, so it must stay.
    ''' </summary>
    Protected WithEvents ScriptManager1 As Global.System.Web.UI.ScriptManager
    Protected WithEvents UpdatePanel1 As Global.System.Web.UI.UpdatePanel
    Protected WithEvents Label12 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents 圧縮ファイル As Global.System.Web.UI.WebControls.CheckBox
    Protected WithEvents Label4 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents 処理1 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label26 As Global.System.Web.UI.WebControls.Label
    ''' <summary>
    ''' A RadioButton reports only its own Checked state. 入出1 and 入出2 exclude each other only if the
    ''' markup gives them the same GroupName.
    ''' </summary>
    Protected WithEvents 入出1 As Global.System.Web.UI.WebControls.RadioButton
    Protected WithEvents 入出2 As Global.System.Web.UI.WebControls.RadioButton
    ''' <summary>
    ''' Click handlers for these Buttons run on the server after a postback, once the page state has
    ''' been rebuilt from view state and the posted form values.
    ''' </summary>
    Protected WithEvents 実行ボタン As Global.System.Web.UI.WebControls.Button
    Protected WithEvents 終了 As Global.System.Web.UI.WebControls.Button
    Protected WithEvents UpdatePanel2 As Global.System.Web.UI.UpdatePanel
    Protected WithEvents DummyButton As Global.System.Web.UI.WebControls.Button
    ''' <summary>
    ''' A ModalPopupExtender shows a Panel as a modal overlay in the browser. The markup, not this
    ''' declaration, sets which Panel and which trigger control each extender uses.
    ''' </summary>
    Protected WithEvents YesNo As Global.AjaxControlToolkit.ModalPopupExtender
    Protected WithEvents 実行中 As Global.AjaxControlToolkit.ModalPopupExtender
    Protected WithEvents pnlYesNo As Global.System.Web.UI.WebControls.Panel
    Protected WithEvents pnlY As Global.System.Web.UI.WebControls.Panel
    Protected WithEvents Panel6 As Global.System.Web.UI.WebControls.Panel
    Protected WithEvents Label14 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Panel8 As Global.System.Web.UI.WebControls.Panel
    Protected WithEvents YesNoMes As Global.System.Web.UI.WebControls.Label
    Protected WithEvents btnYes As Global.System.Web.UI.WebControls.Button
    Protected WithEvents btnNo As Global.System.Web.UI.WebControls.Button
    Protected WithEvents 実行中Dialog As Global.System.Web.UI.WebControls.Panel
    Protected WithEvents panel99 As Global.System.Web.UI.WebControls.Panel
    Protected WithEvents Image2 As Global.System.Web.UI.WebControls.Image
    Protected WithEvents Label2 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label8 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents 実行MES As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Button3 As Global.System.Web.UI.WebControls.Button
    Protected WithEvents Button4 As Global.System.Web.UI.WebControls.Button
    Protected WithEvents Button5 As Global.System.Web.UI.WebControls.Button
    ''' <summary>
    ''' HiddenField values are written into the form and posted back as strings, so they survive
    ''' from one postback to the next in a way the Dim fields below do not. Numbers or dates kept
    ''' here have to be converted back when they are read.
    ''' </summary>
    Protected WithEvents userid As Global.System.Web.UI.WebControls.HiddenField
    Protected WithEvents menu As Global.System.Web.UI.WebControls.HiddenField
    Protected WithEvents 年度_SV As Global.System.Web.UI.WebControls.HiddenField
    Protected WithEvents TCD_SV As Global.System.Web.UI.WebControls.HiddenField
    Protected WithEvents TNM_SV As Global.System.Web.UI.WebControls.HiddenField
    Protected WithEvents 運用 As Global.System.Web.UI.WebControls.HiddenField
    Protected WithEvents MSG_STR As Global.System.Web.UI.WebControls.HiddenField
    Protected WithEvents MSG_KBN As Global.System.Web.UI.WebControls.HiddenField
    Protected WithEvents 圧縮_SV As Global.System.Web.UI.WebControls.HiddenField
    Protected WithEvents 処理 As Global.System.Web.UI.WebControls.HiddenField
    Protected WithEvents YES処理 As Global.System.Web.UI.WebControls.HiddenField
    Protected WithEvents DWNAME As Global.System.Web.UI.WebControls.HiddenField
    Protected WithEvents DWPATH As Global.System.Web.UI.WebControls.HiddenField
    Protected WithEvents 継続番号 As Global.System.Web.UI.WebControls.HiddenField

    'スキップフラグ
    Dim SKIP_FLG As Boolean = False

    'ログインユーザーＩＤ
    Dim guserid As String = ""
    ''' <summary>
    ''' Each request creates a new page instance, so these fields start again at 0, "" or
    ''' DateTime.MinValue every time. A value set in one postback is gone in the next unless it was
    ''' copied to a HiddenField or another store.
    ''' </summary>
    Dim gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As Integer = 0
    Dim gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As Integer = 0
    ''' <summary>
    ''' New DateTime with no arguments gives DateTime.MinValue, the same value a DateTime holds when
    ''' set to Nothing. A date that has not been assigned yet can therefore be detected by comparing
    ''' it with DateTime.MinValue.
    ''' </summary>
    Dim gﾈﾝｹﾞﾂ As New DateTime
    Dim gﾈﾝﾄﾞ As New DateTime
    ''' <summary>
    ''' The three integer fields start at 0 for each request. A 0 read from them can mean either a
    ''' stored zero or a field that was never assigned.
    ''' </summary>
    Dim gｽｳﾁ1 As Integer = 0
    Dim gｽｳﾁ16 As Integer = 0
    Dim gｽｳﾁ18 As Integer = 0
    Dim gdiv As Integer = 0
    Dim gmenu As String = ""

    '排他制御項目
    Dim gikbn1 As Integer = 0
    ''' <summary>
    ''' The integer and string fields here start at 0 and "" on each request, like the other
    ''' per-request fields, so any values they hold do not carry over between postbacks.
    ''' </summary>
    Dim gikbn2 As Integer = 0
    Dim gikbn3 As Integer = 0
    Dim gskbn1 As String = ""
    Dim gskbn2 As String = ""
    Dim gskbn3 As String = ""

    '操作チェック
    Dim gchkkey As String = ""
    ''' <summary>
    ''' An upper bound of 8 gives nine elements, indexed 0 through 8. Each element is Nothing, not
    ''' "", until it is assigned.
    ''' </summary>
    Dim gupdchk(8) As String

    ''' <summary>
    ''' A new ClsCommon and a new Param_Struct are made for each page instance, so the objects held
    ''' in cm and pm are never reused across requests.
    ''' </summary>
    Dim cm As New ClsCommon
    Dim pm As New ClsCommon.Param_Struct

#Region "エラー定数"
    '---------------------------------------------------------------------------------
    '--- アーカーブエラーコード
    '---------------------------------------------------------------------------------
    '--- ディスクエラー
    Const ERROR_DISK_SPACE As Long = &H8005L
    '--- 読み取り専用ディスクエラー
    Const ERROR_READ_ONLY As Long = &H8006L
    '--- ファイルスキップ
    Const ERROR_USER_SKIP As Long = &H8007L
    '--- 未定義メディア圧縮エラー
    Const ERROR_UNKNOWN_TYPE As Long = &H8008L
    '--- 未定義圧縮メソッドエラー
    Const ERROR_METHOD As Long = &H8009L
    '--- パスワードファイルエラー
    Const ERROR_PASSWORD_FILE As Long = &H800AL
    '--- LHAのバージョンエラー
    Const ERROR_VERSION As Long = &H800BL
    '--- CRCエラー
    Const ERROR_FILE_CRC As Long = &H800CL
    '--- ファイルオープンエラー
    Const ERROR_FILE_OPEN As Long = &H800DL
    '--- より新しいファイルが存在する
    Const ERROR_MORE_FRESH As Long = &H800EL
    '--- 該当ファイルなしエラー
    Const ERROR_NOT_EXIST As Long = &H800FL
    '--- ファイル重複エラー
    Const ERROR_ALREADY_EXIST As Long = &H8010L
    '--- 開けるファイル数のオーバー
    Const ERROR_TOO_MANY_FILES As Long = &H8011L

    '--- ファイルが見つからない
    Const ERROR_FILE_NOTFOUND As Long = 1
    '--- ファイルがインストールされていない
    Const ERROR_NOT_INSTALL As Long = 2
    '--- ファイル処理中
    Const ERROR_PROSESS_DOING As Long = 3
    '--- 圧縮機能がインストールされていない
    Const ERROR_NOT_ARC As Long = 4
    '--- 処理が禁止中
    Const ERROR_NOT_CMD As Long = 5

    '--- ディレクトリ作成エラー
    Const ERROR_MAKEDIRECTORY As Long = &H8012L
    '--- 書き込み失敗
    Const ERROR_CANNOT_WRITE As Long = &H8013L
    '--- 不正なハフマンコード
    Const ERROR_HUFFMAN_CODE As Long = &H8014L
    '--- 不正なコメントヘッダー
    Const ERROR_COMMENT_HEADER As Long = &H8015L
    '--- ヘッダーCRCエラー
    Const ERROR_HEADER_CRC As Long = &H8016L
    '--- ヘッダー破壊
    Const ERROR_HEADER_BROKEN As Long = &H8017L
    '--- アーカイブファイルオープンエラー
    Const ERROR_ARC_FILE_OPEN As Long = &H8018L
    '--- アーカイブファイルでない
    Const ERROR_NOT_ARC_FILE As Long = &H8019L
    '--- ファイル読み取りエラー
    Const ERROR_CANNOT_READ As Long = &H801AL
    '--- ファイルが壊れている
    Const ERROR_FILE_STYLE As Long = &H801BL
    '--- 不明コマンド名
    Const ERROR_COMMAND_NAME As Long = &H801CL
    '--- メモリ獲得エラー
    Const ERROR_MORE_HEAP_MEMORY As Long = &H801DL
    '--- メモリ不足
    Const ERROR_ENOUGH_MEMORY As Long = &H801EL
    '--- すでに実行されている
    Const ERROR_ALREADY_RUNNING As Long = &H801FL
    '--- 中止エラー
    Const ERROR_USER_CANCEL As Long = &H8020L
    '--- HARCは開いていません
    Const ERROR_HARC_ISNOT_OPENED As Long = &H8021L
    '--- 検索モードでない
    Const ERROR_NOT_SEARCH_MODE As Long = &H8022L
    '--- 無効な要求
    Const ERROR_NOT_SUPPORT As Long = &H8023L
    '--- タイムスタンプエラー
    Const ERROR_TIME_STAMP As Long = &H8024L
    '--- 一時ファイルがオープンできない
    Const ERROR_TMP_OPEN As Long = &H8025L
    '--- パス名が長すぎる
    Const ERROR_LONG_FILE_NAME As Long = &H8026L
    '--- 書き込み禁止のアーカイブ
    Const ERROR_ARC_READ_ONLY As Long = &H8027L
    '--- 同じ名前のファイルが多すぎる
    Const ERROR_SAME_NAME_FILE As Long = &H8028L
    '--- ヘッダー内にアーカイブファイル名がない
    Const ERROR_NOT_FIND_ARC_FILE As Long = &H8029L
    '--- レスポンスファイルの読み取りエラー
    Const ERROR_RESPONSE_READ As Long = &H802AL
    '--- ファイル名をセットできない
    Const ERROR_NOT_FILENAME As Long = &H802BL
    '--- テンポラリファイルのコピーエラー
    Const ERROR_TMP_COPY As Long = &H802CL
    '--- EOFエラー
    Const ERROR_EOF As Long = &H802DL
    '--- ファイル追加エラー
    Const ERROR_ADD_TO_LARC As Long = &H802EL
    '--- テンポラリディレクトリのスペースがない
    Const ERROR_TMP_BACK_SPACE As Long = &H802FL
    '--- 共有違反
    Const ERROR_SHARING As Long = &H8030L
    '--- ファイルが見つからない
    Const ERROR_NOT_FIND_FILE As Long = &H8031L
    '--- ログファイルのオープンエラー
    Const ERROR_LOG_FILE As Long = &H8032L
    '--- デバイスI/Oエラー
    Const ERROR_NO_DEVICE As Long = &H8033L
    '--- get_attributes()エラー
    Const ERROR_GET_ATTRIBUTES As Long = &H8034L
    '--- set_attributes()エラー
    Const ERROR_SET_ATTRIBUTES As Long = &H8035L
    '--- get_information()エラー
    Const ERROR_GET_INFORMATION As Long = &H8036L
    '--- get_point()エラー
    Const ERROR_GET_POINT As Long = &H8037L
    '--- set_point()エラー
    Const ERROR_SET_POINT As Long = &H8038L
    '--- convert_time()エラー
    Const ERROR_CONVERT_TIME As Long = &H8039L
    '--- get_time()エラー
    Const ERROR_GET_TIME As Long = &H803AL
    '--- set_time()エラー
    Const ERROR_SET_TIME As Long = &H803BL
    '--- close_file()エラー
    Const ERROR_CLOSE_FILE As Long = &H803CL
    '--- ヒープメモリが小さすぎる
    Const ERROR_HEAP_MEMORY As Long = &H803DL
    '--- ハンドルが獲得できない
    Const ERROR_HANDLE As Long = &H803EL
    '--- タイムスタンプレンジエラー
    Const ERROR_TIME_STAMP_RANGE As Long = &H803FL
    '--- アーカイブ作成失敗
    Const ERROR_MAKE_ARCHIVE As Long = &H8040L
    '--- ファイル名を確定できない
    Const ERROR_NOT_CONFIRM_NAME As Long = &H8041L
    '--- 予期しない EOF
    Const ERROR_UNEXPECTED_EOF As Long = &H8042L
    '--- LHスタイルの終端者ではない
    Const ERROR_INVALID_END_MARK As Long = &H8043L
    '--- LHスタイルのファイルではない
    Const ERROR_INVOLVED_LZH As Long = &H8044L
    '--- LHスタイルの終端者が検出できない
    Const ERROR_NO_END_MARK As Long = &H8045L
    '--- LHスタイルのヘッダー長が不正
    Const ERROR_HDR_INVALID_SIZE As Long = &H8046L
    '--- 未定義のヘッダーレベル
    Const ERROR_UNKNOWN_LEVEL As Long = &H8047L
    '--- 破損データファイル
    Const ERROR_BROKEN_DATA As Long = &H8048L
    '--- パスが長すぎる
    Const ERROR_INVALID_PATH As Long = &H8049L
    '--- ファイルが大きすぎる
    Const ERROR_TOO_BIG As Long = &H804AL
    '--- 必要な実行ファイルが認識できません
    Const ERROR_EXECUTABLE_FILE As Long = &H804BL
    '--- 無効な値
    Const ERROR_INVALID_VALUE As Long = &H804CL
    '--- ヘッダーの長さが不正です
    Const ERROR_HDR_EXPLOIT As Long = &H804DL
#End Region

    ''' <summary>
    ''' A public parameterless constructor with an empty body. The base Page constructor still runs
    ''' first, and the field initializers above, including those that create cm and pm, run before
    ''' this body.
    ''' </summary>
    Public Sub New()
    End Sub

End Class
