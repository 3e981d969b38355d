Imports System.Environment
Imports System.Data.SqlClient
Imports Microsoft.Reporting.WebForms

Partial Public Class ClsPrintH
    Inherits System.Web.UI.Page

    '------------------------------------------------------------------------------------------------------------
    '**　汎用ｸﾗｽ化済み
    Public Function H0703印_Print() As Boolean
        ' Builds one SELECT over HENY08031/HENY08032 and passes it to PrintExec under report ID
        ' H0703印. Returns False unless PrintExec returns True.
        Dim ret As Boolean = False
        ' The statement is built by appending fragments, in order, to this one string. The first
        ' column after "select " has no comma, and every later column brings its own leading
        ' comma. A new column can therefore go anywhere after that first one if it copies the same
        ' pattern.
        Dim SQLtxt As String = ""
        '==(ｶｽﾀﾑSQL発行)=================================================================
        SQLtxt = "select "
        'tb1
        SQLtxt += " tb1.H1021 as tb1_H1021"
        ' Each tb1 and tb2 column is renamed to its table alias, an underscore and the column
        ' name, so tb1.H1023 comes back as tb1_H1023. The result set exposes only these alias
        ' names, so changing an alias renames that field for whatever reads the rows.
        SQLtxt += ",tb1.H1023 as tb1_H1023"
        SQLtxt += ",tb1.H1031 as tb1_H1031"
        SQLtxt += ",tb1.H1033 as tb1_H1033"
        SQLtxt += ",tb1.NENDO as tb1_NENDO"
        SQLtxt += ",tb1.TCD as tb1_TCD"
        SQLtxt += ",tb1.HCD as tb1_HCD"
        SQLtxt += ",tb1.H0012 as tb1_H0012"
        SQLtxt += ",tb1.H0016 as tb1_H0016"
        ' H0013 is selected raw here and again, era-formatted through the gg1 join, as GH0013.
        ' Editing one of them does not change the other.
        SQLtxt += ",tb1.H0013 as tb1_H0013"
        SQLtxt += ",tb1.H1171 as tb1_H1171"
        SQLtxt += ",tb1.H1173 as tb1_H1173"
        SQLtxt += ",tb1.H1174 as tb1_H1174"
        SQLtxt += ",tb1.H1178 as tb1_H1178"
        SQLtxt += ",tb1.H1177 as tb1_H1177"
        SQLtxt += ",tb1.H1181 as tb1_H1181"
        SQLtxt += ",tb1.H1183 as tb1_H1183"
        SQLtxt += ",tb1.H1187 as tb1_H1187"

        ' This group repeats the H1 group above with 2 in place of 1 and keeps the same order:
        ' 021, 023, 031, 033, then 171 through 187.
        SQLtxt += ",tb1.H2021 as tb1_H2021"
        SQLtxt += ",tb1.H2023 as tb1_H2023"
        SQLtxt += ",tb1.H2031 as tb1_H2031"
        SQLtxt += ",tb1.H2033 as tb1_H2033"
        SQLtxt += ",tb1.H2171 as tb1_H2171"
        SQLtxt += ",tb1.H2173 as tb1_H2173"
        SQLtxt += ",tb1.H2174 as tb1_H2174"
        SQLtxt += ",tb1.H2178 as tb1_H2178"
        SQLtxt += ",tb1.H2177 as tb1_H2177"
        SQLtxt += ",tb1.H2181 as tb1_H2181"
        SQLtxt += ",tb1.H2183 as tb1_H2183"
        SQLtxt += ",tb1.H2187 as tb1_H2187"
        ' These four pair up by suffix across the two groups: 1184 goes with 2184, and 1188 goes
        ' with 2188.
        SQLtxt += ",tb1.H1184 as tb1_H1184"
        SQLtxt += ",tb1.H1188 as tb1_H1188"
        SQLtxt += ",tb1.H2184 as tb1_H2184"
        SQLtxt += ",tb1.H2188 as tb1_H2188"

        ' Like H0013, H0020 is returned twice: raw, and as the era-formatted GH0020, which reads
        ' it through its own gg2 join.
        SQLtxt += ",tb1.H0020 as tb1_H0020"
        SQLtxt += ",tb1.H0023 as tb1_H0023"
        ' These again pair up by suffix: 1179 and 1189 on the H1 side, and 2179 and 2189 on the H2
        ' side.
        SQLtxt += ",tb1.H1179 as tb1_H1179"
        SQLtxt += ",tb1.H1189 as tb1_H1189"
        SQLtxt += ",tb1.H2179 as tb1_H2179"
        SQLtxt += ",tb1.H2189 as tb1_H2189"

        '今回
        SQLtxt += ",tb1.H104001 as tb1_H104001"
        ' Each tb1 block holds nine columns that share a five-digit prefix and run from suffix 01
        ' to 09. This one continues the 1040 prefix begun on the line above.
        SQLtxt += ",tb1.H104002 as tb1_H104002"
        SQLtxt += ",tb1.H104003 as tb1_H104003"
        SQLtxt += ",tb1.H104004 as tb1_H104004"
        SQLtxt += ",tb1.H104005 as tb1_H104005"
        SQLtxt += ",tb1.H104006 as tb1_H104006"
        SQLtxt += ",tb1.H104007 as tb1_H104007"
        SQLtxt += ",tb1.H104008 as tb1_H104008"
        SQLtxt += ",tb1.H104009 as tb1_H104009"
        SQLtxt += ",tb1.H104101 as tb1_H104101"
        SQLtxt += ",tb1.H104102 as tb1_H104102"
        SQLtxt += ",tb1.H104103 as tb1_H104103"
        SQLtxt += ",tb1.H104104 as tb1_H104104"
        SQLtxt += ",tb1.H104105 as tb1_H104105"
        SQLtxt += ",tb1.H104106 as tb1_H104106"
        SQLtxt += ",tb1.H104107 as tb1_H104107"
        SQLtxt += ",tb1.H104108 as tb1_H104108"
        SQLtxt += ",tb1.H104109 as tb1_H104109"
        ' The 1048 block sits under the 今回 label together with the 1040 and 1041 blocks and has no
        ' label of its own.
        SQLtxt += ",tb1.H104801 as tb1_H104801"
        SQLtxt += ",tb1.H104802 as tb1_H104802"
        SQLtxt += ",tb1.H104803 as tb1_H104803"
        SQLtxt += ",tb1.H104804 as tb1_H104804"
        SQLtxt += ",tb1.H104805 as tb1_H104805"
        SQLtxt += ",tb1.H104806 as tb1_H104806"
        SQLtxt += ",tb1.H104807 as tb1_H104807"
        SQLtxt += ",tb1.H104808 as tb1_H104808"
        SQLtxt += ",tb1.H104809 as tb1_H104809"
        '累計：前回分
        SQLtxt += ",tb1.H104601 as tb1_H104601"
        ' Block labels do not follow the digits across the two sides. On the H1 side, 1046 is
        ' labelled previous cumulative. On the H2 side, 2048 carries that label and 2046 is
        ' labelled current cumulative.
        SQLtxt += ",tb1.H104602 as tb1_H104602"
        SQLtxt += ",tb1.H104603 as tb1_H104603"
        SQLtxt += ",tb1.H104604 as tb1_H104604"
        SQLtxt += ",tb1.H104605 as tb1_H104605"
        SQLtxt += ",tb1.H104606 as tb1_H104606"
        SQLtxt += ",tb1.H104607 as tb1_H104607"
        SQLtxt += ",tb1.H104608 as tb1_H104608"
        SQLtxt += ",tb1.H104609 as tb1_H104609"
        '計　(今回と累計を合計した値)
        SQLtxt += ",tb1.H104701 as tb1_H104701"
        ' The total is read as stored in HENY08031. This query does no arithmetic on the 01 to 09
        ' blocks, so any agreement between the total and those blocks comes from the table data.
        SQLtxt += ",tb1.H104702 as tb1_H104702"
        SQLtxt += ",tb1.H104703 as tb1_H104703"
        SQLtxt += ",tb1.H104704 as tb1_H104704"
        SQLtxt += ",tb1.H104705 as tb1_H104705"
        SQLtxt += ",tb1.H104706 as tb1_H104706"
        SQLtxt += ",tb1.H104707 as tb1_H104707"
        SQLtxt += ",tb1.H104708 as tb1_H104708"
        SQLtxt += ",tb1.H104709 as tb1_H104709"

        ' The 1043 and 1044 blocks have no label here. They follow the 1047 total and come before
        ' the H2 blocks.
        SQLtxt += ",tb1.H104301 as tb1_H104301"
        SQLtxt += ",tb1.H104302 as tb1_H104302"
        SQLtxt += ",tb1.H104303 as tb1_H104303"
        SQLtxt += ",tb1.H104304 as tb1_H104304"
        SQLtxt += ",tb1.H104305 as tb1_H104305"
        SQLtxt += ",tb1.H104306 as tb1_H104306"
        SQLtxt += ",tb1.H104307 as tb1_H104307"
        SQLtxt += ",tb1.H104308 as tb1_H104308"
        SQLtxt += ",tb1.H104309 as tb1_H104309"

        SQLtxt += ",tb1.H104401 as tb1_H104401"
        SQLtxt += ",tb1.H104402 as tb1_H104402"
        SQLtxt += ",tb1.H104403 as tb1_H104403"
        SQLtxt += ",tb1.H104404 as tb1_H104404"
        SQLtxt += ",tb1.H104405 as tb1_H104405"
        SQLtxt += ",tb1.H104406 as tb1_H104406"
        SQLtxt += ",tb1.H104407 as tb1_H104407"
        SQLtxt += ",tb1.H104408 as tb1_H104408"
        SQLtxt += ",tb1.H104409 as tb1_H104409"

        ' The H2 side starts here with 2040 and 2041, in the same order as 1040 and 1041 open the
        ' H1 side.
        SQLtxt += ",tb1.H204001 as tb1_H204001"
        SQLtxt += ",tb1.H204002 as tb1_H204002"
        SQLtxt += ",tb1.H204003 as tb1_H204003"
        SQLtxt += ",tb1.H204004 as tb1_H204004"
        SQLtxt += ",tb1.H204005 as tb1_H204005"
        SQLtxt += ",tb1.H204006 as tb1_H204006"
        SQLtxt += ",tb1.H204007 as tb1_H204007"
        SQLtxt += ",tb1.H204008 as tb1_H204008"
        SQLtxt += ",tb1.H204009 as tb1_H204009"

        SQLtxt += ",tb1.H204101 as tb1_H204101"
        SQLtxt += ",tb1.H204102 as tb1_H204102"
        SQLtxt += ",tb1.H204103 as tb1_H204103"
        SQLtxt += ",tb1.H204104 as tb1_H204104"
        SQLtxt += ",tb1.H204105 as tb1_H204105"
        SQLtxt += ",tb1.H204106 as tb1_H204106"
        SQLtxt += ",tb1.H204107 as tb1_H204107"
        SQLtxt += ",tb1.H204108 as tb1_H204108"
        SQLtxt += ",tb1.H204109 as tb1_H204109"

        ' On this side, 2043 and 2044 come before the labelled cumulative blocks. On the H1 side,
        ' 1043 and 1044 come after the total instead.
        SQLtxt += ",tb1.H204301 as tb1_H204301"
        SQLtxt += ",tb1.H204302 as tb1_H204302"
        SQLtxt += ",tb1.H204303 as tb1_H204303"
        SQLtxt += ",tb1.H204304 as tb1_H204304"
        SQLtxt += ",tb1.H204305 as tb1_H204305"
        SQLtxt += ",tb1.H204306 as tb1_H204306"
        SQLtxt += ",tb1.H204307 as tb1_H204307"
        SQLtxt += ",tb1.H204308 as tb1_H204308"
        SQLtxt += ",tb1.H204309 as tb1_H204309"

        SQLtxt += ",tb1.H204401 as tb1_H204401"
        SQLtxt += ",tb1.H204402 as tb1_H204402"
        SQLtxt += ",tb1.H204403 as tb1_H204403"
        SQLtxt += ",tb1.H204404 as tb1_H204404"
        SQLtxt += ",tb1.H204405 as tb1_H204405"
        SQLtxt += ",tb1.H204406 as tb1_H204406"
        SQLtxt += ",tb1.H204407 as tb1_H204407"
        SQLtxt += ",tb1.H204408 as tb1_H204408"
        SQLtxt += ",tb1.H204409 as tb1_H204409"
        '累計：前回分
        SQLtxt += ",tb1.H204801 as tb1_H204801"
        SQLtxt += ",tb1.H204802 as tb1_H204802"
        SQLtxt += ",tb1.H204803 as tb1_H204803"
        SQLtxt += ",tb1.H204804 as tb1_H204804"
        SQLtxt += ",tb1.H204805 as tb1_H204805"
        SQLtxt += ",tb1.H204806 as tb1_H204806"
        SQLtxt += ",tb1.H204807 as tb1_H204807"
        SQLtxt += ",tb1.H204808 as tb1_H204808"
        SQLtxt += ",tb1.H204809 as tb1_H204809"
        '累計：今回分
        SQLtxt += ",tb1.H204601 as tb1_H204601"
        SQLtxt += ",tb1.H204602 as tb1_H204602"
        SQLtxt += ",tb1.H204603 as tb1_H204603"
        SQLtxt += ",tb1.H204604 as tb1_H204604"
        SQLtxt += ",tb1.H204605 as tb1_H204605"
        SQLtxt += ",tb1.H204606 as tb1_H204606"
        SQLtxt += ",tb1.H204607 as tb1_H204607"
        SQLtxt += ",tb1.H204608 as tb1_H204608"
        SQLtxt += ",tb1.H204609 as tb1_H204609"
        '計　(今回と累計を合計した値)
        SQLtxt += ",tb1.H204701 as tb1_H204701"
        SQLtxt += ",tb1.H204702 as tb1_H204702"
        SQLtxt += ",tb1.H204703 as tb1_H204703"
        SQLtxt += ",tb1.H204704 as tb1_H204704"
        SQLtxt += ",tb1.H204705 as tb1_H204705"
        SQLtxt += ",tb1.H204706 as tb1_H204706"
        SQLtxt += ",tb1.H204707 as tb1_H204707"
        SQLtxt += ",tb1.H204708 as tb1_H204708"
        SQLtxt += ",tb1.H204709 as tb1_H204709"

        ' The 1049 and 2049 blocks close the tb1 columns. They come after both sides rather than
        ' inside them, which affects only their position in the select list.
        SQLtxt += ",tb1.H104901 as tb1_H104901"
        SQLtxt += ",tb1.H104902 as tb1_H104902"
        SQLtxt += ",tb1.H104903 as tb1_H104903"
        SQLtxt += ",tb1.H104904 as tb1_H104904"
        SQLtxt += ",tb1.H104905 as tb1_H104905"
        SQLtxt += ",tb1.H104906 as tb1_H104906"
        SQLtxt += ",tb1.H104907 as tb1_H104907"
        SQLtxt += ",tb1.H104908 as tb1_H104908"
        SQLtxt += ",tb1.H104909 as tb1_H104909"

        SQLtxt += ",tb1.H204901 as tb1_H204901"
        SQLtxt += ",tb1.H204902 as tb1_H204902"
        SQLtxt += ",tb1.H204903 as tb1_H204903"
        SQLtxt += ",tb1.H204904 as tb1_H204904"
        SQLtxt += ",tb1.H204905 as tb1_H204905"
        SQLtxt += ",tb1.H204906 as tb1_H204906"
        SQLtxt += ",tb1.H204907 as tb1_H204907"
        SQLtxt += ",tb1.H204908 as tb1_H204908"
        SQLtxt += ",tb1.H204909 as tb1_H204909"

        'tb2
        SQLtxt += ",tb2.H3021 as tb2_H3021"
        ' tb2 uses the H3 and H4 prefixes with the same suffix pattern that tb1 uses for H1 and
        ' H2: 021, 023, 031, 033, then 171 through 187.
        SQLtxt += ",tb2.H3023 as tb2_H3023"
        SQLtxt += ",tb2.H3031 as tb2_H3031"
        SQLtxt += ",tb2.H3033 as tb2_H3033"

        SQLtxt += ",tb2.H3171 as tb2_H3171"
        SQLtxt += ",tb2.H3173 as tb2_H3173"
        SQLtxt += ",tb2.H3174 as tb2_H3174"
        SQLtxt += ",tb2.H3178 as tb2_H3178"
        SQLtxt += ",tb2.H3177 as tb2_H3177"
        SQLtxt += ",tb2.H3181 as tb2_H3181"
        SQLtxt += ",tb2.H3183 as tb2_H3183"
        SQLtxt += ",tb2.H3187 as tb2_H3187"

        SQLtxt += ",tb2.H4021 as tb2_H4021"
        SQLtxt += ",tb2.H4023 as tb2_H4023"
        SQLtxt += ",tb2.H4031 as tb2_H4031"
        SQLtxt += ",tb2.H4033 as tb2_H4033"

        SQLtxt += ",tb2.H4171 as tb2_H4171"
        SQLtxt += ",tb2.H4173 as tb2_H4173"
        SQLtxt += ",tb2.H4174 as tb2_H4174"
        SQLtxt += ",tb2.H4178 as tb2_H4178"
        SQLtxt += ",tb2.H4177 as tb2_H4177"
        SQLtxt += ",tb2.H4181 as tb2_H4181"
        SQLtxt += ",tb2.H4183 as tb2_H4183"
        SQLtxt += ",tb2.H4187 as tb2_H4187"

        ' These seven columns are listed out of numeric order. The order matters only to code that
        ' reads the result by position, since each column keeps its own alias.
        SQLtxt += ",tb2.H4201 as tb2_H4201"
        SQLtxt += ",tb2.H4203 as tb2_H4203"
        SQLtxt += ",tb2.H4208 as tb2_H4208"
        SQLtxt += ",tb2.H4207 as tb2_H4207"
        SQLtxt += ",tb2.H4205 as tb2_H4205"
        SQLtxt += ",tb2.H4209 as tb2_H4209"
        SQLtxt += ",tb2.H4204 as tb2_H4204"

        ' H1191 through H5191 all come from tb2, even though the other H1 and H2 columns in this
        ' query come from tb1.
        SQLtxt += ",tb2.H1191 as tb2_H1191"
        SQLtxt += ",tb2.H2191 as tb2_H2191"
        SQLtxt += ",tb2.H3191 as tb2_H3191"
        SQLtxt += ",tb2.H4191 as tb2_H4191"
        SQLtxt += ",tb2.H5191 as tb2_H5191"
        SQLtxt += ",tb2.H3184 as tb2_H3184"
        SQLtxt += ",tb2.H3188 as tb2_H3188"
        SQLtxt += ",tb2.H4184 as tb2_H4184"
        SQLtxt += ",tb2.H4188 as tb2_H4188"

        ' The 179/189 pair appears here for the H3 and H4 sides. It matches 1179/1189 and
        ' 2179/2189, which are taken from tb1.
        SQLtxt += ",tb2.H3179 as tb2_H3179"
        SQLtxt += ",tb2.H3189 as tb2_H3189"
        SQLtxt += ",tb2.H4179 as tb2_H4179"
        SQLtxt += ",tb2.H4189 as tb2_H4189"

        SQLtxt += ",tb2.H4210 as tb2_H4210"
        SQLtxt += ",tb2.H4211 as tb2_H4211"
        '今回：社国
        SQLtxt += ",tb2.H304001 as tb2_H304001"
        ' tb2 blocks hold seven columns, with suffixes 01 to 07, not the nine columns used by tb1
        ' blocks.
        SQLtxt += ",tb2.H304002 as tb2_H304002"
        SQLtxt += ",tb2.H304003 as tb2_H304003"
        SQLtxt += ",tb2.H304004 as tb2_H304004"
        SQLtxt += ",tb2.H304005 as tb2_H304005"
        SQLtxt += ",tb2.H304006 as tb2_H304006"
        SQLtxt += ",tb2.H304007 as tb2_H304007"
        '今回：後高
        SQLtxt += ",tb2.H304101 as tb2_H304101"
        SQLtxt += ",tb2.H304102 as tb2_H304102"
        SQLtxt += ",tb2.H304103 as tb2_H304103"
        SQLtxt += ",tb2.H304104 as tb2_H304104"
        SQLtxt += ",tb2.H304105 as tb2_H304105"
        SQLtxt += ",tb2.H304106 as tb2_H304106"
        SQLtxt += ",tb2.H304107 as tb2_H304107"
        '累計：前回分：社国
        SQLtxt += ",tb2.H304301 as tb2_H304301"
        SQLtxt += ",tb2.H304302 as tb2_H304302"
        SQLtxt += ",tb2.H304303 as tb2_H304303"
        SQLtxt += ",tb2.H304304 as tb2_H304304"
        SQLtxt += ",tb2.H304305 as tb2_H304305"
        SQLtxt += ",tb2.H304306 as tb2_H304306"
        SQLtxt += ",tb2.H304307 as tb2_H304307"
        '累計：前回分：後高
        SQLtxt += ",tb2.H304401 as tb2_H304401"
        SQLtxt += ",tb2.H304402 as tb2_H304402"
        SQLtxt += ",tb2.H304403 as tb2_H304403"
        SQLtxt += ",tb2.H304404 as tb2_H304404"
        SQLtxt += ",tb2.H304405 as tb2_H304405"
        SQLtxt += ",tb2.H304406 as tb2_H304406"
        SQLtxt += ",tb2.H304407 as tb2_H304407"
        '累計：今回分：社国
        SQLtxt += ",tb2.H304801 as tb2_H304801"
        SQLtxt += ",tb2.H304802 as tb2_H304802"
        SQLtxt += ",tb2.H304803 as tb2_H304803"
        SQLtxt += ",tb2.H304804 as tb2_H304804"
        SQLtxt += ",tb2.H304805 as tb2_H304805"
        SQLtxt += ",tb2.H304806 as tb2_H304806"
        SQLtxt += ",tb2.H304807 as tb2_H304807"
        '累計：今回分：後期高
        SQLtxt += ",tb2.H304601 as tb2_H304601"
        SQLtxt += ",tb2.H304602 as tb2_H304602"
        SQLtxt += ",tb2.H304603 as tb2_H304603"
        SQLtxt += ",tb2.H304604 as tb2_H304604"
        SQLtxt += ",tb2.H304605 as tb2_H304605"
        SQLtxt += ",tb2.H304606 as tb2_H304606"
        SQLtxt += ",tb2.H304607 as tb2_H304607"
        '計：社国（今回から累計前期分を減じた値）
        SQLtxt += ",tb2.H304701 as tb2_H304701"
        SQLtxt += ",tb2.H304702 as tb2_H304702"
        SQLtxt += ",tb2.H304703 as tb2_H304703"
        SQLtxt += ",tb2.H304704 as tb2_H304704"
        SQLtxt += ",tb2.H304705 as tb2_H304705"
        SQLtxt += ",tb2.H304706 as tb2_H304706"
        SQLtxt += ",tb2.H304707 as tb2_H304707"
        '計：後期高（今回から累計前期分を減じた値）
        SQLtxt += ",tb2.H404001 as tb2_H404001"
        SQLtxt += ",tb2.H404002 as tb2_H404002"
        SQLtxt += ",tb2.H404003 as tb2_H404003"
        SQLtxt += ",tb2.H404004 as tb2_H404004"
        SQLtxt += ",tb2.H404005 as tb2_H404005"
        SQLtxt += ",tb2.H404006 as tb2_H404006"
        SQLtxt += ",tb2.H404007 as tb2_H404007"

        SQLtxt += ",tb2.H404101 as tb2_H404101"
        SQLtxt += ",tb2.H404102 as tb2_H404102"
        SQLtxt += ",tb2.H404103 as tb2_H404103"
        SQLtxt += ",tb2.H404104 as tb2_H404104"
        SQLtxt += ",tb2.H404105 as tb2_H404105"
        SQLtxt += ",tb2.H404106 as tb2_H404106"
        SQLtxt += ",tb2.H404107 as tb2_H404107"

        SQLtxt += ",tb2.H404301 as tb2_H404301"
        SQLtxt += ",tb2.H404302 as tb2_H404302"
        SQLtxt += ",tb2.H404303 as tb2_H404303"
        SQLtxt += ",tb2.H404304 as tb2_H404304"
        SQLtxt += ",tb2.H404305 as tb2_H404305"
        SQLtxt += ",tb2.H404306 as tb2_H404306"
        SQLtxt += ",tb2.H404307 as tb2_H404307"

        SQLtxt += ",tb2.H404401 as tb2_H404401"
        SQLtxt += ",tb2.H404402 as tb2_H404402"
        SQLtxt += ",tb2.H404403 as tb2_H404403"
        SQLtxt += ",tb2.H404404 as tb2_H404404"
        SQLtxt += ",tb2.H404405 as tb2_H404405"
        SQLtxt += ",tb2.H404406 as tb2_H404406"
        SQLtxt += ",tb2.H404407 as tb2_H404407"

        SQLtxt += ",tb2.H404801 as tb2_H404801"
        SQLtxt += ",tb2.H404802 as tb2_H404802"
        SQLtxt += ",tb2.H404803 as tb2_H404803"
        SQLtxt += ",tb2.H404804 as tb2_H404804"
        SQLtxt += ",tb2.H404805 as tb2_H404805"
        SQLtxt += ",tb2.H404806 as tb2_H404806"
        SQLtxt += ",tb2.H404807 as tb2_H404807"

        SQLtxt += ",tb2.H404601 as tb2_H404601"
        SQLtxt += ",tb2.H404602 as tb2_H404602"
        SQLtxt += ",tb2.H404603 as tb2_H404603"
        SQLtxt += ",tb2.H404604 as tb2_H404604"
        SQLtxt += ",tb2.H404605 as tb2_H404605"
        SQLtxt += ",tb2.H404606 as tb2_H404606"
        SQLtxt += ",tb2.H404607 as tb2_H404607"

        SQLtxt += ",tb2.H404701 as tb2_H404701"
        SQLtxt += ",tb2.H404702 as tb2_H404702"
        SQLtxt += ",tb2.H404703 as tb2_H404703"
        SQLtxt += ",tb2.H404704 as tb2_H404704"
        SQLtxt += ",tb2.H404705 as tb2_H404705"
        SQLtxt += ",tb2.H404706 as tb2_H404706"
        SQLtxt += ",tb2.H404707 as tb2_H404707"
        '総額
        SQLtxt += ",tb2.H304901 as tb2_H304901"
        SQLtxt += ",tb2.H304902 as tb2_H304902"
        SQLtxt += ",tb2.H304903 as tb2_H304903"
        SQLtxt += ",tb2.H304904 as tb2_H304904"
        SQLtxt += ",tb2.H304905 as tb2_H304905"
        SQLtxt += ",tb2.H304906 as tb2_H304906"
        SQLtxt += ",tb2.H304907 as tb2_H304907"

        SQLtxt += ",tb2.H404901 as tb2_H404901"
        SQLtxt += ",tb2.H404902 as tb2_H404902"
        SQLtxt += ",tb2.H404903 as tb2_H404903"
        SQLtxt += ",tb2.H404904 as tb2_H404904"
        SQLtxt += ",tb2.H404905 as tb2_H404905"
        SQLtxt += ",tb2.H404906 as tb2_H404906"
        SQLtxt += ",tb2.H404907 as tb2_H404907"

        'm
        SQLtxt += ", (gg1.GENGO || to_number(to_char(tb1.H0013,'YYYY'),'9999') - to_number(gg1.SDATE,'9999') + 1 || '年' || to_number(to_char(tb1.H0013,'MM'),'99') || '月' || to_number(to_char(tb1.H0013,'DD'),'99') || '日') AS GH0013"

        ' Same era formatting as GH0013, applied to H0020 through the gg2 lookup.
        SQLtxt += ", (gg2.GENGO || to_number(to_char(tb1.H0020,'YYYY'),'9999') - to_number(gg2.SDATE,'9999') + 1 || '年' || to_number(to_char(tb1.H0020,'MM'),'99') || '月' || to_number(to_char(tb1.H0020,'DD'),'99') || '日') AS GH0020"

        '年度和暦↓今年度（整理番号含む年度をそのまま）
        SQLtxt += ",'" & cm.GetWareki(DateAdd("yyyy", -2, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki02"
        ' Each Wareki column is a quoted text literal computed once in VB, so every row carries
        ' the same value. With gﾈﾝﾄﾞ at 2019/01/01, Wareki02 uses 2017/01/01, Wareki01 uses
        ' 2018/01/01 and Wareki1 uses 2020/01/01. Spaces are stripped from each cm.GetWareki
        ' result before it is embedded.
        SQLtxt += ",'" & cm.GetWareki(DateAdd("yyyy", -1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki01"
        SQLtxt += ",'" & cm.GetWareki(gﾈﾝﾄﾞ).Replace(" ", "") & "' as Wareki"
        SQLtxt += ",'" & cm.GetWareki(DateAdd("yyyy", 1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki1"


        '保険者ﾏｽﾀ
        SQLtxt += ", hm1.TNM as hm1_TNM"
        ' hm1, tm1 and jm1 are all left joins. A missing master or status row therefore leaves
        ' these columns null rather than dropping the row.
        SQLtxt += ", hm1.HNM as hm1_HNM"
        '都道府県ﾏｽﾀ
        SQLtxt += ", tm1.TNM as tm1_TNM"
        ' A positive oldhcd takes precedence over hcd. A null oldhcd fails "> 0" and falls back to
        ' hcd. FM000 pads to three digits with no leading space, so 5 becomes "005".
        SQLtxt += ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd"
        '状況F
        SQLtxt += ", jm1.印刷F as jm1_印刷F"
        ' The check date is returned in its stored form, while the check time is converted to text
        ' on the next line.
        SQLtxt += ", jm1.ﾁｪｯｸ日付 as jm1_ﾁｪｯｸ日付"
        ' Formatted as 24-hour text, so 13:05:09 prints as "13:05:09", not with AM/PM.
        SQLtxt += ", to_char(jm1.ﾁｪｯｸ時間,'HH24:MI:SS') as jm1_ﾁｪｯｸ時間"
        '元号
        SQLtxt += ", gm1.GENGO as gm1_GENGO"
        ' gm1 is looked up on gﾈﾝﾄﾞ, except when gﾈﾝﾄﾞ is 2019/01/01; then it is looked up five
        ' months later, on 2019/06/01. gm2 is looked up on gﾈﾝｹﾞﾂ, and gm3 on stuki.
        SQLtxt += ", gm1.SDATE as gm1_SDATE"
        SQLtxt += ", gm2.GENGO as gm2_GENGO"
        SQLtxt += ", gm2.SDATE as gm2_SDATE"
        SQLtxt += ", gm3.GENGO as gm3_GENGO"
        SQLtxt += ", gm3.SDATE as gm3_SDATE"

        ' Insurer numbers 0, 1 to 299 and 999 start three months before gﾈﾝｹﾞﾂ. All others start
        ' two months before. If gﾈﾝｹﾞﾂ is the 1st of month 6, the start is month 3 or month 4.
        Dim stuki As Date = IIf((gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299) Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999, DateAdd("m", -3, gﾈﾝｹﾞﾂ), DateAdd("m", -2, gﾈﾝｹﾞﾂ))
        ' This literal uses the default Date-to-String conversion. The gm3 join below uses
        ' yyyyMMdd, so the two forms can differ in text.
        SQLtxt += ",'" & stuki & "' as stuki"

        ' Each clause fragment starts with a space because fragments are joined with no separator.
        ' Without that space, this would read "as stukifrom".
        SQLtxt += " from HENY08031 as tb1"
        ' Inner join: a tb1 row with no tb2 row on the same NENDO, TCD and HCD does not print.
        SQLtxt += " inner join HENY08032 as tb2 on tb1.NENDO =  tb2.NENDO and tb1.TCD =  tb2.TCD and tb1.HCD =  tb2.HCD"   '20160804
        ' The insurer master is joined on TCD and HCD. If the master held more than one row for a
        ' pair, each matching tb1 row would be repeated once per master row.
        SQLtxt += " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and  hm1.HCD = tb1.HCD"
        ' The prefecture master is joined on TCD alone. It must hold at most one row per TCD, or
        ' every output row is repeated.
        SQLtxt += " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"
        ' DIV='H' limits the status rows to this section. Because it is a left join, a missing
        ' status row leaves the jm1 columns null but keeps the row.
        SQLtxt += " left join 状況F as jm1 on jm1.NENDO=tb1.NENDO and jm1.TCD=tb1.TCD and jm1.HCD=tb1.HCD and jm1.DIV='H'"
        '２０１９更新
        If gﾈﾝﾄﾞ = "2019/01/01" Then
            '整理番号表示の特例
            SQLtxt += " left join GENGO as gm1 on gm1.SDATE <= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "'"
        Else
            ' SDATE and EDATE are compared as yyyyMMdd text, so text order equals date order only
            ' while both sides are eight-digit strings. Both ends are inclusive. No match leaves
            ' the gm1 columns null. Two overlapping eras would duplicate every output row.
            SQLtxt += " left join GENGO as gm1 on gm1.SDATE <= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'"
        End If
        ' Era in force on gﾈﾝｹﾞﾂ. It follows the same inclusive text comparison as gm1.
        SQLtxt += " left join GENGO as gm2 on gm2.SDATE <= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "' AND gm2.EDATE >= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'"
        ' Era in force on the start month, so the heading can show a different era than gﾈﾝｹﾞﾂ
        ' when an era change falls between them.
        SQLtxt += " left join GENGO as gm3 on gm3.SDATE <= '" & stuki.ToString("yyyyMMdd") & "' AND gm3.EDATE >= '" & stuki.ToString("yyyyMMdd") & "'"
        ' Per-row era lookups for H0013 and H0020, which feed GH0013 and GH0020. A null date
        ' matches no era and leaves that row's era columns null.
        SQLtxt += " Left Join GENGO As gg1 On gg1.SDATE <= to_char(tb1.H0013,'YYYYMMDD') AND gg1.EDATE >= to_char(tb1.H0013,'YYYYMMDD')"
        ' gg2 is joined independently of gg1, so GH0013 and GH0020 on the same row can carry
        ' different eras.
        SQLtxt += " Left Join GENGO As gg2 On gg2.SDATE <= to_char(tb1.H0020,'YYYYMMDD') AND gg2.EDATE >= to_char(tb1.H0020,'YYYYMMDD')"

        ' NENDO is matched against gﾈﾝﾄﾞ in its default string form, not yyyyMMdd. The first
        ' branch applies only when gikbn1 = 0 and the second only when gikbn1 = 1. The SEL
        ' subquery must return at most one row per TCD/HCD, or the statement fails. The 300 to 887
        ' range applies to both branches.
        SQLtxt += "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                            & "  and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() _
                            & "  and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & "  and   " & gikbn1.ToString() & " = 0)" _
                            & " or ( (select SEL from 保険者マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD)  = 1  and   " & gikbn1.ToString() & "= 1))" _
                            & "  and  tb1.HCD between 300 and 887"
        ' Rows reach PrintExec in insurer-number order. No secondary key is given, so rows with
        ' the same hcd keep no defined order.
        SQLtxt += " ORDER BY tb1.hcd "
        ' The semicolon ends the statement after ORDER BY, so any clause added later has to go
        ' before this line.
        SQLtxt += ";"

        ' Only the PrintExec call is inside the Try. An exception while the SQL is being built,
        ' such as one from DateAdd or cm.GetWareki, propagates without the report ID prefix.
        Try
            ' Any result other than True, including False, leaves ret False.
            If PrintExec("H0703印", SQLtxt) = True Then
                ' This is the only place where ret changes from False.
                ret = True
            End If

        Catch ex As Exception
            ' Prefixes the report ID to the message with no separator and keeps the original
            ' exception as InnerException.
            Throw New Exception("H0703印" & ex.Message, ex)
        End Try

        ' This line is reached only when PrintExec returns normally. A thrown exception leaves
        ' through the Catch instead.
        Return ret
    End Function

End Class
