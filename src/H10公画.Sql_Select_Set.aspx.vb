' Builds the text of one SQL select statement that reads rows from table HENY11公 for this page.
' The function appends a fixed list of tb1 columns, each aliased with a tb1_ prefix, and then
' filters on the page fields gﾈﾝﾄﾞ and gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ plus a fixed HCD of 999. Both fields must be
' set before Sql_Select_Set is called, because the method reads them but never assigns them. It
' returns the query as a string and does not run it.
Partial Public Class H10公画
    Inherits System.Web.UI.Page
    ''' <summary>
    ''' Placed unquoted into the where clause as the TCD value, so if it is never set its default of
    ''' 0 yields "tb1.TCD = 0".
    ''' </summary>
    Private gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As Integer
    ''' <summary>
    ''' Converted with CStr and wrapped in single quotes to form the NENDO literal; if it is never
    ''' set, it holds Date's default value.
    ''' </summary>
    Private gﾈﾝﾄﾞ As Date

    ''' <summary>
    ''' Appends one column per line and returns the statement ending in a semicolon. Each alias is
    ''' the column name with a tb1_ prefix, so code reading the result looks columns up by those
    ''' aliases.
    ''' </summary>
    Private Function Sql_Select_Set() As String
        Dim ret As String = ""
        ret = "select "
        ' Only this first column has no leading comma, and every later line starts with one, so
        ' adding or removing a column must keep that pattern.
        ret = ret + " tb1.NENDO as tb1_NENDO"
        ret = ret + ",tb1.TCD as tb1_TCD"
        ret = ret + ",tb1.HCD as tb1_HCD"
        ret = ret + ",tb1.H0111 as tb1_H0111"
        ret = ret + ",tb1.H0112 as tb1_H0112"
        ret = ret + ",tb1.H0121 as tb1_H0121"
        ret = ret + ",tb1.H0122 as tb1_H0122"
        ret = ret + ",tb1.H0051 as tb1_H0051"
        ret = ret + ",tb1.H0052 as tb1_H0052"
        ret = ret + ",tb1.H0061 as tb1_H0061"
        ret = ret + ",tb1.H0062 as tb1_H0062"
        ret = ret + ",tb1.H0081 as tb1_H0081"
        ret = ret + ",tb1.H0211 as tb1_H0211"
        ret = ret + ",tb1.H0212 as tb1_H0212"
        ret = ret + ",tb1.H0221 as tb1_H0221"
        ret = ret + ",tb1.H0222 as tb1_H0222"
        ret = ret + ",tb1.H0311 as tb1_H0311"
        ret = ret + ",tb1.H0312 as tb1_H0312"
        ret = ret + ",tb1.H0321 as tb1_H0321"
        ret = ret + ",tb1.H0322 as tb1_H0322"
        ret = ret + ",tb1.H0411 as tb1_H0411"
        ret = ret + ",tb1.H0412 as tb1_H0412"
        ret = ret + ",tb1.H0421 as tb1_H0421"
        ret = ret + ",tb1.H0422 as tb1_H0422"
        ret = ret + ",tb1.H0511 as tb1_H0511"
        ret = ret + ",tb1.H0521 as tb1_H0521"
        ret = ret + ",tb1.H0161 as tb1_H0161"
        ret = ret + ",tb1.H0261 as tb1_H0261"
        ret = ret + ",tb1.H0361 as tb1_H0361"
        ret = ret + ",tb1.H0461 as tb1_H0461"
        ret = ret + ",tb1.H0113 as tb1_H0113"
        ret = ret + ",tb1.H0123 as tb1_H0123"

        ret = ret + ",tb1.H0131 as tb1_H0131"
        ret = ret + ",tb1.H0132 as tb1_H0132"
        ret = ret + ",tb1.H0133 as tb1_H0133"
        ret = ret + ",tb1.H0134 as tb1_H0134"
        ret = ret + ",tb1.H0135 as tb1_H0135"
        ret = ret + ",tb1.H0162 as tb1_H0162"

        ret = ret + ",tb1.H0213 as tb1_H0213"
        ret = ret + ",tb1.H0223 as tb1_H0223"

        ret = ret + ",tb1.H0231 as tb1_H0231"
        ret = ret + ",tb1.H0232 as tb1_H0232"
        ret = ret + ",tb1.H0233 as tb1_H0233"
        ret = ret + ",tb1.H0234 as tb1_H0234"
        ret = ret + ",tb1.H0235 as tb1_H0235"
        ret = ret + ",tb1.H0262 as tb1_H0262"

        ret = ret + ",tb1.H0313 as tb1_H0313"
        ret = ret + ",tb1.H0323 as tb1_H0323"

        ret = ret + ",tb1.H0331 as tb1_H0331"
        ret = ret + ",tb1.H0332 as tb1_H0332"
        ret = ret + ",tb1.H0333 as tb1_H0333"
        ret = ret + ",tb1.H0334 as tb1_H0334"
        ret = ret + ",tb1.H0335 as tb1_H0335"
        ret = ret + ",tb1.H0362 as tb1_H0362"

        ret = ret + ",tb1.H0413 as tb1_H0413"
        ret = ret + ",tb1.H0423 as tb1_H0423"

        ret = ret + ",tb1.H0431 as tb1_H0431"
        ret = ret + ",tb1.H0432 as tb1_H0432"
        ret = ret + ",tb1.H0433 as tb1_H0433"
        ret = ret + ",tb1.H0434 as tb1_H0434"
        ret = ret + ",tb1.H0435 as tb1_H0435"
        ret = ret + ",tb1.H0462 as tb1_H0462"

        ret = ret + ",tb1.H0512 as tb1_H0512"
        ret = ret + ",tb1.H0513 as tb1_H0513"
        ret = ret + ",tb1.H0522 as tb1_H0522"
        ret = ret + ",tb1.H0523 as tb1_H0523"

        ret = ret + ",tb1.H0531 as tb1_H0531"
        ret = ret + ",tb1.H0532 as tb1_H0532"
        ret = ret + ",tb1.H0533 as tb1_H0533"
        ret = ret + ",tb1.H0534 as tb1_H0534"
        ret = ret + ",tb1.H0535 as tb1_H0535"
        ret = ret + ",tb1.H0561 as tb1_H0561"
        ret = ret + ",tb1.H0562 as tb1_H0562"

        ret = ret + ",tb1.H0053 as tb1_H0053"
        ret = ret + ",tb1.H0063 as tb1_H0063"

        ret = ret + ",tb1.H0071 as tb1_H0071"
        ret = ret + ",tb1.H0072 as tb1_H0072"
        ret = ret + ",tb1.H0073 as tb1_H0073"
        ret = ret + ",tb1.H0082 as tb1_H0082"
        ' UPDCHK is the last column selected, so the next line starts with a space before "from"
        ' rather than with a comma.
        ret = ret + ",tb1.UPDCHK as tb1_UPDCHK"

        ret = ret + " from HENY11公 as tb1"
        ' Example: with gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = 13 the filter ends "tb1.TCD = 13 and tb1.HCD = 999". The
        ' NENDO text is whatever CStr produces for the Date under the current culture.
        ret = ret + "  where tb1.NENDO =  " + "'" + CStr(gﾈﾝﾄﾞ) + "' " + " and " + " tb1.TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() + " and " + " tb1.HCD = 999"
        ret = ret + ";"
        Return ret
    End Function
End Class
