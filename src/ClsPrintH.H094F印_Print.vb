' Builds one SQL query and hands it to PrintExec under the name "H094F印", returning whether that
' call succeeded. The query reads rows for one gﾈﾝﾄﾞ and one gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ from HENYFINP1 joined
' to HENYFINP2. It adds per-row values from HENY101F42 and fields from the master and status
' tables, plus three GENGO lookups keyed on dates the method computes. It reads the shared values
' gﾈﾝﾄﾞ, gﾈﾝｹﾞﾂ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ and gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, so these must be set before it is called. Any
' exception is rethrown with the report name put in front of its message.
Imports Microsoft.Reporting.WebForms
Imports System.Drawing.Imaging
Imports System.Drawing.Printing
Imports SELNETIX.Common
Imports SELNETIX.ClsCommon2

Partial Public Class ClsPrintH
    Inherits System.Web.UI.Page
    '12.02.

    '-------------------------------------------------------------------
    '**回答・提出　保険者別・都道府県別　印刷***************************

    Public Function H094F印_Print() As Boolean
        '  印刷サンプル
        Dim ret As Boolean = False
        ' The whole statement is built as one string in a fixed order: the select list, then the
        ' computed stuki column, then the FROM and joins (some of which reuse stuki), then the
        ' filter, ordering and terminator.
        Dim sql As String = ""

        ' Every selected column gets an alias that starts with its table alias (tb1_, tb2_, hm1_
        ' and so on), so same-named fields from different tables stay distinct in the result set.
        sql = "select "
        sql += " tb1.TCD as tb1_TCD"
        sql += ",tb1.HCD as tb1_HCD"
        sql += ",tb1.NENDO as tb1_NENDO"

        ' The tb1 columns come in groups of seven with suffixes 01 to 07. The middle digit runs 1
        ' to 8, then 0, then 9, for both the H101 and H201 families.
        sql += ",tb1.H101101 as tb1_H101101"
        sql += ",tb1.H101102 as tb1_H101102"
        sql += ",tb1.H101103 as tb1_H101103"
        sql += ",tb1.H101104 as tb1_H101104"
        sql += ",tb1.H101105 as tb1_H101105"
        sql += ",tb1.H101106 as tb1_H101106"
        sql += ",tb1.H101107 as tb1_H101107"
        sql += ",tb1.H101201 as tb1_H101201"
        sql += ",tb1.H101202 as tb1_H101202"
        sql += ",tb1.H101203 as tb1_H101203"
        sql += ",tb1.H101204 as tb1_H101204"
        sql += ",tb1.H101205 as tb1_H101205"
        sql += ",tb1.H101206 as tb1_H101206"
        sql += ",tb1.H101207 as tb1_H101207"
        sql += ",tb1.H101301 as tb1_H101301"
        sql += ",tb1.H101302 as tb1_H101302"
        sql += ",tb1.H101303 as tb1_H101303"
        sql += ",tb1.H101304 as tb1_H101304"
        sql += ",tb1.H101305 as tb1_H101305"
        sql += ",tb1.H101306 as tb1_H101306"
        sql += ",tb1.H101307 as tb1_H101307"
        sql += ",tb1.H101401 as tb1_H101401"
        sql += ",tb1.H101402 as tb1_H101402"
        sql += ",tb1.H101403 as tb1_H101403"
        sql += ",tb1.H101404 as tb1_H101404"
        sql += ",tb1.H101405 as tb1_H101405"
        sql += ",tb1.H101406 as tb1_H101406"
        sql += ",tb1.H101407 as tb1_H101407"
        sql += ",tb1.H101501 as tb1_H101501"
        sql += ",tb1.H101502 as tb1_H101502"
        sql += ",tb1.H101503 as tb1_H101503"
        sql += ",tb1.H101504 as tb1_H101504"
        sql += ",tb1.H101505 as tb1_H101505"
        sql += ",tb1.H101506 as tb1_H101506"
        sql += ",tb1.H101507 as tb1_H101507"
        sql += ",tb1.H101601 as tb1_H101601"
        sql += ",tb1.H101602 as tb1_H101602"
        sql += ",tb1.H101603 as tb1_H101603"
        sql += ",tb1.H101604 as tb1_H101604"
        sql += ",tb1.H101605 as tb1_H101605"
        sql += ",tb1.H101606 as tb1_H101606"
        sql += ",tb1.H101607 as tb1_H101607"
        sql += ",tb1.H101701 as tb1_H101701"
        sql += ",tb1.H101702 as tb1_H101702"
        sql += ",tb1.H101703 as tb1_H101703"
        sql += ",tb1.H101704 as tb1_H101704"
        sql += ",tb1.H101705 as tb1_H101705"
        sql += ",tb1.H101706 as tb1_H101706"
        sql += ",tb1.H101707 as tb1_H101707"
        sql += ",tb1.H101801 as tb1_H101801"
        sql += ",tb1.H101802 as tb1_H101802"
        sql += ",tb1.H101803 as tb1_H101803"
        sql += ",tb1.H101804 as tb1_H101804"
        sql += ",tb1.H101805 as tb1_H101805"
        sql += ",tb1.H101806 as tb1_H101806"
        sql += ",tb1.H101807 as tb1_H101807"

        ' The 0 group is placed after 8 and before 9, so the result columns follow this order
        ' rather than plain numeric order.
        sql += ",tb1.H101001 as tb1_H101001"
        sql += ",tb1.H101002 as tb1_H101002"
        sql += ",tb1.H101003 as tb1_H101003"
        sql += ",tb1.H101004 as tb1_H101004"
        sql += ",tb1.H101005 as tb1_H101005"
        sql += ",tb1.H101006 as tb1_H101006"
        sql += ",tb1.H101007 as tb1_H101007"

        sql += ",tb1.H101901 as tb1_H101901"
        sql += ",tb1.H101902 as tb1_H101902"
        sql += ",tb1.H101903 as tb1_H101903"
        sql += ",tb1.H101904 as tb1_H101904"
        sql += ",tb1.H101905 as tb1_H101905"
        sql += ",tb1.H101906 as tb1_H101906"
        sql += ",tb1.H101907 as tb1_H101907"
        ' The H201 family repeats the H101 layout exactly: groups 1 to 8, then 0, then 9, seven
        ' columns each.
        sql += ",tb1.H201101 as tb1_H201101"
        sql += ",tb1.H201102 as tb1_H201102"
        sql += ",tb1.H201103 as tb1_H201103"
        sql += ",tb1.H201104 as tb1_H201104"
        sql += ",tb1.H201105 as tb1_H201105"
        sql += ",tb1.H201106 as tb1_H201106"
        sql += ",tb1.H201107 as tb1_H201107"
        sql += ",tb1.H201201 as tb1_H201201"
        sql += ",tb1.H201202 as tb1_H201202"
        sql += ",tb1.H201203 as tb1_H201203"
        sql += ",tb1.H201204 as tb1_H201204"
        sql += ",tb1.H201205 as tb1_H201205"
        sql += ",tb1.H201206 as tb1_H201206"
        sql += ",tb1.H201207 as tb1_H201207"
        sql += ",tb1.H201301 as tb1_H201301"
        sql += ",tb1.H201302 as tb1_H201302"
        sql += ",tb1.H201303 as tb1_H201303"
        sql += ",tb1.H201304 as tb1_H201304"
        sql += ",tb1.H201305 as tb1_H201305"
        sql += ",tb1.H201306 as tb1_H201306"
        sql += ",tb1.H201307 as tb1_H201307"
        sql += ",tb1.H201401 as tb1_H201401"
        sql += ",tb1.H201402 as tb1_H201402"
        sql += ",tb1.H201403 as tb1_H201403"
        sql += ",tb1.H201404 as tb1_H201404"
        sql += ",tb1.H201405 as tb1_H201405"
        sql += ",tb1.H201406 as tb1_H201406"
        sql += ",tb1.H201407 as tb1_H201407"
        sql += ",tb1.H201501 as tb1_H201501"
        sql += ",tb1.H201502 as tb1_H201502"
        sql += ",tb1.H201503 as tb1_H201503"
        sql += ",tb1.H201504 as tb1_H201504"
        sql += ",tb1.H201505 as tb1_H201505"
        sql += ",tb1.H201506 as tb1_H201506"
        sql += ",tb1.H201507 as tb1_H201507"
        sql += ",tb1.H201601 as tb1_H201601"
        sql += ",tb1.H201602 as tb1_H201602"
        sql += ",tb1.H201603 as tb1_H201603"
        sql += ",tb1.H201604 as tb1_H201604"
        sql += ",tb1.H201605 as tb1_H201605"
        sql += ",tb1.H201606 as tb1_H201606"
        sql += ",tb1.H201607 as tb1_H201607"
        sql += ",tb1.H201701 as tb1_H201701"
        sql += ",tb1.H201702 as tb1_H201702"
        sql += ",tb1.H201703 as tb1_H201703"
        sql += ",tb1.H201704 as tb1_H201704"
        sql += ",tb1.H201705 as tb1_H201705"
        sql += ",tb1.H201706 as tb1_H201706"
        sql += ",tb1.H201707 as tb1_H201707"
        sql += ",tb1.H201801 as tb1_H201801"
        sql += ",tb1.H201802 as tb1_H201802"
        sql += ",tb1.H201803 as tb1_H201803"
        sql += ",tb1.H201804 as tb1_H201804"
        sql += ",tb1.H201805 as tb1_H201805"
        sql += ",tb1.H201806 as tb1_H201806"
        sql += ",tb1.H201807 as tb1_H201807"
        sql += ",tb1.H201001 as tb1_H201001"
        sql += ",tb1.H201002 as tb1_H201002"
        sql += ",tb1.H201003 as tb1_H201003"
        sql += ",tb1.H201004 as tb1_H201004"
        sql += ",tb1.H201005 as tb1_H201005"
        sql += ",tb1.H201006 as tb1_H201006"
        sql += ",tb1.H201007 as tb1_H201007"
        sql += ",tb1.H201901 as tb1_H201901"
        sql += ",tb1.H201902 as tb1_H201902"
        sql += ",tb1.H201903 as tb1_H201903"
        sql += ",tb1.H201904 as tb1_H201904"
        sql += ",tb1.H201905 as tb1_H201905"
        sql += ",tb1.H201906 as tb1_H201906"
        sql += ",tb1.H201907 as tb1_H201907"
        ' The tb2 families H301 and H401 have groups 1 to 5, 7, 8, 0 and 9, with no 6 group. Their
        ' column count therefore differs from the tb1 families.
        sql += ",tb2.H301101 as tb2_H301101"
        sql += ",tb2.H301102 as tb2_H301102"
        sql += ",tb2.H301103 as tb2_H301103"
        sql += ",tb2.H301104 as tb2_H301104"
        sql += ",tb2.H301105 as tb2_H301105"
        sql += ",tb2.H301106 as tb2_H301106"
        sql += ",tb2.H301107 as tb2_H301107"
        sql += ",tb2.H301201 as tb2_H301201"
        sql += ",tb2.H301202 as tb2_H301202"
        sql += ",tb2.H301203 as tb2_H301203"
        sql += ",tb2.H301204 as tb2_H301204"
        sql += ",tb2.H301205 as tb2_H301205"
        sql += ",tb2.H301206 as tb2_H301206"
        sql += ",tb2.H301207 as tb2_H301207"
        sql += ",tb2.H301301 as tb2_H301301"
        sql += ",tb2.H301302 as tb2_H301302"
        sql += ",tb2.H301303 as tb2_H301303"
        sql += ",tb2.H301304 as tb2_H301304"
        sql += ",tb2.H301305 as tb2_H301305"
        sql += ",tb2.H301306 as tb2_H301306"
        sql += ",tb2.H301307 as tb2_H301307"
        sql += ",tb2.H301401 as tb2_H301401"
        sql += ",tb2.H301402 as tb2_H301402"
        sql += ",tb2.H301403 as tb2_H301403"
        sql += ",tb2.H301404 as tb2_H301404"
        sql += ",tb2.H301405 as tb2_H301405"
        sql += ",tb2.H301406 as tb2_H301406"
        sql += ",tb2.H301407 as tb2_H301407"
        sql += ",tb2.H301501 as tb2_H301501"
        sql += ",tb2.H301502 as tb2_H301502"
        sql += ",tb2.H301503 as tb2_H301503"
        sql += ",tb2.H301504 as tb2_H301504"
        sql += ",tb2.H301505 as tb2_H301505"
        sql += ",tb2.H301506 as tb2_H301506"
        sql += ",tb2.H301507 as tb2_H301507"
        sql += ",tb2.H301701 as tb2_H301701"
        sql += ",tb2.H301702 as tb2_H301702"
        sql += ",tb2.H301703 as tb2_H301703"
        sql += ",tb2.H301704 as tb2_H301704"
        sql += ",tb2.H301705 as tb2_H301705"
        sql += ",tb2.H301706 as tb2_H301706"
        sql += ",tb2.H301707 as tb2_H301707"
        sql += ",tb2.H301801 as tb2_H301801"
        sql += ",tb2.H301802 as tb2_H301802"
        sql += ",tb2.H301803 as tb2_H301803"
        sql += ",tb2.H301804 as tb2_H301804"
        sql += ",tb2.H301805 as tb2_H301805"
        sql += ",tb2.H301806 as tb2_H301806"
        sql += ",tb2.H301807 as tb2_H301807"

        ' The 0 group of H301 again comes between the 8 and 9 groups.
        sql += ",tb2.H301001 as tb2_H301001"
        sql += ",tb2.H301002 as tb2_H301002"
        sql += ",tb2.H301003 as tb2_H301003"
        sql += ",tb2.H301004 as tb2_H301004"
        sql += ",tb2.H301005 as tb2_H301005"
        sql += ",tb2.H301006 as tb2_H301006"
        sql += ",tb2.H301007 as tb2_H301007"


        sql += ",tb2.H301901 as tb2_H301901"
        sql += ",tb2.H301902 as tb2_H301902"
        sql += ",tb2.H301903 as tb2_H301903"
        sql += ",tb2.H301904 as tb2_H301904"
        sql += ",tb2.H301905 as tb2_H301905"
        sql += ",tb2.H301906 as tb2_H301906"
        sql += ",tb2.H301907 as tb2_H301907"
        ' H401 follows the same group order as H301.
        sql += ",tb2.H401101 as tb2_H401101"
        sql += ",tb2.H401102 as tb2_H401102"
        sql += ",tb2.H401103 as tb2_H401103"
        sql += ",tb2.H401104 as tb2_H401104"
        sql += ",tb2.H401105 as tb2_H401105"
        sql += ",tb2.H401106 as tb2_H401106"
        sql += ",tb2.H401107 as tb2_H401107"
        sql += ",tb2.H401201 as tb2_H401201"
        sql += ",tb2.H401202 as tb2_H401202"
        sql += ",tb2.H401203 as tb2_H401203"
        sql += ",tb2.H401204 as tb2_H401204"
        sql += ",tb2.H401205 as tb2_H401205"
        sql += ",tb2.H401206 as tb2_H401206"
        sql += ",tb2.H401207 as tb2_H401207"
        sql += ",tb2.H401301 as tb2_H401301"
        sql += ",tb2.H401302 as tb2_H401302"
        sql += ",tb2.H401303 as tb2_H401303"
        sql += ",tb2.H401304 as tb2_H401304"
        sql += ",tb2.H401305 as tb2_H401305"
        sql += ",tb2.H401306 as tb2_H401306"
        sql += ",tb2.H401307 as tb2_H401307"
        sql += ",tb2.H401401 as tb2_H401401"
        sql += ",tb2.H401402 as tb2_H401402"
        sql += ",tb2.H401403 as tb2_H401403"
        sql += ",tb2.H401404 as tb2_H401404"
        sql += ",tb2.H401405 as tb2_H401405"
        sql += ",tb2.H401406 as tb2_H401406"
        sql += ",tb2.H401407 as tb2_H401407"
        sql += ",tb2.H401501 as tb2_H401501"
        sql += ",tb2.H401502 as tb2_H401502"
        sql += ",tb2.H401503 as tb2_H401503"
        sql += ",tb2.H401504 as tb2_H401504"
        sql += ",tb2.H401505 as tb2_H401505"
        sql += ",tb2.H401506 as tb2_H401506"
        sql += ",tb2.H401507 as tb2_H401507"
        sql += ",tb2.H401701 as tb2_H401701"
        sql += ",tb2.H401702 as tb2_H401702"
        sql += ",tb2.H401703 as tb2_H401703"
        sql += ",tb2.H401704 as tb2_H401704"
        sql += ",tb2.H401705 as tb2_H401705"
        sql += ",tb2.H401706 as tb2_H401706"
        sql += ",tb2.H401707 as tb2_H401707"
        sql += ",tb2.H401801 as tb2_H401801"
        sql += ",tb2.H401802 as tb2_H401802"
        sql += ",tb2.H401803 as tb2_H401803"
        sql += ",tb2.H401804 as tb2_H401804"
        sql += ",tb2.H401805 as tb2_H401805"
        sql += ",tb2.H401806 as tb2_H401806"
        sql += ",tb2.H401807 as tb2_H401807"

        sql += ",tb2.H401001 as tb2_H401001"
        sql += ",tb2.H401002 as tb2_H401002"
        sql += ",tb2.H401003 as tb2_H401003"
        sql += ",tb2.H401004 as tb2_H401004"
        sql += ",tb2.H401005 as tb2_H401005"
        sql += ",tb2.H401006 as tb2_H401006"
        sql += ",tb2.H401007 as tb2_H401007"

        sql += ",tb2.H401901 as tb2_H401901"
        sql += ",tb2.H401902 as tb2_H401902"
        sql += ",tb2.H401903 as tb2_H401903"
        sql += ",tb2.H401904 as tb2_H401904"
        sql += ",tb2.H401905 as tb2_H401905"
        sql += ",tb2.H401906 as tb2_H401906"
        sql += ",tb2.H401907 as tb2_H401907"

        '特記事項

        sql += ",(select H1141 from HENY101F42 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H1141"
        sql += ",(select H1142 from HENY101F42 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H1142"
        sql += ",(select H1143 from HENY101F42 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H1143"
        sql += ",(select H1144 from HENY101F42 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H1144"
        sql += ",(select H1145 from HENY101F42 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H1145"
        sql += ",(select H1146 from HENY101F42 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H1146"
        sql += ",(select H1148 from HENY101F42 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H1148"
        sql += ",(select H1149 from HENY101F42 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H1149"

        ' The H2 set uses the same suffixes as the H1 set (41 to 46, 48, 49).
        sql += ",(select H2141 from HENY101F42 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H2141"
        sql += ",(select H2142 from HENY101F42 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H2142"
        sql += ",(select H2143 from HENY101F42 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H2143"
        sql += ",(select H2144 from HENY101F42 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H2144"
        sql += ",(select H2145 from HENY101F42 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H2145"
        sql += ",(select H2146 from HENY101F42 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H2146"
        sql += ",(select H2148 from HENY101F42 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H2148"
        sql += ",(select H2149 from HENY101F42 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H2149"

        ' The H3 and H4 sets use suffixes 41 to 45, 48 and 49, with no 46.
        sql += ",(select H3141 from HENY101F42 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H3141"
        sql += ",(select H3142 from HENY101F42 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H3142"
        sql += ",(select H3143 from HENY101F42 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H3143"
        sql += ",(select H3144 from HENY101F42 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H3144"
        sql += ",(select H3145 from HENY101F42 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H3145"
        sql += ",(select H3148 from HENY101F42 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H3148"
        sql += ",(select H3149 from HENY101F42 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H3149"

        sql += ",(select H4141 from HENY101F42 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H4141"
        sql += ",(select H4142 from HENY101F42 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H4142"
        sql += ",(select H4143 from HENY101F42 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H4143"
        sql += ",(select H4144 from HENY101F42 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H4144"
        sql += ",(select H4145 from HENY101F42 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H4145"
        sql += ",(select H4148 from HENY101F42 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H4148"
        sql += ",(select H4149 from HENY101F42 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H4149"

        ' H0151 is a single extra column from the same table, matched on the same key.
        sql += ",(select H0151 from HENY101F42 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H0151"


        ' These four columns hold no table data. Each one is the text cm.GetWareki returns for
        ' gﾈﾝﾄﾞ shifted by -2, -1, 0 and +1 years, with spaces removed, written into the SQL as a
        ' quoted constant. Every row therefore carries the same four values.
        sql += ",'" & cm.GetWareki(DateAdd("yyyy", -2, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki02"
        sql += ",'" & cm.GetWareki(DateAdd("yyyy", -1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki01"
        sql += ",'" & cm.GetWareki(gﾈﾝﾄﾞ).Replace(" ", "") & "' as Wareki"
        sql += ",'" & cm.GetWareki(DateAdd("yyyy", 1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki1"


        ' hm1 and tm1 come from left joins, so these names are null when no master row matches.
        sql += ", hm1.TNM as hm1_TNM"
        sql += ", hm1.HNM as hm1_HNM"
        sql += ", tm1.TNM as tm1_TNM"
        ' The displayed code prefers oldhcd when it is greater than zero and otherwise uses hcd,
        ' padded to three digits by 'FM000'. For example, oldhcd 12 gives "012", and oldhcd 0 with
        ' hcd 7 gives "007". A null oldhcd makes the test not true, so hcd is used.
        sql += ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd"
        ' The status fields come from jm1, which only matches rows with DIV 'H'.
        sql += ", jm1.印刷F as jm1_印刷F"
        sql += ", jm1.ﾁｪｯｸ日付 as jm1_ﾁｪｯｸ日付"
        ' The time is returned as text in 24-hour HH:MI:SS form. For example, 14:05:09.
        sql += ", to_char(jm1.ﾁｪｯｸ時間,'HH24:MI:SS') as jm1_ﾁｪｯｸ時間"


        ' There are three era lookups. gm1 is keyed on gﾈﾝﾄﾞ (or a shifted date for one special
        ' year), gm2 on gﾈﾝｹﾞﾂ, and gm3 on stuki. Each returns GENGO and SDATE of the row whose
        ' SDATE..EDATE range contains that date.
        sql += ", gm1.GENGO as gm1_GENGO"
        sql += ", gm1.SDATE as gm1_SDATE"
        sql += ", gm2.GENGO as gm2_GENGO"
        sql += ", gm2.SDATE as gm2_SDATE"
        sql += ", gm3.GENGO as gm3_GENGO"
        sql += ", gm3.SDATE as gm3_SDATE"
        ' stuki must be computed before the joins, because gm3 below is keyed on it.
        Dim stuki As Date

        ' When gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ is 0, 1 to 299 or 999, stuki is three months before gﾈﾝｹﾞﾂ; otherwise
        ' it is two months before. For example, gﾈﾝｹﾞﾂ 2020/06/01 with 150 gives 2020/03/01, and
        ' with 300 gives 2020/04/01. IIf evaluates both DateAdd calls and returns Object, which is
        ' converted to Date on assignment.
        stuki = IIf((gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299) Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999, DateAdd("m", -3, gﾈﾝｹﾞﾂ), DateAdd("m", -2, gﾈﾝｹﾞﾂ))
        ' stuki is written as a quoted literal using the default Date-to-String conversion, so the
        ' text of this column follows the current culture's date format, unlike the yyyyMMdd form
        ' used in the joins.
        sql += ",'" & stuki & "' as stuki"


        ' HENYFINP1 drives the query, and each output row is one tb1 row.
        sql += " from HENYFINP1 as tb1"
        ' This is an inner join on all three keys, so a tb1 row without a matching HENYFINP2 row
        ' is dropped from the output.
        sql += " inner join HENYFINP2 as tb2 on tb1.NENDO =  tb2.NENDO and tb1.TCD =  tb2.TCD and tb1.HCD =  tb2.HCD"
        ' The remaining joins are left joins, so missing master, status or era rows give nulls
        ' instead of removing the tb1 row.
        sql += " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and  hm1.HCD = tb1.HCD"
        sql += " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"
        ' The extra DIV='H' condition sits in the join rather than the WHERE clause. A row without
        ' an 'H' status entry is therefore kept with null jm1 columns.
        sql += " left join 状況F as jm1 on jm1.NENDO=tb1.NENDO and jm1.TCD=tb1.TCD and jm1.HCD=tb1.HCD and jm1.DIV='H'"
        ' For gﾈﾝﾄﾞ equal to 2019/01/01 only, gm1 is looked up five months later. For example,
        ' 2019/01/01 plus 5 months gives "20190601". Every other year uses gﾈﾝﾄﾞ itself.
        If gﾈﾝﾄﾞ = CDate("2019/01/01") Then
            ' The same date is used for both bounds, so the match needs SDATE <= date <= EDATE as
            ' yyyyMMdd strings. That comparison orders correctly only because both sides are
            ' fixed-width digits.
            sql += " left join GENGO as gm1 on gm1.SDATE <= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "'"
        Else
            ' For example, gﾈﾝﾄﾞ 2020/04/01 gives "20200401" for both bounds.
            sql += " left join GENGO as gm1 on gm1.SDATE <= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'"
        End If
        ' gm2 uses gﾈﾝｹﾞﾂ unchanged, so it can name a different era row from gm3 when stuki falls
        ' before an era's SDATE.
        sql += " left join GENGO as gm2 on gm2.SDATE <= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "' AND gm2.EDATE >= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'"
        ' gm3 depends on stuki computed above. Moving this join before that assignment would use
        ' an unset date.
        sql += " left join GENGO as gm3 on gm3.SDATE <= '" & stuki.ToString("yyyyMMdd") & "' AND gm3.EDATE >= '" & stuki.ToString("yyyyMMdd") & "'"

        ' NENDO is compared with gﾈﾝﾄﾞ quoted in its default string form, and TCD with
        ' gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ unquoted. Only one year and one TCD are ever selected.
        sql += "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' " & " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString
        ' Rows are sorted by tb1.hcd, so a row that displays an oldhcd in hm1_hcd still sorts by
        ' its current hcd.
        sql += " ORDER BY tb1.hcd "
        sql += ";"
        Try

            ' ret becomes True only when PrintExec returns True. A False return leaves ret False
            ' without an exception.
            If PrintExec("H094F印", sql) Then
                ret = True
            End If
            '呼出し側と同じ名称にする
        Catch ex As Exception
            ' Any exception, including a failing query, is rethrown with "H094F印" placed directly
            ' before the original message, without a separator. The original exception is kept as
            ' InnerException.
            Throw New Exception("H094F印" & ex.Message, ex)
        End Try
        ' Reaching this line means no exception occurred, so False here only ever means PrintExec
        ' itself returned False.
        Return ret
    End Function

End Class
