' Builds one report query per print method and hands it, with a report name, to PrintExec,
' returning True only when PrintExec returns True. Each method concatenates a SELECT over
' year-keyed data tables. That SELECT left-joins 保険者マスタ, 都道府県ﾏｽﾀ and 状況県F, joins GENGO three
' times, and adds literal columns made from the cm.GetWareki strings and stuki. Every method reads
' gﾈﾝﾄﾞ, gﾈﾝｹﾞﾂ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ and gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, which must hold values before a call. The
' methods share no other state and may run in any order. An exception from PrintExec is rethrown
' with the report name placed before its message.
Partial Public Class ClsPrintH
    Inherits System.Web.UI.Page
#Region " 共通変数 "

#End Region
#Region "PrintH.aspx"
    ''' <summary>
    ''' Prints report "HB34印" from HB03041 rows joined to HB03042, taking the eight HB0111xx01 and
    ''' HB0211xx03 columns of the detail table.
    ''' </summary>
    Public Function HB34印_Print() As Boolean
        Dim flgPrint As Boolean = False
        Dim SQLtxt As String = ""

        ' Every column is aliased with its table alias as a prefix, so same-named columns such as
        ' TNM from hm1 and tm1 stay distinct in the result set.
        SQLtxt = "select "
        SQLtxt += " tb1.NENDO as tb1_NENDO"
        SQLtxt += ",tb1.TCD as tb1_TCD"
        SQLtxt += ",tb1.HB0011 as tb1_HB0011"
        SQLtxt += ",tb1.HB0012 as tb1_HB0012"
        SQLtxt += ",tb1.HB0013 as tb1_HB0013"
        SQLtxt += ",tb1.HB0014 as tb1_HB0014"
        SQLtxt += ",tb1.HB0010 as tb1_HB0010"
        SQLtxt += ",tb1.HB0002 as tb1_HB0002"
        SQLtxt += ",tb2.HB011101 as tb2_HB011101"
        SQLtxt += ",tb2.HB011201 as tb2_HB011201"
        SQLtxt += ",tb2.HB011301 as tb2_HB011301"
        SQLtxt += ",tb2.HB011401 as tb2_HB011401"
        SQLtxt += ",tb2.HB021103 as tb2_HB021103"
        SQLtxt += ",tb2.HB021203 as tb2_HB021203"
        SQLtxt += ",tb2.HB021303 as tb2_HB021303"
        SQLtxt += ",tb2.HB021403 as tb2_HB021403"
        ' These four columns are constants repeated on every row: cm.GetWareki text, spaces
        ' removed, for gﾈﾝﾄﾞ shifted by -2, -1, 0 and +1 years. With gﾈﾝﾄﾞ 2020/04/01 they come
        ' from 2018/04/01, 2019/04/01, 2020/04/01 and 2021/04/01.
        SQLtxt += ",'" & cm.GetWareki(CStr(DateAdd("yyyy", -2, gﾈﾝﾄﾞ))).Replace(" ", "") & "' as Wareki02"
        SQLtxt += ",'" & cm.GetWareki(CStr(DateAdd("yyyy", -1, gﾈﾝﾄﾞ))).Replace(" ", "") & "' as Wareki01"
        SQLtxt += ",'" & cm.GetWareki(CStr(gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki"
        SQLtxt += ",'" & cm.GetWareki(CStr(DateAdd("yyyy", 1, gﾈﾝﾄﾞ))).Replace(" ", "") & "' as Wareki1"
        SQLtxt += ", hm1.TNM as hm1_TNM"
        SQLtxt += ", hm1.HNM as hm1_HNM"
        SQLtxt += ", tm1.TNM as tm1_TNM"
        ' Prefers oldhcd when it is above zero, otherwise hcd, zero-padded to three digits: oldhcd
        ' 7 gives "007", while oldhcd 0 or null falls through to hcd, e.g. 45 gives "045".
        SQLtxt += ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd"
        SQLtxt += ", jm1.印刷F as jm1_印刷F"
        SQLtxt += ", jm1.ﾁｪｯｸ日付 as jm1_ﾁｪｯｸ日付"
        ' Only the time part is formatted here; with no matching jm1 row this and the other jm1
        ' columns are null.
        SQLtxt += ", to_char(jm1.ﾁｪｯｸ時間,'HH24:MI:SS') as jm1_ﾁｪｯｸ時間"
        SQLtxt += ", gm1.GENGO as gm1_GENGO"
        SQLtxt += ", gm1.SDATE as gm1_SDATE"
        SQLtxt += ", gm2.GENGO as gm2_GENGO"
        SQLtxt += ", gm2.SDATE as gm2_SDATE"
        SQLtxt += ", gm3.GENGO as gm3_GENGO"
        SQLtxt += ", gm3.SDATE as gm3_SDATE"

        ' And binds tighter than Or, so the test is (1 to 299) or 0 or 999. With gﾈﾝｹﾞﾂ
        ' 2020/06/01, a value of 150 or 999 gives 2020/03/01, and 300 gives 2020/04/01.
        Dim stuki As Date = IIf(gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999, DateAdd("m", -3, gﾈﾝｹﾞﾂ), DateAdd("m", -2, gﾈﾝｹﾞﾂ))
        ' stuki goes in through Visual Basic's default Date-to-string conversion, so this text
        ' follows the current culture, unlike the yyyyMMdd form used for the gm3 join.
        SQLtxt += ",'" & stuki & "' as stuki"
        SQLtxt += " from HB03041 as tb1"
        ' An inner join, so an HB03041 row with no HB03042 row sharing NENDO, TCD and DIV = DIV01
        ' drops out of the report.
        SQLtxt += " inner join HB03042 as tb2 on tb1.NENDO =  tb2.NENDO and tb1.TCD =  tb2.TCD and tb1.DIV =  tb2.DIV01"

        ' Left joins keep every tb1 row; a missing master row only turns that row's hm1, tm1 or
        ' jm1 columns to null.
        SQLtxt += " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and  hm1.HCD = tb1.HCD"
        SQLtxt += " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"
        ' Only the 状況県F row with HCD 0 and DIV 'H' for the same NENDO and TCD is attached.
        SQLtxt += " left join 状況県F as jm1 on jm1.NENDO=tb1.NENDO and jm1.TCD=tb1.TCD and jm1.HCD=000 and jm1.DIV='H'"
        ' When gﾈﾝﾄﾞ equals 2019/01/01, gm1 is looked up for the date five months later,
        ' "20190601"; any other gﾈﾝﾄﾞ is looked up as itself.
        If gﾈﾝﾄﾞ = "2019/01/01" Then
            SQLtxt += " left join GENGO as gm1 on gm1.SDATE <= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "'"
        Else
            SQLtxt += " left join GENGO as gm1 on gm1.SDATE <= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'"
        End If
        ' GENGO ranges are matched as yyyyMMdd text, which sorts the same as the dates. No
        ' containing range yields nulls; overlapping ranges would repeat each row once per match.
        SQLtxt += " left join GENGO as gm2 on gm2.SDATE <= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "' AND gm2.EDATE >= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'"
        SQLtxt += " left join GENGO as gm3 on gm3.SDATE <= '" & stuki.ToString("yyyyMMdd") & "' AND gm3.EDATE >= '" & stuki.ToString("yyyyMMdd") & "'"

        ' NENDO is compared with the quoted CStr text of gﾈﾝﾄﾞ, while TCD takes gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
        ' unquoted as a number.
        SQLtxt += "  where tb1.NENDO =  '" & CStr(gﾈﾝﾄﾞ) & "'  and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString
        SQLtxt += " ORDER BY  tb1.NENDO ASC,tb1.TCD ASC,tb1.HB0002 ASC"
        SQLtxt += ";"

        Try
            If PrintExec("HB34印", SQLtxt) Then
                flgPrint = True
            End If
        Catch ex As Exception
            ' The new message is the report name glued directly to the original message with no
            ' separator, and the original exception is kept as the inner exception.
            Throw New Exception("HB34印" + ex.Message, ex)
        End Try

        ' Stays False when PrintExec returns False without throwing.
        Return flgPrint
    End Function

    ''' <summary>
    ''' Prints report "HB34印2" from HB03042 alone, keeping only rows whose DIV01 is 0, with the same
    ''' computed and master columns as HB34印_Print.
    ''' </summary>
    Public Function HB34印2_Print() As Boolean
        Dim flgPrint As Boolean = False
        Dim SQLtxt As String = ""

        SQLtxt = "select "
        SQLtxt += " tb1.NENDO as tb1_NENDO"
        SQLtxt += ",tb1.TCD as tb1_TCD"
        SQLtxt += ",tb1.HB011101 as tb1_HB011101"
        SQLtxt += ",tb1.HB011201 as tb1_HB011201"
        SQLtxt += ",tb1.HB011301 as tb1_HB011301"
        SQLtxt += ",tb1.HB011401 as tb1_HB011401"
        SQLtxt += ",tb1.HB021103 as tb1_HB021103"
        SQLtxt += ",tb1.HB021203 as tb1_HB021203"
        SQLtxt += ",tb1.HB021303 as tb1_HB021303"
        SQLtxt += ",tb1.HB021403 as tb1_HB021403"
        SQLtxt += ",'" & cm.GetWareki(CStr(DateAdd("yyyy", -2, gﾈﾝﾄﾞ))).Replace(" ", "") & "' as Wareki02"
        SQLtxt += ",'" & cm.GetWareki(CStr(DateAdd("yyyy", -1, gﾈﾝﾄﾞ))).Replace(" ", "") & "' as Wareki01"
        SQLtxt += ",'" & cm.GetWareki(CStr(gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki"
        SQLtxt += ",'" & cm.GetWareki(CStr(DateAdd("yyyy", 1, gﾈﾝﾄﾞ))).Replace(" ", "") & "' as Wareki1"
        SQLtxt += ", hm1.TNM as hm1_TNM"
        SQLtxt += ", hm1.HNM as hm1_HNM"
        SQLtxt += ", tm1.TNM as tm1_TNM"
        SQLtxt += ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd"
        SQLtxt += ", jm1.印刷F as jm1_印刷F"
        SQLtxt += ", jm1.ﾁｪｯｸ日付 as jm1_ﾁｪｯｸ日付"
        SQLtxt += ", to_char(jm1.ﾁｪｯｸ時間,'HH24:MI:SS') as jm1_ﾁｪｯｸ時間"
        SQLtxt += ", gm1.GENGO as gm1_GENGO"
        SQLtxt += ", gm1.SDATE as gm1_SDATE"
        SQLtxt += ", gm2.GENGO as gm2_GENGO"
        SQLtxt += ", gm2.SDATE as gm2_SDATE"
        SQLtxt += ", gm3.GENGO as gm3_GENGO"
        SQLtxt += ", gm3.SDATE as gm3_SDATE"

        Dim stuki As Date = IIf(gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999, DateAdd("m", -3, gﾈﾝｹﾞﾂ), DateAdd("m", -2, gﾈﾝｹﾞﾂ))
        SQLtxt += ",'" & stuki & "' as stuki"
        ' There is no join to HB03041, so no HB0010 to HB0014 columns or HB0002 exist in this
        ' result.
        SQLtxt += " from HB03042 as tb1"

        ' Here the insurer master is matched on HCD03 of the detail row rather than on an HCD
        ' column.
        SQLtxt += " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and  hm1.HCD = tb1.HCD03"
        SQLtxt += " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"
        SQLtxt += " left join 状況県F as jm1 on jm1.NENDO=tb1.NENDO and jm1.TCD=tb1.TCD and jm1.HCD=000 and jm1.DIV='H'"

        If gﾈﾝﾄﾞ = "2019/01/01" Then
            SQLtxt += " left join GENGO as gm1 on gm1.SDATE <= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "'"
        Else
            SQLtxt += " left join GENGO as gm1 on gm1.SDATE <= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'"
        End If
        SQLtxt += " left join GENGO as gm2 on gm2.SDATE <= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "' AND gm2.EDATE >= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'"
        SQLtxt += " left join GENGO as gm3 on gm3.SDATE <= '" & stuki.ToString("yyyyMMdd") & "' AND gm3.EDATE >= '" & stuki.ToString("yyyyMMdd") & "'"

        ' The DIV01 = 0 filter picks the rows that the inner join in HB34印_Print would pair with
        ' DIV 0.
        SQLtxt += "  where tb1.NENDO =  '" & CStr(gﾈﾝﾄﾞ) & "'  and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " and  tb1.DIV01 = 0"
        ' Sorted only by NENDO and TCD, so the order among rows sharing both is left to the
        ' database.
        SQLtxt += " ORDER BY  tb1.NENDO ASC,tb1.TCD ASC"
        SQLtxt += ";"

        Try
            If PrintExec("HB34印2", SQLtxt) Then
                flgPrint = True
            End If
        Catch ex As Exception
            Throw New Exception("HB34印2" + ex.Message, ex)
        End Try

        Return flgPrint
    End Function

    ''' <summary>
    ''' Prints report "HB35印" from HB03051 joined to HB03052, built like HB34印_Print but taking only
    ''' the four HB0111xx02 columns from the detail table.
    ''' </summary>
    Public Function HB35印_Print() As Boolean
        Dim flgPrint As Boolean = False
        Dim SQLtxt As String = ""

        SQLtxt = "select "
        SQLtxt += " tb1.NENDO as tb1_NENDO"
        SQLtxt += ",tb1.TCD as tb1_TCD"
        SQLtxt += ",tb1.HB0011 as tb1_HB0011"
        SQLtxt += ",tb1.HB0012 as tb1_HB0012"
        SQLtxt += ",tb1.HB0013 as tb1_HB0013"
        SQLtxt += ",tb1.HB0014 as tb1_HB0014"
        SQLtxt += ",tb1.HB0010 as tb1_HB0010"
        SQLtxt += ",tb1.HB0002 as tb1_HB0002"
        SQLtxt += ",tb2.HB011102 as tb2_HB011102"
        SQLtxt += ",tb2.HB011202 as tb2_HB011202"
        SQLtxt += ",tb2.HB011302 as tb2_HB011302"
        SQLtxt += ",tb2.HB011402 as tb2_HB011402"
        SQLtxt += ",'" & cm.GetWareki(CStr(DateAdd("yyyy", -2, gﾈﾝﾄﾞ))).Replace(" ", "") & "' as Wareki02"
        SQLtxt += ",'" & cm.GetWareki(CStr(DateAdd("yyyy", -1, gﾈﾝﾄﾞ))).Replace(" ", "") & "' as Wareki01"
        SQLtxt += ",'" & cm.GetWareki(CStr(gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki"
        SQLtxt += ",'" & cm.GetWareki(CStr(DateAdd("yyyy", 1, gﾈﾝﾄﾞ))).Replace(" ", "") & "' as Wareki1"
        SQLtxt += ", hm1.TNM as hm1_TNM"
        SQLtxt += ", hm1.HNM as hm1_HNM"
        SQLtxt += ", tm1.TNM as tm1_TNM"
        SQLtxt += ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd"
        SQLtxt += ", jm1.印刷F as jm1_印刷F"
        SQLtxt += ", jm1.ﾁｪｯｸ日付 as jm1_ﾁｪｯｸ日付"
        SQLtxt += ", to_char(jm1.ﾁｪｯｸ時間,'HH24:MI:SS') as jm1_ﾁｪｯｸ時間"
        SQLtxt += ", gm1.GENGO as gm1_GENGO"
        SQLtxt += ", gm1.SDATE as gm1_SDATE"
        SQLtxt += ", gm2.GENGO as gm2_GENGO"
        SQLtxt += ", gm2.SDATE as gm2_SDATE"
        SQLtxt += ", gm3.GENGO as gm3_GENGO"
        SQLtxt += ", gm3.SDATE as gm3_SDATE"

        ' Same stuki rule as HB34印_Print: the subtraction is three months for 0, 1 to 299 and 999,
        ' and two months otherwise.
        Dim stuki As Date = IIf(gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999, DateAdd("m", -3, gﾈﾝｹﾞﾂ), DateAdd("m", -2, gﾈﾝｹﾞﾂ))
        SQLtxt += ",'" & stuki & "' as stuki"
        SQLtxt += " from HB03051 as tb1"
        ' Rows of HB03051 lacking an HB03052 match on NENDO, TCD and DIV = DIV01 are excluded.
        SQLtxt += " inner join HB03052 as tb2 on tb1.NENDO =  tb2.NENDO and tb1.TCD =  tb2.TCD and tb1.DIV =  tb2.DIV01"

        SQLtxt += " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and  hm1.HCD = tb1.HCD"
        SQLtxt += " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"
        SQLtxt += " left join 状況県F as jm1 on jm1.NENDO=tb1.NENDO and jm1.TCD=tb1.TCD and jm1.HCD=000 and jm1.DIV='H'"

        ' The 2019/01/01 case again shifts the gm1 lookup date five months forward.
        If gﾈﾝﾄﾞ = "2019/01/01" Then
            SQLtxt += " left join GENGO as gm1 on gm1.SDATE <= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "'"
        Else
            SQLtxt += " left join GENGO as gm1 on gm1.SDATE <= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'"
        End If
        SQLtxt += " left join GENGO as gm2 on gm2.SDATE <= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "' AND gm2.EDATE >= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'"
        SQLtxt += " left join GENGO as gm3 on gm3.SDATE <= '" & stuki.ToString("yyyyMMdd") & "' AND gm3.EDATE >= '" & stuki.ToString("yyyyMMdd") & "'"

        SQLtxt += "  where tb1.NENDO =  '" & CStr(gﾈﾝﾄﾞ) & "'  and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString
        SQLtxt += " ORDER BY  tb1.NENDO ASC,tb1.TCD ASC,tb1.HB0002 ASC"
        SQLtxt += ";"

        Try
            If PrintExec("HB35印", SQLtxt) Then
                flgPrint = True
            End If
        Catch ex As Exception
            ' The prefix "HB35印" identifies which report failed when this exception reaches a
            ' caller.
            Throw New Exception("HB35印" + ex.Message, ex)
        End Try

        Return flgPrint
    End Function

    ''' <summary>
    ''' Prints report "HB36印" from HB03061 joined to HB03062, with the same columns, joins, filter
    ''' and ordering as HB35印_Print.
    ''' </summary>
    Public Function HB36印_Print() As Boolean
        Dim flgPrint As Boolean = False
        Dim SQLtxt As String = ""

        SQLtxt = "select "
        SQLtxt += " tb1.NENDO as tb1_NENDO"
        SQLtxt += ",tb1.TCD as tb1_TCD"
        SQLtxt += ",tb1.HB0011 as tb1_HB0011"
        SQLtxt += ",tb1.HB0012 as tb1_HB0012"
        SQLtxt += ",tb1.HB0013 as tb1_HB0013"
        SQLtxt += ",tb1.HB0014 as tb1_HB0014"
        SQLtxt += ",tb1.HB0010 as tb1_HB0010"
        SQLtxt += ",tb1.HB0002 as tb1_HB0002"
        SQLtxt += ",tb2.HB011102 as tb2_HB011102"
        SQLtxt += ",tb2.HB011202 as tb2_HB011202"
        SQLtxt += ",tb2.HB011302 as tb2_HB011302"
        SQLtxt += ",tb2.HB011402 as tb2_HB011402"
        SQLtxt += ",'" & cm.GetWareki(CStr(DateAdd("yyyy", -2, gﾈﾝﾄﾞ))).Replace(" ", "") & "' as Wareki02"
        SQLtxt += ",'" & cm.GetWareki(CStr(DateAdd("yyyy", -1, gﾈﾝﾄﾞ))).Replace(" ", "") & "' as Wareki01"
        SQLtxt += ",'" & cm.GetWareki(CStr(gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki"
        SQLtxt += ",'" & cm.GetWareki(CStr(DateAdd("yyyy", 1, gﾈﾝﾄﾞ))).Replace(" ", "") & "' as Wareki1"
        SQLtxt += ", hm1.TNM as hm1_TNM"
        SQLtxt += ", hm1.HNM as hm1_HNM"
        SQLtxt += ", tm1.TNM as tm1_TNM"
        SQLtxt += ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd"
        SQLtxt += ", jm1.印刷F as jm1_印刷F"
        SQLtxt += ", jm1.ﾁｪｯｸ日付 as jm1_ﾁｪｯｸ日付"
        SQLtxt += ", to_char(jm1.ﾁｪｯｸ時間,'HH24:MI:SS') as jm1_ﾁｪｯｸ時間"
        SQLtxt += ", gm1.GENGO as gm1_GENGO"
        SQLtxt += ", gm1.SDATE as gm1_SDATE"
        SQLtxt += ", gm2.GENGO as gm2_GENGO"
        SQLtxt += ", gm2.SDATE as gm2_SDATE"
        SQLtxt += ", gm3.GENGO as gm3_GENGO"
        SQLtxt += ", gm3.SDATE as gm3_SDATE"

        Dim stuki As Date = IIf(gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999, DateAdd("m", -3, gﾈﾝｹﾞﾂ), DateAdd("m", -2, gﾈﾝｹﾞﾂ))
        SQLtxt += ",'" & stuki & "' as stuki"
        SQLtxt += " from HB03061 as tb1"
        ' As in the other joined reports, only HB03061 rows that have an HB03062 row with DIV01
        ' equal to their DIV are printed.
        SQLtxt += " inner join HB03062 as tb2 on tb1.NENDO =  tb2.NENDO and tb1.TCD =  tb2.TCD and tb1.DIV =  tb2.DIV01"

        SQLtxt += " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and  hm1.HCD = tb1.HCD"
        SQLtxt += " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"
        SQLtxt += " left join 状況県F as jm1 on jm1.NENDO=tb1.NENDO and jm1.TCD=tb1.TCD and jm1.HCD=000 and jm1.DIV='H'"

        If gﾈﾝﾄﾞ = "2019/01/01" Then
            SQLtxt += " left join GENGO as gm1 on gm1.SDATE <= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "'"
        Else
            SQLtxt += " left join GENGO as gm1 on gm1.SDATE <= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'"
        End If
        SQLtxt += " left join GENGO as gm2 on gm2.SDATE <= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "' AND gm2.EDATE >= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'"
        SQLtxt += " left join GENGO as gm3 on gm3.SDATE <= '" & stuki.ToString("yyyyMMdd") & "' AND gm3.EDATE >= '" & stuki.ToString("yyyyMMdd") & "'"

        ' Filtered to the single gﾈﾝﾄﾞ and gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, then ordered by HB0002 within them.
        SQLtxt += "  where tb1.NENDO =  '" & CStr(gﾈﾝﾄﾞ) & "'  and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString
        SQLtxt += " ORDER BY  tb1.NENDO ASC,tb1.TCD ASC,tb1.HB0002 ASC"
        SQLtxt += ";"

        Try
            If PrintExec("HB36印", SQLtxt) Then
                flgPrint = True
            End If
        Catch ex As Exception
            Throw New Exception("HB36印" + ex.Message, ex)
        End Try
        ' True only when PrintExec reported success for "HB36印".
        Return flgPrint
    End Function
#End Region

End Class
