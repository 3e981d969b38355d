' Builds the text of one SQL SELECT statement for this page and returns it without running it. The
' query reads table HENY0913 under the alias tb1 and returns its key columns, the H-prefixed
' columns, 入力フラグ01 to 入力フラグ10 and UPDCHK. It filters rows by the page-level values gﾈﾝﾄﾞ,
' gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, so those values must be set before this method is called.
' Whatever runs the returned string gets at most the rows matching all three values, limited
' further to an HCD range.
Imports SELNETIX.DalteVio
Imports System.Data.Entity

Partial Public Class H0803画
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Only assembles a string, with no database access and no side effects. Calling it twice with
    ''' unchanged page values gives identical text.
    ''' </summary>
    Private Function Sql_Select_Set() As String
        ' The function's own name is used as its result variable. The clauses below are appended
        ' to it with +=, and whatever it holds at End Function is returned.
        Sql_Select_Set = ""
        ' Each selected column is aliased with a tb1_ prefix, so the result set exposes names such
        ' as tb1_H0011 rather than H0011. Code that reads the result must use these aliased names,
        ' and renaming an alias changes the name it has to look up. Every fragment begins with a
        ' space or a comma, so the pieces stay separate tokens when concatenated. The from clause
        ' ends directly after "tb1" with no trailing space, which is why the where clause below
        ' must start with a space.
        Sql_Select_Set = "select " _
                        & " tb1.NENDO as tb1_NENDO" _
                        & ",tb1.TCD as tb1_TCD" _
                        & ",tb1.HCD as tb1_HCD" _
                        & ",tb1.H0011 as tb1_H0011" _
                        & ",tb1.H0012 as tb1_H0012" _
                        & ",tb1.H0014 as tb1_H0014" _
                        & ",tb1.H0015 as tb1_H0015" _
                        & ",tb1.H0016 as tb1_H0016" _
                        & ",tb1.H0031 as tb1_H0031" _
                        & ",tb1.H0032 as tb1_H0032" _
                        & ",tb1.H0034 as tb1_H0034" _
                        & ",tb1.H0035 as tb1_H0035" _
                        & ",tb1.H0036 as tb1_H0036" _
                        & ",tb1.H0051 as tb1_H0051" _
                        & ",tb1.H0052 as tb1_H0052" _
                        & ",tb1.H0054 as tb1_H0054" _
                        & ",tb1.H0055 as tb1_H0055" _
                        & ",tb1.H0056 as tb1_H0056" _
                        & ",tb1.H0071 as tb1_H0071" _
                        & ",tb1.H0072 as tb1_H0072" _
                        & ",tb1.H0074 as tb1_H0074" _
                        & ",tb1.H0075 as tb1_H0075" _
                        & ",tb1.H0091 as tb1_H0091" _
                        & ",tb1.H0092 as tb1_H0092" _
                        & ",tb1.H0094 as tb1_H0094" _
                        & ",tb1.H0095 as tb1_H0095" _
                        & ",tb1.H0111 as tb1_H0111" _
                        & ",tb1.H0112 as tb1_H0112" _
                        & ",tb1.H0114 as tb1_H0114" _
                        & ",tb1.H0115 as tb1_H0115" _
                        & ",tb1.H0131 as tb1_H0131" _
                        & ",tb1.H0132 as tb1_H0132" _
                        & ",tb1.H0134 as tb1_H0134" _
                        & ",tb1.H0135 as tb1_H0135" _
                        & ",tb1.H0136 as tb1_H0136" _
                        & ",tb1.H0141 as tb1_H0141" _
                        & ",tb1.H0142 as tb1_H0142" _
                        & ",tb1.H0144 as tb1_H0144" _
                        & ",tb1.H0145 as tb1_H0145" _
                        & ",tb1.H0146 as tb1_H0146" _
                        & ",tb1.H0161 as tb1_H0161" _
                        & ",tb1.H0162 as tb1_H0162" _
                        & ",tb1.H0164 as tb1_H0164" _
                        & ",tb1.H0165 as tb1_H0165" _
                        & ",tb1.H0166 as tb1_H0166" _
                        & ",tb1.H0171 as tb1_H0171" _
                        & ",tb1.H0172 as tb1_H0172" _
                        & ",tb1.H0174 as tb1_H0174" _
                        & ",tb1.H0175 as tb1_H0175" _
                        & ",tb1.H0176 as tb1_H0176" _
                        & ",tb1.H0001 as tb1_H0001" _
                        & ",tb1.H0013 as tb1_H0013" _
                        & ",tb1.H0017 as tb1_H0017" _
                        & ",tb1.H0018 as tb1_H0018" _
                        & ",tb1.H0021 as tb1_H0021" _
                        & ",tb1.H0022 as tb1_H0022" _
                        & ",tb1.H0023 as tb1_H0023" _
                        & ",tb1.H0024 as tb1_H0024" _
                        & ",tb1.H0025 as tb1_H0025" _
                        & ",tb1.H0026 as tb1_H0026" _
                        & ",tb1.H0027 as tb1_H0027" _
                        & ",tb1.H0028 as tb1_H0028" _
                        & ",tb1.H0033 as tb1_H0033" _
                        & ",tb1.H0037 as tb1_H0037" _
                        & ",tb1.H0038 as tb1_H0038" _
                        & ",tb1.H0041 as tb1_H0041" _
                        & ",tb1.H0042 as tb1_H0042" _
                        & ",tb1.H0043 as tb1_H0043" _
                        & ",tb1.H0044 as tb1_H0044" _
                        & ",tb1.H0045 as tb1_H0045" _
                        & ",tb1.H0046 as tb1_H0046" _
                        & ",tb1.H0047 as tb1_H0047" _
                        & ",tb1.H0048 as tb1_H0048" _
                        & ",tb1.H0053 as tb1_H0053" _
                        & ",tb1.H0057 as tb1_H0057" _
                        & ",tb1.H0058 as tb1_H0058" _
                        & ",tb1.H0061 as tb1_H0061" _
                        & ",tb1.H0062 as tb1_H0062" _
                        & ",tb1.H0063 as tb1_H0063" _
                        & ",tb1.H0073 as tb1_H0073" _
                        & ",tb1.H0077 as tb1_H0077" _
                        & ",tb1.H0078 as tb1_H0078" _
                        & ",tb1.H0081 as tb1_H0081" _
                        & ",tb1.H0082 as tb1_H0082" _
                        & ",tb1.H0083 as tb1_H0083" _
                        & ",tb1.H0084 as tb1_H0084" _
                        & ",tb1.H0085 as tb1_H0085" _
                        & ",tb1.H0087 as tb1_H0087" _
                        & ",tb1.H0088 as tb1_H0088" _
                        & ",tb1.H0093 as tb1_H0093" _
                        & ",tb1.H0097 as tb1_H0097" _
                        & ",tb1.H0098 as tb1_H0098" _
                        & ",tb1.H0101 as tb1_H0101" _
                        & ",tb1.H0102 as tb1_H0102" _
                        & ",tb1.H0103 as tb1_H0103" _
                        & ",tb1.H0104 as tb1_H0104" _
                        & ",tb1.H0105 as tb1_H0105" _
                        & ",tb1.H0107 as tb1_H0107" _
                        & ",tb1.H0108 as tb1_H0108" _
                        & ",tb1.H0113 as tb1_H0113" _
                        & ",tb1.H0117 as tb1_H0117" _
                        & ",tb1.H0118 as tb1_H0118" _
                        & ",tb1.H0121 as tb1_H0121" _
                        & ",tb1.H0122 as tb1_H0122" _
                        & ",tb1.H0123 as tb1_H0123" _
                        & ",tb1.H0133 as tb1_H0133" _
                        & ",tb1.H0137 as tb1_H0137" _
                        & ",tb1.H0138 as tb1_H0138" _
                        & ",tb1.H0143 as tb1_H0143" _
                        & ",tb1.H0147 as tb1_H0147" _
                        & ",tb1.H0148 as tb1_H0148" _
                        & ",tb1.H0151 as tb1_H0151" _
                        & ",tb1.H0152 as tb1_H0152" _
                        & ",tb1.H0163 as tb1_H0163" _
                        & ",tb1.H0167 as tb1_H0167" _
                        & ",tb1.H0168 as tb1_H0168" _
                        & ",tb1.H0173 as tb1_H0173" _
                        & ",tb1.H0177 as tb1_H0177" _
                        & ",tb1.H0178 as tb1_H0178" _
                        & ",tb1.H0181 as tb1_H0181" _
                        & ",tb1.H0182 as tb1_H0182" _
                        & ",tb1.H0191 as tb1_H0191" _
                        & ",tb1.H0192 as tb1_H0192" _
                        & ",tb1.H0193 as tb1_H0193" _
                        & ",tb1.入力フラグ01 as tb1_入力フラグ01" _
                        & ",tb1.入力フラグ02 as tb1_入力フラグ02" _
                        & ",tb1.入力フラグ03 as tb1_入力フラグ03" _
                        & ",tb1.入力フラグ04 as tb1_入力フラグ04" _
                        & ",tb1.入力フラグ05 as tb1_入力フラグ05" _
                        & ",tb1.入力フラグ06 as tb1_入力フラグ06" _
                        & ",tb1.入力フラグ07 as tb1_入力フラグ07" _
                        & ",tb1.入力フラグ08 as tb1_入力フラグ08" _
                        & ",tb1.入力フラグ09 as tb1_入力フラグ09" _
                        & ",tb1.入力フラグ10 as tb1_入力フラグ10" _
                        & ",tb1.UPDCHK as tb1_UPDCHK" _
                        & " from HENY0913 as tb1"

        ' NENDO is compared as a quoted text literal, while TCD and HCD are compared as unquoted
        ' values built from ToString. For example, if gﾈﾝﾄﾞ is "2020", gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ is 13 and
        ' gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ is 5, this appends "where tb1.NENDO = '2020' and tb1.TCD = 13 and tb1.HCD =
        ' 5". The leading spaces keep "where" from fusing with the alias "tb1" at the end of the
        ' from clause.
        Sql_Select_Set += "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' " _
                          & " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " " _
                          & " and  tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & ""
        ' The literals 001 and 887 are read as the numbers 1 and 887, so this adds an inclusive
        ' range of 1 to 887 on top of the equality on HCD above. When gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ is inside that
        ' range, this condition changes nothing. When it is outside, for example 888 or 0, the two
        ' conditions can never both hold and the query returns no rows.
        Sql_Select_Set += " and  tb1.HCD between 001 and 887"

        ' Ends the statement with a semicolon. Anything appended to the returned string later
        ' would come after this terminator rather than extending the where clause.
        Sql_Select_Set += ";"
    End Function

End Class
