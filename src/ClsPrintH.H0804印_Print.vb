' Builds one SQL query for the H0804印 report and passes it to PrintExec, returning whether that
' call succeeded. The query reads the HENY0914 rows for the current year and prefecture, and the
' insurer filter depends on gikbn1. It left-joins insurer, prefecture, status and GENGO master
' rows onto each row. It also adds constant columns computed here from gﾈﾝﾄﾞ and gﾈﾝｹﾞﾂ. The whole
' query is built from the class fields gﾈﾝﾄﾞ, gﾈﾝｹﾞﾂ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ and gikbn1, so
' these must be set before the call.
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports iTextSharp.text.pdf
Imports iTextSharp.text
Imports System.Data.SqlClient
Imports System.Math
Imports VB = Microsoft.VisualBasic

Partial Public Class ClsPrintH
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Returns True only when PrintExec reports success. Any exception is rethrown with the report
    ''' key added to its message.
    ''' </summary>
    Public Function H0804印_Print() As Boolean
        Dim RtnBool As Boolean = False
        Dim sql As String = ""

        ' Each selected column gets a tb1_ alias, so the column names stay unique once the master
        ' tables are joined.
        sql = "select "
        sql += " tb1.NENDO as tb1_NENDO"
        sql += ",tb1.TCD as tb1_TCD"
        sql += ",tb1.HCD as tb1_HCD"
        sql += ",tb1.H0011 as tb1_H0011"
        sql += ",tb1.H0012 as tb1_H0012"
        sql += ",tb1.H0013 as tb1_H0013"
        sql += ",tb1.H0014 as tb1_H0014"
        sql += ",tb1.H0015 as tb1_H0015"
        sql += ",tb1.H0016 as tb1_H0016"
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
        sql += ",tb1.H0031 as tb1_H0031"
        sql += ",tb1.H0032 as tb1_H0032"
        sql += ",tb1.H0033 as tb1_H0033"
        sql += ",tb1.H0034 as tb1_H0034"
        sql += ",tb1.H0035 as tb1_H0035"
        sql += ",tb1.H0036 as tb1_H0036"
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
        sql += ",tb1.H0051 as tb1_H0051"
        sql += ",tb1.H0052 as tb1_H0052"
        sql += ",tb1.H0053 as tb1_H0053"
        sql += ",tb1.H0054 as tb1_H0054"
        sql += ",tb1.H0055 as tb1_H0055"
        sql += ",tb1.H0056 as tb1_H0056"
        sql += ",tb1.H0057 as tb1_H0057"
        sql += ",tb1.H0058 as tb1_H0058"
        sql += ",tb1.H0061 as tb1_H0061"
        sql += ",tb1.H0062 as tb1_H0062"
        sql += ",tb1.H0071 as tb1_H0071"
        sql += ",tb1.H0072 as tb1_H0072"
        sql += ",tb1.H0073 as tb1_H0073"
        sql += ",tb1.H0074 as tb1_H0074"
        sql += ",tb1.H0075 as tb1_H0075"
        sql += ",tb1.H0077 as tb1_H0077"
        sql += ",tb1.H0078 as tb1_H0078"
        sql += ",tb1.H0081 as tb1_H0081"
        sql += ",tb1.H0082 as tb1_H0082"
        sql += ",tb1.H0083 as tb1_H0083"
        sql += ",tb1.H0084 as tb1_H0084"
        sql += ",tb1.H0085 as tb1_H0085"
        sql += ",tb1.H0087 as tb1_H0087"
        sql += ",tb1.H0088 as tb1_H0088"
        sql += ",tb1.H0091 as tb1_H0091"
        sql += ",tb1.H0092 as tb1_H0092"
        sql += ",tb1.H0093 as tb1_H0093"
        sql += ",tb1.H0094 as tb1_H0094"
        sql += ",tb1.H0095 as tb1_H0095"
        sql += ",tb1.H0097 as tb1_H0097"
        sql += ",tb1.H0098 as tb1_H0098"
        sql += ",tb1.H0101 as tb1_H0101"
        sql += ",tb1.H0102 as tb1_H0102"
        sql += ",tb1.H0103 as tb1_H0103"
        sql += ",tb1.H0104 as tb1_H0104"
        sql += ",tb1.H0105 as tb1_H0105"
        sql += ",tb1.H0107 as tb1_H0107"
        sql += ",tb1.H0108 as tb1_H0108"
        sql += ",tb1.H0111 as tb1_H0111"
        sql += ",tb1.H0112 as tb1_H0112"
        sql += ",tb1.H0113 as tb1_H0113"
        sql += ",tb1.H0114 as tb1_H0114"
        sql += ",tb1.H0115 as tb1_H0115"
        sql += ",tb1.H0117 as tb1_H0117"
        sql += ",tb1.H0118 as tb1_H0118"
        sql += ",tb1.H0121 as tb1_H0121"
        sql += ",tb1.H0122 as tb1_H0122"
        sql += ",tb1.H0131 as tb1_H0131"
        sql += ",tb1.H0132 as tb1_H0132"
        sql += ",tb1.H0133 as tb1_H0133"
        sql += ",tb1.H0134 as tb1_H0134"
        sql += ",tb1.H0135 as tb1_H0135"
        sql += ",tb1.H0136 as tb1_H0136"
        sql += ",tb1.H0137 as tb1_H0137"
        sql += ",tb1.H0138 as tb1_H0138"
        sql += ",tb1.H0141 as tb1_H0141"
        sql += ",tb1.H0142 as tb1_H0142"
        sql += ",tb1.H0143 as tb1_H0143"
        sql += ",tb1.H0144 as tb1_H0144"
        sql += ",tb1.H0145 as tb1_H0145"
        sql += ",tb1.H0146 as tb1_H0146"
        sql += ",tb1.H0147 as tb1_H0147"
        sql += ",tb1.H0148 as tb1_H0148"
        sql += ",tb1.H0151 as tb1_H0151"
        sql += ",tb1.H0152 as tb1_H0152"
        sql += ",tb1.H0161 as tb1_H0161"
        sql += ",tb1.H0162 as tb1_H0162"
        sql += ",tb1.H0163 as tb1_H0163"
        sql += ",tb1.H0164 as tb1_H0164"
        sql += ",tb1.H0165 as tb1_H0165"
        sql += ",tb1.H0166 as tb1_H0166"
        sql += ",tb1.H0167 as tb1_H0167"
        sql += ",tb1.H0168 as tb1_H0168"
        sql += ",tb1.H0171 as tb1_H0171"
        sql += ",tb1.H0172 as tb1_H0172"
        sql += ",tb1.H0173 as tb1_H0173"
        sql += ",tb1.H0174 as tb1_H0174"
        sql += ",tb1.H0175 as tb1_H0175"
        sql += ",tb1.H0176 as tb1_H0176"
        sql += ",tb1.H0177 as tb1_H0177"
        sql += ",tb1.H0178 as tb1_H0178"
        sql += ",tb1.H0181 as tb1_H0181"
        sql += ",tb1.H0182 as tb1_H0182"
        sql += ",tb1.H0191 as tb1_H0191"
        sql += ",tb1.H0192 as tb1_H0192"
        sql += ",tb1.H0193 as tb1_H0193"
        sql += ",tb1.H0001 as tb1_H0001"
        sql += ",tb1.H0063 as tb1_H0063"
        sql += ",tb1.H0123 as tb1_H0123"

        ' Adds four constant columns holding GetWareki of gﾈﾝﾄﾞ shifted by -2, -1, 0 and +1 years,
        ' with spaces removed. Each value is inlined as a quoted literal.
        sql = sql & ",'" & cm.GetWareki(VB.DateAdd("yyyy", -2, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki02"
        sql = sql & ",'" & cm.GetWareki(VB.DateAdd("yyyy", -1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki01"
        sql = sql & ",'" & cm.GetWareki(gﾈﾝﾄﾞ).Replace(" ", "") & "' as Wareki"
        sql = sql & ",'" & cm.GetWareki(VB.DateAdd("yyyy", 1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki1"

        sql += ", hm1.TNM as hm1_TNM"
        sql += ", hm1.HNM as hm1_HNM"
        sql += ", tm1.TNM as tm1_TNM"
        ' Gives a three-digit, zero-padded code that uses oldhcd when it is above zero. For
        ' example, oldhcd 0 with hcd 7 gives 007, while oldhcd 12 gives 012.
        sql += ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd"     '新旧
        sql += ", jm1.印刷F as jm1_印刷F"
        sql += ", jm1.ﾁｪｯｸ日付 as jm1_ﾁｪｯｸ日付"
        sql += ", to_char(jm1.ﾁｪｯｸ時間,'HH24:MI:SS') as jm1_ﾁｪｯｸ時間"
        sql += ", gm1.GENGO as gm1_GENGO"
        sql += ", gm1.SDATE as gm1_SDATE"
        sql += ", gm2.GENGO as gm2_GENGO"
        sql += ", gm2.SDATE as gm2_SDATE"
        sql += ", gm3.GENGO as gm3_GENGO"
        sql += ", gm3.SDATE as gm3_SDATE"

        ' And binds tighter than Or, so the test means an insurer number from 1 to 299, or exactly
        ' 0 or 999. Those numbers step gﾈﾝｹﾞﾂ back three months, and any other number steps it
        ' back two. For example, if gﾈﾝｹﾞﾂ falls in month 6, number 150 gives month 3 and number
        ' 300 gives month 4.
        Dim stuki As DateTime = VB.IIf(1 <= gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999, VB.DateAdd("m", -3, gﾈﾝｹﾞﾂ), VB.DateAdd("m", -2, gﾈﾝｹﾞﾂ))     '集計　各月末基準

        ' stuki is turned into text by implicit conversion and inlined as a constant column, so
        ' its format follows the current culture.
        sql += ",'" & stuki & "' as stuki"      '集計　各月末基準

        ' Every join below is a left join, so a tb1 row with no matching master row is still
        ' returned, with nulls in the joined columns.
        sql += " from " & "HENY0914" & " as tb1"        '対象テーブル
        sql += " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and  hm1.HCD = tb1.HCD"
        sql += " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"
        ' Only status rows with DIV 'H' are joined, matched on year, prefecture and insurer.
        sql += " left join 状況F as jm1 on jm1.NENDO=tb1.NENDO and jm1.TCD=tb1.TCD and jm1.HCD=tb1.HCD and jm1.DIV='H'"

        ' For this single gﾈﾝﾄﾞ value, gm1 takes the GENGO row whose SDATE–EDATE range covers the
        ' date five months after gﾈﾝﾄﾞ. For any other year, it takes the row covering gﾈﾝﾄﾞ
        ' itself.
        If gﾈﾝﾄﾞ = "2019/01/01" Then
            sql += " left join GENGO as gm1 on gm1.SDATE <= '" & VB.DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & VB.DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "'"
        Else
            sql += " left join GENGO as gm1 on gm1.SDATE <= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'"
        End If

        ' gm2 and gm3 use the same range test for gﾈﾝｹﾞﾂ and for stuki. The gm3 columns therefore
        ' describe the same date as the stuki column.
        sql += " left join GENGO as gm2 on gm2.SDATE <= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "' AND gm2.EDATE >= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'"

        sql += " left join GENGO as gm3 on gm3.SDATE <= '" & stuki.ToString("yyyyMMdd") & "' AND gm3.EDATE >= '" & stuki.ToString("yyyyMMdd") & "'"   '変更

        sql += "  where tb1.NENDO = " & " '" & gﾈﾝﾄﾞ & "' "

        sql += " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString

        ' gikbn1 is compared as a literal inside the SQL. A value of 0 keeps only the single
        ' insurer gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, and a value of 1 keeps every insurer whose master SEL flag is 1.
        ' Any other value matches neither branch, so no rows are returned. The subquery must find
        ' at most one master row per TCD and HCD.
        sql += "  and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & "  and   " & Me.gikbn1.ToString & " = 0)" '都道府県
        sql += " or ( " & "(select SEL from 保険者マスタ where " & " TCD = tb1.TCD " & " and " & " HCD = tb1.HCD" & ")  = 1" & "  and " & "  " & Me.gikbn1.ToString & "= 1))"   '区分2で選択時

        ' Whatever the selection, HCD must lie between 1 and 887. The leading zeros are numeric
        ' and have no effect.
        sql += "  and  tb1.HCD between 001 and 887"

        ' Rows come back in ascending insurer code order.
        sql += " ORDER BY tb1.hcd "

        sql += ";"

        Try
            ' RtnBool stays False unless PrintExec returns True.
            If PrintExec("H0804印", sql) = True Then
                RtnBool = True
            End If
        Catch ex As Exception
            ' The report key is added to the front of the message, and the original exception is
            ' kept as the inner exception.
            Throw New Exception("H0804印" + ex.Message, ex)
        Finally
        End Try

        Return RtnBool

    End Function

End Class
