' Builds the text of one SQL query that reads rows from table HENY0914 for this page, filtered by
' three private fields: gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ. Those fields must be assigned
' before Sql_Select_Set is called. The method reads them directly and concatenates them into the
' WHERE clause rather than passing them as parameters. The query returns NENDO, TCD, HCD, a fixed
' set of H-numbered columns, ten 入力フラグ columns and UPDCHK, each renamed with a tb1_ prefix.
' Sql_Select_Set only returns the string and does not execute it.
Imports System.Data.SqlClient
Imports SELNETIX.CmnModule
Partial Public Class H0804画
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Compared with TCD as an unquoted integer; if it is never assigned it stays 0, so the query
    ''' would look for TCD = 0.
    ''' </summary>
    Private gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As Integer
    ''' <summary>
    ''' Compared with HCD; only values from 1 to 887 can ever match, because the WHERE clause also
    ''' bounds HCD to that range.
    ''' </summary>
    Private gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As Integer
    ''' <summary>
    ''' Compared with NENDO as quoted text; VB string concatenation turns this Date into a string,
    ''' and an unassigned field holds the Date type's default value.
    ''' </summary>
    Private gﾈﾝﾄﾞ As Date

    ''' <summary>
    ''' Each of these text boxes has an ID that matches a column the query selects, from NENDO and
    ''' H0001 through H0023. WithEvents lets handlers attach to them with Handles clauses.
    ''' </summary>
    Protected WithEvents NENDO As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H0001 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H0011 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H0012 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H0013 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H0014 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H0015 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H0016 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H0017 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H0018 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H0021 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H0022 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H0023 As Global.System.Web.UI.WebControls.TextBox

    ''' <summary>
    ''' Returns the finished statement by assigning it to the function name at the end. It reads the
    ''' three fields but changes no state, so two calls with the same field values yield identical
    ''' text.
    ''' </summary>
    Private Function Sql_Select_Set() As String
        Dim sql As String = ""

        ' Columns are listed in a fixed order that is not numeric, and some H numbers are absent.
        ' Every column gets an alias with a tb1_ prefix, so a result row exposes tb1_H0011 rather
        ' than H0011.
        sql = "select "
        sql += " tb1.NENDO as tb1_NENDO"
        sql += ",tb1.TCD as tb1_TCD"
        sql += ",tb1.HCD as tb1_HCD"
        sql += ",tb1.H0011 as tb1_H0011"
        sql += ",tb1.H0012 as tb1_H0012"
        sql += ",tb1.H0014 as tb1_H0014"
        sql += ",tb1.H0015 as tb1_H0015"
        sql += ",tb1.H0016 as tb1_H0016"
        sql += ",tb1.H0031 as tb1_H0031"
        sql += ",tb1.H0032 as tb1_H0032"
        sql += ",tb1.H0034 as tb1_H0034"
        sql += ",tb1.H0035 as tb1_H0035"
        sql += ",tb1.H0036 as tb1_H0036"
        sql += ",tb1.H0051 as tb1_H0051"
        sql += ",tb1.H0052 as tb1_H0052"
        sql += ",tb1.H0054 as tb1_H0054"
        sql += ",tb1.H0055 as tb1_H0055"
        sql += ",tb1.H0056 as tb1_H0056"
        sql += ",tb1.H0071 as tb1_H0071"
        sql += ",tb1.H0072 as tb1_H0072"
        sql += ",tb1.H0074 as tb1_H0074"
        sql += ",tb1.H0075 as tb1_H0075"
        sql += ",tb1.H0091 as tb1_H0091"
        sql += ",tb1.H0092 as tb1_H0092"
        sql += ",tb1.H0094 as tb1_H0094"
        sql += ",tb1.H0095 as tb1_H0095"
        sql += ",tb1.H0111 as tb1_H0111"
        sql += ",tb1.H0112 as tb1_H0112"
        sql += ",tb1.H0114 as tb1_H0114"
        sql += ",tb1.H0115 as tb1_H0115"
        sql += ",tb1.H0131 as tb1_H0131"
        sql += ",tb1.H0132 as tb1_H0132"
        sql += ",tb1.H0134 as tb1_H0134"
        sql += ",tb1.H0135 as tb1_H0135"
        sql += ",tb1.H0136 as tb1_H0136"
        sql += ",tb1.H0141 as tb1_H0141"
        sql += ",tb1.H0142 as tb1_H0142"
        sql += ",tb1.H0144 as tb1_H0144"
        sql += ",tb1.H0145 as tb1_H0145"
        sql += ",tb1.H0146 as tb1_H0146"
        sql += ",tb1.H0161 as tb1_H0161"
        sql += ",tb1.H0162 as tb1_H0162"
        sql += ",tb1.H0164 as tb1_H0164"
        sql += ",tb1.H0165 as tb1_H0165"
        sql += ",tb1.H0166 as tb1_H0166"
        sql += ",tb1.H0171 as tb1_H0171"
        sql += ",tb1.H0172 as tb1_H0172"
        sql += ",tb1.H0174 as tb1_H0174"
        sql += ",tb1.H0175 as tb1_H0175"
        sql += ",tb1.H0176 as tb1_H0176"
        sql += ",tb1.H0001 as tb1_H0001"
        sql += ",tb1.H0013 as tb1_H0013"
        sql += ",tb1.H0017 as tb1_H0017"
        sql += ",tb1.H0018 as tb1_H0018"
        sql += ",tb1.H0021 as tb1_H0021"
        sql += ",tb1.H0022 as tb1_H0022"
        sql += ",tb1.H0023 as tb1_H0023"
        sql += ",tb1.H0024 as tb1_H0024"
        sql += ",tb1.H0025 as tb1_H0025"
        sql += ",tb1.H0026 as tb1_H0026"
        sql += ",tb1.H0027 as tb1_H0027"
        sql += ",tb1.H0028 as tb1_H0028"
        sql += ",tb1.H0033 as tb1_H0033"
        sql += ",tb1.H0037 as tb1_H0037"
        sql += ",tb1.H0038 as tb1_H0038"
        sql += ",tb1.H0041 as tb1_H0041"
        sql += ",tb1.H0042 as tb1_H0042"
        sql += ",tb1.H0043 as tb1_H0043"
        sql += ",tb1.H0044 as tb1_H0044"
        sql += ",tb1.H0045 as tb1_H0045"
        sql += ",tb1.H0046 as tb1_H0046"
        sql += ",tb1.H0047 as tb1_H0047"
        sql += ",tb1.H0048 as tb1_H0048"
        sql += ",tb1.H0053 as tb1_H0053"
        sql += ",tb1.H0057 as tb1_H0057"
        sql += ",tb1.H0058 as tb1_H0058"
        sql += ",tb1.H0061 as tb1_H0061"
        sql += ",tb1.H0062 as tb1_H0062"
        sql += ",tb1.H0063 as tb1_H0063"
        sql += ",tb1.H0073 as tb1_H0073"
        sql += ",tb1.H0077 as tb1_H0077"
        sql += ",tb1.H0078 as tb1_H0078"
        sql += ",tb1.H0081 as tb1_H0081"
        sql += ",tb1.H0082 as tb1_H0082"
        sql += ",tb1.H0083 as tb1_H0083"
        sql += ",tb1.H0084 as tb1_H0084"
        sql += ",tb1.H0085 as tb1_H0085"
        sql += ",tb1.H0087 as tb1_H0087"
        sql += ",tb1.H0088 as tb1_H0088"
        sql += ",tb1.H0093 as tb1_H0093"
        sql += ",tb1.H0097 as tb1_H0097"
        sql += ",tb1.H0098 as tb1_H0098"
        sql += ",tb1.H0101 as tb1_H0101"
        sql += ",tb1.H0102 as tb1_H0102"
        sql += ",tb1.H0103 as tb1_H0103"
        sql += ",tb1.H0104 as tb1_H0104"
        sql += ",tb1.H0105 as tb1_H0105"
        sql += ",tb1.H0107 as tb1_H0107"
        sql += ",tb1.H0108 as tb1_H0108"
        sql += ",tb1.H0113 as tb1_H0113"
        sql += ",tb1.H0117 as tb1_H0117"
        sql += ",tb1.H0118 as tb1_H0118"
        sql += ",tb1.H0121 as tb1_H0121"
        sql += ",tb1.H0122 as tb1_H0122"
        sql += ",tb1.H0123 as tb1_H0123"
        sql += ",tb1.H0133 as tb1_H0133"
        sql += ",tb1.H0137 as tb1_H0137"
        sql += ",tb1.H0138 as tb1_H0138"
        sql += ",tb1.H0143 as tb1_H0143"
        sql += ",tb1.H0147 as tb1_H0147"
        sql += ",tb1.H0148 as tb1_H0148"
        sql += ",tb1.H0151 as tb1_H0151"
        sql += ",tb1.H0152 as tb1_H0152"
        sql += ",tb1.H0163 as tb1_H0163"
        sql += ",tb1.H0167 as tb1_H0167"
        sql += ",tb1.H0168 as tb1_H0168"
        sql += ",tb1.H0173 as tb1_H0173"
        sql += ",tb1.H0177 as tb1_H0177"
        sql += ",tb1.H0178 as tb1_H0178"
        sql += ",tb1.H0181 as tb1_H0181"
        sql += ",tb1.H0182 as tb1_H0182"
        sql += ",tb1.H0191 as tb1_H0191"
        sql += ",tb1.H0192 as tb1_H0192"
        sql += ",tb1.H0193 as tb1_H0193"
        sql += ",tb1.入力フラグ01 as tb1_入力フラグ01"
        sql += ",tb1.入力フラグ02 as tb1_入力フラグ02"
        sql += ",tb1.入力フラグ03 as tb1_入力フラグ03"
        sql += ",tb1.入力フラグ04 as tb1_入力フラグ04"
        sql += ",tb1.入力フラグ05 as tb1_入力フラグ05"
        sql += ",tb1.入力フラグ06 as tb1_入力フラグ06"
        sql += ",tb1.入力フラグ07 as tb1_入力フラグ07"
        sql += ",tb1.入力フラグ08 as tb1_入力フラグ08"
        sql += ",tb1.入力フラグ09 as tb1_入力フラグ09"
        sql += ",tb1.入力フラグ10 as tb1_入力フラグ10"
        sql += ",tb1.UPDCHK as tb1_UPDCHK"
        ' tb1 is the alias that every select-list entry and WHERE term refers to; renaming it
        ' means changing each of them.
        sql += " from HENY0914 as tb1"
        ' Integer.ToString writes plain digits, so gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 12 produces "tb1.HCD =  12", and
        ' the literal 001 in the range is simply the number 1. With a value of 900, the equality
        ' and the range cannot both hold, so no rows come back. With 12, the range test passes and
        ' the equality alone decides.
        sql += "  where tb1.NENDO =  '" & (gﾈﾝﾄﾞ) & "' " _
             & " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString _
             & "  and  tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString _
             & " and  tb1.HCD between 001 and 887"

        ' The semicolon ends the single statement; nothing is appended after it before the string
        ' is returned.
        sql += ";"

        Sql_Select_Set = sql

    End Function

End Class
