Partial Public Class H0801画
    Inherits System.Web.UI.Page

    '単体チェック用配列
    Dim gupdchk(8) As String

#Region "各クラス"
    'クラス呼び出し
    Private cm As New ClsCommon

    'パラメーター用
    Private pm As New ClsCommon.Param_Struct
#End Region

    ''' <summary>
    ''' Each field name must equal the ID of a runat="server" control in the markup, because the
    ''' page binds controls to fields by that ID. If the ID is renamed or missing, the field stays
    ''' Nothing and throws when used. WithEvents lets handlers in this class attach through Handles
    ''' clauses on these names.
    ''' </summary>
    Protected WithEvents form1 As Global.System.Web.UI.HtmlControls.HtmlForm
    Protected WithEvents ButtonDefault As Global.System.Web.UI.WebControls.Button
    Protected WithEvents Label1 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents NENDO As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents Text002 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Text001 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label2 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label4 As Global.System.Web.UI.WebControls.Label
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
    Protected WithEvents Label39 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label40 As Global.System.Web.UI.WebControls.Label
    ''' <summary>
    ''' H0011 to H0019 are nine boxes, with H0019 declared after H0013. Field order here has no
    ''' effect on the rendered layout, which comes from the markup.
    ''' </summary>
    Protected WithEvents H0011 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H0012 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H0013 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H0019 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H0014 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H0015 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H0016 As Global.System.Web.UI.WebControls.TextBox
    ''' <summary>
    ''' The identifier uses non-ASCII characters, so the markup ID must match it character for
    ''' character or the field stays Nothing.
    ''' </summary>
    Protected WithEvents 入力01 As Global.System.Web.UI.WebControls.CheckBox
    Protected WithEvents H0017 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H0018 As Global.System.Web.UI.WebControls.TextBox
    ''' <summary>
    ''' The nine MK labels follow the H0011 to H0019 numbering shifted by ten, and H0029MK likewise
    ''' comes after H0023MK. gupdchk(8) also has nine slots, indexes 0 to 8.
    ''' </summary>
    Protected WithEvents H0021MK As Global.System.Web.UI.WebControls.Label
    Protected WithEvents H0022MK As Global.System.Web.UI.WebControls.Label
    Protected WithEvents H0023MK As Global.System.Web.UI.WebControls.Label
    Protected WithEvents H0029MK As Global.System.Web.UI.WebControls.Label
    Protected WithEvents H0024MK As Global.System.Web.UI.WebControls.Label
    Protected WithEvents H0025MK As Global.System.Web.UI.WebControls.Label
    Protected WithEvents H0026MK As Global.System.Web.UI.WebControls.Label
    Protected WithEvents H0027MK As Global.System.Web.UI.WebControls.Label
    Protected WithEvents H0028MK As Global.System.Web.UI.WebControls.Label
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
    Protected WithEvents Label72 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label73 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label74 As Global.System.Web.UI.WebControls.Label

End Class
