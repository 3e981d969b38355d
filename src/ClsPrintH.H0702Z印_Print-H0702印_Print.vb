' Builds two report queries and hands each one to PrintExec under a report id, in a partial
' ASP.NET page class. Both methods read the values gﾈﾝﾄﾞ, gﾈﾝｹﾞﾂ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ and
' gikbn1 and call the object cm, and neither method assigns any of them, so they must be set
' before either is called. H0702Z印_Print reads HENY08021A on its own, while H0702印_Print
' inner-joins HENY08021 with HENY08022. Apart from that, they share the same lookup joins,
' era-label columns, filter and ordering. Each returns True only when PrintExec returns True, and
' rethrows a failure raised inside its Try with the report id prefixed to the message.
Partial Public Class ClsPrintH
    Inherits System.Web.UI.Page
    ''' <summary>
    ''' Returns True only when PrintExec accepts the query for report H0702Z印. The query yields one
    ''' row per matching HENY08021A record, ordered by HCD, with lookup names, status fields, era
    ''' labels and the computed stuki date attached.
    ''' </summary>
    Public Function H0702Z印_Print() As Boolean

        ' Starts as False, and only a True result from PrintExec below changes it.
        H0702Z印_Print = False
        Dim StrSql As String = ""

        StrSql = "select "
        ' Each alias carries its source prefix (tb1_, hm1_, tm1_, jm1_, gm1_ and so on), so
        ' same-named columns from different tables cannot collide. Renaming an alias changes the
        ' column name that PrintExec receives.
        StrSql += " tb1.NENDO as tb1_NENDO"
        StrSql += ",tb1.TCD as tb1_TCD"
        StrSql += ",tb1.HCD as tb1_HCD"
        StrSql += ",tb1.H2171 as tb1_H2171"
        StrSql += ",tb1.H2173 as tb1_H2173"
        StrSql += ",tb1.H2177 as tb1_H2177"
        StrSql += ",tb1.H204001 as tb1_H204001"
        StrSql += ",tb1.H204002 as tb1_H204002"
        StrSql += ",tb1.H204003 as tb1_H204003"
        StrSql += ",tb1.H204004 as tb1_H204004"
        StrSql += ",tb1.H204005 as tb1_H204005"
        StrSql += ",tb1.H204006 as tb1_H204006"
        StrSql += ",tb1.H204007 as tb1_H204007"
        StrSql += ",tb1.H204008 as tb1_H204008"
        StrSql += ",tb1.H204009 as tb1_H204009"
        StrSql += ",tb1.H204101 as tb1_H204101"
        StrSql += ",tb1.H204102 as tb1_H204102"
        StrSql += ",tb1.H204103 as tb1_H204103"
        StrSql += ",tb1.H204104 as tb1_H204104"
        StrSql += ",tb1.H204105 as tb1_H204105"
        StrSql += ",tb1.H204106 as tb1_H204106"
        StrSql += ",tb1.H204107 as tb1_H204107"
        StrSql += ",tb1.H204108 as tb1_H204108"
        StrSql += ",tb1.H204109 as tb1_H204109"
        StrSql += ",tb1.H204301 as tb1_H204301"
        StrSql += ",tb1.H204302 as tb1_H204302"
        StrSql += ",tb1.H204303 as tb1_H204303"
        StrSql += ",tb1.H204304 as tb1_H204304"
        StrSql += ",tb1.H204305 as tb1_H204305"
        StrSql += ",tb1.H204306 as tb1_H204306"
        StrSql += ",tb1.H204307 as tb1_H204307"
        StrSql += ",tb1.H204308 as tb1_H204308"
        StrSql += ",tb1.H204309 as tb1_H204309"
        StrSql += ",tb1.H204601 as tb1_H204601"
        StrSql += ",tb1.H204602 as tb1_H204602"
        StrSql += ",tb1.H204603 as tb1_H204603"
        StrSql += ",tb1.H204604 as tb1_H204604"
        StrSql += ",tb1.H204605 as tb1_H204605"
        StrSql += ",tb1.H204606 as tb1_H204606"
        StrSql += ",tb1.H204607 as tb1_H204607"
        StrSql += ",tb1.H204608 as tb1_H204608"
        StrSql += ",tb1.H204609 as tb1_H204609"
        StrSql += ",tb1.H204701 as tb1_H204701"
        StrSql += ",tb1.H204702 as tb1_H204702"
        StrSql += ",tb1.H204703 as tb1_H204703"
        StrSql += ",tb1.H204704 as tb1_H204704"
        StrSql += ",tb1.H204705 as tb1_H204705"
        StrSql += ",tb1.H204706 as tb1_H204706"
        StrSql += ",tb1.H204707 as tb1_H204707"
        StrSql += ",tb1.H204708 as tb1_H204708"
        StrSql += ",tb1.H204709 as tb1_H204709"
        StrSql += ",tb1.H204201 as tb1_H204201"
        StrSql += ",tb1.H204202 as tb1_H204202"
        StrSql += ",tb1.H204203 as tb1_H204203"
        StrSql += ",tb1.H204204 as tb1_H204204"
        StrSql += ",tb1.H204205 as tb1_H204205"
        StrSql += ",tb1.H204206 as tb1_H204206"
        StrSql += ",tb1.H204207 as tb1_H204207"
        StrSql += ",tb1.H204208 as tb1_H204208"
        StrSql += ",tb1.H204209 as tb1_H204209"
        ' These four literal text columns are the same on every row. They hold cm.GetWareki of
        ' gﾈﾝﾄﾞ shifted by -2, -1, 0 and +1 years, with all spaces removed. For gﾈﾝﾄﾞ = 2020/01/01
        ' the dates passed are 2018/01/01, 2019/01/01, 2020/01/01 and 2021/01/01. These calls run
        ' before the Try, so an exception from them is not wrapped with the report id.
        StrSql += ",'" & cm.GetWareki(DateAdd("yyyy", -2, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki02"
        StrSql += ",'" & cm.GetWareki(DateAdd("yyyy", -1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki01"
        StrSql += ",'" & cm.GetWareki(gﾈﾝﾄﾞ).Replace(" ", "") & "' as Wareki"
        StrSql += ",'" & cm.GetWareki(DateAdd("yyyy", 1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki1"
        StrSql += ", hm1.TNM as hm1_TNM"
        StrSql += ", hm1.HNM as hm1_HNM"
        StrSql += ", tm1.TNM as tm1_TNM"
        ' Produces a three-digit, zero-padded code, and FM suppresses the blank that to_char would
        ' otherwise pad in. oldhcd wins when it is greater than 0: oldhcd 12 gives '012', while
        ' oldhcd 0 with hcd 45 gives '045'. With no matching 保険者マスタ row both values are null and
        ' the column is null.
        StrSql += ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd"
        StrSql += ", jm1.印刷F as jm1_印刷F"
        StrSql += ", jm1.ﾁｪｯｸ日付 as jm1_ﾁｪｯｸ日付"
        ' Only the time part of ﾁｪｯｸ時間 is sent, as 24-hour HH:MI:SS text.
        StrSql += ", to_char(jm1.ﾁｪｯｸ時間,'HH24:MI:SS') as jm1_ﾁｪｯｸ時間"
        ' Each GENGO join adds its GENGO and SDATE: gm1 for the gﾈﾝﾄﾞ date, gm2 for gﾈﾝｹﾞﾂ and gm3
        ' for the computed gestuki.
        StrSql += ", gm1.GENGO as gm1_GENGO"
        StrSql += ", gm1.SDATE as gm1_SDATE"
        StrSql += ", gm2.GENGO as gm2_GENGO"
        StrSql += ", gm2.SDATE as gm2_SDATE"
        StrSql += ", gm3.GENGO as gm3_GENGO"
        StrSql += ", gm3.SDATE as gm3_SDATE"
        ' gestuki is gﾈﾝｹﾞﾂ moved back three months when gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ is 0, 999 or in 1 to 299,
        ' and two months otherwise. With gﾈﾝｹﾞﾂ = 2020/06/01, code 100 gives 2020/03/01 and code
        ' 500 gives 2020/04/01. IIf evaluates both DateAdd calls before choosing. The value
        ' depends only on gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, so every row gets the same stuki even when gikbn1 = 1
        ' selects many HCDs.
        Dim gestuki As Date = IIf(((gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299) Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999), DateAdd("m", -3, gﾈﾝｹﾞﾂ), DateAdd("m", -2, gﾈﾝｹﾞﾂ))
        ' Embedded using VB's default Date-to-String conversion, which follows the current
        ' culture, unlike the fixed yyyyMMdd text used in the GENGO joins below.
        StrSql += ",'" & gestuki & "' as stuki"
        ' HENY08021A is the only data table here. The left joins that follow never drop a tb1 row,
        ' but a join that matches several rows repeats it.
        StrSql += " from HENY08021A as tb1"
        StrSql += " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and  hm1.HCD = tb1.HCD"
        StrSql += " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"
        ' Only status rows with DIV 'H' for the same NENDO, TCD and HCD are attached; when none
        ' exists, the jm1_ columns are null.
        StrSql += " left join 状況F as jm1 on jm1.NENDO=tb1.NENDO and jm1.TCD=tb1.TCD and jm1.HCD=tb1.HCD and jm1.DIV='H'"
        ' gﾈﾝﾄﾞ equal to 2019/01/01 is the one case where gm1 is looked up at a shifted date, five
        ' months later (20190601). Any other gﾈﾝﾄﾞ uses its own date, so 2020/01/01 gives
        ' 20200101.
        If gﾈﾝﾄﾞ = "2019/01/01" Then
            StrSql += " left join GENGO as gm1 on gm1.SDATE <= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "'"
        Else
            ' The range test is inclusive at both ends, and the date is written as yyyyMMdd for
            ' comparison with SDATE and EDATE. It picks the GENGO row or rows whose range contains
            ' that date.
            StrSql += " left join GENGO as gm1 on gm1.SDATE <= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'"
        End If
        ' gm2 is looked up at gﾈﾝｹﾞﾂ and gm3 at gestuki. When no GENGO range covers a date, that
        ' alias's columns come back null.
        StrSql += " left join GENGO as gm2 on gm2.SDATE <= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "' AND gm2.EDATE >= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'"
        StrSql += " left join GENGO as gm3 on gm3.SDATE <= '" & gestuki.ToString("yyyyMMdd") & "' AND gm3.EDATE >= '" & gestuki.ToString("yyyyMMdd") & "'"
        ' Rows must match gﾈﾝﾄﾞ and gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ. gikbn1 = 0 keeps only HCD = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ,
        ' gikbn1 = 1 keeps every HCD whose 保険者マスタ row has SEL = 1, and any other gikbn1 makes both
        ' branches false and returns no rows. The HCD range 300 to 887 applies in every case. So
        ' with gikbn1 = 0, a gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ outside that range, such as 150 or 999, yields an empty
        ' result.
        StrSql += "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "'  and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & "  and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & "  and   " & gikbn1.ToString & " = 0) or ( (select SEL from 保険者マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD)  = 1  and   " & gikbn1.ToString & "= 1))  and  tb1.HCD between 300 and 887"
        ' Ascending HCD sets the order in which records reach PrintExec.
        StrSql += " ORDER BY tb1.hcd "
        StrSql += ";"


        Try
            H0702Z印_Print = False

            ' PrintExec receives the report id and the finished SQL. Any result other than True
            ' leaves the function returning False.
            If PrintExec("H0702Z印", StrSql) = True Then
                H0702Z印_Print = True
            End If
        Catch ex As Exception
            ' Failures inside the Try are rethrown with 'H0702Z印' joined directly to the original
            ' message, with no separator, and the original kept as InnerException. The empty
            ' Finally adds nothing.
            Throw New Exception("H0702Z印" & ex.Message, ex)
        Finally
        End Try

    End Function
    ''' <summary>
    ''' Same flow as H0702Z印_Print, but for report H0702印. It reads HENY08021 inner-joined to
    ''' HENY08022, so a record prints only when both tables hold the same NENDO, TCD and HCD. It
    ''' returns True only when PrintExec does.
    ''' </summary>
    Public Function H0702印_Print() As Boolean

        H0702印_Print = False
        Dim StrSql As String = ""

        StrSql = "select "
        ' tb1 here supplies a wider column set than HENY08021A does above, including the H1
        ' groups. Every column keeps the tb1_ alias prefix.
        StrSql += " tb1.H1021 as tb1_H1021"
        StrSql += ",tb1.H1023 as tb1_H1023"
        StrSql += ",tb1.H1031 as tb1_H1031"
        StrSql += ",tb1.H1033 as tb1_H1033"
        StrSql += ",tb1.NENDO as tb1_NENDO"
        StrSql += ",tb1.TCD as tb1_TCD"
        StrSql += ",tb1.HCD as tb1_HCD"
        StrSql += ",tb1.H1171 as tb1_H1171"
        StrSql += ",tb1.H1173 as tb1_H1173"
        StrSql += ",tb1.H1177 as tb1_H1177"
        StrSql += ",tb1.H1181 as tb1_H1181"
        StrSql += ",tb1.H1183 as tb1_H1183"
        StrSql += ",tb1.H1187 as tb1_H1187"
        StrSql += ",tb1.H2021 as tb1_H2021"
        StrSql += ",tb1.H2023 as tb1_H2023"
        StrSql += ",tb1.H2031 as tb1_H2031"
        StrSql += ",tb1.H2033 as tb1_H2033"
        StrSql += ",tb1.H2171 as tb1_H2171"
        StrSql += ",tb1.H2173 as tb1_H2173"
        StrSql += ",tb1.H2177 as tb1_H2177"
        StrSql += ",tb1.H2181 as tb1_H2181"
        StrSql += ",tb1.H2183 as tb1_H2183"
        StrSql += ",tb1.H2187 as tb1_H2187"
        StrSql += ",tb1.H1022 as tb1_H1022"
        StrSql += ",tb1.H1032 as tb1_H1032"
        StrSql += ",tb1.H2022 as tb1_H2022"
        StrSql += ",tb1.H2032 as tb1_H2032"
        StrSql += ",tb1.H104001 as tb1_H104001"
        StrSql += ",tb1.H104002 as tb1_H104002"
        StrSql += ",tb1.H104003 as tb1_H104003"
        StrSql += ",tb1.H104004 as tb1_H104004"
        StrSql += ",tb1.H104005 as tb1_H104005"
        StrSql += ",tb1.H104006 as tb1_H104006"
        StrSql += ",tb1.H104007 as tb1_H104007"
        StrSql += ",tb1.H104008 as tb1_H104008"
        StrSql += ",tb1.H104009 as tb1_H104009"
        StrSql += ",tb1.H104101 as tb1_H104101"
        StrSql += ",tb1.H104102 as tb1_H104102"
        StrSql += ",tb1.H104103 as tb1_H104103"
        StrSql += ",tb1.H104104 as tb1_H104104"
        StrSql += ",tb1.H104105 as tb1_H104105"
        StrSql += ",tb1.H104106 as tb1_H104106"
        StrSql += ",tb1.H104107 as tb1_H104107"
        StrSql += ",tb1.H104108 as tb1_H104108"
        StrSql += ",tb1.H104109 as tb1_H104109"
        StrSql += ",tb1.H104601 as tb1_H104601"
        StrSql += ",tb1.H104602 as tb1_H104602"
        StrSql += ",tb1.H104603 as tb1_H104603"
        StrSql += ",tb1.H104604 as tb1_H104604"
        StrSql += ",tb1.H104605 as tb1_H104605"
        StrSql += ",tb1.H104606 as tb1_H104606"
        StrSql += ",tb1.H104607 as tb1_H104607"
        StrSql += ",tb1.H104608 as tb1_H104608"
        StrSql += ",tb1.H104609 as tb1_H104609"
        StrSql += ",tb1.H104701 as tb1_H104701"
        StrSql += ",tb1.H104702 as tb1_H104702"
        StrSql += ",tb1.H104703 as tb1_H104703"
        StrSql += ",tb1.H104704 as tb1_H104704"
        StrSql += ",tb1.H104705 as tb1_H104705"
        StrSql += ",tb1.H104706 as tb1_H104706"
        StrSql += ",tb1.H104707 as tb1_H104707"
        StrSql += ",tb1.H104708 as tb1_H104708"
        StrSql += ",tb1.H104709 as tb1_H104709"
        StrSql += ",tb1.H104301 as tb1_H104301"
        StrSql += ",tb1.H104302 as tb1_H104302"
        StrSql += ",tb1.H104303 as tb1_H104303"
        StrSql += ",tb1.H104304 as tb1_H104304"
        StrSql += ",tb1.H104305 as tb1_H104305"
        StrSql += ",tb1.H104306 as tb1_H104306"
        StrSql += ",tb1.H104307 as tb1_H104307"
        StrSql += ",tb1.H104308 as tb1_H104308"
        StrSql += ",tb1.H104309 as tb1_H104309"
        StrSql += ",tb1.H204001 as tb1_H204001"
        StrSql += ",tb1.H204002 as tb1_H204002"
        StrSql += ",tb1.H204003 as tb1_H204003"
        StrSql += ",tb1.H204004 as tb1_H204004"
        StrSql += ",tb1.H204005 as tb1_H204005"
        StrSql += ",tb1.H204006 as tb1_H204006"
        StrSql += ",tb1.H204007 as tb1_H204007"
        StrSql += ",tb1.H204008 as tb1_H204008"
        StrSql += ",tb1.H204009 as tb1_H204009"
        StrSql += ",tb1.H204101 as tb1_H204101"
        StrSql += ",tb1.H204102 as tb1_H204102"
        StrSql += ",tb1.H204103 as tb1_H204103"
        StrSql += ",tb1.H204104 as tb1_H204104"
        StrSql += ",tb1.H204105 as tb1_H204105"
        StrSql += ",tb1.H204106 as tb1_H204106"
        StrSql += ",tb1.H204107 as tb1_H204107"
        StrSql += ",tb1.H204108 as tb1_H204108"
        StrSql += ",tb1.H204109 as tb1_H204109"
        StrSql += ",tb1.H204301 as tb1_H204301"
        StrSql += ",tb1.H204302 as tb1_H204302"
        StrSql += ",tb1.H204303 as tb1_H204303"
        StrSql += ",tb1.H204304 as tb1_H204304"
        StrSql += ",tb1.H204305 as tb1_H204305"
        StrSql += ",tb1.H204306 as tb1_H204306"
        StrSql += ",tb1.H204307 as tb1_H204307"
        StrSql += ",tb1.H204308 as tb1_H204308"
        StrSql += ",tb1.H204309 as tb1_H204309"
        StrSql += ",tb1.H204601 as tb1_H204601"
        StrSql += ",tb1.H204602 as tb1_H204602"
        StrSql += ",tb1.H204603 as tb1_H204603"
        StrSql += ",tb1.H204604 as tb1_H204604"
        StrSql += ",tb1.H204605 as tb1_H204605"
        StrSql += ",tb1.H204606 as tb1_H204606"
        StrSql += ",tb1.H204607 as tb1_H204607"
        StrSql += ",tb1.H204608 as tb1_H204608"
        StrSql += ",tb1.H204609 as tb1_H204609"
        StrSql += ",tb1.H204701 as tb1_H204701"
        StrSql += ",tb1.H204702 as tb1_H204702"
        StrSql += ",tb1.H204703 as tb1_H204703"
        StrSql += ",tb1.H204704 as tb1_H204704"
        StrSql += ",tb1.H204705 as tb1_H204705"
        StrSql += ",tb1.H204706 as tb1_H204706"
        StrSql += ",tb1.H204707 as tb1_H204707"
        StrSql += ",tb1.H204708 as tb1_H204708"
        StrSql += ",tb1.H204709 as tb1_H204709"
        StrSql += ",tb1.H104201 as tb1_H104201"
        StrSql += ",tb1.H104202 as tb1_H104202"
        StrSql += ",tb1.H104203 as tb1_H104203"
        StrSql += ",tb1.H104204 as tb1_H104204"
        StrSql += ",tb1.H104205 as tb1_H104205"
        StrSql += ",tb1.H104206 as tb1_H104206"
        StrSql += ",tb1.H104207 as tb1_H104207"
        StrSql += ",tb1.H104208 as tb1_H104208"
        StrSql += ",tb1.H104209 as tb1_H104209"
        StrSql += ",tb1.H204201 as tb1_H204201"
        StrSql += ",tb1.H204202 as tb1_H204202"
        StrSql += ",tb1.H204203 as tb1_H204203"
        StrSql += ",tb1.H204204 as tb1_H204204"
        StrSql += ",tb1.H204205 as tb1_H204205"
        StrSql += ",tb1.H204206 as tb1_H204206"
        StrSql += ",tb1.H204207 as tb1_H204207"
        StrSql += ",tb1.H204208 as tb1_H204208"
        StrSql += ",tb1.H204209 as tb1_H204209"
        ' HENY08022 columns are aliased with tb2_, so a name present in both tables still arrives
        ' as two distinct fields.
        StrSql += ",tb2.H3021 as tb2_H3021"
        StrSql += ",tb2.H3023 as tb2_H3023"
        StrSql += ",tb2.H3031 as tb2_H3031"
        StrSql += ",tb2.H3033 as tb2_H3033"
        StrSql += ",tb2.H3171 as tb2_H3171"
        StrSql += ",tb2.H3173 as tb2_H3173"
        StrSql += ",tb2.H3177 as tb2_H3177"
        StrSql += ",tb2.H3181 as tb2_H3181"
        StrSql += ",tb2.H3183 as tb2_H3183"
        StrSql += ",tb2.H3187 as tb2_H3187"
        StrSql += ",tb2.H4021 as tb2_H4021"
        StrSql += ",tb2.H4023 as tb2_H4023"
        StrSql += ",tb2.H4031 as tb2_H4031"
        StrSql += ",tb2.H4033 as tb2_H4033"
        StrSql += ",tb2.H4171 as tb2_H4171"
        StrSql += ",tb2.H4173 as tb2_H4173"
        StrSql += ",tb2.H4177 as tb2_H4177"
        StrSql += ",tb2.H4181 as tb2_H4181"
        StrSql += ",tb2.H4183 as tb2_H4183"
        StrSql += ",tb2.H4187 as tb2_H4187"
        StrSql += ",tb2.H4201 as tb2_H4201"
        StrSql += ",tb2.H4203 as tb2_H4203"
        StrSql += ",tb2.H4207 as tb2_H4207"
        StrSql += ",tb2.H1191 as tb2_H1191"
        StrSql += ",tb2.H2191 as tb2_H2191"
        StrSql += ",tb2.H3191 as tb2_H3191"
        StrSql += ",tb2.H4191 as tb2_H4191"
        StrSql += ",tb2.H5191 as tb2_H5191"
        StrSql += ",tb2.H3022 as tb2_H3022"
        StrSql += ",tb2.H3032 as tb2_H3032"
        StrSql += ",tb2.H4022 as tb2_H4022"
        StrSql += ",tb2.H4032 as tb2_H4032"
        StrSql += ",tb2.H304001 as tb2_H304001"
        StrSql += ",tb2.H304002 as tb2_H304002"
        StrSql += ",tb2.H304003 as tb2_H304003"
        StrSql += ",tb2.H304004 as tb2_H304004"
        StrSql += ",tb2.H304005 as tb2_H304005"
        StrSql += ",tb2.H304006 as tb2_H304006"
        StrSql += ",tb2.H304007 as tb2_H304007"
        StrSql += ",tb2.H304101 as tb2_H304101"
        StrSql += ",tb2.H304102 as tb2_H304102"
        StrSql += ",tb2.H304103 as tb2_H304103"
        StrSql += ",tb2.H304104 as tb2_H304104"
        StrSql += ",tb2.H304105 as tb2_H304105"
        StrSql += ",tb2.H304106 as tb2_H304106"
        StrSql += ",tb2.H304107 as tb2_H304107"
        StrSql += ",tb2.H304301 as tb2_H304301"
        StrSql += ",tb2.H304302 as tb2_H304302"
        StrSql += ",tb2.H304303 as tb2_H304303"
        StrSql += ",tb2.H304304 as tb2_H304304"
        StrSql += ",tb2.H304305 as tb2_H304305"
        StrSql += ",tb2.H304306 as tb2_H304306"
        StrSql += ",tb2.H304307 as tb2_H304307"
        StrSql += ",tb2.H304601 as tb2_H304601"
        StrSql += ",tb2.H304602 as tb2_H304602"
        StrSql += ",tb2.H304603 as tb2_H304603"
        StrSql += ",tb2.H304604 as tb2_H304604"
        StrSql += ",tb2.H304605 as tb2_H304605"
        StrSql += ",tb2.H304606 as tb2_H304606"
        StrSql += ",tb2.H304607 as tb2_H304607"
        StrSql += ",tb2.H304701 as tb2_H304701"
        StrSql += ",tb2.H304702 as tb2_H304702"
        StrSql += ",tb2.H304703 as tb2_H304703"
        StrSql += ",tb2.H304704 as tb2_H304704"
        StrSql += ",tb2.H304705 as tb2_H304705"
        StrSql += ",tb2.H304706 as tb2_H304706"
        StrSql += ",tb2.H304707 as tb2_H304707"
        StrSql += ",tb2.H404001 as tb2_H404001"
        StrSql += ",tb2.H404002 as tb2_H404002"
        StrSql += ",tb2.H404003 as tb2_H404003"
        StrSql += ",tb2.H404004 as tb2_H404004"
        StrSql += ",tb2.H404005 as tb2_H404005"
        StrSql += ",tb2.H404006 as tb2_H404006"
        StrSql += ",tb2.H404007 as tb2_H404007"
        StrSql += ",tb2.H404101 as tb2_H404101"
        StrSql += ",tb2.H404102 as tb2_H404102"
        StrSql += ",tb2.H404103 as tb2_H404103"
        StrSql += ",tb2.H404104 as tb2_H404104"
        StrSql += ",tb2.H404105 as tb2_H404105"
        StrSql += ",tb2.H404106 as tb2_H404106"
        StrSql += ",tb2.H404107 as tb2_H404107"
        StrSql += ",tb2.H404301 as tb2_H404301"
        StrSql += ",tb2.H404302 as tb2_H404302"
        StrSql += ",tb2.H404303 as tb2_H404303"
        StrSql += ",tb2.H404304 as tb2_H404304"
        StrSql += ",tb2.H404305 as tb2_H404305"
        StrSql += ",tb2.H404306 as tb2_H404306"
        StrSql += ",tb2.H404307 as tb2_H404307"
        StrSql += ",tb2.H404601 as tb2_H404601"
        StrSql += ",tb2.H404602 as tb2_H404602"
        StrSql += ",tb2.H404603 as tb2_H404603"
        StrSql += ",tb2.H404604 as tb2_H404604"
        StrSql += ",tb2.H404605 as tb2_H404605"
        StrSql += ",tb2.H404606 as tb2_H404606"
        StrSql += ",tb2.H404607 as tb2_H404607"
        StrSql += ",tb2.H404701 as tb2_H404701"
        StrSql += ",tb2.H404702 as tb2_H404702"
        StrSql += ",tb2.H404703 as tb2_H404703"
        StrSql += ",tb2.H404704 as tb2_H404704"
        StrSql += ",tb2.H404705 as tb2_H404705"
        StrSql += ",tb2.H404706 as tb2_H404706"
        StrSql += ",tb2.H404707 as tb2_H404707"
        StrSql += ",tb2.H304201 as tb2_H304201"
        StrSql += ",tb2.H304202 as tb2_H304202"
        StrSql += ",tb2.H304203 as tb2_H304203"
        StrSql += ",tb2.H304204 as tb2_H304204"
        StrSql += ",tb2.H304205 as tb2_H304205"
        StrSql += ",tb2.H304206 as tb2_H304206"
        StrSql += ",tb2.H304207 as tb2_H304207"
        StrSql += ",tb2.H404201 as tb2_H404201"
        StrSql += ",tb2.H404202 as tb2_H404202"
        StrSql += ",tb2.H404203 as tb2_H404203"
        StrSql += ",tb2.H404204 as tb2_H404204"
        StrSql += ",tb2.H404205 as tb2_H404205"
        StrSql += ",tb2.H404206 as tb2_H404206"
        StrSql += ",tb2.H404207 as tb2_H404207"
        ' These are the same four era-label literals as in H0702Z印_Print. They are computed
        ' outside the Try, so their errors surface unwrapped.
        StrSql += ",'" & cm.GetWareki(DateAdd("yyyy", -2, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki02"
        StrSql += ",'" & cm.GetWareki(DateAdd("yyyy", -1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki01"
        StrSql += ",'" & cm.GetWareki(gﾈﾝﾄﾞ).Replace(" ", "") & "' as Wareki"
        StrSql += ",'" & cm.GetWareki(DateAdd("yyyy", 1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki1"
        StrSql += ", hm1.TNM as hm1_TNM"
        StrSql += ", hm1.HNM as hm1_HNM"
        StrSql += ", tm1.TNM as tm1_TNM"
        StrSql += ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd"
        StrSql += ", jm1.印刷F as jm1_印刷F"
        StrSql += ", jm1.ﾁｪｯｸ日付 as jm1_ﾁｪｯｸ日付"
        StrSql += ", to_char(jm1.ﾁｪｯｸ時間,'HH24:MI:SS') as jm1_ﾁｪｯｸ時間"
        StrSql += ", gm1.GENGO as gm1_GENGO"
        StrSql += ", gm1.SDATE as gm1_SDATE"
        StrSql += ", gm2.GENGO as gm2_GENGO"
        StrSql += ", gm2.SDATE as gm2_SDATE"
        StrSql += ", gm3.GENGO as gm3_GENGO"
        StrSql += ", gm3.SDATE as gm3_SDATE"
        ' Same rule as the other method: three months back for gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ 0, 999 or 1 to 299,
        ' otherwise two. Changing it in one method but not the other makes the two reports
        ' disagree on stuki and gm3.
        Dim gestuki As Date = IIf(((gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299) Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999), DateAdd("m", -3, gﾈﾝｹﾞﾂ), DateAdd("m", -2, gﾈﾝｹﾞﾂ))
        StrSql += ",'" & gestuki & "' as stuki"
        StrSql += " from HENY08021 as tb1"
        ' This is an inner join, unlike the left joins after it. A HENY08021 row with no HENY08022
        ' partner on NENDO, TCD and HCD is dropped, and several partners would repeat it.
        StrSql += " inner join HENY08022 as tb2 on tb1.NENDO =  tb2.NENDO and tb1.TCD =  tb2.TCD and tb1.HCD =  tb2.HCD"
        StrSql += " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and  hm1.HCD = tb1.HCD"
        StrSql += " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"
        StrSql += " left join 状況F as jm1 on jm1.NENDO=tb1.NENDO and jm1.TCD=tb1.TCD and jm1.HCD=tb1.HCD and jm1.DIV='H'"
        ' Keep this 2019/01/01 case in step with H0702Z印_Print, which shifts the gm1 lookup date
        ' in the same way.
        If gﾈﾝﾄﾞ = "2019/01/01" Then
            StrSql += " left join GENGO as gm1 on gm1.SDATE <= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "'"
        Else
            StrSql += " left join GENGO as gm1 on gm1.SDATE <= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'"
        End If
        StrSql += " left join GENGO as gm2 on gm2.SDATE <= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "' AND gm2.EDATE >= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'"
        StrSql += " left join GENGO as gm3 on gm3.SDATE <= '" & gestuki.ToString("yyyyMMdd") & "' AND gm3.EDATE >= '" & gestuki.ToString("yyyyMMdd") & "'"
        ' Identical filter to H0702Z印_Print, applied to HENY08021's columns. The inner join has
        ' already limited rows to those that have HENY08022 data.
        StrSql += "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "'  and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & "  and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & "  and   " & gikbn1.ToString & " = 0) or ( (select SEL from 保険者マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD)  = 1  and   " & gikbn1.ToString & "= 1))  and  tb1.HCD between 300 and 887"
        StrSql += " ORDER BY tb1.hcd "
        StrSql += ";"


        Try
            H0702印_Print = False

            ' Report id H0702印 is passed with the query, and only a True result sets the return
            ' value.
            If PrintExec("H0702印", StrSql) = True Then
                H0702印_Print = True
            End If
        Catch ex As Exception
            ' Rethrown with 'H0702印' prefixed to the message and the original kept as
            ' InnerException.
            Throw New Exception("H0702印" & ex.Message, ex)
        Finally
        End Try

    End Function
End Class
