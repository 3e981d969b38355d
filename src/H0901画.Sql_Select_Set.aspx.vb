' Builds the text of one SQL SELECT over table HENY1011 and returns it as a string. It does not
' run the query itself. The filter values come from the class-level values gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
' and gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, which are read at call time, so they must be set before Sql_Select_Set is
' called. Every selected column is renamed with a tb1_ prefix, so whatever consumes the result
' addresses fields by those aliases rather than by the bare column names.
Imports System.Data.SqlClient
Imports SELNETIX.ClsCommon
Imports Microsoft.Reporting.WebForms
Imports iTextSharp.text
Imports iTextSharp.text.pdf

Partial Public Class H0901画
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' The query is built by appending to the function's own name, which is VB's implicit return
    ''' variable. Each append after the first adds one column with a leading comma, so only NENDO
    ''' goes without one. To add a column, append another ",tb1.X as tb1_X" line anywhere before the
    ''' from clause.
    ''' </summary>
    Private Function Sql_Select_Set() As String
        Sql_Select_Set = ""
        Sql_Select_Set = "select "
        ' The key columns NENDO, TCD and HCD come first, and the H columns that follow are not in
        ' numeric order. The result set keeps this listed order, so any reader that fetches fields
        ' by ordinal position depends on it, while readers that use the alias names do not.
        Sql_Select_Set += " tb1.NENDO as tb1_NENDO"
        Sql_Select_Set += ",tb1.TCD as tb1_TCD"
        Sql_Select_Set += ",tb1.HCD as tb1_HCD"
        Sql_Select_Set += ",tb1.H0011 as tb1_H0011"
        Sql_Select_Set += ",tb1.H0012 as tb1_H0012"
        Sql_Select_Set += ",tb1.H0014 as tb1_H0014"
        Sql_Select_Set += ",tb1.H0015 as tb1_H0015"
        Sql_Select_Set += ",tb1.H0016 as tb1_H0016"
        Sql_Select_Set += ",tb1.H0031 as tb1_H0031"
        Sql_Select_Set += ",tb1.H0032 as tb1_H0032"
        Sql_Select_Set += ",tb1.H0034 as tb1_H0034"
        Sql_Select_Set += ",tb1.H0035 as tb1_H0035"
        Sql_Select_Set += ",tb1.H0036 as tb1_H0036"
        Sql_Select_Set += ",tb1.H0051 as tb1_H0051"
        Sql_Select_Set += ",tb1.H0052 as tb1_H0052"
        Sql_Select_Set += ",tb1.H0054 as tb1_H0054"
        Sql_Select_Set += ",tb1.H0055 as tb1_H0055"
        Sql_Select_Set += ",tb1.H0056 as tb1_H0056"
        Sql_Select_Set += ",tb1.H0019 as tb1_H0019"
        Sql_Select_Set += ",tb1.H0039 as tb1_H0039"
        Sql_Select_Set += ",tb1.H0059 as tb1_H0059"
        Sql_Select_Set += ",tb1.H0071 as tb1_H0071"
        Sql_Select_Set += ",tb1.H0072 as tb1_H0072"
        Sql_Select_Set += ",tb1.H0074 as tb1_H0074"
        Sql_Select_Set += ",tb1.H0075 as tb1_H0075"
        Sql_Select_Set += ",tb1.H0091 as tb1_H0091"
        Sql_Select_Set += ",tb1.H0092 as tb1_H0092"
        Sql_Select_Set += ",tb1.H0094 as tb1_H0094"
        Sql_Select_Set += ",tb1.H0095 as tb1_H0095"
        Sql_Select_Set += ",tb1.H0111 as tb1_H0111"
        Sql_Select_Set += ",tb1.H0112 as tb1_H0112"
        Sql_Select_Set += ",tb1.H0114 as tb1_H0114"
        Sql_Select_Set += ",tb1.H0115 as tb1_H0115"
        Sql_Select_Set += ",tb1.H0131 as tb1_H0131"
        Sql_Select_Set += ",tb1.H0132 as tb1_H0132"
        Sql_Select_Set += ",tb1.H0134 as tb1_H0134"
        Sql_Select_Set += ",tb1.H0135 as tb1_H0135"
        Sql_Select_Set += ",tb1.H0136 as tb1_H0136"
        Sql_Select_Set += ",tb1.H0141 as tb1_H0141"
        Sql_Select_Set += ",tb1.H0142 as tb1_H0142"
        Sql_Select_Set += ",tb1.H0144 as tb1_H0144"
        Sql_Select_Set += ",tb1.H0145 as tb1_H0145"
        Sql_Select_Set += ",tb1.H0146 as tb1_H0146"
        Sql_Select_Set += ",tb1.H0139 as tb1_H0139"
        Sql_Select_Set += ",tb1.H0149 as tb1_H0149"
        Sql_Select_Set += ",tb1.H0161 as tb1_H0161"
        Sql_Select_Set += ",tb1.H0162 as tb1_H0162"
        Sql_Select_Set += ",tb1.H0164 as tb1_H0164"
        Sql_Select_Set += ",tb1.H0165 as tb1_H0165"
        Sql_Select_Set += ",tb1.H0166 as tb1_H0166"
        Sql_Select_Set += ",tb1.H0171 as tb1_H0171"
        Sql_Select_Set += ",tb1.H0172 as tb1_H0172"
        Sql_Select_Set += ",tb1.H0174 as tb1_H0174"
        Sql_Select_Set += ",tb1.H0175 as tb1_H0175"
        Sql_Select_Set += ",tb1.H0176 as tb1_H0176"
        Sql_Select_Set += ",tb1.H0001 as tb1_H0001"
        Sql_Select_Set += ",tb1.H0013 as tb1_H0013"
        Sql_Select_Set += ",tb1.H0017 as tb1_H0017"
        Sql_Select_Set += ",tb1.H0018 as tb1_H0018"
        Sql_Select_Set += ",tb1.H0021 as tb1_H0021"
        Sql_Select_Set += ",tb1.H0022 as tb1_H0022"
        Sql_Select_Set += ",tb1.H0023 as tb1_H0023"
        Sql_Select_Set += ",tb1.H0029 as tb1_H0029"
        Sql_Select_Set += ",tb1.H0024 as tb1_H0024"
        Sql_Select_Set += ",tb1.H0025 as tb1_H0025"
        Sql_Select_Set += ",tb1.H0026 as tb1_H0026"
        Sql_Select_Set += ",tb1.H0027 as tb1_H0027"
        Sql_Select_Set += ",tb1.H0028 as tb1_H0028"
        Sql_Select_Set += ",tb1.H0033 as tb1_H0033"
        Sql_Select_Set += ",tb1.H0037 as tb1_H0037"
        Sql_Select_Set += ",tb1.H0038 as tb1_H0038"
        Sql_Select_Set += ",tb1.H0041 as tb1_H0041"
        Sql_Select_Set += ",tb1.H0042 as tb1_H0042"
        Sql_Select_Set += ",tb1.H0043 as tb1_H0043"
        Sql_Select_Set += ",tb1.H0049 as tb1_H0049"
        Sql_Select_Set += ",tb1.H0044 as tb1_H0044"
        Sql_Select_Set += ",tb1.H0045 as tb1_H0045"
        Sql_Select_Set += ",tb1.H0046 as tb1_H0046"
        Sql_Select_Set += ",tb1.H0047 as tb1_H0047"
        Sql_Select_Set += ",tb1.H0048 as tb1_H0048"
        Sql_Select_Set += ",tb1.H0053 as tb1_H0053"
        Sql_Select_Set += ",tb1.H0057 as tb1_H0057"
        Sql_Select_Set += ",tb1.H0058 as tb1_H0058"
        Sql_Select_Set += ",tb1.H0061 as tb1_H0061"
        Sql_Select_Set += ",tb1.H0062 as tb1_H0062"
        Sql_Select_Set += ",tb1.H0073 as tb1_H0073"
        Sql_Select_Set += ",tb1.H0077 as tb1_H0077"
        Sql_Select_Set += ",tb1.H0078 as tb1_H0078"
        Sql_Select_Set += ",tb1.H0081 as tb1_H0081"
        Sql_Select_Set += ",tb1.H0082 as tb1_H0082"
        Sql_Select_Set += ",tb1.H0083 as tb1_H0083"
        Sql_Select_Set += ",tb1.H0084 as tb1_H0084"
        Sql_Select_Set += ",tb1.H0085 as tb1_H0085"
        Sql_Select_Set += ",tb1.H0087 as tb1_H0087"
        Sql_Select_Set += ",tb1.H0088 as tb1_H0088"
        Sql_Select_Set += ",tb1.H0093 as tb1_H0093"
        Sql_Select_Set += ",tb1.H0097 as tb1_H0097"
        Sql_Select_Set += ",tb1.H0098 as tb1_H0098"
        Sql_Select_Set += ",tb1.H0101 as tb1_H0101"
        Sql_Select_Set += ",tb1.H0102 as tb1_H0102"
        Sql_Select_Set += ",tb1.H0103 as tb1_H0103"
        Sql_Select_Set += ",tb1.H0104 as tb1_H0104"
        Sql_Select_Set += ",tb1.H0105 as tb1_H0105"
        Sql_Select_Set += ",tb1.H0107 as tb1_H0107"
        Sql_Select_Set += ",tb1.H0108 as tb1_H0108"
        Sql_Select_Set += ",tb1.H0113 as tb1_H0113"
        Sql_Select_Set += ",tb1.H0117 as tb1_H0117"
        Sql_Select_Set += ",tb1.H0118 as tb1_H0118"
        Sql_Select_Set += ",tb1.H0121 as tb1_H0121"
        Sql_Select_Set += ",tb1.H0122 as tb1_H0122"
        Sql_Select_Set += ",tb1.H0133 as tb1_H0133"
        Sql_Select_Set += ",tb1.H0137 as tb1_H0137"
        Sql_Select_Set += ",tb1.H0138 as tb1_H0138"
        Sql_Select_Set += ",tb1.H0143 as tb1_H0143"
        Sql_Select_Set += ",tb1.H0147 as tb1_H0147"
        Sql_Select_Set += ",tb1.H0148 as tb1_H0148"
        Sql_Select_Set += ",tb1.H0151 as tb1_H0151"
        Sql_Select_Set += ",tb1.H0152 as tb1_H0152"
        Sql_Select_Set += ",tb1.H0163 as tb1_H0163"
        Sql_Select_Set += ",tb1.H0167 as tb1_H0167"
        Sql_Select_Set += ",tb1.H0168 as tb1_H0168"
        Sql_Select_Set += ",tb1.H0173 as tb1_H0173"
        Sql_Select_Set += ",tb1.H0177 as tb1_H0177"
        Sql_Select_Set += ",tb1.H0178 as tb1_H0178"
        Sql_Select_Set += ",tb1.H0181 as tb1_H0181"
        Sql_Select_Set += ",tb1.H0182 as tb1_H0182"
        Sql_Select_Set += ",tb1.H0191 as tb1_H0191"
        Sql_Select_Set += ",tb1.H0192 as tb1_H0192"
        Sql_Select_Set += ",tb1.H0193 as tb1_H0193"
        ' The ten 入力フラグ columns keep their names inside the alias, giving fields such as
        ' tb1_入力フラグ01 through tb1_入力フラグ10.
        Sql_Select_Set += ",tb1.入力フラグ01 as tb1_入力フラグ01"
        Sql_Select_Set += ",tb1.入力フラグ02 as tb1_入力フラグ02"
        Sql_Select_Set += ",tb1.入力フラグ03 as tb1_入力フラグ03"
        Sql_Select_Set += ",tb1.入力フラグ04 as tb1_入力フラグ04"
        Sql_Select_Set += ",tb1.入力フラグ05 as tb1_入力フラグ05"
        Sql_Select_Set += ",tb1.入力フラグ06 as tb1_入力フラグ06"
        Sql_Select_Set += ",tb1.入力フラグ07 as tb1_入力フラグ07"
        Sql_Select_Set += ",tb1.入力フラグ08 as tb1_入力フラグ08"
        Sql_Select_Set += ",tb1.入力フラグ09 as tb1_入力フラグ09"
        Sql_Select_Set += ",tb1.入力フラグ10 as tb1_入力フラグ10"
        ' UPDCHK is selected with the data columns, so callers get it from the same row they read.
        Sql_Select_Set += ",tb1.UPDCHK as tb1_UPDCHK"
        ' Every column reference above goes through the alias tb1 defined here, so renaming it
        ' means changing all of them.
        Sql_Select_Set += " from HENY1011 as tb1"
        ' NENDO is compared as a quoted string, while TCD and HCD are inserted unquoted through
        ' ToString, so those two values must render as plain numbers. The HCD range test is
        ' inclusive and applies on top of the equality test. With gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 400, the clause
        ' reads "tb1.HCD = 400 and tb1.HCD between 300 and 887" and can match rows, whereas 250 or
        ' 900 makes the whole clause false and returns no rows. The spaces padded around each
        ' piece keep the keywords and values apart once the continued lines are joined.
        Sql_Select_Set += "  where tb1.NENDO =  '" + gﾈﾝﾄﾞ + "' " _
                            & " and  tb1.TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString + " " _
                            & " and  tb1.HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString + " and " _
                             & " tb1.HCD between 300 and 887"
        ' The trailing semicolon closes the statement, so anything a caller appends afterwards
        ' would start a separate statement rather than extend this where clause.
        Sql_Select_Set += ";"

    End Function

End Class
