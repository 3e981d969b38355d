' Writes one comma-separated file of per-insurer yearly statistics from table HENY10114, for one
' year value and one prefecture number. A SQL string is built from the arguments and a header row
' is written to pPATH. Each reader row then becomes one line whose fields follow the same column
' order as the SELECT list and the header. The insurer name comes from a lookup in 保険者マスタ for each
' row, and each finished line goes through CNM_CUT before it is written. If no data line is
' written the file is deleted; otherwise the line count is added to HENCNT, and any failure is
' rethrown with the function name in front.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports System.Math
Imports System.Data.OleDb
Imports System.Data.Odbc
Imports System.Text

Partial Public Class FPDCLASShcsvH30

    '年度ごと 保険者別の集計　費用額等統計　平成30年度

    Function HY0904CV(g選択 As Integer, pPATH As String, pﾈﾝﾄﾞ As String, pﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As String, pﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As String) As Boolean
        ' SQLcmd is built by plain string concatenation, so each argument becomes SQL text; each
        ' WHERE clause below shows how its argument is escaped or converted.
        Dim SQLcmd As String
        ' Starts as Nothing so Finally can tell whether the query ever returned a reader before
        ' disposing it.
        Dim dbReader As OdbcDataReader = Nothing
        ' Holds one CSV data line; it is reset at the top of each row so fields from the previous
        ' row never carry over.
        Dim WW_Line As String = ""
        ' Counts data lines only, never the header; Finally uses it to choose between deleting the
        ' file and adding to HENCNT.
        Dim WW_LineCNT As Integer = 0

        ' Every selected column gets a tb1_ alias, and the reader lookups in the loop use those
        ' aliases. Renaming a column here means changing its dbReader.Item key. Adding one means
        ' adding a header label and a row field in the same position, or the file's columns shift.
        SQLcmd = "SELECT "
        SQLcmd += " tb1.TCD As tb1_TCD"      '都道府県番号"
        SQLcmd += ",tb1.NENDO As tb1_NENDO"      '年度"
        SQLcmd += ",tb1.HCD As tb1_HCD"      '保険者番号"
        ' H0001 is one of only two values the row builder reformats; it is parsed as a Decimal and
        ' written with four decimal places.
        SQLcmd += ",tb1.H0001 As tb1_H0001"      '診療種類01　件数　実日数（日）－入院外－医科－医科診療"
        SQLcmd += ",tb1.H0011 As tb1_H0011"      '診療種類01　件数　初診（回）－入院外－医科－医科診療"
        SQLcmd += ",tb1.H0012 As tb1_H0012"      '診療種類01　件数　再診（回）－入院外－医科－医科診療"
        SQLcmd += ",tb1.H0013 As tb1_H0013"      '診療種類01　件数　訪問診療（回）－入院外－医科－医科診療"
        SQLcmd += ",tb1.H0014 As tb1_H0014"      '診療種類01　件数　歯科訪問診療（人）－入院外－医科－医科診療"
        SQLcmd += ",tb1.H0015 As tb1_H0015"      '診療種類01　件数　その他（日）－入院外－医科－医科診療"
        SQLcmd += ",tb1.H0016 As tb1_H0016"      '診療種類01　件数　調剤（件）－入院外－医科－医科診療"
        SQLcmd += ",tb1.H0017 As tb1_H0017"      '診療種類01　件数　訪問看護（件）－入院外－医科－医科診療"
        SQLcmd += ",tb1.H0018 As tb1_H0018"      '診療種類01　件数　レセプト件数－入院外－医科－医科診療"
        ' 金額 columns are point totals and are written exactly as the database returns them.
        SQLcmd += ",tb1.H0021 As tb1_H0021"      '診療種類01　金額　初診料（点）－入院外－医科－医科診療"
        SQLcmd += ",tb1.H0022 As tb1_H0022"      '診療種類01　金額　再診料（点）－入院外－医科－医科診療"
        SQLcmd += ",tb1.H0023 As tb1_H0023"      '診療種類01　金額　訪問診療料（点）－入院外－医科－医科診療"
        SQLcmd += ",tb1.H0024 As tb1_H0024"      '診療種類01　金額　歯科訪問診療料（点）－入院外－医科－医科診療"
        SQLcmd += ",tb1.H0025 As tb1_H0025"      '診療種類01　金額　その他（点）－入院外－医科－医科診療"
        SQLcmd += ",tb1.H0026 As tb1_H0026"      '診療種類01　金額　調剤（点）－入院外－医科－医科診療"
        SQLcmd += ",tb1.H0027 As tb1_H0027"      '診療種類01　金額　訪問看護（点）－入院外－医科－医科診療"
        SQLcmd += ",tb1.H0028 As tb1_H0028"      '診療種類01　金額　総計（点）－入院外－医科－医科診療"
        ' 構成比 (composition ratio) columns are passed through as returned, with no rounding or
        ' scaling in this function.
        SQLcmd += ",tb1.H0031 As tb1_H0031"      '診療種類01　構成比　実日数　－入院外－医科－医科診療"
        SQLcmd += ",tb1.H0032 As tb1_H0032"      '診療種類01　構成比　初診　－入院外－医科－医科診療"
        SQLcmd += ",tb1.H0033 As tb1_H0033"      '診療種類01　構成比　再診　－入院外－医科－医科診療"
        SQLcmd += ",tb1.H0034 As tb1_H0034"      '診療種類01　構成比　訪問診療　－入院外－医科－医科診療"
        SQLcmd += ",tb1.H0035 As tb1_H0035"      '診療種類01　構成比　歯科訪問診療　－入院外－医科－医科診療"
        SQLcmd += ",tb1.H0036 As tb1_H0036"      '診療種類01　構成比　その他　－入院外－医科－医科診療"
        SQLcmd += ",tb1.H0037 As tb1_H0037"      '診療種類01　構成比　調剤　－入院外－医科－医科診療"
        SQLcmd += ",tb1.H0038 As tb1_H0038"      '診療種類01　構成比　訪問看護　－入院外－医科－医科診療"
        ' 診療種類02 selects fewer 構成比 columns than 診療種類01, only H0061 and H0062, and the header and
        ' row builder list exactly the same set.
        SQLcmd += ",tb1.H0041 As tb1_H0041"      '診療種類02　件数　実日数（日）－入院－医科－医科診療"
        SQLcmd += ",tb1.H0042 As tb1_H0042"      '診療種類02　件数　初診（回）－入院－医科－医科診療"
        SQLcmd += ",tb1.H0043 As tb1_H0043"      '診療種類02　件数　再診（回）－入院－医科－医科診療"
        SQLcmd += ",tb1.H0044 As tb1_H0044"      '診療種類02　件数　訪問診療（回）－入院－医科－医科診療"
        SQLcmd += ",tb1.H0045 As tb1_H0045"      '診療種類02　件数　歯科訪問診療（人）－入院－医科－医科診療"
        SQLcmd += ",tb1.H0046 As tb1_H0046"      '診療種類02　件数　その他（日）－入院－医科－医科診療"
        SQLcmd += ",tb1.H0047 As tb1_H0047"      '診療種類02　件数　調剤（件）－入院－医科－医科診療"
        SQLcmd += ",tb1.H0048 As tb1_H0048"      '診療種類02　件数　訪問看護（件）－入院－医科－医科診療"
        SQLcmd += ",tb1.H0051 As tb1_H0051"      '診療種類02　金額　初診料（点）－入院－医科－医科診療"
        SQLcmd += ",tb1.H0052 As tb1_H0052"      '診療種類02　金額　再診料（点）－入院－医科－医科診療"
        SQLcmd += ",tb1.H0053 As tb1_H0053"      '診療種類02　金額　訪問診療料（点）－入院－医科－医科診療"
        SQLcmd += ",tb1.H0054 As tb1_H0054"      '診療種類02　金額　歯科訪問診療料（点）－入院－医科－医科診療"
        SQLcmd += ",tb1.H0055 As tb1_H0055"      '診療種類02　金額　その他（点）－入院－医科－医科診療"
        SQLcmd += ",tb1.H0056 As tb1_H0056"      '診療種類02　金額　調剤（点）－入院－医科－医科診療"
        SQLcmd += ",tb1.H0057 As tb1_H0057"      '診療種類02　金額　訪問看護（点）－入院－医科－医科診療"
        SQLcmd += ",tb1.H0058 As tb1_H0058"      '診療種類02　金額　総計（点）－入院－医科－医科診療"
        SQLcmd += ",tb1.H0061 As tb1_H0061"      '診療種類02　構成比　初診　－入院－医科－医科診療"
        SQLcmd += ",tb1.H0062 As tb1_H0062"      '診療種類02　構成比　再診　－入院－医科－医科診療"
        SQLcmd += ",tb1.H0071 As tb1_H0071"      '診療種類03　件数　実日数（日）－入院外－歯科－医科診療"
        SQLcmd += ",tb1.H0072 As tb1_H0072"      '診療種類03　件数　初診（回）－入院外－歯科－医科診療"
        SQLcmd += ",tb1.H0073 As tb1_H0073"      '診療種類03　件数　再診（回）－入院外－歯科－医科診療"
        SQLcmd += ",tb1.H0074 As tb1_H0074"      '診療種類03　件数　訪問診療（回）－入院外－歯科－医科診療"
        SQLcmd += ",tb1.H0075 As tb1_H0075"      '診療種類03　件数　歯科訪問診療（人）－入院外－歯科－医科診療"
        SQLcmd += ",tb1.H0077 As tb1_H0077"      '診療種類03　件数　その他（日）－入院外－歯科－医科診療"
        SQLcmd += ",tb1.H0078 As tb1_H0078"      '診療種類03　件数　レセプト件数－入院外－歯科－医科診療"
        SQLcmd += ",tb1.H0081 As tb1_H0081"      '診療種類03　金額　初診料（点）－入院外－歯科－医科診療"
        SQLcmd += ",tb1.H0082 As tb1_H0082"      '診療種類03　金額　再診料（点）－入院外－歯科－医科診療"
        SQLcmd += ",tb1.H0083 As tb1_H0083"      '診療種類03　金額　訪問診療料（点）－入院外－歯科－医科診療"
        SQLcmd += ",tb1.H0084 As tb1_H0084"      '診療種類03　金額　歯科訪問診療料（点）－入院外－歯科－医科診療"
        SQLcmd += ",tb1.H0085 As tb1_H0085"      '診療種類03　金額　その他（点）－入院外－歯科－医科診療"
        SQLcmd += ",tb1.H0087 As tb1_H0087"      '診療種類03　金額　総計（点）－入院外－歯科－医科診療"
        SQLcmd += ",tb1.H0088 As tb1_H0088"      '診療種類03　構成比　実日数　－入院外－歯科－医科診療"
        SQLcmd += ",tb1.H0091 As tb1_H0091"      '診療種類04　件数　実日数（日）－入院－歯科－医科診療"
        SQLcmd += ",tb1.H0092 As tb1_H0092"      '診療種類04　件数　初診（回）－入院－歯科－医科診療"
        SQLcmd += ",tb1.H0093 As tb1_H0093"      '診療種類04　件数　再診（回）－入院－歯科－医科診療"
        SQLcmd += ",tb1.H0094 As tb1_H0094"      '診療種類04　件数　訪問診療（回）－入院－歯科－医科診療"
        SQLcmd += ",tb1.H0095 As tb1_H0095"      '診療種類04　件数　歯科訪問診療（人）－入院－歯科－医科診療"
        SQLcmd += ",tb1.H0097 As tb1_H0097"      '診療種類04　件数　その他（日）－入院－歯科－医科診療"
        SQLcmd += ",tb1.H0098 As tb1_H0098"      '診療種類04　件数　レセプト件数－入院－歯科－医科診療"
        SQLcmd += ",tb1.H0101 As tb1_H0101"      '診療種類04　金額　初診料（点）－入院－歯科－医科診療"
        SQLcmd += ",tb1.H0102 As tb1_H0102"      '診療種類04　金額　再診料（点）－入院－歯科－医科診療"
        SQLcmd += ",tb1.H0103 As tb1_H0103"      '診療種類04　金額　訪問診療料（点）－入院－歯科－医科診療"
        SQLcmd += ",tb1.H0104 As tb1_H0104"      '診療種類04　金額　歯科訪問診療料（点）－入院－歯科－医科診療"
        SQLcmd += ",tb1.H0105 As tb1_H0105"      '診療種類04　金額　その他（点）－入院－歯科－医科診療"
        SQLcmd += ",tb1.H0107 As tb1_H0107"      '診療種類04　金額　総計（点）－入院－歯科－医科診療"
        SQLcmd += ",tb1.H0108 As tb1_H0108"      '診療種類04　構成比　実日数　－入院－歯科－医科診療"
        SQLcmd += ",tb1.H0111 As tb1_H0111"      '診療種類05　件数　実日数（日）－入院外－歯科－歯科診療"
        SQLcmd += ",tb1.H0112 As tb1_H0112"      '診療種類05　件数　初診（回）－入院外－歯科－歯科診療"
        SQLcmd += ",tb1.H0113 As tb1_H0113"      '診療種類05　件数　再診（回）－入院外－歯科－歯科診療"
        SQLcmd += ",tb1.H0114 As tb1_H0114"      '診療種類05　件数　訪問診療（回）－入院外－歯科－歯科診療"
        SQLcmd += ",tb1.H0115 As tb1_H0115"      '診療種類05　件数　歯科訪問診療（人）－入院外－歯科－歯科診療"
        SQLcmd += ",tb1.H0117 As tb1_H0117"      '診療種類05　件数　その他（日）－入院外－歯科－歯科診療"
        SQLcmd += ",tb1.H0118 As tb1_H0118"      '診療種類05　件数　レセプト件数－入院外－歯科－歯科診療"
        SQLcmd += ",tb1.H0121 As tb1_H0121"      '診療種類05　構成比　実日数　－入院外－歯科－歯科診療"
        SQLcmd += ",tb1.H0122 As tb1_H0122"      '診療種類05　構成比　初診　－入院外－歯科－歯科診療"
        SQLcmd += ",tb1.H0131 As tb1_H0131"      '診療種類06　件数　実日数（日）－入院外－医科－歯科診療"
        SQLcmd += ",tb1.H0132 As tb1_H0132"      '診療種類06　件数　初診（回）－入院外－医科－歯科診療"
        SQLcmd += ",tb1.H0133 As tb1_H0133"      '診療種類06　件数　再診（回）－入院外－医科－歯科診療"
        SQLcmd += ",tb1.H0134 As tb1_H0134"      '診療種類06　件数　訪問診療（回）－入院外－医科－歯科診療"
        SQLcmd += ",tb1.H0135 As tb1_H0135"      '診療種類06　件数　歯科訪問診療（人）－入院外－医科－歯科診療"
        SQLcmd += ",tb1.H0136 As tb1_H0136"      '診療種類06　件数　その他（日）－入院外－医科－歯科診療"
        SQLcmd += ",tb1.H0137 As tb1_H0137"      '診療種類06　件数　調剤（件）－入院外－医科－歯科診療"
        SQLcmd += ",tb1.H0138 As tb1_H0138"      '診療種類06　件数　訪問看護（件）－入院外－医科－歯科診療"
        SQLcmd += ",tb1.H0141 As tb1_H0141"      '診療種類06　金額　初診料（点）－入院外－医科－歯科診療"
        SQLcmd += ",tb1.H0142 As tb1_H0142"      '診療種類06　金額　再診料（点）－入院外－医科－歯科診療"
        SQLcmd += ",tb1.H0143 As tb1_H0143"      '診療種類06　金額　訪問診療料（点）－入院外－医科－歯科診療"
        SQLcmd += ",tb1.H0144 As tb1_H0144"      '診療種類06　金額　歯科訪問診療料（点）－入院外－医科－歯科診療"
        SQLcmd += ",tb1.H0145 As tb1_H0145"      '診療種類06　金額　その他（点）－入院外－医科－歯科診療"
        SQLcmd += ",tb1.H0146 As tb1_H0146"      '診療種類06　金額　調剤（点）－入院外－医科－歯科診療"
        SQLcmd += ",tb1.H0147 As tb1_H0147"      '診療種類06　金額　訪問看護（点）－入院外－医科－歯科診療"
        SQLcmd += ",tb1.H0148 As tb1_H0148"      '診療種類06　金額　総計（点）－入院外－医科－歯科診療"
        SQLcmd += ",tb1.H0151 As tb1_H0151"      '診療種類06　構成比　実日数　－入院外－医科－歯科診療"
        SQLcmd += ",tb1.H0152 As tb1_H0152"      '診療種類06　構成比　初診　－入院外－医科－歯科診療"
        SQLcmd += ",tb1.H0161 As tb1_H0161"      '診療種類07　件数　実日数（日）－入院－医科－歯科診療"
        SQLcmd += ",tb1.H0162 As tb1_H0162"      '診療種類07　件数　初診（回）－入院－医科－歯科診療"
        SQLcmd += ",tb1.H0163 As tb1_H0163"      '診療種類07　件数　再診（回）－入院－医科－歯科診療"
        SQLcmd += ",tb1.H0164 As tb1_H0164"      '診療種類07　件数　訪問診療（回）－入院－医科－歯科診療"
        SQLcmd += ",tb1.H0165 As tb1_H0165"      '診療種類07　件数　歯科訪問診療（人）－入院－医科－歯科診療"
        SQLcmd += ",tb1.H0166 As tb1_H0166"      '診療種類07　件数　その他（日）－入院－医科－歯科診療"
        SQLcmd += ",tb1.H0167 As tb1_H0167"      '診療種類07　件数　調剤（件）－入院－医科－歯科診療"
        SQLcmd += ",tb1.H0168 As tb1_H0168"      '診療種類07　件数　訪問看護（件）－入院－医科－歯科診療"
        SQLcmd += ",tb1.H0171 As tb1_H0171"      '診療種類07　金額　初診料（点）－入院－医科－歯科診療"
        SQLcmd += ",tb1.H0172 As tb1_H0172"      '診療種類07　金額　再診料（点）－入院－医科－歯科診療"
        SQLcmd += ",tb1.H0173 As tb1_H0173"      '診療種類07　金額　訪問診療料（点）－入院－医科－歯科診療"
        SQLcmd += ",tb1.H0174 As tb1_H0174"      '診療種類07　金額　歯科訪問診療料（点）－入院－医科－歯科診療"
        SQLcmd += ",tb1.H0175 As tb1_H0175"      '診療種類07　金額　その他（点）－入院－医科－歯科診療"
        SQLcmd += ",tb1.H0176 As tb1_H0176"      '診療種類07　金額　調剤（点）－入院－医科－歯科診療"
        SQLcmd += ",tb1.H0177 As tb1_H0177"      '診療種類07　金額　訪問看護（点）－入院－医科－歯科診療"
        SQLcmd += ",tb1.H0178 As tb1_H0178"      '診療種類07　金額　総計（点）－入院－医科－歯科診療"
        SQLcmd += ",tb1.H0181 As tb1_H0181"      '診療種類07　構成比　実日数　－入院－医科－歯科診療"
        SQLcmd += ",tb1.H0182 As tb1_H0182"      '診療種類07　構成比　初診　－入院－医科－歯科診療"
        ' The 不明分 count and points are appended like any other column; only H0193 after them gets
        ' special formatting.
        SQLcmd += ",tb1.H0191 As tb1_H0191"      '不明分件数（件）－その他－－－"
        SQLcmd += ",tb1.H0192 As tb1_H0192"      '不明分金額（点）－その他－－－"
        ' H0193 has no label; it is the last field of every line and is written with four decimal
        ' places.
        SQLcmd += ",tb1.H0193 As tb1_H0193"
        ' All columns come from the single table HENY10114 under alias tb1; 保険者マスタ is used only in
        ' the subquery and in the name lookup.
        SQLcmd += " from HENY10114 As tb1 "

        ' The year is compared as a quoted string literal, and each single quote in pﾈﾝﾄﾞ is
        ' doubled, so a'b becomes 'a''b' and cannot close the literal early.
        SQLcmd += " where tb1.NENDO='" & Replace(pﾈﾝﾄﾞ, "'", "''") & "' "

        ' Val turns the prefecture argument into a number before it is pasted in. For example,
        ' "13" gives 13, "13x" also gives 13, and empty or non-numeric text gives 0, which matches
        ' only rows with TCD 0.
        SQLcmd += " and " & " tb1.TCD=" & Val(pﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ) & " "
        ' g選択 is inserted as a literal and picks one of two OR branches. With 0 and pﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
        ' "301" the first branch reads (tb1.HCD=301 and 0=0), and the second branch is false. With
        ' 1 the first branch is false. Any other value makes both branches false, so no rows come
        ' back.
        SQLcmd += " and " & " ((tb1.HCD=" & Val(pﾎｹﾝｼｬﾊﾞﾝｺﾞｳ) & "  and " & g選択 & "=0) or  "
        ' With g選択=1 a row is kept only when 保険者マスタ has SEL=1 for the same TCD and HCD. When the
        ' master has no such row the subquery yields NULL, the comparison is not true, and the row
        ' is dropped.
        SQLcmd += "((select SEL from 保険者マスタ where TCD=tb1.TCD and HCD=tb1.HCD)=1 "
        SQLcmd += " and " & g選択 & "=1))"
        ' This range limit applies in both selection modes, so an insurer number below 300 or
        ' above 887 passed with g選択=0 still returns nothing.
        SQLcmd += " and " & "tb1.HCD between 300 and 887 "

        ' Sorting by year and then insurer number puts lines in ascending HCD order; because the
        ' year is fixed by the WHERE clause, HCD alone decides the order in practice.
        SQLcmd += " ORDER BY tb1.NENDO ASC , tb1.HCD ASC "

        ' Every normal exit reaches the True assignment after End Try, and errors leave through
        ' the rethrow in Catch, so a caller learns of failure only from an exception.
        HY0904CV = False

        ' The writer is created before the Try. A failure to open pPATH therefore propagates
        ' without the HY0904CV prefix and without the cleanup in Finally.
        Dim fileWriter As System.IO.StreamWriter
        Dim enc As Encoding = Encoding.GetEncoding(932)
        ' Append is False, so any existing file at pPATH is replaced. Code page 932 is used for
        ' the header and the data lines alike.
        fileWriter = New System.IO.StreamWriter(pPATH, False, enc)
        ' Stays True while the writer is open and is cleared right after the normal Close, so
        ' Finally closes the writer only on the error path and never closes it twice.
        Dim WW_FILEWRITER_OUTPUT As Boolean = True

        Try
            ' Header fields are each wrapped in double quotes; most data fields below are not.
            Dim WW_buff As String = ""
            ' The three leading labels are year, insurer number and insurer name. The H labels
            ' that follow must stay in the same order as the row fields appended in the loop.
            WW_buff += """" & "年度" & """"
            WW_buff += "," & """" & "保険者番号" & """"
            WW_buff += "," & """" & "保険者名" & """"
            WW_buff += "," & """" & "H0001" & """"
            WW_buff += "," & """" & "H0011" & """"
            WW_buff += "," & """" & "H0012" & """"
            WW_buff += "," & """" & "H0013" & """"
            WW_buff += "," & """" & "H0014" & """"
            WW_buff += "," & """" & "H0015" & """"
            WW_buff += "," & """" & "H0016" & """"
            WW_buff += "," & """" & "H0017" & """"
            WW_buff += "," & """" & "H0018" & """"
            WW_buff += "," & """" & "H0021" & """"
            WW_buff += "," & """" & "H0022" & """"
            WW_buff += "," & """" & "H0023" & """"
            WW_buff += "," & """" & "H0024" & """"
            WW_buff += "," & """" & "H0025" & """"
            WW_buff += "," & """" & "H0026" & """"
            WW_buff += "," & """" & "H0027" & """"
            WW_buff += "," & """" & "H0028" & """"
            WW_buff += "," & """" & "H0031" & """"
            WW_buff += "," & """" & "H0032" & """"
            WW_buff += "," & """" & "H0033" & """"
            WW_buff += "," & """" & "H0034" & """"
            WW_buff += "," & """" & "H0035" & """"
            WW_buff += "," & """" & "H0036" & """"
            WW_buff += "," & """" & "H0037" & """"
            WW_buff += "," & """" & "H0038" & """"
            WW_buff += "," & """" & "H0041" & """"
            WW_buff += "," & """" & "H0042" & """"
            WW_buff += "," & """" & "H0043" & """"
            WW_buff += "," & """" & "H0044" & """"
            WW_buff += "," & """" & "H0045" & """"
            WW_buff += "," & """" & "H0046" & """"
            WW_buff += "," & """" & "H0047" & """"
            WW_buff += "," & """" & "H0048" & """"
            WW_buff += "," & """" & "H0051" & """"
            WW_buff += "," & """" & "H0052" & """"
            WW_buff += "," & """" & "H0053" & """"
            WW_buff += "," & """" & "H0054" & """"
            WW_buff += "," & """" & "H0055" & """"
            WW_buff += "," & """" & "H0056" & """"
            WW_buff += "," & """" & "H0057" & """"
            WW_buff += "," & """" & "H0058" & """"
            WW_buff += "," & """" & "H0061" & """"
            WW_buff += "," & """" & "H0062" & """"
            WW_buff += "," & """" & "H0071" & """"
            WW_buff += "," & """" & "H0072" & """"
            WW_buff += "," & """" & "H0073" & """"
            WW_buff += "," & """" & "H0074" & """"
            WW_buff += "," & """" & "H0075" & """"
            WW_buff += "," & """" & "H0077" & """"
            WW_buff += "," & """" & "H0078" & """"
            WW_buff += "," & """" & "H0081" & """"
            WW_buff += "," & """" & "H0082" & """"
            WW_buff += "," & """" & "H0083" & """"
            WW_buff += "," & """" & "H0084" & """"
            WW_buff += "," & """" & "H0085" & """"
            WW_buff += "," & """" & "H0087" & """"
            WW_buff += "," & """" & "H0088" & """"
            WW_buff += "," & """" & "H0091" & """"
            WW_buff += "," & """" & "H0092" & """"
            WW_buff += "," & """" & "H0093" & """"
            WW_buff += "," & """" & "H0094" & """"
            WW_buff += "," & """" & "H0095" & """"
            WW_buff += "," & """" & "H0097" & """"
            WW_buff += "," & """" & "H0098" & """"
            WW_buff += "," & """" & "H0101" & """"
            WW_buff += "," & """" & "H0102" & """"
            WW_buff += "," & """" & "H0103" & """"
            WW_buff += "," & """" & "H0104" & """"
            WW_buff += "," & """" & "H0105" & """"
            WW_buff += "," & """" & "H0107" & """"
            WW_buff += "," & """" & "H0108" & """"
            WW_buff += "," & """" & "H0111" & """"
            WW_buff += "," & """" & "H0112" & """"
            WW_buff += "," & """" & "H0113" & """"
            WW_buff += "," & """" & "H0114" & """"
            WW_buff += "," & """" & "H0115" & """"
            WW_buff += "," & """" & "H0117" & """"
            WW_buff += "," & """" & "H0118" & """"
            WW_buff += "," & """" & "H0121" & """"
            WW_buff += "," & """" & "H0122" & """"
            WW_buff += "," & """" & "H0131" & """"
            WW_buff += "," & """" & "H0132" & """"
            WW_buff += "," & """" & "H0133" & """"
            WW_buff += "," & """" & "H0134" & """"
            WW_buff += "," & """" & "H0135" & """"
            WW_buff += "," & """" & "H0136" & """"
            WW_buff += "," & """" & "H0137" & """"
            WW_buff += "," & """" & "H0138" & """"
            WW_buff += "," & """" & "H0141" & """"
            WW_buff += "," & """" & "H0142" & """"
            WW_buff += "," & """" & "H0143" & """"
            WW_buff += "," & """" & "H0144" & """"
            WW_buff += "," & """" & "H0145" & """"
            WW_buff += "," & """" & "H0146" & """"
            WW_buff += "," & """" & "H0147" & """"
            WW_buff += "," & """" & "H0148" & """"
            WW_buff += "," & """" & "H0151" & """"
            WW_buff += "," & """" & "H0152" & """"
            WW_buff += "," & """" & "H0161" & """"
            WW_buff += "," & """" & "H0162" & """"
            WW_buff += "," & """" & "H0163" & """"
            WW_buff += "," & """" & "H0164" & """"
            WW_buff += "," & """" & "H0165" & """"
            WW_buff += "," & """" & "H0166" & """"
            WW_buff += "," & """" & "H0167" & """"
            WW_buff += "," & """" & "H0168" & """"
            WW_buff += "," & """" & "H0171" & """"
            WW_buff += "," & """" & "H0172" & """"
            WW_buff += "," & """" & "H0173" & """"
            WW_buff += "," & """" & "H0174" & """"
            WW_buff += "," & """" & "H0175" & """"
            WW_buff += "," & """" & "H0176" & """"
            WW_buff += "," & """" & "H0177" & """"
            WW_buff += "," & """" & "H0178" & """"
            WW_buff += "," & """" & "H0181" & """"
            WW_buff += "," & """" & "H0182" & """"
            WW_buff += "," & """" & "H0191" & """"
            WW_buff += "," & """" & "H0192" & """"
            WW_buff += "," & """" & "H0193" & """"

            ' The header is written before the query runs, so it is on disk even when no data line
            ' follows; Finally removes the file in that case.
            fileWriter.WriteLine(WW_buff)


            ' The finished SQL text and -1 are passed straight to ExecuteSql2, and the returned
            ' reader is kept so Finally can dispose it.
            dbReader = DBJ.ExecuteSql2(SQLcmd, -1)
            ' With no rows the loop is skipped and WW_LineCNT stays 0, so Finally deletes the
            ' header-only file.
            If (dbReader.HasRows) Then
                ' Read advances one row per pass and returns False after the last row, which ends
                ' the loop.
                Do Until dbReader.Read = False

                    ' The line is cleared first because every field below is appended to it.
                    WW_Line = ""

                    '年度
                    If dbReader.Item("tb1_NENDO") = "2019/01/01" Then
                        ' Only a NENDO equal to 2019/01/01 is moved forward five months, to
                        ' 2019/06/01, before GetWareki2 formats it with ggJJ年度.
                        WW_Line += """" & GetWareki2(DateAdd("M", 5, dbReader.Item("tb1_NENDO")), "ggJJ年度") & """"
                    Else
                        ' Every other NENDO goes to GetWareki2 unchanged; the result is wrapped in
                        ' double quotes, as is the insurer name.
                        WW_Line += """" & GetWareki2(dbReader.Item("tb1_NENDO"), "ggJJ年度") & """"
                    End If


                    '保険者
                    WW_Line += "," & Val(dbReader.Item("tb1_HCD")).ToString("000")
                    ' The insurer number just before this is written unquoted and padded to three
                    ' digits, so 301 stays 301 and 45 would become 045. The name is looked up by
                    ' this row's TCD and HCD. A DBNull or empty result leaves the field empty;
                    ' otherwise the name is quoted. Refer runs up to three times with the same
                    ' condition.
                    WW_Line += "," & If(Not IsDBNull(Refer("保険者マスタ", "HNM", "TCD=" & dbReader.Item("tb1_TCD") & " AND " & "HCD" & "=" & dbReader.Item("tb1_HCD"))), If(Refer("保険者マスタ", "HNM", "TCD=" & dbReader.Item("tb1_TCD") & " AND " & "HCD" & "=" & dbReader.Item("tb1_HCD")) <> "", """" & Refer("保険者マスタ", "HNM", "TCD=" & dbReader.Item("tb1_TCD") & " AND " & "HCD" & "=" & dbReader.Item("tb1_HCD")) & """", ""), "")

                    ' The value is parsed as a Decimal and formatted with four places, so 12.5
                    ' becomes 12.5000 and 3 becomes 3.0000.
                    WW_Line += "," & Decimal.Parse(dbReader.Item("tb1_H0001")).ToString("0.0000")    '件数 実日数（日）－入院外－医科－医科診療 
                    ' From here each count, point and ratio column is appended as returned,
                    ' unquoted and unformatted, in the same order as the header labels.
                    WW_Line += "," & dbReader.Item("tb1_H0011")    '初診（回）－入院外－医科－医科診療 
                    WW_Line += "," & dbReader.Item("tb1_H0012")    '再診（回）－入院外－医科－医科診療 
                    WW_Line += "," & dbReader.Item("tb1_H0013")    '訪問診療（回）－入院外－医科－医科診療 
                    WW_Line += "," & dbReader.Item("tb1_H0014")    '歯科訪問診療（人）－入院外－医科－医科診療 
                    WW_Line += "," & dbReader.Item("tb1_H0015")    'その他（日）－入院外－医科－医科診療 
                    WW_Line += "," & dbReader.Item("tb1_H0016")    '調剤（件）－入院外－医科－医科診療 
                    WW_Line += "," & dbReader.Item("tb1_H0017")    '訪問看護（件）－入院外－医科－医科診療 
                    WW_Line += "," & dbReader.Item("tb1_H0018")    'レセプト件数－入院外－医科－医科診療 
                    WW_Line += "," & dbReader.Item("tb1_H0021")    '金額 初診料（点）－入院外－医科－医科診療 
                    WW_Line += "," & dbReader.Item("tb1_H0022")    '再診料（点）－入院外－医科－医科診療 
                    WW_Line += "," & dbReader.Item("tb1_H0023")    '訪問診療料（点）－入院外－医科－医科診療 
                    WW_Line += "," & dbReader.Item("tb1_H0024")    '歯科訪問診療料（点）－入院外－医科－医科診療 
                    WW_Line += "," & dbReader.Item("tb1_H0025")    'その他（点）－入院外－医科－医科診療 
                    WW_Line += "," & dbReader.Item("tb1_H0026")    '調剤（点）－入院外－医科－医科診療 
                    WW_Line += "," & dbReader.Item("tb1_H0027")    '訪問看護（点）－入院外－医科－医科診療 
                    ' 総計 for 入院外・医科・医科診療 comes from the database; this function does not add up
                    ' the point columns before it.
                    WW_Line += "," & dbReader.Item("tb1_H0028")    '総計（点）－入院外－医科－医科診療 
                    WW_Line += "," & dbReader.Item("tb1_H0031")    '実日数　－入院外－医科－医科診療 
                    WW_Line += "," & dbReader.Item("tb1_H0032")    '初診　－入院外－医科－医科診療 
                    WW_Line += "," & dbReader.Item("tb1_H0033")    '再診　－入院外－医科－医科診療 
                    WW_Line += "," & dbReader.Item("tb1_H0034")    '訪問診療　－入院外－医科－医科診療 
                    WW_Line += "," & dbReader.Item("tb1_H0035")    '歯科訪問診療　－入院外－医科－医科診療 
                    WW_Line += "," & dbReader.Item("tb1_H0036")    'その他　－入院外－医科－医科診療 
                    WW_Line += "," & dbReader.Item("tb1_H0037")    '調剤　－入院外－医科－医科診療 
                    WW_Line += "," & dbReader.Item("tb1_H0038")    '訪問看護　－入院外－医科－医科診療 
                    WW_Line += "," & dbReader.Item("tb1_H0041")    '実日数（日）－入院－医科－医科診療 
                    WW_Line += "," & dbReader.Item("tb1_H0042")    '初診（回）－入院－医科－医科診療 
                    WW_Line += "," & dbReader.Item("tb1_H0043")    '再診（回）－入院－医科－医科診療 
                    WW_Line += "," & dbReader.Item("tb1_H0044")    '訪問診療（回）－入院－医科－医科診療 
                    WW_Line += "," & dbReader.Item("tb1_H0045")    '歯科訪問診療（人）－入院－医科－医科診療 
                    WW_Line += "," & dbReader.Item("tb1_H0046")    'その他（日）－入院－医科－医科診療 
                    WW_Line += "," & dbReader.Item("tb1_H0047")    '調剤（件）－入院－医科－医科診療 
                    WW_Line += "," & dbReader.Item("tb1_H0048")    '訪問看護（件）－入院－医科－医科診療 
                    WW_Line += "," & dbReader.Item("tb1_H0051")    '初診料（点）－入院－医科－医科診療
                    WW_Line += "," & dbReader.Item("tb1_H0052")    '再診料（点）－入院－医科－医科診療 
                    WW_Line += "," & dbReader.Item("tb1_H0053")    '訪問診療料（点）－入院－医科－医科診療 
                    WW_Line += "," & dbReader.Item("tb1_H0054")    '歯科訪問診療料（点）－入院－医科－医科診療 
                    WW_Line += "," & dbReader.Item("tb1_H0055")    'その他（点）－入院－医科－医科診療 
                    WW_Line += "," & dbReader.Item("tb1_H0056")    '調剤（点）－入院－医科－医科診療 
                    WW_Line += "," & dbReader.Item("tb1_H0057")    '訪問看護（点）－入院－医科－医科診療 
                    WW_Line += "," & dbReader.Item("tb1_H0058")    '総計（点）－入院－医科－医科診療 
                    ' Only two ratio fields follow 総計 for this 診療種類, matching H0061 and H0062 in
                    ' the header.
                    WW_Line += "," & dbReader.Item("tb1_H0061")    '初診　－入院－医科－医科診療 
                    WW_Line += "," & dbReader.Item("tb1_H0062")    '再診　－入院－医科－医科診療 
                    WW_Line += "," & dbReader.Item("tb1_H0071")    '実日数（日）－入院外－歯科－医科診療 
                    WW_Line += "," & dbReader.Item("tb1_H0072")    '初診（回）－入院外－歯科－医科診療 
                    WW_Line += "," & dbReader.Item("tb1_H0073")    '再診（回）－入院外－歯科－医科診療 
                    WW_Line += "," & dbReader.Item("tb1_H0074")    '訪問診療（回）－入院外－歯科－医科診療 
                    WW_Line += "," & dbReader.Item("tb1_H0075")    '歯科訪問診療（人）－入院外－歯科－医科診療 
                    WW_Line += "," & dbReader.Item("tb1_H0077")    'その他（日）－入院外－歯科－医科診療 
                    WW_Line += "," & dbReader.Item("tb1_H0078")    'レセプト件数－入院外－歯科－医科診療 
                    WW_Line += "," & dbReader.Item("tb1_H0081")    '初診料（点）－入院外－歯科－医科診療 
                    WW_Line += "," & dbReader.Item("tb1_H0082")    '再診料（点）－入院外－歯科－医科診療 
                    WW_Line += "," & dbReader.Item("tb1_H0083")    '訪問診療料（点）－入院外－歯科－医科診療 
                    WW_Line += "," & dbReader.Item("tb1_H0084")    '歯科訪問診療料（点）－入院外－歯科－医科診療 
                    WW_Line += "," & dbReader.Item("tb1_H0085")    'その他（点）－入院外－歯科－医科診療 
                    WW_Line += "," & dbReader.Item("tb1_H0087")    '総計（点）－入院外－歯科－医科診療 
                    WW_Line += "," & dbReader.Item("tb1_H0088")    '実日数　－入院外－歯科－医科診療 
                    WW_Line += "," & dbReader.Item("tb1_H0091")    '実日数（日）－入院－歯科－医科診療 
                    WW_Line += "," & dbReader.Item("tb1_H0092")    '初診（回）－入院－歯科－医科診療 
                    WW_Line += "," & dbReader.Item("tb1_H0093")    '再診（回）－入院－歯科－医科診療 
                    WW_Line += "," & dbReader.Item("tb1_H0094")    '訪問診療（回）－入院－歯科－医科診療 
                    WW_Line += "," & dbReader.Item("tb1_H0095")    '歯科訪問診療（人）－入院－歯科－医科診療 
                    WW_Line += "," & dbReader.Item("tb1_H0097")    'その他（日）－入院－歯科－医科診療 
                    WW_Line += "," & dbReader.Item("tb1_H0098")    'レセプト件数－入院－歯科－医科診療 
                    WW_Line += "," & dbReader.Item("tb1_H0101")    '初診料（点）－入院－歯科－医科診療 
                    WW_Line += "," & dbReader.Item("tb1_H0102")    '再診料（点）－入院－歯科－医科診療 
                    WW_Line += "," & dbReader.Item("tb1_H0103")    '訪問診療料（点）－入院－歯科－医科診療 
                    WW_Line += "," & dbReader.Item("tb1_H0104")    '歯科訪問診療料（点）－入院－歯科－医科診療 
                    WW_Line += "," & dbReader.Item("tb1_H0105")    'その他（点）－入院－歯科－医科診療 
                    WW_Line += "," & dbReader.Item("tb1_H0107")    '総計（点）－入院－歯科－医科診療 
                    WW_Line += "," & dbReader.Item("tb1_H0108")    '実日数　－入院－歯科－医科診療 
                    WW_Line += "," & dbReader.Item("tb1_H0111")    '実日数（日）－入院外－歯科－歯科診療 
                    WW_Line += "," & dbReader.Item("tb1_H0112")    '初診（回）－入院外－歯科－歯科診療 
                    WW_Line += "," & dbReader.Item("tb1_H0113")    '再診（回）－入院外－歯科－歯科診療 
                    WW_Line += "," & dbReader.Item("tb1_H0114")    '訪問診療（回）－入院外－歯科－歯科診療 
                    WW_Line += "," & dbReader.Item("tb1_H0115")    '歯科訪問診療（人）－入院外－歯科－歯科診療 
                    WW_Line += "," & dbReader.Item("tb1_H0117")    'その他（日）－入院外－歯科－歯科診療 
                    WW_Line += "," & dbReader.Item("tb1_H0118")    'レセプト件数－入院外－歯科－歯科診療 
                    WW_Line += "," & dbReader.Item("tb1_H0121")    '実日数　－入院外－歯科－歯科診療 
                    WW_Line += "," & dbReader.Item("tb1_H0122")    '初診　－入院外－歯科－歯科診療 
                    WW_Line += "," & dbReader.Item("tb1_H0131")    '実日数（日）－入院外－医科－歯科診療 
                    WW_Line += "," & dbReader.Item("tb1_H0132")    '初診（回）－入院外－医科－歯科診療 
                    WW_Line += "," & dbReader.Item("tb1_H0133")    '再診（回）－入院外－医科－歯科診療 
                    WW_Line += "," & dbReader.Item("tb1_H0134")    '訪問診療（回）－入院外－医科－歯科診療 
                    WW_Line += "," & dbReader.Item("tb1_H0135")    '歯科訪問診療（人）－入院外－医科－歯科診療 
                    WW_Line += "," & dbReader.Item("tb1_H0136")    'その他（日）－入院外－医科－歯科診療 
                    WW_Line += "," & dbReader.Item("tb1_H0137")    '調剤（件）－入院外－医科－歯科診療 
                    WW_Line += "," & dbReader.Item("tb1_H0138")    '訪問看護（件）－入院外－医科－歯科診療 
                    WW_Line += "," & dbReader.Item("tb1_H0141")    '初診料（点）－入院外－医科－歯科診療 
                    WW_Line += "," & dbReader.Item("tb1_H0142")    '再診料（点）－入院外－医科－歯科診療 
                    WW_Line += "," & dbReader.Item("tb1_H0143")    '訪問診療料（点）－入院外－医科－歯科診療 
                    WW_Line += "," & dbReader.Item("tb1_H0144")    '歯科訪問診療料（点）－入院外－医科－歯科診療 
                    WW_Line += "," & dbReader.Item("tb1_H0145")    'その他（点）－入院外－医科－歯科診療 
                    WW_Line += "," & dbReader.Item("tb1_H0146")    '調剤（点）－入院外－医科－歯科診療 
                    WW_Line += "," & dbReader.Item("tb1_H0147")    '訪問看護（点）－入院外－医科－歯科診療 
                    WW_Line += "," & dbReader.Item("tb1_H0148")    '総計（点）－入院外－医科－歯科診療 
                    WW_Line += "," & dbReader.Item("tb1_H0151")    '実日数　－入院外－医科－歯科診療 
                    WW_Line += "," & dbReader.Item("tb1_H0152")    '初診　－入院外－医科－歯科診療 
                    WW_Line += "," & dbReader.Item("tb1_H0161")    '実日数（日）－入院－医科－歯科診療 
                    WW_Line += "," & dbReader.Item("tb1_H0162")    '初診（回）－入院－医科－歯科診療 
                    WW_Line += "," & dbReader.Item("tb1_H0163")    '再診（回）－入院－医科－歯科診療 
                    WW_Line += "," & dbReader.Item("tb1_H0164")    '訪問診療（回）－入院－医科－歯科診療 
                    WW_Line += "," & dbReader.Item("tb1_H0165")    '歯科訪問診療（人）－入院－医科－歯科診療 
                    WW_Line += "," & dbReader.Item("tb1_H0166")    'その他（日）－入院－医科－歯科診療 
                    WW_Line += "," & dbReader.Item("tb1_H0167")    '調剤（件）－入院－医科－歯科診療 
                    WW_Line += "," & dbReader.Item("tb1_H0168")    '訪問看護（件）－入院－医科－歯科診療 
                    WW_Line += "," & dbReader.Item("tb1_H0171")    '初診料（点）－入院－医科－歯科診療 
                    WW_Line += "," & dbReader.Item("tb1_H0172")    '再診料（点）－入院－医科－歯科診療 
                    WW_Line += "," & dbReader.Item("tb1_H0173")    '訪問診療料（点）－入院－医科－歯科診療 
                    WW_Line += "," & dbReader.Item("tb1_H0174")    '歯科訪問診療料（点）－入院－医科－歯科診療 
                    WW_Line += "," & dbReader.Item("tb1_H0175")    'その他（点）－入院－医科－歯科診療 
                    WW_Line += "," & dbReader.Item("tb1_H0176")    '調剤（点）－入院－医科－歯科診療 
                    WW_Line += "," & dbReader.Item("tb1_H0177")    '訪問看護（点）－入院－医科－歯科診療 
                    WW_Line += "," & dbReader.Item("tb1_H0178")    '総計（点）－入院－医科－歯科診療 
                    WW_Line += "," & dbReader.Item("tb1_H0181")    '実日数　－入院－医科－歯科診療 
                    WW_Line += "," & dbReader.Item("tb1_H0182")    '初診　－入院－医科－歯科診療 
                    ' 不明分 count and points are appended with no reformatting, just like the other
                    ' columns.
                    WW_Line += "," & dbReader.Item("tb1_H0191")    '不明分件数（件）－その他－－－'
                    WW_Line += "," & dbReader.Item("tb1_H0192")    '不明分金額（点）－その他－－－'
                    ' H0193 gets the same four-decimal formatting as H0001, for example 0.25
                    ' becomes 0.2500.
                    WW_Line += "," & Decimal.Parse(dbReader.Item("tb1_H0193")).ToString("0.0000")

                    'レコード書込み
                    fileWriter.WriteLine(CNM_CUT(WW_Line))
                    ' The count goes up only after WriteLine returns. A line that fails in CNM_CUT
                    ' or in the write is not counted.
                    WW_LineCNT += 1

                Loop
            End If


            ' The normal path closes the writer here, which writes out any buffered lines before
            ' Finally checks the count and the file.
            fileWriter.Close()
            ' Clearing the flag tells Finally the writer is already closed.
            WW_FILEWRITER_OUTPUT = False

            ' Exit Try still runs Finally, then execution continues to the True assignment after
            ' End Try.
            Exit Try
        Catch ex As Exception
            ' The original exception is kept as InnerException, and the message is prefixed with
            ' the function name so callers can tell which export failed.
            Throw New Exception("HY0904CV " & ex.Message, ex)
        Finally
            ' Reached with True only when an exception skipped the normal Close.
            If WW_FILEWRITER_OUTPUT = True Then
                fileWriter.Close()
            End If
            ' This check also runs after an error. An error before the first data line deletes the
            ' file. An error after some lines keeps the partly written file and still adds those
            ' lines to HENCNT.
            If WW_LineCNT = 0 And System.IO.File.Exists(pPATH) Then
                System.IO.File.Delete(pPATH)
            Else
                ' HENCNT is not reset here, so it grows with each successful call by the number of
                ' data lines, never counting headers.
                HENCNT = HENCNT + WW_LineCNT
            End If
            If dbReader IsNot Nothing Then
                ' The reader is disposed last, after the file is closed and the count is settled,
                ' on both the normal and the error path.
                dbReader.Dispose()
            End If
        End Try
        ' Reached only when no exception escaped, after cleanup has already run.
        HY0904CV = True
    End Function
End Class
