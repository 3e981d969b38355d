Imports System.Web.UI
Imports System.Web.UI.WebControls
Partial Public Class H0903画
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Web Forms allows only one server-side form on a page, so every input declared below must sit
    ''' inside this one. Each field is filled from the control with the same ID in the markup.
    ''' Renaming either the field or the ID alone leaves the field Nothing at run time. WithEvents
    ''' is what lets handlers in other parts of this partial class attach to a control with a
    ''' Handles clause.
    ''' </summary>
    Protected WithEvents form1 As Global.System.Web.UI.HtmlControls.HtmlForm
    Protected WithEvents ButtonDefault As Global.System.Web.UI.WebControls.Button
    Protected WithEvents Label1 As Global.System.Web.UI.WebControls.Label
    ''' <summary>
    ''' The year arrives as a string on every postback. Empty or non-digit input has to be expected
    ''' wherever it is converted to a number or a date.
    ''' </summary>
    Protected WithEvents NENDO As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents 見出し As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Text001 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label2 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label4 As Global.System.Web.UI.WebControls.Label
    ''' <summary>
    ''' The Text of this and the other H-numbered text boxes comes from the posted form on every
    ''' postback, even with view state off. What the user typed replaces any value code placed there
    ''' during the earlier request.
    ''' </summary>
    Protected WithEvents H0001 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents Label6 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label7 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label9 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label10 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label11 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label12 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label13 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label14 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label15 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label16 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label18 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label19 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label20 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label21 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label22 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label23 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label24 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label25 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label26 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label27 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label28 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label29 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label30 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label31 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label32 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label33 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label34 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label35 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label36 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label37 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label38 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents H0011 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H0012 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H0013 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H0014 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H0015 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H0016 As Global.System.Web.UI.WebControls.TextBox
    ''' <summary>
    ''' Its Checked state is read from the posted form, where a cleared box sends no field at all.
    ''' The same holds for 入力02 to 入力10.
    ''' </summary>
    Protected WithEvents 入力01 As Global.System.Web.UI.WebControls.CheckBox
    Protected WithEvents H0017 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H0018 As Global.System.Web.UI.WebControls.TextBox
    ''' <summary>
    ''' These MK controls are Labels, not text boxes, so the browser never posts their text back.
    ''' Whatever code puts in them comes back only through view state.
    ''' </summary>
    Protected WithEvents H0021MK As Global.System.Web.UI.WebControls.Label
    Protected WithEvents H0022MK As Global.System.Web.UI.WebControls.Label
    Protected WithEvents H0023MK As Global.System.Web.UI.WebControls.Label
    Protected WithEvents H0024MK As Global.System.Web.UI.WebControls.Label
    Protected WithEvents H0025MK As Global.System.Web.UI.WebControls.Label
    Protected WithEvents H0026MK As Global.System.Web.UI.WebControls.Label
    Protected WithEvents H0027MK As Global.System.Web.UI.WebControls.Label
    Protected WithEvents H0028MK As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label55 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label56 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label57 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label58 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label59 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label60 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label61 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label62 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label63 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label64 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label65 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label66 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label67 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label68 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label69 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label70 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label71 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents H0021 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H0022 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H0023 As Global.System.Web.UI.WebControls.TextBox

    '全体
    Dim guserid As String           'ログインID
    ''' <summary>
    ''' Stored as an Integer, so leading zeros are not kept: the text "06" parses to 6. A
    ''' fixed-width code has to be rebuilt when formatting, e.g. 6.ToString("00") gives "06".
    ''' </summary>
    Dim gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As Integer    '都道府県ﾊﾞﾝｺﾞｳ
    ''' <summary>
    ''' Leading zeros are lost here as well. A digit string above 2,147,483,647 raises an
    ''' OverflowException on CInt or Integer.Parse.
    ''' </summary>
    Dim gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As Integer      '保険者ﾊﾞﾝｺﾞｳ
    ''' <summary>
    ''' The comment speaks of a year and month, but the type holds a full date. An unset field is
    ''' Date.MinValue, in year 1. Comparing two values compares the day too, unless Year and Month
    ''' are taken first.
    ''' </summary>
    Dim gﾈﾝｹﾞﾂ As Date              '西暦年月
    ''' <summary>
    ''' This also holds a whole date rather than a bare year number. Read Year for the year, and
    ''' expect 1 when the field has not been set.
    ''' </summary>
    Dim gﾈﾝﾄﾞ As Date               '西暦年
    ''' <summary>
    ''' As an Integer it starts at 0, which is none of the codes 1 to 3 listed here. A test on those
    ''' codes matches nothing until the field is assigned.
    ''' </summary>
    Dim gdiv As Integer             '処理区分 1:特定保健指導実施者情報,2:健診計画,3:健診情報
    ''' <summary>
    ''' Held as text, so the codes are the strings "0" to "7", not numbers. Until assigned it is
    ''' Nothing, so a comparison with "0" is False.
    ''' </summary>
    Dim gmenu As String             '遷移先識別 0:初期表示時の遷移元,1:H0000画（健診結果データ作成[保険者]メニュー、H0900（健診実施管理メニュー）,2:H0009画（健診機関一覧）,3:H0000.asp(健診計画 ※画面未作成),4:H0800画（受診者情報）,5:H0000画（特定健診結果ファイル作成ファイル選択）,6:H0000画（特定保健指導結果ファイル作成ファイル選択）,7:（健診対象者一覧）

    ''' <summary>
    ''' The three Integer forms start at 0 on every request, whatever they held in the previous one.
    ''' </summary>
    Dim gikbn1 As Integer           '請求区分
    Dim gikbn2 As Integer           '請求区分
    Dim gikbn3 As Integer           '請求区分
    ''' <summary>
    ''' The three String forms start as Nothing, not as text. Calling Length or Trim on one before
    ''' it is set throws a NullReferenceException.
    ''' </summary>
    Dim gskbn1 As String            '請求区分
    Dim gskbn2 As String            '請求区分
    Dim gskbn3 As String            '請求区分

    ''' <summary>
    ''' Class-level Dim fields are private to one page object, and ASP.NET builds a new page object
    ''' for every request. A value set while the check button is handled is therefore gone when the
    ''' register button posts back later. It starts again as Nothing unless it is written back from
    ''' view state, session or a posted control.
    ''' </summary>
    Dim gchkkey As String           'チェックボタン押下時のリターンコード

    Dim pm As ClsCommon.Param_Struct    '引き渡し情報
End Class
