' Recomputes allocation figures for each selected row of HENY08002 and writes them back to that
' row. One SELECT picks rows for the year and prefecture-code globals and for either one HCD or
' every HCD flagged in 保険者マスタ. Each row then gets two sums from HENY0913 and a total from HENY071
' through Refer2. Those values and the row's nine H3041xx values yield nine rounded ratios and
' nine whole-number amounts, each sharing out the HENY071 total. One UPDATE per row, keyed on
' PKSEQ, is issued while the reader is still open.
Imports System.Data.SqlClient
Imports System.Web
Imports SELNETIX.G_Sql
Imports System.Data.Odbc
Partial Public Class ClsKousin
    ''' <summary>
    ''' gikbn1 chooses the row set: 0 limits the query to the HCD in gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 1 takes every HCD
    ''' whose 保険者マスタ SEL is 1, and any other value matches no rows because both branches test it for
    ''' equality. Returns True once every row is updated; a failure arrives as an exception, not as
    ''' False.
    ''' </summary>
    Public Function H07更33(gikbn1 As Integer) As Boolean
        ' Starts as Nothing so the Finally block can tell whether the query ever returned a reader
        ' before disposing it.
        Dim dr As OdbcDataReader = Nothing
        ' Stays False until every row is processed; since the Catch rethrows, the function never
        ' actually returns False.
        Dim rtn As Boolean = False
        Dim SQL As String
        ' Every column is aliased with a tb1_ prefix, and the dr.Item lookups below use those
        ' exact aliases, so renaming one here breaks the matching read.
        SQL = "select "
        SQL = SQL & " tb1.PKSEQ as tb1_PKSEQ"
        SQL = SQL & ",tb1.NENDO as tb1_NENDO"
        SQL = SQL & ",tb1.TUKI as tb1_TUKI"
        SQL = SQL & ",tb1.TCD as tb1_TCD"
        SQL = SQL & ",tb1.HCD as tb1_HCD"
        SQL = SQL & ",tb1.DIV as tb1_DIV"
        SQL = SQL & ",tb1.CHKKEY as tb1_CHKKEY"
        SQL = SQL & ",tb1.H3021 as tb1_H3021"
        SQL = SQL & ",tb1.H3022 as tb1_H3022"
        SQL = SQL & ",tb1.H3023 as tb1_H3023"
        SQL = SQL & ",tb1.H3031 as tb1_H3031"
        SQL = SQL & ",tb1.H3032 as tb1_H3032"
        SQL = SQL & ",tb1.H3033 as tb1_H3033"
        SQL = SQL & ",tb1.H304101 as tb1_H304101"
        SQL = SQL & ",tb1.H304102 as tb1_H304102"
        SQL = SQL & ",tb1.H304103 as tb1_H304103"
        SQL = SQL & ",tb1.H304104 as tb1_H304104"
        SQL = SQL & ",tb1.H304105 as tb1_H304105"
        SQL = SQL & ",tb1.H304106 as tb1_H304106"
        SQL = SQL & ",tb1.H304107 as tb1_H304107"
        SQL = SQL & ",tb1.H304108 as tb1_H304108"
        SQL = SQL & ",tb1.H304109 as tb1_H304109"
        ' The H3042xx and H3043xx groups are selected but never read; their values are recomputed
        ' and overwritten by the UPDATE.
        SQL = SQL & ",tb1.H304201 as tb1_H304201"
        SQL = SQL & ",tb1.H304202 as tb1_H304202"
        SQL = SQL & ",tb1.H304203 as tb1_H304203"
        SQL = SQL & ",tb1.H304204 as tb1_H304204"
        SQL = SQL & ",tb1.H304205 as tb1_H304205"
        SQL = SQL & ",tb1.H304206 as tb1_H304206"
        SQL = SQL & ",tb1.H304207 as tb1_H304207"
        SQL = SQL & ",tb1.H304208 as tb1_H304208"
        SQL = SQL & ",tb1.H304209 as tb1_H304209"
        SQL = SQL & ",tb1.H304301 as tb1_H304301"
        SQL = SQL & ",tb1.H304302 as tb1_H304302"
        SQL = SQL & ",tb1.H304303 as tb1_H304303"
        SQL = SQL & ",tb1.H304304 as tb1_H304304"
        SQL = SQL & ",tb1.H304305 as tb1_H304305"
        SQL = SQL & ",tb1.H304306 as tb1_H304306"
        SQL = SQL & ",tb1.H304307 as tb1_H304307"
        SQL = SQL & ",tb1.H304308 as tb1_H304308"
        SQL = SQL & ",tb1.H304309 as tb1_H304309"
        SQL = SQL & ",tb1.H304401 as tb1_H304401"
        SQL = SQL & ",tb1.H304402 as tb1_H304402"
        SQL = SQL & ",tb1.H304403 as tb1_H304403"
        SQL = SQL & ",tb1.H304404 as tb1_H304404"
        SQL = SQL & ",tb1.H304405 as tb1_H304405"
        SQL = SQL & ",tb1.H304406 as tb1_H304406"
        SQL = SQL & ",tb1.H304407 as tb1_H304407"
        SQL = SQL & ",tb1.H304408 as tb1_H304408"
        SQL = SQL & ",tb1.H304409 as tb1_H304409"
        SQL = SQL & ",tb1.H304601 as tb1_H304601"
        SQL = SQL & ",tb1.H304602 as tb1_H304602"
        SQL = SQL & ",tb1.H304603 as tb1_H304603"
        SQL = SQL & ",tb1.H304604 as tb1_H304604"
        SQL = SQL & ",tb1.H304605 as tb1_H304605"
        SQL = SQL & ",tb1.H304606 as tb1_H304606"
        SQL = SQL & ",tb1.H304607 as tb1_H304607"
        SQL = SQL & ",tb1.H304608 as tb1_H304608"
        SQL = SQL & ",tb1.H304609 as tb1_H304609"
        SQL = SQL & ",tb1.H304701 as tb1_H304701"
        SQL = SQL & ",tb1.H304702 as tb1_H304702"
        SQL = SQL & ",tb1.H304703 as tb1_H304703"
        SQL = SQL & ",tb1.H304704 as tb1_H304704"
        SQL = SQL & ",tb1.H304705 as tb1_H304705"
        SQL = SQL & ",tb1.H304706 as tb1_H304706"
        SQL = SQL & ",tb1.H304707 as tb1_H304707"
        SQL = SQL & ",tb1.H304708 as tb1_H304708"
        SQL = SQL & ",tb1.H304709 as tb1_H304709"
        SQL = SQL & ",tb1.H304801 as tb1_H304801"
        SQL = SQL & ",tb1.H304802 as tb1_H304802"
        SQL = SQL & ",tb1.H304803 as tb1_H304803"
        SQL = SQL & ",tb1.H304804 as tb1_H304804"
        SQL = SQL & ",tb1.H304805 as tb1_H304805"
        SQL = SQL & ",tb1.H304806 as tb1_H304806"
        SQL = SQL & ",tb1.H304807 as tb1_H304807"
        SQL = SQL & ",tb1.H304808 as tb1_H304808"
        SQL = SQL & ",tb1.H304809 as tb1_H304809"
        SQL = SQL & ",tb1.H304901 as tb1_H304901"
        SQL = SQL & ",tb1.H304902 as tb1_H304902"
        SQL = SQL & ",tb1.H304903 as tb1_H304903"
        SQL = SQL & ",tb1.H304904 as tb1_H304904"
        SQL = SQL & ",tb1.H304905 as tb1_H304905"
        SQL = SQL & ",tb1.H304906 as tb1_H304906"
        SQL = SQL & ",tb1.H304907 as tb1_H304907"
        SQL = SQL & ",tb1.H304908 as tb1_H304908"
        SQL = SQL & ",tb1.H304909 as tb1_H304909"
        ' Of the H32xx totals, only H3214, H3218 and H3219 are read back, and they are written
        ' unchanged; the rest are recomputed.
        SQL = SQL & ",tb1.H3201 as tb1_H3201"
        SQL = SQL & ",tb1.H3203 as tb1_H3203"
        SQL = SQL & ",tb1.H3204 as tb1_H3204"
        SQL = SQL & ",tb1.H3207 as tb1_H3207"
        SQL = SQL & ",tb1.H3208 as tb1_H3208"
        SQL = SQL & ",tb1.H3209 as tb1_H3209"
        SQL = SQL & ",tb1.H3211 as tb1_H3211"
        SQL = SQL & ",tb1.H3213 as tb1_H3213"
        SQL = SQL & ",tb1.H3214 as tb1_H3214"
        SQL = SQL & ",tb1.H3217 as tb1_H3217"
        SQL = SQL & ",tb1.H3218 as tb1_H3218"
        SQL = SQL & ",tb1.H3219 as tb1_H3219"
        SQL = SQL & " from HENY08002 as tb1"
        ' NENDO is compared as a quoted string, while TCD and HCD are spliced in unquoted as
        ' numbers.
        SQL += "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' "
        SQL += " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " "
        ' With gikbn1 = 0 the scalar subquery is never needed. With 1 it must return at most one
        ' SEL per TCD/HCD pair, or the database rejects the query.
        SQL += " and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & " "
        SQL += " and   " & gikbn1.ToString & " = 0)"
        SQL += " or ( (select SEL from 保険者マスタ where  TCD = tb1.TCD "
        SQL += " and  HCD = tb1.HCD)  = 1"
        SQL += " and   " & gikbn1.ToString & "= 1))"
        ' Applies to both gikbn1 branches, limiting HCD to 1 through 299 inclusive; the leading
        ' zeros do not change the numeric literals.
        SQL += " and  tb1.HCD between 001 and 299 "

        Try
            Dim updSQL As String
            ' If no row matches, the loop is skipped and the function still returns True with
            ' nothing updated.
            dr = db.ExecuteSql2(SQL)
            If dr.HasRows Then
                ' Each row is computed and updated on its own; nothing carries over from one row
                ' to the next.
                Do While dr.Read()
                    ' First part of the denominator: a signed sum of HENY0913 columns for this
                    ' row's NENDO, TCD and HCD. Being nonzero also makes this figure take the
                    ' remainder in the H3021 to H3033 results.
                    Dim H01020331 As Decimal = Refer2("HENY0913", "H0011-H0014+H0071-H0074+H0171-H0174",
                        "NENDO = '" & dr.Item("tb1_NENDO") & "'" & " And " &
                        "TCD" & " = " & dr.Item("tb1_TCD") & " And " &
                        "HCD" & " = " & dr.Item("tb1_HCD"), "")
                    ' Second part of the denominator, from the same HENY0913 key. Whether this sum
                    ' or the first is nonzero decides which branch every later slot takes.
                    Dim H01020332 As Decimal = Refer2("HENY0913", "H0031-H0034+H0051-H0054+H0091-H0094+H0111-H0114+H0161-H0164",
                        "NENDO = '" & dr.Item("tb1_NENDO") & "'" & " And " &
                        "TCD" & " = " & dr.Item("tb1_TCD") & " And " &
                        "HCD" & " = " & dr.Item("tb1_HCD"), "")
                    ' The nine H3041xx values are the numerators of the ratios and the fallback
                    ' amounts for zero ratios. A NULL here cannot convert to Decimal, so it throws
                    ' and lands in the Catch.
                    Dim H0030410101 As Decimal = dr.Item("tb1_H304101")
                    Dim H0030410102 As Decimal = dr.Item("tb1_H304102")
                    Dim H0030410103 As Decimal = dr.Item("tb1_H304103")
                    Dim H0030410104 As Decimal = dr.Item("tb1_H304104")
                    Dim H0030410105 As Decimal = dr.Item("tb1_H304105")
                    Dim H0030410106 As Decimal = dr.Item("tb1_H304106")
                    Dim H0030410107 As Decimal = dr.Item("tb1_H304107")
                    Dim H0030410108 As Decimal = dr.Item("tb1_H304108")
                    Dim H0030410109 As Decimal = dr.Item("tb1_H304109")
                    ' The H3044xx, H3048xx and H3049xx groups feed no calculation; they are
                    ' written back unchanged and summed into H3204, H3208 and H3209.
                    Dim H0030440101 As Decimal = dr.Item("tb1_H304401")
                    Dim H0030440102 As Decimal = dr.Item("tb1_H304402")
                    Dim H0030440103 As Decimal = dr.Item("tb1_H304403")
                    Dim H0030440104 As Decimal = dr.Item("tb1_H304404")
                    Dim H0030440105 As Decimal = dr.Item("tb1_H304405")
                    Dim H0030440106 As Decimal = dr.Item("tb1_H304406")
                    Dim H0030440107 As Decimal = dr.Item("tb1_H304407")
                    Dim H0030440108 As Decimal = dr.Item("tb1_H304408")
                    Dim H0030440109 As Decimal = dr.Item("tb1_H304409")
                    ' The H3046xx values are per-slot multipliers applied to the final amounts to
                    ' produce the H3047xx products.
                    Dim H0030460101 As Decimal = dr.Item("tb1_H304601")
                    Dim H0030460102 As Decimal = dr.Item("tb1_H304602")
                    Dim H0030460103 As Decimal = dr.Item("tb1_H304603")
                    Dim H0030460104 As Decimal = dr.Item("tb1_H304604")
                    Dim H0030460105 As Decimal = dr.Item("tb1_H304605")
                    Dim H0030460106 As Decimal = dr.Item("tb1_H304606")
                    Dim H0030460107 As Decimal = dr.Item("tb1_H304607")
                    Dim H0030460108 As Decimal = dr.Item("tb1_H304608")
                    Dim H0030460109 As Decimal = dr.Item("tb1_H304609")
                    Dim H0030480101 As Decimal = dr.Item("tb1_H304801")
                    Dim H0030480102 As Decimal = dr.Item("tb1_H304802")
                    Dim H0030480103 As Decimal = dr.Item("tb1_H304803")
                    Dim H0030480104 As Decimal = dr.Item("tb1_H304804")
                    Dim H0030480105 As Decimal = dr.Item("tb1_H304805")
                    Dim H0030480106 As Decimal = dr.Item("tb1_H304806")
                    Dim H0030480107 As Decimal = dr.Item("tb1_H304807")
                    Dim H0030480108 As Decimal = dr.Item("tb1_H304808")
                    Dim H0030480109 As Decimal = dr.Item("tb1_H304809")
                    Dim H0030490101 As Decimal = dr.Item("tb1_H304901")
                    Dim H0030490102 As Decimal = dr.Item("tb1_H304902")
                    Dim H0030490103 As Decimal = dr.Item("tb1_H304903")
                    Dim H0030490104 As Decimal = dr.Item("tb1_H304904")
                    Dim H0030490105 As Decimal = dr.Item("tb1_H304905")
                    Dim H0030490106 As Decimal = dr.Item("tb1_H304906")
                    Dim H0030490107 As Decimal = dr.Item("tb1_H304907")
                    Dim H0030490108 As Decimal = dr.Item("tb1_H304908")
                    Dim H0030490109 As Decimal = dr.Item("tb1_H304909")
                    ' Total of the nine numerators; written to H3201 and used as the third part of
                    ' the denominator.
                    Dim H03203 As Decimal = (H0030410101 + H0030410102 + H0030410103 + H0030410104 + H0030410105 + H0030410106 + H0030410107 + H0030410108 + H0030410109)
                    ' Combined denominator. For example, sums of 100 and 100 with H3041xx values
                    ' of 200 and 100 give 400, so the first two slots get ratios 0.5 and 0.25.
                    Dim H04342072 As Decimal = (H01020331 + H01020332 + H03203)
                    ' The total that the nine amounts and the two H303x amounts share out; written
                    ' unchanged to H3213.
                    Dim H05026 As Decimal = Refer2("HENY071", "H0284",
                        "NENDO = '" & dr.Item("tb1_NENDO") & "'" & " And " &
                        "TCD" & " = " & dr.Item("tb1_TCD") & " And " &
                        "HCD" & " = " & dr.Item("tb1_HCD"), "")
                    ' Each of the nine ratios is its H3041xx value over the combined denominator,
                    ' rounded to 4 places with cm.Round AwayFromZero. For example, 250 over 1000 gives
                    ' 0.25. The zero test avoids the exception that Decimal division by zero
                    ' raises.
                    Dim H03221 As Decimal = cm.Round(If(H04342072 = 0, 0, (H0030410101 / H04342072)), 4, MidpointRounding.AwayFromZero)
                    Dim H03222 As Decimal = cm.Round(If(H04342072 = 0, 0, (H0030410102 / H04342072)), 4, MidpointRounding.AwayFromZero)
                    Dim H03223 As Decimal = cm.Round(If(H04342072 = 0, 0, (H0030410103 / H04342072)), 4, MidpointRounding.AwayFromZero)
                    Dim H03224 As Decimal = cm.Round(If(H04342072 = 0, 0, (H0030410104 / H04342072)), 4, MidpointRounding.AwayFromZero)
                    Dim H03225 As Decimal = cm.Round(If(H04342072 = 0, 0, (H0030410105 / H04342072)), 4, MidpointRounding.AwayFromZero)
                    Dim H03226 As Decimal = cm.Round(If(H04342072 = 0, 0, (H0030410106 / H04342072)), 4, MidpointRounding.AwayFromZero)
                    Dim H03227 As Decimal = cm.Round(If(H04342072 = 0, 0, (H0030410107 / H04342072)), 4, MidpointRounding.AwayFromZero)
                    Dim H03228 As Decimal = cm.Round(If(H04342072 = 0, 0, (H0030410108 / H04342072)), 4, MidpointRounding.AwayFromZero)
                    Dim H03229 As Decimal = cm.Round(If(H04342072 = 0, 0, (H0030410109 / H04342072)), 4, MidpointRounding.AwayFromZero)
                    ' The first slot's remainder ratio makes the nine ratios add to exactly 1
                    ' despite rounding. For example, three equal numerators give 0.3333 each, and
                    ' slot one becomes 1 - 0.6666 = 0.3334.
                    Dim H0322 As Decimal = (1 - (H03222 + H03223 + H03224 + H03225 + H03226 + H03227 + H03228 + H03229))
                    ' Slots 2 to 9 are plain copies, so in the selection below those slots get the
                    ' same ratio in both branches.
                    Dim H0122012301 As Decimal = H03222
                    Dim H0122012302 As Decimal = H03223
                    Dim H0122012303 As Decimal = H03224
                    Dim H0122012304 As Decimal = H03225
                    Dim H0122012305 As Decimal = H03226
                    Dim H0122012306 As Decimal = H03227
                    Dim H0122012307 As Decimal = H03228
                    Dim H0122012308 As Decimal = H03229
                    ' A zero denominator forces every slot to 0. Otherwise, if either HENY0913 sum
                    ' is nonzero, slot one keeps its own rounded ratio, because the H3022
                    ' remainder absorbs the rounding instead; if not, slot one takes the remainder
                    ' ratio H0322.
                    Dim H0122012309 As Decimal = If(H04342072 = 0, 0, (If((H01020331 <> 0) Or (H01020332 <> 0), H03221, H0322)))
                    Dim H0122012310 As Decimal = If(H04342072 = 0, 0, (If((H01020331 <> 0) Or (H01020332 <> 0), H03222, H0122012301)))
                    Dim H0122012311 As Decimal = If(H04342072 = 0, 0, (If((H01020331 <> 0) Or (H01020332 <> 0), H03223, H0122012302)))
                    Dim H0122012312 As Decimal = If(H04342072 = 0, 0, (If((H01020331 <> 0) Or (H01020332 <> 0), H03224, H0122012303)))
                    Dim H0122012313 As Decimal = If(H04342072 = 0, 0, (If((H01020331 <> 0) Or (H01020332 <> 0), H03225, H0122012304)))
                    Dim H0122012314 As Decimal = If(H04342072 = 0, 0, (If((H01020331 <> 0) Or (H01020332 <> 0), H03226, H0122012305)))
                    Dim H0122012315 As Decimal = If(H04342072 = 0, 0, (If((H01020331 <> 0) Or (H01020332 <> 0), H03227, H0122012306)))
                    Dim H0122012316 As Decimal = If(H04342072 = 0, 0, (If((H01020331 <> 0) Or (H01020332 <> 0), H03228, H0122012307)))
                    Dim H0122012317 As Decimal = If(H04342072 = 0, 0, (If((H01020331 <> 0) Or (H01020332 <> 0), H03229, H0122012308)))
                    ' Each amount is the HENY071 total times the slot ratio, rounded to whole
                    ' units. A ratio of 0 uses the raw H3041xx value instead. With a total of 1000
                    ' and ratio 0.3333, the amount is 333.3, which rounds to 333.
                    Dim H0230440209 As Decimal = cm.Round(If(H0122012309 = 0, H0030410101, (H05026 * H0122012309)), 0, MidpointRounding.AwayFromZero)
                    Dim H0230440210 As Decimal = cm.Round(If(H0122012310 = 0, H0030410102, (H05026 * H0122012310)), 0, MidpointRounding.AwayFromZero)
                    Dim H0230440211 As Decimal = cm.Round(If(H0122012311 = 0, H0030410103, (H05026 * H0122012311)), 0, MidpointRounding.AwayFromZero)
                    Dim H0230440212 As Decimal = cm.Round(If(H0122012312 = 0, H0030410104, (H05026 * H0122012312)), 0, MidpointRounding.AwayFromZero)
                    Dim H0230440213 As Decimal = cm.Round(If(H0122012313 = 0, H0030410105, (H05026 * H0122012313)), 0, MidpointRounding.AwayFromZero)
                    Dim H0230440214 As Decimal = cm.Round(If(H0122012314 = 0, H0030410106, (H05026 * H0122012314)), 0, MidpointRounding.AwayFromZero)
                    Dim H0230440215 As Decimal = cm.Round(If(H0122012315 = 0, H0030410107, (H05026 * H0122012315)), 0, MidpointRounding.AwayFromZero)
                    Dim H0230440216 As Decimal = cm.Round(If(H0122012316 = 0, H0030410108, (H05026 * H0122012316)), 0, MidpointRounding.AwayFromZero)
                    Dim H0230440217 As Decimal = cm.Round(If(H0122012317 = 0, H0030410109, (H05026 * H0122012317)), 0, MidpointRounding.AwayFromZero)
                    ' Slot one's remainder amount makes the nine amounts add to exactly the
                    ' HENY071 total. Continuing the example, 1000 - (333 + 333) = 334.
                    Dim H0230440208 As Decimal = (H05026 - (H0230440210 + H0230440211 + H0230440212 + H0230440213 + H0230440214 + H0230440215 + H0230440216 + H0230440217))
                    Dim H0122023209 As Decimal = H0230440210
                    Dim H0122023210 As Decimal = H0230440211
                    Dim H0122023211 As Decimal = H0230440212
                    Dim H0122023212 As Decimal = H0230440213
                    Dim H0122023213 As Decimal = H0230440214
                    Dim H0122023214 As Decimal = H0230440215
                    Dim H0122023215 As Decimal = H0230440216
                    Dim H0122023216 As Decimal = H0230440217
                    ' The remainder amount is used for slot one only when both HENY0913 sums are
                    ' zero; otherwise the H3023 remainder keeps the overall total instead.
                    Dim H0230430309 As Decimal = If((H01020331 <> 0) Or (H01020332 <> 0), H0230440209, H0230440208)
                    Dim H0230430310 As Decimal = If((H01020331 <> 0) Or (H01020332 <> 0), H0230440210, H0122023209)
                    Dim H0230430311 As Decimal = If((H01020331 <> 0) Or (H01020332 <> 0), H0230440211, H0122023210)
                    Dim H0230430312 As Decimal = If((H01020331 <> 0) Or (H01020332 <> 0), H0230440212, H0122023211)
                    Dim H0230430313 As Decimal = If((H01020331 <> 0) Or (H01020332 <> 0), H0230440213, H0122023212)
                    Dim H0230430314 As Decimal = If((H01020331 <> 0) Or (H01020332 <> 0), H0230440214, H0122023213)
                    Dim H0230430315 As Decimal = If((H01020331 <> 0) Or (H01020332 <> 0), H0230440215, H0122023214)
                    Dim H0230430316 As Decimal = If((H01020331 <> 0) Or (H01020332 <> 0), H0230440216, H0122023215)
                    Dim H0230430317 As Decimal = If((H01020331 <> 0) Or (H01020332 <> 0), H0230440217, H0122023216)
                    ' Total of the nine chosen amounts; written to H3203 and subtracted from the
                    ' HENY071 total below.
                    Dim H032040703 As Decimal = (H0230430309 + H0230430310 + H0230430311 + H0230430312 + H0230430313 + H0230430314 + H0230430315 + H0230430316 + H0230430317)
                    ' Each amount times its H3046xx multiplier, rounded to whole units with
                    ' midpoint values rounded away from zero, becomes that slot's H3047xx value.
                    Dim H0030460901 As Decimal = cm.Round(H0230430309 * H0030460101, 0, MidpointRounding.AwayFromZero)
                    Dim H0030460902 As Decimal = cm.Round(H0230430310 * H0030460102, 0, MidpointRounding.AwayFromZero)
                    Dim H0030460903 As Decimal = cm.Round(H0230430311 * H0030460103, 0, MidpointRounding.AwayFromZero)
                    Dim H0030460904 As Decimal = cm.Round(H0230430312 * H0030460104, 0, MidpointRounding.AwayFromZero)
                    Dim H0030460905 As Decimal = cm.Round(H0230430313 * H0030460105, 0, MidpointRounding.AwayFromZero)
                    Dim H0030460906 As Decimal = cm.Round(H0230430314 * H0030460106, 0, MidpointRounding.AwayFromZero)
                    Dim H0030460907 As Decimal = cm.Round(H0230430315 * H0030460107, 0, MidpointRounding.AwayFromZero)
                    Dim H0030460908 As Decimal = cm.Round(H0230430316 * H0030460108, 0, MidpointRounding.AwayFromZero)
                    Dim H0030460909 As Decimal = cm.Round(H0230430317 * H0030460109, 0, MidpointRounding.AwayFromZero)
                    ' Total of the nine products; written to H3207 and also added into H3217.
                    Dim H0230470450 As Decimal = (H0030460901 + H0030460902 + H0030460903 + H0030460904 + H0030460905 + H0030460906 + H0030460907 + H0030460908 + H0030460909)
                    ' Ratio for the second HENY0913 sum. If the first sum is nonzero, it is that
                    ' sum over the denominator (0 when the denominator is 0). If only the second
                    ' sum is nonzero, it is 1 minus the nine ratios. If both are zero, it is 0. In
                    ' the earlier example, 100 / 400 gives 0.25.
                    Dim H02304910 As Decimal = cm.Round(If(H01020331 <> 0, If(H04342072 <> 0, (H01020332 / H04342072), 0), If(H01020332 = 0, 0, (1 - (H0122012309 + H0122012310 + H0122012311 + H0122012312 + H0122012313 + H0122012314 + H0122012315 + H0122012316 + H0122012317)))), 4, MidpointRounding.AwayFromZero)
                    ' Amount for the second sum. When the first sum is nonzero, this is the
                    ' HENY071 total times the ratio, or the raw second sum if the ratio is 0. When
                    ' only the second sum is nonzero, it takes what the nine amounts leave. When
                    ' both are zero, it is 0. In the example, 1000 × 0.25 gives 250.
                    Dim H0230491001 As Decimal = cm.Round(If(H01020331 <> 0, If(H02304910 = 0, H01020332, (H05026 * H02304910)), If(H01020332 = 0, 0, (H05026 - H032040703))), 0, MidpointRounding.AwayFromZero)
                    ' The first sum's amount is the final remainder, so the nine amounts and both
                    ' H303x amounts add to the HENY071 total. In the example, 1000 - 250 - 750 =
                    ' 0.
                    Dim H0230491002 As Decimal = If(H01020331 = 0, 0, (H05026 - H0230491001 - H032040703))
                    ' The key and identity columns are rewritten with the values just read, so
                    ' only the calculated columns actually change.
                    updSQL = "UPDATE HENY08002 SET "
                    updSQL += " NENDO =  '" & dr.Item("tb1_NENDO") & "'"
                    updSQL += ",TCD =  " & dr.Item("tb1_TCD")
                    updSQL += ",HCD =  " & dr.Item("tb1_HCD")
                    updSQL += ",DIV =  " & dr.Item("tb1_DIV")
                    updSQL += ",CHKKEY =  '" & dr.Item("tb1_CHKKEY") & "'"
                    ' H3021 to H3023 hold the first sum with its ratio and amount, and H3031 to
                    ' H3033 hold the second.
                    updSQL += ",H3021 =  " & H01020331
                    ' The first sum's ratio is whatever remains of 1 after the second sum's ratio
                    ' and the nine slot ratios, and 0 when the first sum is 0. Since its inputs
                    ' have at most four decimals, the result has at most four as well.
                    updSQL += ",H3022 =  " & If(H01020331 = 0, 0, (1 - H02304910 - (H0122012309 + H0122012310 + H0122012311 + H0122012312 + H0122012313 + H0122012314 + H0122012315 + H0122012316 + H0122012317)))
                    updSQL += ",H3023 =  " & H0230491002
                    updSQL += ",H3031 =  " & H01020332
                    updSQL += ",H3032 =  " & H02304910
                    updSQL += ",H3033 =  " & H0230491001
                    ' The numerators are written back as read.
                    updSQL += ",H304101 =  " & H0030410101
                    updSQL += ",H304102 =  " & H0030410102
                    updSQL += ",H304103 =  " & H0030410103
                    updSQL += ",H304104 =  " & H0030410104
                    updSQL += ",H304105 =  " & H0030410105
                    updSQL += ",H304106 =  " & H0030410106
                    updSQL += ",H304107 =  " & H0030410107
                    updSQL += ",H304108 =  " & H0030410108
                    updSQL += ",H304109 =  " & H0030410109
                    ' The H3042xx columns receive the nine chosen ratios.
                    updSQL += ",H304201 =  " & H0122012309
                    updSQL += ",H304202 =  " & H0122012310
                    updSQL += ",H304203 =  " & H0122012311
                    updSQL += ",H304204 =  " & H0122012312
                    updSQL += ",H304205 =  " & H0122012313
                    updSQL += ",H304206 =  " & H0122012314
                    updSQL += ",H304207 =  " & H0122012315
                    updSQL += ",H304208 =  " & H0122012316
                    updSQL += ",H304209 =  " & H0122012317
                    ' The H3043xx columns receive the nine chosen whole-number amounts.
                    updSQL += ",H304301 =  " & H0230430309
                    updSQL += ",H304302 =  " & H0230430310
                    updSQL += ",H304303 =  " & H0230430311
                    updSQL += ",H304304 =  " & H0230430312
                    updSQL += ",H304305 =  " & H0230430313
                    updSQL += ",H304306 =  " & H0230430314
                    updSQL += ",H304307 =  " & H0230430315
                    updSQL += ",H304308 =  " & H0230430316
                    updSQL += ",H304309 =  " & H0230430317
                    ' The H3044xx, H3046xx, H3048xx and H3049xx groups are written back unchanged
                    ' from the row.
                    updSQL += ",H304401 =  " & H0030440101
                    updSQL += ",H304402 =  " & H0030440102
                    updSQL += ",H304403 =  " & H0030440103
                    updSQL += ",H304404 =  " & H0030440104
                    updSQL += ",H304405 =  " & H0030440105
                    updSQL += ",H304406 =  " & H0030440106
                    updSQL += ",H304407 =  " & H0030440107
                    updSQL += ",H304408 =  " & H0030440108
                    updSQL += ",H304409 =  " & H0030440109
                    updSQL += ",H304601 =  " & H0030460101
                    updSQL += ",H304602 =  " & H0030460102
                    updSQL += ",H304603 =  " & H0030460103
                    updSQL += ",H304604 =  " & H0030460104
                    updSQL += ",H304605 =  " & H0030460105
                    updSQL += ",H304606 =  " & H0030460106
                    updSQL += ",H304607 =  " & H0030460107
                    updSQL += ",H304608 =  " & H0030460108
                    updSQL += ",H304609 =  " & H0030460109
                    ' The H3047xx columns receive the rounded products of amount and multiplier.
                    updSQL += ",H304701 =  " & H0030460901
                    updSQL += ",H304702 =  " & H0030460902
                    updSQL += ",H304703 =  " & H0030460903
                    updSQL += ",H304704 =  " & H0030460904
                    updSQL += ",H304705 =  " & H0030460905
                    updSQL += ",H304706 =  " & H0030460906
                    updSQL += ",H304707 =  " & H0030460907
                    updSQL += ",H304708 =  " & H0030460908
                    updSQL += ",H304709 =  " & H0030460909
                    updSQL += ",H304801 =  " & H0030480101
                    updSQL += ",H304802 =  " & H0030480102
                    updSQL += ",H304803 =  " & H0030480103
                    updSQL += ",H304804 =  " & H0030480104
                    updSQL += ",H304805 =  " & H0030480105
                    updSQL += ",H304806 =  " & H0030480106
                    updSQL += ",H304807 =  " & H0030480107
                    updSQL += ",H304808 =  " & H0030480108
                    updSQL += ",H304809 =  " & H0030480109
                    updSQL += ",H304901 =  " & H0030490101
                    updSQL += ",H304902 =  " & H0030490102
                    updSQL += ",H304903 =  " & H0030490103
                    updSQL += ",H304904 =  " & H0030490104
                    updSQL += ",H304905 =  " & H0030490105
                    updSQL += ",H304906 =  " & H0030490106
                    updSQL += ",H304907 =  " & H0030490107
                    updSQL += ",H304908 =  " & H0030490108
                    updSQL += ",H304909 =  " & H0030490109
                    ' H3201 stores the numerator total, H3203 the amount total, and H3204, H3208
                    ' and H3209 the sums of the unchanged groups.
                    updSQL += ",H3201 =  " & H03203
                    updSQL += ",H3203 =  " & H032040703
                    updSQL += ",H3204 =  " & (H0030440101 + H0030440102 + H0030440103 + H0030440104 + H0030440105 + H0030440106 + H0030440107 + H0030440108 + H0030440109)
                    updSQL += ",H3207 =  " & H0230470450
                    updSQL += ",H3208 =  " & (H0030480101 + H0030480102 + H0030480103 + H0030480104 + H0030480105 + H0030480106 + H0030480107 + H0030480108 + H0030480109)
                    updSQL += ",H3209 =  " & (H0030490101 + H0030490102 + H0030490103 + H0030490104 + H0030490105 + H0030490106 + H0030490107 + H0030490108 + H0030490109)
                    ' The denominator and the HENY071 total are stored so the row shows the inputs
                    ' behind its ratios and amounts.
                    updSQL += ",H3211 =  " & H04342072
                    updSQL += ",H3213 =  " & H05026
                    ' H3214, H3218 and H3219 are copied back unchanged, so this method never
                    ' alters them.
                    updSQL += ",H3214 =  " & dr.Item("tb1_H3214")
                    ' The two H303x amounts plus the product total.
                    updSQL += ",H3217 =  " & (H0230491002 + H0230491001 + H0230470450)
                    updSQL += ",H3218 =  " & dr.Item("tb1_H3218")
                    updSQL += ",H3219 =  " & dr.Item("tb1_H3219")
                    ' PKSEQ from the same row targets the update, so each UPDATE touches only the
                    ' row just read.
                    updSQL += " where PKSEQ = " & dr.Item("tb1_PKSEQ") & ";"
                    ' Runs once per row inside the read loop. An error in any row stops the loop,
                    ' and rows already updated stay updated as far as this method is concerned.
                    db.ExecuteSql(updSQL)
                Loop
            End If
            ' Reached only after the last row is read and updated without error.
            rtn = True
        Catch ex As Exception
            ' Prefixes the message with the method name and keeps the original exception as the
            ' inner exception for callers.
            Throw New Exception("H07更33 " & ex.Message, ex)
        Finally
            ' Runs on both success and failure, so the reader is disposed even when a conversion
            ' or an update throws.
            If dr IsNot Nothing Then dr.Dispose()
        End Try
        Return rtn
    End Function
End Class
