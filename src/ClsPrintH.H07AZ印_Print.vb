' Builds one SQL select and passes it to PrintExec under the key "H07AZ印", returning whether that
' call reported success. The query pairs each HENY08003A row (tb1) with its HENY08001A row (tb2)
' on year, prefecture and insurer. It adds insurer, prefecture and status master data, and era
' lookups from GENGO. Eleven era labels around gﾈﾝﾄﾞ and a derived reference month are computed in
' VB and embedded as literals, so every returned row carries the same values. The selection
' depends on the shared fields gﾈﾝﾄﾞ, gﾈﾝｹﾞﾂ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ and gikbn1, which must
' be set before the call.
Option Strict Off
Option Explicit On

Imports System.Web
Imports System.Web.UI

Imports Microsoft.VisualBasic.CompilerServices


Imports System.Data.SqlClient
Partial Public Class ClsPrintH
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Returns True only when PrintExec returns True; a False from PrintExec leaves the result
    ''' False, and any exception is rethrown wrapped.
    ''' </summary>
    Function H07AZ印_Print() As Boolean
        Dim s As String = ""
        ' Default result, so every path that does not reach the success branch returns False.
        H07AZ印_Print = False

        ' Each selected column is aliased with its source alias as a prefix (tb1_, tb2_, hm1_ and
        ' so on), so every output name shows which joined table it came from.
        s = "select "
        s += " tb1.NENDO as tb1_NENDO"
        s += ",tb1.TCD as tb1_TCD"
        s += ",tb1.HCD as tb1_HCD"
        ' Builds an era-style date text from H0013: the era name from gg1, then the H0013 year
        ' minus the parsed era start year plus one, then month and day with 年, 月 and 日. For
        ' example, an era start parsing to 2019 and an H0013 in 2021 gives year 3. to_number drops
        ' leading zeros, so month 04 prints as 4. Under standard SQL concatenation, a null H0013
        ' or no matching gg1 row makes the whole value null.
        s += ", (gg1.GENGO || to_number(to_char(tb1.H0013,'YYYY'),'9999') - to_number(gg1.SDATE,'9999') + 1 || '年' || to_number(to_char(tb1.H0013,'MM'),'99') || '月' || to_number(to_char(tb1.H0013,'DD'),'99') || '日') AS tb1_H0013"
        s += ",tb1.H2201 as tb1_H2201"
        s += ",tb1.H2203 as tb1_H2203"
        s += ",tb1.H2204 as tb1_H2204"
        s += ",tb1.H2208 as tb1_H2208"
        s += ",tb1.H2207 as tb1_H2207"
        ' Same era-date construction as tb1_H0013, applied to H0020 with its own era row gg2.
        s += ", (gg2.GENGO || to_number(to_char(tb1.H0020,'YYYY'),'9999') - to_number(gg2.SDATE,'9999') + 1 || '年' || to_number(to_char(tb1.H0020,'MM'),'99') || '月' || to_number(to_char(tb1.H0020,'DD'),'99') || '日') AS tb1_H0020"

        s += ",tb1.H2209 as tb1_H2209"
        ' Nine groups of fifteen columns each, numbered 01 to 15 after a four-digit group code.
        ' The groups are listed out of numeric order (2042 and 2049 come last), but each alias
        ' repeats its code, so the select order does not decide the column names.
        s += ",tb1.H204001 as tb1_H204001"
        s += ",tb1.H204002 as tb1_H204002"
        s += ",tb1.H204003 as tb1_H204003"
        s += ",tb1.H204004 as tb1_H204004"
        s += ",tb1.H204005 as tb1_H204005"
        s += ",tb1.H204006 as tb1_H204006"
        s += ",tb1.H204007 as tb1_H204007"
        s += ",tb1.H204008 as tb1_H204008"
        s += ",tb1.H204009 as tb1_H204009"
        s += ",tb1.H204010 as tb1_H204010"
        s += ",tb1.H204011 as tb1_H204011"
        s += ",tb1.H204012 as tb1_H204012"
        s += ",tb1.H204013 as tb1_H204013"
        s += ",tb1.H204014 as tb1_H204014"
        s += ",tb1.H204015 as tb1_H204015"
        s += ",tb1.H204101 as tb1_H204101"
        s += ",tb1.H204102 as tb1_H204102"
        s += ",tb1.H204103 as tb1_H204103"
        s += ",tb1.H204104 as tb1_H204104"
        s += ",tb1.H204105 as tb1_H204105"
        s += ",tb1.H204106 as tb1_H204106"
        s += ",tb1.H204107 as tb1_H204107"
        s += ",tb1.H204108 as tb1_H204108"
        s += ",tb1.H204109 as tb1_H204109"
        s += ",tb1.H204110 as tb1_H204110"
        s += ",tb1.H204111 as tb1_H204111"
        s += ",tb1.H204112 as tb1_H204112"
        s += ",tb1.H204113 as tb1_H204113"
        s += ",tb1.H204114 as tb1_H204114"
        s += ",tb1.H204115 as tb1_H204115"
        s += ",tb1.H204301 as tb1_H204301"
        s += ",tb1.H204302 as tb1_H204302"
        s += ",tb1.H204303 as tb1_H204303"
        s += ",tb1.H204304 as tb1_H204304"
        s += ",tb1.H204305 as tb1_H204305"
        s += ",tb1.H204306 as tb1_H204306"
        s += ",tb1.H204307 as tb1_H204307"
        s += ",tb1.H204308 as tb1_H204308"
        s += ",tb1.H204309 as tb1_H204309"
        s += ",tb1.H204310 as tb1_H204310"
        s += ",tb1.H204311 as tb1_H204311"
        s += ",tb1.H204312 as tb1_H204312"
        s += ",tb1.H204313 as tb1_H204313"
        s += ",tb1.H204314 as tb1_H204314"
        s += ",tb1.H204315 as tb1_H204315"
        s += ",tb1.H204401 as tb1_H204401"
        s += ",tb1.H204402 as tb1_H204402"
        s += ",tb1.H204403 as tb1_H204403"
        s += ",tb1.H204404 as tb1_H204404"
        s += ",tb1.H204405 as tb1_H204405"
        s += ",tb1.H204406 as tb1_H204406"
        s += ",tb1.H204407 as tb1_H204407"
        s += ",tb1.H204408 as tb1_H204408"
        s += ",tb1.H204409 as tb1_H204409"
        s += ",tb1.H204410 as tb1_H204410"
        s += ",tb1.H204411 as tb1_H204411"
        s += ",tb1.H204412 as tb1_H204412"
        s += ",tb1.H204413 as tb1_H204413"
        s += ",tb1.H204414 as tb1_H204414"
        s += ",tb1.H204415 as tb1_H204415"
        s += ",tb1.H204801 as tb1_H204801"
        s += ",tb1.H204802 as tb1_H204802"
        s += ",tb1.H204803 as tb1_H204803"
        s += ",tb1.H204804 as tb1_H204804"
        s += ",tb1.H204805 as tb1_H204805"
        s += ",tb1.H204806 as tb1_H204806"
        s += ",tb1.H204807 as tb1_H204807"
        s += ",tb1.H204808 as tb1_H204808"
        s += ",tb1.H204809 as tb1_H204809"
        s += ",tb1.H204810 as tb1_H204810"
        s += ",tb1.H204811 as tb1_H204811"
        s += ",tb1.H204812 as tb1_H204812"
        s += ",tb1.H204813 as tb1_H204813"
        s += ",tb1.H204814 as tb1_H204814"
        s += ",tb1.H204815 as tb1_H204815"
        s += ",tb1.H204601 as tb1_H204601"
        s += ",tb1.H204602 as tb1_H204602"
        s += ",tb1.H204603 as tb1_H204603"
        s += ",tb1.H204604 as tb1_H204604"
        s += ",tb1.H204605 as tb1_H204605"
        s += ",tb1.H204606 as tb1_H204606"
        s += ",tb1.H204607 as tb1_H204607"
        s += ",tb1.H204608 as tb1_H204608"
        s += ",tb1.H204609 as tb1_H204609"
        s += ",tb1.H204610 as tb1_H204610"
        s += ",tb1.H204611 as tb1_H204611"
        s += ",tb1.H204612 as tb1_H204612"
        s += ",tb1.H204613 as tb1_H204613"
        s += ",tb1.H204614 as tb1_H204614"
        s += ",tb1.H204615 as tb1_H204615"
        s += ",tb1.H204701 as tb1_H204701"
        s += ",tb1.H204702 as tb1_H204702"
        s += ",tb1.H204703 as tb1_H204703"
        s += ",tb1.H204704 as tb1_H204704"
        s += ",tb1.H204705 as tb1_H204705"
        s += ",tb1.H204706 as tb1_H204706"
        s += ",tb1.H204707 as tb1_H204707"
        s += ",tb1.H204708 as tb1_H204708"
        s += ",tb1.H204709 as tb1_H204709"
        s += ",tb1.H204710 as tb1_H204710"
        s += ",tb1.H204711 as tb1_H204711"
        s += ",tb1.H204712 as tb1_H204712"
        s += ",tb1.H204713 as tb1_H204713"
        s += ",tb1.H204714 as tb1_H204714"
        s += ",tb1.H204715 as tb1_H204715"
        s += ",tb1.H204201 as tb1_H204201"
        s += ",tb1.H204202 as tb1_H204202"
        s += ",tb1.H204203 as tb1_H204203"
        s += ",tb1.H204204 as tb1_H204204"
        s += ",tb1.H204205 as tb1_H204205"
        s += ",tb1.H204206 as tb1_H204206"
        s += ",tb1.H204207 as tb1_H204207"
        s += ",tb1.H204208 as tb1_H204208"
        s += ",tb1.H204209 as tb1_H204209"
        s += ",tb1.H204210 as tb1_H204210"
        s += ",tb1.H204211 as tb1_H204211"
        s += ",tb1.H204212 as tb1_H204212"
        s += ",tb1.H204213 as tb1_H204213"
        s += ",tb1.H204214 as tb1_H204214"
        s += ",tb1.H204215 as tb1_H204215"
        s += ",tb1.H204901 as tb1_H204901"
        s += ",tb1.H204902 as tb1_H204902"
        s += ",tb1.H204903 as tb1_H204903"
        s += ",tb1.H204904 as tb1_H204904"
        s += ",tb1.H204905 as tb1_H204905"
        s += ",tb1.H204906 as tb1_H204906"
        s += ",tb1.H204907 as tb1_H204907"
        s += ",tb1.H204908 as tb1_H204908"
        s += ",tb1.H204909 as tb1_H204909"
        s += ",tb1.H204910 as tb1_H204910"
        s += ",tb1.H204911 as tb1_H204911"
        s += ",tb1.H204912 as tb1_H204912"
        s += ",tb1.H204913 as tb1_H204913"
        s += ",tb1.H204914 as tb1_H204914"
        s += ",tb1.H204915 as tb1_H204915"

        ' Columns from the matching HENY08001A row. They are laid out like the tb1 block, with
        ' nine groups of fifteen under 104x codes in their own order.
        s += ",tb2.H1201 as tb2_H1201"
        s += ",tb2.H1203 as tb2_H1203"
        s += ",tb2.H1204 as tb2_H1204"
        s += ",tb2.H1208 as tb2_H1208"
        s += ",tb2.H1209 as tb2_H1209"
        s += ",tb2.H1207 as tb2_H1207"
        s += ",tb2.H104001 as tb2_H104001"
        s += ",tb2.H104002 as tb2_H104002"
        s += ",tb2.H104003 as tb2_H104003"
        s += ",tb2.H104004 as tb2_H104004"
        s += ",tb2.H104005 as tb2_H104005"
        s += ",tb2.H104006 as tb2_H104006"
        s += ",tb2.H104007 as tb2_H104007"
        s += ",tb2.H104008 as tb2_H104008"
        s += ",tb2.H104009 as tb2_H104009"
        s += ",tb2.H104010 as tb2_H104010"
        s += ",tb2.H104011 as tb2_H104011"
        s += ",tb2.H104012 as tb2_H104012"
        s += ",tb2.H104013 as tb2_H104013"
        s += ",tb2.H104014 as tb2_H104014"
        s += ",tb2.H104015 as tb2_H104015"
        s += ",tb2.H104101 as tb2_H104101"
        s += ",tb2.H104102 as tb2_H104102"
        s += ",tb2.H104103 as tb2_H104103"
        s += ",tb2.H104104 as tb2_H104104"
        s += ",tb2.H104105 as tb2_H104105"
        s += ",tb2.H104106 as tb2_H104106"
        s += ",tb2.H104107 as tb2_H104107"
        s += ",tb2.H104108 as tb2_H104108"
        s += ",tb2.H104109 as tb2_H104109"
        s += ",tb2.H104110 as tb2_H104110"
        s += ",tb2.H104111 as tb2_H104111"
        s += ",tb2.H104112 as tb2_H104112"
        s += ",tb2.H104113 as tb2_H104113"
        s += ",tb2.H104114 as tb2_H104114"
        s += ",tb2.H104115 as tb2_H104115"
        s += ",tb2.H104201 as tb2_H104201"
        s += ",tb2.H104202 as tb2_H104202"
        s += ",tb2.H104203 as tb2_H104203"
        s += ",tb2.H104204 as tb2_H104204"
        s += ",tb2.H104205 as tb2_H104205"
        s += ",tb2.H104206 as tb2_H104206"
        s += ",tb2.H104207 as tb2_H104207"
        s += ",tb2.H104208 as tb2_H104208"
        s += ",tb2.H104209 as tb2_H104209"
        s += ",tb2.H104210 as tb2_H104210"
        s += ",tb2.H104211 as tb2_H104211"
        s += ",tb2.H104212 as tb2_H104212"
        s += ",tb2.H104213 as tb2_H104213"
        s += ",tb2.H104214 as tb2_H104214"
        s += ",tb2.H104215 as tb2_H104215"
        s += ",tb2.H104301 as tb2_H104301"
        s += ",tb2.H104302 as tb2_H104302"
        s += ",tb2.H104303 as tb2_H104303"
        s += ",tb2.H104304 as tb2_H104304"
        s += ",tb2.H104305 as tb2_H104305"
        s += ",tb2.H104306 as tb2_H104306"
        s += ",tb2.H104307 as tb2_H104307"
        s += ",tb2.H104308 as tb2_H104308"
        s += ",tb2.H104309 as tb2_H104309"
        s += ",tb2.H104310 as tb2_H104310"
        s += ",tb2.H104311 as tb2_H104311"
        s += ",tb2.H104312 as tb2_H104312"
        s += ",tb2.H104313 as tb2_H104313"
        s += ",tb2.H104314 as tb2_H104314"
        s += ",tb2.H104315 as tb2_H104315"
        s += ",tb2.H104401 as tb2_H104401"
        s += ",tb2.H104402 as tb2_H104402"
        s += ",tb2.H104403 as tb2_H104403"
        s += ",tb2.H104404 as tb2_H104404"
        s += ",tb2.H104405 as tb2_H104405"
        s += ",tb2.H104406 as tb2_H104406"
        s += ",tb2.H104407 as tb2_H104407"
        s += ",tb2.H104408 as tb2_H104408"
        s += ",tb2.H104409 as tb2_H104409"
        s += ",tb2.H104410 as tb2_H104410"
        s += ",tb2.H104411 as tb2_H104411"
        s += ",tb2.H104412 as tb2_H104412"
        s += ",tb2.H104413 as tb2_H104413"
        s += ",tb2.H104414 as tb2_H104414"
        s += ",tb2.H104415 as tb2_H104415"
        s += ",tb2.H104801 as tb2_H104801"
        s += ",tb2.H104802 as tb2_H104802"
        s += ",tb2.H104803 as tb2_H104803"
        s += ",tb2.H104804 as tb2_H104804"
        s += ",tb2.H104805 as tb2_H104805"
        s += ",tb2.H104806 as tb2_H104806"
        s += ",tb2.H104807 as tb2_H104807"
        s += ",tb2.H104808 as tb2_H104808"
        s += ",tb2.H104809 as tb2_H104809"
        s += ",tb2.H104810 as tb2_H104810"
        s += ",tb2.H104811 as tb2_H104811"
        s += ",tb2.H104812 as tb2_H104812"
        s += ",tb2.H104813 as tb2_H104813"
        s += ",tb2.H104814 as tb2_H104814"
        s += ",tb2.H104815 as tb2_H104815"
        s += ",tb2.H104901 as tb2_H104901"
        s += ",tb2.H104902 as tb2_H104902"
        s += ",tb2.H104903 as tb2_H104903"
        s += ",tb2.H104904 as tb2_H104904"
        s += ",tb2.H104905 as tb2_H104905"
        s += ",tb2.H104906 as tb2_H104906"
        s += ",tb2.H104907 as tb2_H104907"
        s += ",tb2.H104908 as tb2_H104908"
        s += ",tb2.H104909 as tb2_H104909"
        s += ",tb2.H104910 as tb2_H104910"
        s += ",tb2.H104911 as tb2_H104911"
        s += ",tb2.H104912 as tb2_H104912"
        s += ",tb2.H104913 as tb2_H104913"
        s += ",tb2.H104914 as tb2_H104914"
        s += ",tb2.H104915 as tb2_H104915"
        s += ",tb2.H104601 as tb2_H104601"
        s += ",tb2.H104602 as tb2_H104602"
        s += ",tb2.H104603 as tb2_H104603"
        s += ",tb2.H104604 as tb2_H104604"
        s += ",tb2.H104605 as tb2_H104605"
        s += ",tb2.H104606 as tb2_H104606"
        s += ",tb2.H104607 as tb2_H104607"
        s += ",tb2.H104608 as tb2_H104608"
        s += ",tb2.H104609 as tb2_H104609"
        s += ",tb2.H104610 as tb2_H104610"
        s += ",tb2.H104611 as tb2_H104611"
        s += ",tb2.H104612 as tb2_H104612"
        s += ",tb2.H104613 as tb2_H104613"
        s += ",tb2.H104614 as tb2_H104614"
        s += ",tb2.H104615 as tb2_H104615"
        s += ",tb2.H104701 as tb2_H104701"
        s += ",tb2.H104702 as tb2_H104702"
        s += ",tb2.H104703 as tb2_H104703"
        s += ",tb2.H104704 as tb2_H104704"
        s += ",tb2.H104705 as tb2_H104705"
        s += ",tb2.H104706 as tb2_H104706"
        s += ",tb2.H104707 as tb2_H104707"
        s += ",tb2.H104708 as tb2_H104708"
        s += ",tb2.H104709 as tb2_H104709"
        s += ",tb2.H104710 as tb2_H104710"
        s += ",tb2.H104711 as tb2_H104711"
        s += ",tb2.H104712 as tb2_H104712"
        s += ",tb2.H104713 as tb2_H104713"
        s += ",tb2.H104714 as tb2_H104714"
        s += ",tb2.H104715 as tb2_H104715"

        ' A correlated lookup of the insurer name for the row's TCD and HCD. It yields null when
        ' no master row exists and raises a SQL error if more than one matches.
        s += ",(select HNM from 保険者マスタ where  TCD=tb1.TCD  and  HCD=tb1.HCD) as HNAME"

        ' Era label for gﾈﾝﾄﾞ, computed by cm.GetWareki in VB with all spaces removed. The label
        ' is then quoted into the SQL as a constant column.
        s += ",'" & cm.GetWareki(gﾈﾝﾄﾞ).Replace(" ", "") & "' as Wareki"
        ' Wareki1 to Wareki5 hold labels for gﾈﾝﾄﾞ plus one to five years; DateAdd("yyyy", n, ...)
        ' shifts by whole years.
        s += ",'" & cm.GetWareki(DateAdd("yyyy", 1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki1"
        s += ",'" & cm.GetWareki(DateAdd("yyyy", 2, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki2"
        s += ",'" & cm.GetWareki(DateAdd("yyyy", 3, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki3"
        s += ",'" & cm.GetWareki(DateAdd("yyyy", 4, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki4"
        s += ",'" & cm.GetWareki(DateAdd("yyyy", 5, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki5"

        ' Wareki01 to Wareki05 hold labels for one to five years before gﾈﾝﾄﾞ. Together with the
        ' lines above, they give eleven consecutive years centred on gﾈﾝﾄﾞ.
        s += ",'" & cm.GetWareki(DateAdd("yyyy", -1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki01"
        s += ",'" & cm.GetWareki(DateAdd("yyyy", -2, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki02"
        s += ",'" & cm.GetWareki(DateAdd("yyyy", -3, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki03"
        s += ",'" & cm.GetWareki(DateAdd("yyyy", -4, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki04"
        s += ",'" & cm.GetWareki(DateAdd("yyyy", -5, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki05"

        s += ", hm1.TNM as hm1_TNM"
        s += ", hm1.HNM as hm1_HNM"
        s += ", tm1.TNM as tm1_TNM"
        ' Prefers the old insurer code when it is greater than zero and otherwise uses the current
        ' code. Either value is printed as three digits; FM suppresses the sign padding. For
        ' example, oldhcd 0 with hcd 7 gives '007', and oldhcd 12 gives '012'. A null oldhcd fails
        ' the test and falls to hcd.
        s += ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd"
        s += ", jm1.印刷F as jm1_印刷F"
        s += ", jm1.ﾁｪｯｸ日付 as jm1_ﾁｪｯｸ日付"
        ' The check time is returned as 24-hour text, so midnight and 13:05 read as 00:00:00 and
        ' 13:05:00.
        s += ", to_char(jm1.ﾁｪｯｸ時間,'HH24:MI:SS') as jm1_ﾁｪｯｸ時間"

        ' Era rows valid on three reference dates, gﾈﾝﾄﾞ, gﾈﾝｹﾞﾂ and stuki, as found by the gm1 to
        ' gm3 joins below.
        s += ", gm1.GENGO as gm1_GENGO"
        s += ", gm1.SDATE as gm1_SDATE"
        s += ", gm2.GENGO as gm2_GENGO"
        s += ", gm2.SDATE as gm2_SDATE"
        s += ", gm3.GENGO as gm3_GENGO"
        s += ", gm3.SDATE as gm3_SDATE"

        ' The reference month goes back three months from gﾈﾝｹﾞﾂ when the insurer number is 0, 999
        ' or from 1 to 299, and two months otherwise. For example, gﾈﾝｹﾞﾂ 2021-06-01 gives
        ' 2021-03-01 for insurer 5 and 2021-04-01 for insurer 300. IIf evaluates both DateAdd
        ' calls and returns an Object, hence the CDate.
        Dim stuki As DateTime = CDate(IIf((gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299) Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999, DateAdd("m", -3, gﾈﾝｹﾞﾂ), DateAdd("m", -2, gﾈﾝｹﾞﾂ)))
        ' stuki is embedded through VB's default Date-to-String conversion, so its text follows
        ' the current culture. The gm3 join instead uses the fixed yyyyMMdd form.
        s += ",'" & stuki & "' as stuki"

        ' The inner join keeps only year, prefecture and insurer combinations present in both
        ' tables. A tb1 row without its tb2 partner is not printed.
        s += " from HENY08003A as tb1"
        s += " inner join HENY08001A as tb2 on tb1.NENDO =  tb2.NENDO and tb1.TCD =  tb2.TCD and tb1.HCD =  tb2.HCD"

        ' Left joins keep the tb1 row when a master or status row is missing, leaving those
        ' columns null. The status join takes only rows with DIV 'H'.
        s += " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and  hm1.HCD = tb1.HCD"
        s += " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"
        s += " left join 状況F as jm1 on jm1.NENDO=tb1.NENDO and jm1.TCD=tb1.TCD and jm1.HCD=tb1.HCD and jm1.DIV='H'"

        ' Era ranges are matched by comparing fixed-width yyyyMMdd strings, which sort the same
        ' way as the dates. If more than one GENGO row covers a date, each match repeats the
        ' result row.
        s += " left join GENGO as gm1 on gm1.SDATE <= '" + gﾈﾝﾄﾞ.ToString("yyyyMMdd") + "' AND gm1.EDATE >= '" + gﾈﾝﾄﾞ.ToString("yyyyMMdd") + "'"
        s += " left join GENGO as gm2 on gm2.SDATE <= '" + gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") + "' AND gm2.EDATE >= '" + gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") + "'"
        s += " left join GENGO as gm3 on gm3.SDATE <= '" + stuki.ToString("yyyyMMdd") + "' AND gm3.EDATE >= '" + stuki.ToString("yyyyMMdd") + "'"

        ' Per-row era lookups feeding the tb1_H0013 and tb1_H0020 expressions above. A null date
        ' matches no era row.
        s += " Left Join GENGO As gg1 On gg1.SDATE <= to_char(tb1.H0013,'YYYYMMDD') AND gg1.EDATE >= to_char(tb1.H0013,'YYYYMMDD')"
        s += " Left Join GENGO As gg2 On gg2.SDATE <= to_char(tb1.H0020,'YYYYMMDD') AND gg2.EDATE >= to_char(tb1.H0020,'YYYYMMDD')"

        ' NENDO is compared with gﾈﾝﾄﾞ in its default string form, not the yyyyMMdd form used in
        ' the era joins.
        s += "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "'"
        s += "   and   tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString
        ' gikbn1 chooses the selection mode inside SQL. With 0, only the insurer gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ is
        ' taken. With 1, every insurer whose master SEL is 1 is taken. Any other value makes both
        ' branches false and returns no rows. The flag arrives as a literal, as in "0 = 0".
        s += "   and   ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString
        s += "   and    " & gikbn1.ToString & " = 0) or ("
        s += " (select SEL from 保険者マスタ where  TCD = tb1.TCD   and   HCD = tb1.HCD)  = 1"
        s += "   and    " & gikbn1.ToString & "= 1))"

        ' Applies in both modes, so only insurer codes 1 to 299 are printed. In single mode,
        ' gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ 0 or 999 therefore yields no rows, even though stuki treats those numbers
        ' specially.
        s += "   and   tb1.HCD between 001 and 299"

        ' Rows reach PrintExec in ascending insurer code.
        s += " ORDER BY tb1.hcd "
        s += ";"

        Try

            ' The report key and the finished SQL go to PrintExec; only a True return marks this
            ' function as successful.
            If PrintExec("H07AZ印", s) = True Then

                H07AZ印_Print = True
            End If

        Catch ex As Exception
            ' Prefixes the report key to the message and keeps the original exception as the inner
            ' exception, so the caller can tell which report failed.
            Throw New Exception("H07AZ印" + ex.Message, ex)
        End Try
    End Function

End Class
