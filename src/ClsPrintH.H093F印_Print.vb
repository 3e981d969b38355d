' Builds one SQL SELECT for the year in gﾈﾝﾄﾞ and the TCD in gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and passes it to
' PrintExec under the id "H093F印". The query returns each HENYFINP1 row with a matching HENYFINP2
' row, plus per-row values from HENY101F32, names from the master tables, status from 状況F and
' three GENGO rows. The globals gﾈﾝﾄﾞ, gﾈﾝｹﾞﾂ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ and gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ are only read, then
' written into the SQL text as literals, so they must hold this run's values before the call. The
' column aliases are the names the result rows carry into PrintExec, so renaming or dropping one
' changes the columns PrintExec receives.
Partial Public Class ClsPrintH
    Inherits System.Web.UI.Page


#Region " 帳票"
    ''' <summary>
    ''' Returns True only when PrintExec reports success. Because the SQL is built before the Try
    ''' block, an exception raised while building it, such as one from cm.GetWareki, reaches the
    ''' caller without the "H093F印" prefix.
    ''' </summary>
    Public Function H093F印_Print() As Boolean

        ' Sets the failure result first, so any path that does not reach the success branch
        ' returns False.
        H093F印_Print = False
        Dim sSQL1 As String = ""


        ' The SELECT list is built by appending one piece at a time. Every piece after the first
        ' begins with a comma, so a new column can be inserted anywhere after "select " without
        ' breaking the separators.
        sSQL1 = "select "
        ' The key columns TCD, HCD and NENDO come from tb1. The same three columns are the join
        ' condition to tb2, 保険者マスタ and 状況F, and the correlation keys in every HENY101F32 subquery.
        sSQL1 += " tb1.TCD as tb1_TCD"
        sSQL1 += ",tb1.HCD as tb1_HCD"
        sSQL1 += ",tb1.NENDO as tb1_NENDO"
        ' The tb1 H1 columns follow a pattern: a four-digit group (1011 to 1018, then 1010, then
        ' 1019) followed by suffixes 01 to 07. Each column is aliased with a tb1_ prefix so it
        ' cannot collide with the tb2_ names.
        sSQL1 += ",tb1.H101101 as tb1_H101101"
        sSQL1 += ",tb1.H101102 as tb1_H101102"
        sSQL1 += ",tb1.H101103 as tb1_H101103"
        sSQL1 += ",tb1.H101104 as tb1_H101104"
        sSQL1 += ",tb1.H101105 as tb1_H101105"
        sSQL1 += ",tb1.H101106 as tb1_H101106"
        sSQL1 += ",tb1.H101107 as tb1_H101107"
        sSQL1 += ",tb1.H101201 as tb1_H101201"
        sSQL1 += ",tb1.H101202 as tb1_H101202"
        sSQL1 += ",tb1.H101203 as tb1_H101203"
        sSQL1 += ",tb1.H101204 as tb1_H101204"
        sSQL1 += ",tb1.H101205 as tb1_H101205"
        sSQL1 += ",tb1.H101206 as tb1_H101206"
        sSQL1 += ",tb1.H101207 as tb1_H101207"
        sSQL1 += ",tb1.H101301 as tb1_H101301"
        sSQL1 += ",tb1.H101302 as tb1_H101302"
        sSQL1 += ",tb1.H101303 as tb1_H101303"
        sSQL1 += ",tb1.H101304 as tb1_H101304"
        sSQL1 += ",tb1.H101305 as tb1_H101305"
        sSQL1 += ",tb1.H101306 as tb1_H101306"
        sSQL1 += ",tb1.H101307 as tb1_H101307"
        sSQL1 += ",tb1.H101401 as tb1_H101401"
        sSQL1 += ",tb1.H101402 as tb1_H101402"
        sSQL1 += ",tb1.H101403 as tb1_H101403"
        sSQL1 += ",tb1.H101404 as tb1_H101404"
        sSQL1 += ",tb1.H101405 as tb1_H101405"
        sSQL1 += ",tb1.H101406 as tb1_H101406"
        sSQL1 += ",tb1.H101407 as tb1_H101407"
        sSQL1 += ",tb1.H101501 as tb1_H101501"
        sSQL1 += ",tb1.H101502 as tb1_H101502"
        sSQL1 += ",tb1.H101503 as tb1_H101503"
        sSQL1 += ",tb1.H101504 as tb1_H101504"
        sSQL1 += ",tb1.H101505 as tb1_H101505"
        sSQL1 += ",tb1.H101506 as tb1_H101506"
        sSQL1 += ",tb1.H101507 as tb1_H101507"
        sSQL1 += ",tb1.H101601 as tb1_H101601"
        sSQL1 += ",tb1.H101602 as tb1_H101602"
        sSQL1 += ",tb1.H101603 as tb1_H101603"
        sSQL1 += ",tb1.H101604 as tb1_H101604"
        sSQL1 += ",tb1.H101605 as tb1_H101605"
        sSQL1 += ",tb1.H101606 as tb1_H101606"
        sSQL1 += ",tb1.H101607 as tb1_H101607"
        sSQL1 += ",tb1.H101701 as tb1_H101701"
        sSQL1 += ",tb1.H101702 as tb1_H101702"
        sSQL1 += ",tb1.H101703 as tb1_H101703"
        sSQL1 += ",tb1.H101704 as tb1_H101704"
        sSQL1 += ",tb1.H101705 as tb1_H101705"
        sSQL1 += ",tb1.H101706 as tb1_H101706"
        sSQL1 += ",tb1.H101707 as tb1_H101707"
        sSQL1 += ",tb1.H101801 as tb1_H101801"
        sSQL1 += ",tb1.H101802 as tb1_H101802"
        sSQL1 += ",tb1.H101803 as tb1_H101803"
        sSQL1 += ",tb1.H101804 as tb1_H101804"
        sSQL1 += ",tb1.H101805 as tb1_H101805"
        sSQL1 += ",tb1.H101806 as tb1_H101806"
        sSQL1 += ",tb1.H101807 as tb1_H101807"
        ' The 1010 group is listed after 1018 and before 1019. Only the order of the result
        ' columns follows this, because PrintExec gets the columns by alias.
        sSQL1 += ",tb1.H101001 as tb1_H101001"
        sSQL1 += ",tb1.H101002 as tb1_H101002"
        sSQL1 += ",tb1.H101003 as tb1_H101003"
        sSQL1 += ",tb1.H101004 as tb1_H101004"
        sSQL1 += ",tb1.H101005 as tb1_H101005"
        sSQL1 += ",tb1.H101006 as tb1_H101006"
        sSQL1 += ",tb1.H101007 as tb1_H101007"
        sSQL1 += ",tb1.H101901 as tb1_H101901"
        sSQL1 += ",tb1.H101902 as tb1_H101902"
        sSQL1 += ",tb1.H101903 as tb1_H101903"
        sSQL1 += ",tb1.H101904 as tb1_H101904"
        sSQL1 += ",tb1.H101905 as tb1_H101905"
        sSQL1 += ",tb1.H101906 as tb1_H101906"
        sSQL1 += ",tb1.H101907 as tb1_H101907"

        ' The H2 block from tb1 uses the same group order and suffixes 01 to 07 as the H1 block
        ' above.
        sSQL1 += ",tb1.H201101 as tb1_H201101"
        sSQL1 += ",tb1.H201102 as tb1_H201102"
        sSQL1 += ",tb1.H201103 as tb1_H201103"
        sSQL1 += ",tb1.H201104 as tb1_H201104"
        sSQL1 += ",tb1.H201105 as tb1_H201105"
        sSQL1 += ",tb1.H201106 as tb1_H201106"
        sSQL1 += ",tb1.H201107 as tb1_H201107"
        sSQL1 += ",tb1.H201201 as tb1_H201201"
        sSQL1 += ",tb1.H201202 as tb1_H201202"
        sSQL1 += ",tb1.H201203 as tb1_H201203"
        sSQL1 += ",tb1.H201204 as tb1_H201204"
        sSQL1 += ",tb1.H201205 as tb1_H201205"
        sSQL1 += ",tb1.H201206 as tb1_H201206"
        sSQL1 += ",tb1.H201207 as tb1_H201207"
        sSQL1 += ",tb1.H201301 as tb1_H201301"
        sSQL1 += ",tb1.H201302 as tb1_H201302"
        sSQL1 += ",tb1.H201303 as tb1_H201303"
        sSQL1 += ",tb1.H201304 as tb1_H201304"
        sSQL1 += ",tb1.H201305 as tb1_H201305"
        sSQL1 += ",tb1.H201306 as tb1_H201306"
        sSQL1 += ",tb1.H201307 as tb1_H201307"
        sSQL1 += ",tb1.H201401 as tb1_H201401"
        sSQL1 += ",tb1.H201402 as tb1_H201402"
        sSQL1 += ",tb1.H201403 as tb1_H201403"
        sSQL1 += ",tb1.H201404 as tb1_H201404"
        sSQL1 += ",tb1.H201405 as tb1_H201405"
        sSQL1 += ",tb1.H201406 as tb1_H201406"
        sSQL1 += ",tb1.H201407 as tb1_H201407"
        sSQL1 += ",tb1.H201501 as tb1_H201501"
        sSQL1 += ",tb1.H201502 as tb1_H201502"
        sSQL1 += ",tb1.H201503 as tb1_H201503"
        sSQL1 += ",tb1.H201504 as tb1_H201504"
        sSQL1 += ",tb1.H201505 as tb1_H201505"
        sSQL1 += ",tb1.H201506 as tb1_H201506"
        sSQL1 += ",tb1.H201507 as tb1_H201507"
        sSQL1 += ",tb1.H201601 as tb1_H201601"
        sSQL1 += ",tb1.H201602 as tb1_H201602"
        sSQL1 += ",tb1.H201603 as tb1_H201603"
        sSQL1 += ",tb1.H201604 as tb1_H201604"
        sSQL1 += ",tb1.H201605 as tb1_H201605"
        sSQL1 += ",tb1.H201606 as tb1_H201606"
        sSQL1 += ",tb1.H201607 as tb1_H201607"
        sSQL1 += ",tb1.H201701 as tb1_H201701"
        sSQL1 += ",tb1.H201702 as tb1_H201702"
        sSQL1 += ",tb1.H201703 as tb1_H201703"
        sSQL1 += ",tb1.H201704 as tb1_H201704"
        sSQL1 += ",tb1.H201705 as tb1_H201705"
        sSQL1 += ",tb1.H201706 as tb1_H201706"
        sSQL1 += ",tb1.H201707 as tb1_H201707"
        sSQL1 += ",tb1.H201801 as tb1_H201801"
        sSQL1 += ",tb1.H201802 as tb1_H201802"
        sSQL1 += ",tb1.H201803 as tb1_H201803"
        sSQL1 += ",tb1.H201804 as tb1_H201804"
        sSQL1 += ",tb1.H201805 as tb1_H201805"
        sSQL1 += ",tb1.H201806 as tb1_H201806"
        sSQL1 += ",tb1.H201807 as tb1_H201807"
        sSQL1 += ",tb1.H201001 as tb1_H201001"
        sSQL1 += ",tb1.H201002 as tb1_H201002"
        sSQL1 += ",tb1.H201003 as tb1_H201003"
        sSQL1 += ",tb1.H201004 as tb1_H201004"
        sSQL1 += ",tb1.H201005 as tb1_H201005"
        sSQL1 += ",tb1.H201006 as tb1_H201006"
        sSQL1 += ",tb1.H201007 as tb1_H201007"
        sSQL1 += ",tb1.H201901 as tb1_H201901"
        sSQL1 += ",tb1.H201902 as tb1_H201902"
        sSQL1 += ",tb1.H201903 as tb1_H201903"
        sSQL1 += ",tb1.H201904 as tb1_H201904"
        sSQL1 += ",tb1.H201905 as tb1_H201905"
        sSQL1 += ",tb1.H201906 as tb1_H201906"
        sSQL1 += ",tb1.H201907 as tb1_H201907"

        ' The tb2 columns are aliased with a tb2_ prefix. In this H3 block the groups run 1011 to
        ' 1015, 1017, 1018, 1010 and 1019, with no 1016 group, so no tb2_H30160x alias exists.
        sSQL1 += ",tb2.H301101 as tb2_H301101"
        sSQL1 += ",tb2.H301102 as tb2_H301102"
        sSQL1 += ",tb2.H301103 as tb2_H301103"
        sSQL1 += ",tb2.H301104 as tb2_H301104"
        sSQL1 += ",tb2.H301105 as tb2_H301105"
        sSQL1 += ",tb2.H301106 as tb2_H301106"
        sSQL1 += ",tb2.H301107 as tb2_H301107"
        sSQL1 += ",tb2.H301201 as tb2_H301201"
        sSQL1 += ",tb2.H301202 as tb2_H301202"
        sSQL1 += ",tb2.H301203 as tb2_H301203"
        sSQL1 += ",tb2.H301204 as tb2_H301204"
        sSQL1 += ",tb2.H301205 as tb2_H301205"
        sSQL1 += ",tb2.H301206 as tb2_H301206"
        sSQL1 += ",tb2.H301207 as tb2_H301207"
        sSQL1 += ",tb2.H301301 as tb2_H301301"
        sSQL1 += ",tb2.H301302 as tb2_H301302"
        sSQL1 += ",tb2.H301303 as tb2_H301303"
        sSQL1 += ",tb2.H301304 as tb2_H301304"
        sSQL1 += ",tb2.H301305 as tb2_H301305"
        sSQL1 += ",tb2.H301306 as tb2_H301306"
        sSQL1 += ",tb2.H301307 as tb2_H301307"
        sSQL1 += ",tb2.H301401 as tb2_H301401"
        sSQL1 += ",tb2.H301402 as tb2_H301402"
        sSQL1 += ",tb2.H301403 as tb2_H301403"
        sSQL1 += ",tb2.H301404 as tb2_H301404"
        sSQL1 += ",tb2.H301405 as tb2_H301405"
        sSQL1 += ",tb2.H301406 as tb2_H301406"
        sSQL1 += ",tb2.H301407 as tb2_H301407"
        sSQL1 += ",tb2.H301501 as tb2_H301501"
        sSQL1 += ",tb2.H301502 as tb2_H301502"
        sSQL1 += ",tb2.H301503 as tb2_H301503"
        sSQL1 += ",tb2.H301504 as tb2_H301504"
        sSQL1 += ",tb2.H301505 as tb2_H301505"
        sSQL1 += ",tb2.H301506 as tb2_H301506"
        sSQL1 += ",tb2.H301507 as tb2_H301507"
        sSQL1 += ",tb2.H301701 as tb2_H301701"
        sSQL1 += ",tb2.H301702 as tb2_H301702"
        sSQL1 += ",tb2.H301703 as tb2_H301703"
        sSQL1 += ",tb2.H301704 as tb2_H301704"
        sSQL1 += ",tb2.H301705 as tb2_H301705"
        sSQL1 += ",tb2.H301706 as tb2_H301706"
        sSQL1 += ",tb2.H301707 as tb2_H301707"
        sSQL1 += ",tb2.H301801 as tb2_H301801"
        sSQL1 += ",tb2.H301802 as tb2_H301802"
        sSQL1 += ",tb2.H301803 as tb2_H301803"
        sSQL1 += ",tb2.H301804 as tb2_H301804"
        sSQL1 += ",tb2.H301805 as tb2_H301805"
        sSQL1 += ",tb2.H301806 as tb2_H301806"
        sSQL1 += ",tb2.H301807 as tb2_H301807"
        sSQL1 += ",tb2.H301001 as tb2_H301001"
        sSQL1 += ",tb2.H301002 as tb2_H301002"
        sSQL1 += ",tb2.H301003 as tb2_H301003"
        sSQL1 += ",tb2.H301004 as tb2_H301004"
        sSQL1 += ",tb2.H301005 as tb2_H301005"
        sSQL1 += ",tb2.H301006 as tb2_H301006"
        sSQL1 += ",tb2.H301007 as tb2_H301007"
        sSQL1 += ",tb2.H301901 as tb2_H301901"
        sSQL1 += ",tb2.H301902 as tb2_H301902"
        sSQL1 += ",tb2.H301903 as tb2_H301903"
        sSQL1 += ",tb2.H301904 as tb2_H301904"
        sSQL1 += ",tb2.H301905 as tb2_H301905"
        sSQL1 += ",tb2.H301906 as tb2_H301906"
        sSQL1 += ",tb2.H301907 as tb2_H301907"

        ' The H4 block from tb2 has the same set of groups as the H3 block, also without a 1016
        ' group.
        sSQL1 += ",tb2.H401101 as tb2_H401101"
        sSQL1 += ",tb2.H401102 as tb2_H401102"
        sSQL1 += ",tb2.H401103 as tb2_H401103"
        sSQL1 += ",tb2.H401104 as tb2_H401104"
        sSQL1 += ",tb2.H401105 as tb2_H401105"
        sSQL1 += ",tb2.H401106 as tb2_H401106"
        sSQL1 += ",tb2.H401107 as tb2_H401107"
        sSQL1 += ",tb2.H401201 as tb2_H401201"
        sSQL1 += ",tb2.H401202 as tb2_H401202"
        sSQL1 += ",tb2.H401203 as tb2_H401203"
        sSQL1 += ",tb2.H401204 as tb2_H401204"
        sSQL1 += ",tb2.H401205 as tb2_H401205"
        sSQL1 += ",tb2.H401206 as tb2_H401206"
        sSQL1 += ",tb2.H401207 as tb2_H401207"
        sSQL1 += ",tb2.H401301 as tb2_H401301"
        sSQL1 += ",tb2.H401302 as tb2_H401302"
        sSQL1 += ",tb2.H401303 as tb2_H401303"
        sSQL1 += ",tb2.H401304 as tb2_H401304"
        sSQL1 += ",tb2.H401305 as tb2_H401305"
        sSQL1 += ",tb2.H401306 as tb2_H401306"
        sSQL1 += ",tb2.H401307 as tb2_H401307"
        sSQL1 += ",tb2.H401401 as tb2_H401401"
        sSQL1 += ",tb2.H401402 as tb2_H401402"
        sSQL1 += ",tb2.H401403 as tb2_H401403"
        sSQL1 += ",tb2.H401404 as tb2_H401404"
        sSQL1 += ",tb2.H401405 as tb2_H401405"
        sSQL1 += ",tb2.H401406 as tb2_H401406"
        sSQL1 += ",tb2.H401407 as tb2_H401407"
        sSQL1 += ",tb2.H401501 as tb2_H401501"
        sSQL1 += ",tb2.H401502 as tb2_H401502"
        sSQL1 += ",tb2.H401503 as tb2_H401503"
        sSQL1 += ",tb2.H401504 as tb2_H401504"
        sSQL1 += ",tb2.H401505 as tb2_H401505"
        sSQL1 += ",tb2.H401506 as tb2_H401506"
        sSQL1 += ",tb2.H401507 as tb2_H401507"
        sSQL1 += ",tb2.H401701 as tb2_H401701"
        sSQL1 += ",tb2.H401702 as tb2_H401702"
        sSQL1 += ",tb2.H401703 as tb2_H401703"
        sSQL1 += ",tb2.H401704 as tb2_H401704"
        sSQL1 += ",tb2.H401705 as tb2_H401705"
        sSQL1 += ",tb2.H401706 as tb2_H401706"
        sSQL1 += ",tb2.H401707 as tb2_H401707"
        sSQL1 += ",tb2.H401801 as tb2_H401801"
        sSQL1 += ",tb2.H401802 as tb2_H401802"
        sSQL1 += ",tb2.H401803 as tb2_H401803"
        sSQL1 += ",tb2.H401804 as tb2_H401804"
        sSQL1 += ",tb2.H401805 as tb2_H401805"
        sSQL1 += ",tb2.H401806 as tb2_H401806"
        sSQL1 += ",tb2.H401807 as tb2_H401807"
        sSQL1 += ",tb2.H401001 as tb2_H401001"
        sSQL1 += ",tb2.H401002 as tb2_H401002"
        sSQL1 += ",tb2.H401003 as tb2_H401003"
        sSQL1 += ",tb2.H401004 as tb2_H401004"
        sSQL1 += ",tb2.H401005 as tb2_H401005"
        sSQL1 += ",tb2.H401006 as tb2_H401006"
        sSQL1 += ",tb2.H401007 as tb2_H401007"
        sSQL1 += ",tb2.H401901 as tb2_H401901"
        sSQL1 += ",tb2.H401902 as tb2_H401902"
        sSQL1 += ",tb2.H401903 as tb2_H401903"
        sSQL1 += ",tb2.H401904 as tb2_H401904"
        sSQL1 += ",tb2.H401905 as tb2_H401905"
        sSQL1 += ",tb2.H401906 as tb2_H401906"
        sSQL1 += ",tb2.H401907 as tb2_H401907"

        ' Each value from HENY101F32 is a scalar subquery matched on NENDO, TCD and HCD of the
        ' current tb1 row. A row with no match yields NULL in that column, and more than one
        ' matching row makes the whole query fail. The H1 set selects H1141 to H1146, H1148 and
        ' H1149.
        sSQL1 += ",(select H1141 from HENY101F32 where " _
               & " NENDO=tb1.NENDO " _
               & " and " _
               & " TCD=tb1.TCD " _
               & " and " _
               & " HCD=tb1.HCD) as H1141"
        sSQL1 += ",(select H1142 from HENY101F32 where " _
               & " NENDO=tb1.NENDO " _
               & " and " _
               & " TCD=tb1.TCD " _
               & " and " _
               & " HCD=tb1.HCD) as H1142"
        sSQL1 += ",(select H1143 from HENY101F32 where " _
               & " NENDO=tb1.NENDO " _
               & " and " _
               & " TCD=tb1.TCD " _
               & " and " _
               & " HCD=tb1.HCD) as H1143"
        sSQL1 += ",(select H1144 from HENY101F32 where " _
               & " NENDO=tb1.NENDO " _
               & " and " _
               & " TCD=tb1.TCD " _
               & " and " _
               & " HCD=tb1.HCD) as H1144"
        sSQL1 += ",(select H1145 from HENY101F32 where " _
               & " NENDO=tb1.NENDO " _
               & " and " _
               & " TCD=tb1.TCD " _
               & " and " _
               & " HCD=tb1.HCD) as H1145"
        sSQL1 += ",(select H1146 from HENY101F32 where " _
               & " NENDO=tb1.NENDO " _
               & " and " _
               & " TCD=tb1.TCD " _
               & " and " _
               & " HCD=tb1.HCD) as H1146"
        ' The list jumps from H1146 to H1148. The same jump happens in the H2, H3 and H4 sets
        ' below.
        sSQL1 += ",(select H1148 from HENY101F32 where " _
               & " NENDO=tb1.NENDO " _
               & " and " _
               & " TCD=tb1.TCD " _
               & " and " _
               & " HCD=tb1.HCD) as H1148"
        sSQL1 += ",(select H1149 from HENY101F32 where " _
               & " NENDO=tb1.NENDO " _
               & " and " _
               & " TCD=tb1.TCD " _
               & " and " _
               & " HCD=tb1.HCD) as H1149"

        ' The H2 set repeats the H1 pattern of subqueries, with the same correlation on NENDO, TCD
        ' and HCD.
        sSQL1 += ",(select H2141 from HENY101F32 where " _
               & " NENDO=tb1.NENDO " _
               & " and " _
               & " TCD=tb1.TCD " _
               & " and " _
               & " HCD=tb1.HCD) as H2141"
        sSQL1 += ",(select H2142 from HENY101F32 where " _
               & " NENDO=tb1.NENDO " _
               & " and " _
               & " TCD=tb1.TCD " _
               & " and " _
               & " HCD=tb1.HCD) as H2142"
        sSQL1 += ",(select H2143 from HENY101F32 where " _
               & " NENDO=tb1.NENDO " _
               & " and " _
               & " TCD=tb1.TCD " _
               & " and " _
               & " HCD=tb1.HCD) as H2143"
        sSQL1 += ",(select H2144 from HENY101F32 where " _
               & " NENDO=tb1.NENDO " _
               & " and " _
               & " TCD=tb1.TCD " _
               & " and " _
               & " HCD=tb1.HCD) as H2144"
        sSQL1 += ",(select H2145 from HENY101F32 where " _
               & " NENDO=tb1.NENDO " _
               & " and " _
               & " TCD=tb1.TCD " _
               & " and " _
               & " HCD=tb1.HCD) as H2145"
        sSQL1 += ",(select H2146 from HENY101F32 where " _
               & " NENDO=tb1.NENDO " _
               & " and " _
               & " TCD=tb1.TCD " _
               & " and " _
               & " HCD=tb1.HCD) as H2146"
        sSQL1 += ",(select H2148 from HENY101F32 where " _
               & " NENDO=tb1.NENDO " _
               & " and " _
               & " TCD=tb1.TCD " _
               & " and " _
               & " HCD=tb1.HCD) as H2148"
        sSQL1 += ",(select H2149 from HENY101F32 where " _
               & " NENDO=tb1.NENDO " _
               & " and " _
               & " TCD=tb1.TCD " _
               & " and " _
               & " HCD=tb1.HCD) as H2149"

        ' The H3 set selects H3141 to H3145, H3148 and H3149. It has no H3146 subquery, unlike the
        ' H1 and H2 sets.
        sSQL1 += ",(select H3141 from HENY101F32 where " _
               & " NENDO=tb1.NENDO " _
               & " and " _
               & " TCD=tb1.TCD " _
               & " and " _
               & " HCD=tb1.HCD) as H3141"
        sSQL1 += ",(select H3142 from HENY101F32 where " _
               & " NENDO=tb1.NENDO " _
               & " and " _
               & " TCD=tb1.TCD " _
               & " and " _
               & " HCD=tb1.HCD) as H3142"
        sSQL1 += ",(select H3143 from HENY101F32 where " _
               & " NENDO=tb1.NENDO " _
               & " and " _
               & " TCD=tb1.TCD " _
               & " and " _
               & " HCD=tb1.HCD) as H3143"
        sSQL1 += ",(select H3144 from HENY101F32 where " _
               & " NENDO=tb1.NENDO " _
               & " and " _
               & " TCD=tb1.TCD " _
               & " and " _
               & " HCD=tb1.HCD) as H3144"
        sSQL1 += ",(select H3145 from HENY101F32 where " _
               & " NENDO=tb1.NENDO " _
               & " and " _
               & " TCD=tb1.TCD " _
               & " and " _
               & " HCD=tb1.HCD) as H3145"
        sSQL1 += ",(select H3148 from HENY101F32 where " _
               & " NENDO=tb1.NENDO " _
               & " and " _
               & " TCD=tb1.TCD " _
               & " and " _
               & " HCD=tb1.HCD) as H3148"
        sSQL1 += ",(select H3149 from HENY101F32 where " _
               & " NENDO=tb1.NENDO " _
               & " and " _
               & " TCD=tb1.TCD " _
               & " and " _
               & " HCD=tb1.HCD) as H3149"

        ' The H4 set matches the H3 set: H4141 to H4145, H4148 and H4149.
        sSQL1 += ",(select H4141 from HENY101F32 where " _
               & " NENDO=tb1.NENDO " _
               & " and " _
               & " TCD=tb1.TCD " _
               & " and " _
               & " HCD=tb1.HCD) as H4141"
        sSQL1 += ",(select H4142 from HENY101F32 where " _
               & " NENDO=tb1.NENDO " _
               & " and " _
               & " TCD=tb1.TCD " _
               & " and " _
               & " HCD=tb1.HCD) as H4142"
        sSQL1 += ",(select H4143 from HENY101F32 where " _
               & " NENDO=tb1.NENDO " _
               & " and " _
               & " TCD=tb1.TCD " _
               & " and " _
               & " HCD=tb1.HCD) as H4143"
        sSQL1 += ",(select H4144 from HENY101F32 where " _
               & " NENDO=tb1.NENDO " _
               & " and " _
               & " TCD=tb1.TCD " _
               & " and " _
               & " HCD=tb1.HCD) as H4144"
        sSQL1 += ",(select H4145 from HENY101F32 where " _
               & " NENDO=tb1.NENDO " _
               & " and " _
               & " TCD=tb1.TCD " _
               & " and " _
               & " HCD=tb1.HCD) as H4145"
        sSQL1 += ",(select H4148 from HENY101F32 where " _
               & " NENDO=tb1.NENDO " _
               & " and " _
               & " TCD=tb1.TCD " _
               & " and " _
               & " HCD=tb1.HCD) as H4148"
        sSQL1 += ",(select H4149 from HENY101F32 where " _
               & " NENDO=tb1.NENDO " _
               & " and " _
               & " TCD=tb1.TCD " _
               & " and " _
               & " HCD=tb1.HCD) as H4149"

        ' H0151 is the only single subquery of its kind and is aliased under its own name.
        sSQL1 += ",(select H0151 from HENY101F32 where " _
               & " NENDO=tb1.NENDO " _
               & " and " _
               & " TCD=tb1.TCD " _
               & " and " _
               & " HCD=tb1.HCD) as H0151"

        '--- 追加 2018/11/06 ---
        '元号マスタ検索用年月日
        sSQL1 += ",'" & cm.GetWareki(DateAdd("yyyy", -2, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki02"
        ' Together with the line above, this adds four constant columns, each set to the
        ' cm.GetWareki string for gﾈﾝﾄﾞ shifted by -2, -1, 0 and +1 years, with all spaces
        ' removed. Each value is wrapped in single quotes as a string literal, so every result row
        ' carries the same four values.
        sSQL1 += ",'" & cm.GetWareki(DateAdd("yyyy", -1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki01"
        sSQL1 += ",'" & cm.GetWareki(gﾈﾝﾄﾞ).Replace(" ", "") & "' as Wareki"
        sSQL1 += ",'" & cm.GetWareki(DateAdd("yyyy", 1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki1"

        ' hm1 and tm1 are left joins, so their name columns are NULL when no master row matches;
        ' the tb1 row is still returned.
        sSQL1 += ", hm1.TNM as hm1_TNM"
        sSQL1 += ", hm1.HNM as hm1_HNM"
        sSQL1 += ", tm1.TNM as tm1_TNM"
        ' Returns a three-digit zero-padded code. oldhcd is used when it is greater than 0,
        ' otherwise hcd. For example, oldhcd 7 gives "007", and oldhcd 0 with hcd 12 gives "012".
        ' A NULL oldhcd fails the > 0 test, so hcd is used.
        sSQL1 += ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd"
        ' The status fields come from 状況F. The check time is formatted as HH24:MI:SS text, while
        ' the check date is passed through unchanged.
        sSQL1 += ", jm1.印刷F as jm1_印刷F"
        sSQL1 += ", jm1.ﾁｪｯｸ日付 as jm1_ﾁｪｯｸ日付"
        sSQL1 += ", to_char(jm1.ﾁｪｯｸ時間,'HH24:MI:SS') as jm1_ﾁｪｯｸ時間"
        ' Start date and name columns from three separate GENGO joins. gm1 is matched on the year
        ' date, gm2 on gﾈﾝｹﾞﾂ, and gm3 on the computed stuki date below.
        sSQL1 += ", gm1.GENGO as gm1_GENGO"
        sSQL1 += ", gm1.SDATE as gm1_SDATE"
        sSQL1 += ", gm2.GENGO as gm2_GENGO"
        sSQL1 += ", gm2.SDATE as gm2_SDATE"
        sSQL1 += ", gm3.GENGO as gm3_GENGO"
        sSQL1 += ", gm3.SDATE as gm3_SDATE"


        ' stuki is gﾈﾝｹﾞﾂ minus 3 months when gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ is 0, 999 or in 1 to 299, and minus 2
        ' months otherwise. In Visual Basic, And binds tighter than Or, so the range test is
        ' grouped first. For example, with gﾈﾝｹﾞﾂ of 2020/05/01, a value of 150 gives 2020/02/01
        ' and a value of 300 gives 2020/03/01.
        Dim stuki As Date = IIf(gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999, DateAdd("m", -3, gﾈﾝｹﾞﾂ), DateAdd("m", -2, gﾈﾝｹﾞﾂ))
        ' stuki is written into the SQL through Visual Basic's default Date-to-String conversion,
        ' not through an explicit format. The GENGO join further down uses the yyyyMMdd form of
        ' the same date.
        sSQL1 += ",'" & stuki & "' as stuki"
        ' tb1 is the driving table. The filter and the sort order both use its columns.
        sSQL1 += " from HENYFINP1 as tb1"
        ' This is an inner join, so a HENYFINP1 row with no HENYFINP2 row for the same NENDO, TCD
        ' and HCD is left out of the result entirely.
        sSQL1 += " inner join HENYFINP2 as tb2 on tb1.NENDO =  tb2.NENDO and tb1.TCD =  tb2.TCD and tb1.HCD =  tb2.HCD"
        ' 保険者マスタ is matched on both TCD and HCD. 都道府県ﾏｽﾀ is matched on TCD only, so every row of
        ' one run gets the same tm1_TNM.
        sSQL1 += " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and  hm1.HCD = tb1.HCD"
        sSQL1 += " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"
        ' DIV='H' is part of the ON clause, not the WHERE clause, so rows with no 'H' status entry
        ' are still returned, with NULL in the jm1 columns. Moving the test to WHERE would drop
        ' those rows.
        sSQL1 += " left join 状況F as jm1 on jm1.NENDO=tb1.NENDO and jm1.TCD=tb1.TCD and jm1.HCD=tb1.HCD and jm1.DIV='H'"
        ' For the single year date 2019/01/01, gm1 is looked up at five months later, 20190601.
        ' Every other year is looked up at gﾈﾝﾄﾞ itself, for example 20200101 for 2020/01/01.
        If gﾈﾝﾄﾞ = "2019/01/01" Then
            sSQL1 += " left join GENGO as gm1 on gm1.SDATE <= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") _
                  & "' AND gm1.EDATE >= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "'"
        Else
            ' Each GENGO join selects the rows whose SDATE to EDATE range contains the given
            ' yyyyMMdd date, comparing both ends as quoted text. If more than one row matches, the
            ' tb1 row is repeated once per match; if none matches, the gm columns are NULL.
            sSQL1 += " left join GENGO as gm1 on gm1.SDATE <= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") _
                  & "' AND gm1.EDATE >= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'"
        End If

        ' gm2 uses gﾈﾝｹﾞﾂ as given, with no shift.
        sSQL1 += " left join GENGO as gm2 on gm2.SDATE <= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") _
              & "' AND gm2.EDATE >= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'"
        ' gm3 uses the stuki date computed above, so it follows the same three-month or two-month
        ' rule.
        sSQL1 += " left join GENGO as gm3 on gm3.SDATE <= '" & stuki.ToString("yyyyMMdd") _
            & "' AND gm3.EDATE >= '" & stuki.ToString("yyyyMMdd") & "'"

        ' NENDO is compared with gﾈﾝﾄﾞ quoted in its default string form, while TCD is written
        ' unquoted as the numeric text of gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ. Together they limit the result to one
        ' year and one TCD.
        sSQL1 += "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' " _
              & " and " _
              & " tb1.TCD =  " _
              & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString()

        ' Rows are ordered by tb1.hcd, not by the formatted hm1_hcd alias, so rows that use oldhcd
        ' still follow hcd order.
        sSQL1 += " ORDER BY tb1.hcd "
        sSQL1 += ";"

        ' Only the PrintExec call is inside the Try block.
        Try


            ' The report id and the finished SQL text are the only inputs passed. The function's
            ' success follows PrintExec's Boolean result.
            If PrintExec("H093F印", sSQL1) Then
                H093F印_Print = True
            End If

        Catch ex As Exception
            ' The exception is rethrown with "H093F印" placed directly in front of the original
            ' message, with no separator. The original exception is kept as InnerException, so its
            ' stack trace is preserved.
            Throw New Exception("H093F印" & ex.Message, ex)

        End Try

    End Function

#End Region


End Class
