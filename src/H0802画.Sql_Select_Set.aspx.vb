' Builds the text of one SELECT statement that reads a single filtered set of rows from table
' HENY0912, using the page's values gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ as the filter keys.
' Those values must be set before Sql_Select_Set is called, because they are read only at the
' moment the string is assembled. The method only returns the statement text and does not run it.
Imports System.Web.UI.WebControls

Partial Public Class H0802画
    Inherits System.Web.UI.Page

#Region "共通"

#End Region

#Region "コントロール"

#End Region

#Region "SQL生成系"
    ''-------------------------------------------------------
    ''--機能：データ取得用SQLを生成する
    ''--引数：なし
    ''--戻値：SQL文字列
    ''-------------------------------------------------------
    Private Function Sql_Select_Set() As String
        Dim strSql As String = ""

        ' Each column is renamed with a tb1_ prefix. After "select " the first column carries only
        ' a leading space, and every later fragment begins with a comma, so a column added at the
        ' top of the list must move that comma rule along with it.
        strSql = "select "
        strSql += " tb1.NENDO as tb1_NENDO"
        strSql += ",tb1.TCD as tb1_TCD"
        strSql += ",tb1.HCD as tb1_HCD"
        strSql += ",tb1.H0011 as tb1_H0011"
        strSql += ",tb1.H0012 as tb1_H0012"
        strSql += ",tb1.H0014 as tb1_H0014"
        strSql += ",tb1.H0015 as tb1_H0015"
        strSql += ",tb1.H0016 as tb1_H0016"
        strSql += ",tb1.H0031 as tb1_H0031"
        strSql += ",tb1.H0032 as tb1_H0032"
        strSql += ",tb1.H0034 as tb1_H0034"
        strSql += ",tb1.H0035 as tb1_H0035"
        strSql += ",tb1.H0036 as tb1_H0036"
        strSql += ",tb1.H0051 as tb1_H0051"
        strSql += ",tb1.H0052 as tb1_H0052"
        strSql += ",tb1.H0054 as tb1_H0054"
        strSql += ",tb1.H0055 as tb1_H0055"
        strSql += ",tb1.H0056 as tb1_H0056"
        strSql += ",tb1.H0071 as tb1_H0071"
        strSql += ",tb1.H0072 as tb1_H0072"
        strSql += ",tb1.H0074 as tb1_H0074"
        strSql += ",tb1.H0075 as tb1_H0075"
        strSql += ",tb1.H0091 as tb1_H0091"
        strSql += ",tb1.H0092 as tb1_H0092"
        strSql += ",tb1.H0094 as tb1_H0094"
        strSql += ",tb1.H0095 as tb1_H0095"
        strSql += ",tb1.H0111 as tb1_H0111"
        strSql += ",tb1.H0112 as tb1_H0112"
        strSql += ",tb1.H0114 as tb1_H0114"
        strSql += ",tb1.H0115 as tb1_H0115"
        strSql += ",tb1.H0131 as tb1_H0131"
        strSql += ",tb1.H0132 as tb1_H0132"
        strSql += ",tb1.H0134 as tb1_H0134"
        strSql += ",tb1.H0135 as tb1_H0135"
        strSql += ",tb1.H0136 as tb1_H0136"
        strSql += ",tb1.H0141 as tb1_H0141"
        strSql += ",tb1.H0142 as tb1_H0142"
        strSql += ",tb1.H0144 as tb1_H0144"
        strSql += ",tb1.H0145 as tb1_H0145"
        strSql += ",tb1.H0146 as tb1_H0146"
        strSql += ",tb1.H0161 as tb1_H0161"
        strSql += ",tb1.H0162 as tb1_H0162"
        strSql += ",tb1.H0164 as tb1_H0164"
        strSql += ",tb1.H0165 as tb1_H0165"
        strSql += ",tb1.H0166 as tb1_H0166"
        strSql += ",tb1.H0171 as tb1_H0171"
        strSql += ",tb1.H0172 as tb1_H0172"
        strSql += ",tb1.H0174 as tb1_H0174"
        strSql += ",tb1.H0175 as tb1_H0175"
        strSql += ",tb1.H0176 as tb1_H0176"
        ' The list is not in numeric order: after H0176 it starts again at H0001 with the codes
        ' not picked in the first run. Check both runs before adding a code, so that the same tb1_
        ' alias is not produced twice.
        strSql += ",tb1.H0001 as tb1_H0001"
        strSql += ",tb1.H0013 as tb1_H0013"
        strSql += ",tb1.H0017 as tb1_H0017"
        strSql += ",tb1.H0018 as tb1_H0018"
        strSql += ",tb1.H0021 as tb1_H0021"
        strSql += ",tb1.H0022 as tb1_H0022"
        strSql += ",tb1.H0023 as tb1_H0023"
        strSql += ",tb1.H0024 as tb1_H0024"
        strSql += ",tb1.H0025 as tb1_H0025"
        strSql += ",tb1.H0026 as tb1_H0026"
        strSql += ",tb1.H0027 as tb1_H0027"
        strSql += ",tb1.H0028 as tb1_H0028"
        strSql += ",tb1.H0033 as tb1_H0033"
        strSql += ",tb1.H0037 as tb1_H0037"
        strSql += ",tb1.H0038 as tb1_H0038"
        strSql += ",tb1.H0041 as tb1_H0041"
        strSql += ",tb1.H0042 as tb1_H0042"
        strSql += ",tb1.H0043 as tb1_H0043"
        strSql += ",tb1.H0044 as tb1_H0044"
        strSql += ",tb1.H0045 as tb1_H0045"
        strSql += ",tb1.H0046 as tb1_H0046"
        strSql += ",tb1.H0047 as tb1_H0047"
        strSql += ",tb1.H0048 as tb1_H0048"
        strSql += ",tb1.H0053 as tb1_H0053"
        strSql += ",tb1.H0057 as tb1_H0057"
        strSql += ",tb1.H0058 as tb1_H0058"
        strSql += ",tb1.H0061 as tb1_H0061"
        strSql += ",tb1.H0062 as tb1_H0062"
        strSql += ",tb1.H0063 as tb1_H0063"
        strSql += ",tb1.H0073 as tb1_H0073"
        strSql += ",tb1.H0077 as tb1_H0077"
        strSql += ",tb1.H0078 as tb1_H0078"
        strSql += ",tb1.H0081 as tb1_H0081"
        strSql += ",tb1.H0082 as tb1_H0082"
        strSql += ",tb1.H0083 as tb1_H0083"
        strSql += ",tb1.H0084 as tb1_H0084"
        strSql += ",tb1.H0085 as tb1_H0085"
        strSql += ",tb1.H0087 as tb1_H0087"
        strSql += ",tb1.H0088 as tb1_H0088"
        strSql += ",tb1.H0093 as tb1_H0093"
        strSql += ",tb1.H0097 as tb1_H0097"
        strSql += ",tb1.H0098 as tb1_H0098"
        strSql += ",tb1.H0101 as tb1_H0101"
        strSql += ",tb1.H0102 as tb1_H0102"
        strSql += ",tb1.H0103 as tb1_H0103"
        strSql += ",tb1.H0104 as tb1_H0104"
        strSql += ",tb1.H0105 as tb1_H0105"
        strSql += ",tb1.H0107 as tb1_H0107"
        strSql += ",tb1.H0108 as tb1_H0108"
        strSql += ",tb1.H0113 as tb1_H0113"
        strSql += ",tb1.H0117 as tb1_H0117"
        strSql += ",tb1.H0118 as tb1_H0118"
        strSql += ",tb1.H0121 as tb1_H0121"
        strSql += ",tb1.H0122 as tb1_H0122"
        strSql += ",tb1.H0123 as tb1_H0123"
        strSql += ",tb1.H0133 as tb1_H0133"
        strSql += ",tb1.H0137 as tb1_H0137"
        strSql += ",tb1.H0138 as tb1_H0138"
        strSql += ",tb1.H0143 as tb1_H0143"
        strSql += ",tb1.H0147 as tb1_H0147"
        strSql += ",tb1.H0148 as tb1_H0148"
        strSql += ",tb1.H0151 as tb1_H0151"
        strSql += ",tb1.H0152 as tb1_H0152"
        strSql += ",tb1.H0163 as tb1_H0163"
        strSql += ",tb1.H0167 as tb1_H0167"
        strSql += ",tb1.H0168 as tb1_H0168"
        strSql += ",tb1.H0173 as tb1_H0173"
        strSql += ",tb1.H0177 as tb1_H0177"
        strSql += ",tb1.H0178 as tb1_H0178"
        strSql += ",tb1.H0181 as tb1_H0181"
        strSql += ",tb1.H0182 as tb1_H0182"
        strSql += ",tb1.H0191 as tb1_H0191"
        strSql += ",tb1.H0192 as tb1_H0192"
        strSql += ",tb1.H0193 as tb1_H0193"
        ' Ten input-flag columns, numbered 01 to 10, are selected by their Japanese names and
        ' aliased with the same tb1_ prefix.
        strSql += ",tb1.入力フラグ01 as tb1_入力フラグ01"
        strSql += ",tb1.入力フラグ02 as tb1_入力フラグ02"
        strSql += ",tb1.入力フラグ03 as tb1_入力フラグ03"
        strSql += ",tb1.入力フラグ04 as tb1_入力フラグ04"
        strSql += ",tb1.入力フラグ05 as tb1_入力フラグ05"
        strSql += ",tb1.入力フラグ06 as tb1_入力フラグ06"
        strSql += ",tb1.入力フラグ07 as tb1_入力フラグ07"
        strSql += ",tb1.入力フラグ08 as tb1_入力フラグ08"
        strSql += ",tb1.入力フラグ09 as tb1_入力フラグ09"
        strSql += ",tb1.入力フラグ10 as tb1_入力フラグ10"
        ' UPDCHK is the last select-list item, so the fragment for it has no trailing separator.
        ' The FROM fragment that follows supplies its own leading space.
        strSql += ",tb1.UPDCHK as tb1_UPDCHK"
        ' The leading space is required, because the previous fragment ends right after the alias;
        ' without it the alias and "from" would run together.
        strSql += " from HENY0912 as tb1"
        ' NENDO is compared as a quoted string literal, while TCD and HCD are inserted bare
        ' through ToString, so they are compared as numbers. For example, if gﾈﾝﾄﾞ is "A", TCD is
        ' 13 and HCD is 5, the clause reads where tb1.NENDO =  'A'  and  tb1.TCD =  13  and
        ' tb1.HCD = 5 and tb1.HCD between 001 and 887. The doubled spaces are harmless. The
        ' literal 001 is the number 1, so only HCD values from 1 to 887 inclusive can match. Any
        ' other HCD gives an empty result rather than an error.
        strSql += "  where tb1.NENDO = " & " '" & gﾈﾝﾄﾞ & "' " & " and  tb1.TCD = " & " " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " " & " and  tb1.HCD = " & " " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & " and  tb1.HCD between 001 and 887"
        ' The statement is closed with a semicolon, so nothing should be appended to the returned
        ' string as a further clause.
        strSql += ";"

        ' The caller receives the complete statement text and is responsible for executing it.
        Return strSql

    End Function

#End Region

End Class
