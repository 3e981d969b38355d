' Recomputes allocation columns of HENY08002 rows for one NENDO and TCD, either for a single HCD
' or for every HCD flagged SEL = 1 in 保険者マスタ, depending on the argument. For each row it uses
' Refer2 to fetch two summed amounts from HENY0914 and a total H0314 from HENY071. It then turns
' the nine H404101–H404109 amounts into shares, spreads H0314 over the nine slots and two extra
' buckets, and multiplies the slot amounts by the H40460x factors. Rounding leftovers are pushed
' into one slot or bucket so the pieces add back to H0314. Each row is written back by PKSEQ with
' one UPDATE inside the read loop, and the shared gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ must be
' set before the call.
Imports System.Data.Odbc
Imports System.Web.UI
Imports System.Math
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports System.Web
Imports System.Web.UI.WebControls
Imports System.Web.HttpContext
Partial Public Class ClsKousin

    ''' <summary>
    ''' Returns True once every matched row has been updated, including when no row matches. Any
    ''' failure is rethrown rather than returned, so callers never receive False. With gikbn1 = 0
    ''' the run is limited to the single HCD in gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, and with 1 it takes every HCD whose
    ''' 保険者マスタ SEL is 1. Any other value matches neither branch of the WHERE clause and updates
    ''' nothing.
    ''' </summary>
    Function H07更43(gikbn1 As Integer) As Boolean

        ' Declared outside the Try so that the Finally block can dispose it, even when the query
        ' itself fails and it stays Nothing.
        Dim tb1 As OdbcDataReader = Nothing
        Dim rtn As Boolean = False

        Dim sql As String

        ' Every selected column is aliased with a tb1_ prefix, and the loop reads fields only by
        ' these aliases, so a column added here must be read as tb1_ plus its name. H4214, H4218
        ' and H4219 are selected only to be written back unchanged.
        sql = "select "
        sql += " tb1.PKSEQ as tb1_PKSEQ"
        sql += ",tb1.NENDO as tb1_NENDO"
        sql += ",tb1.TUKI as tb1_TUKI"
        sql += ",tb1.TCD as tb1_TCD"
        sql += ",tb1.HCD as tb1_HCD"
        sql += ",tb1.DIV as tb1_DIV"
        sql += ",tb1.CHKKEY as tb1_CHKKEY"
        sql += ",tb1.H4021 as tb1_H4021"
        sql += ",tb1.H4022 as tb1_H4022"
        sql += ",tb1.H4023 as tb1_H4023"
        sql += ",tb1.H4031 as tb1_H4031"
        sql += ",tb1.H4032 as tb1_H4032"
        sql += ",tb1.H4033 as tb1_H4033"
        sql += ",tb1.H404101 as tb1_H404101"
        sql += ",tb1.H404102 as tb1_H404102"
        sql += ",tb1.H404103 as tb1_H404103"
        sql += ",tb1.H404104 as tb1_H404104"
        sql += ",tb1.H404105 as tb1_H404105"
        sql += ",tb1.H404106 as tb1_H404106"
        sql += ",tb1.H404107 as tb1_H404107"
        sql += ",tb1.H404108 as tb1_H404108"
        sql += ",tb1.H404109 as tb1_H404109"
        sql += ",tb1.H404201 as tb1_H404201"
        sql += ",tb1.H404202 as tb1_H404202"
        sql += ",tb1.H404203 as tb1_H404203"
        sql += ",tb1.H404204 as tb1_H404204"
        sql += ",tb1.H404205 as tb1_H404205"
        sql += ",tb1.H404206 as tb1_H404206"
        sql += ",tb1.H404207 as tb1_H404207"
        sql += ",tb1.H404208 as tb1_H404208"
        sql += ",tb1.H404209 as tb1_H404209"
        sql += ",tb1.H404301 as tb1_H404301"
        sql += ",tb1.H404302 as tb1_H404302"
        sql += ",tb1.H404303 as tb1_H404303"
        sql += ",tb1.H404304 as tb1_H404304"
        sql += ",tb1.H404305 as tb1_H404305"
        sql += ",tb1.H404306 as tb1_H404306"
        sql += ",tb1.H404307 as tb1_H404307"
        sql += ",tb1.H404308 as tb1_H404308"
        sql += ",tb1.H404309 as tb1_H404309"
        sql += ",tb1.H404401 as tb1_H404401"
        sql += ",tb1.H404402 as tb1_H404402"
        sql += ",tb1.H404403 as tb1_H404403"
        sql += ",tb1.H404404 as tb1_H404404"
        sql += ",tb1.H404405 as tb1_H404405"
        sql += ",tb1.H404406 as tb1_H404406"
        sql += ",tb1.H404407 as tb1_H404407"
        sql += ",tb1.H404408 as tb1_H404408"
        sql += ",tb1.H404409 as tb1_H404409"
        sql += ",tb1.H404601 as tb1_H404601"
        sql += ",tb1.H404602 as tb1_H404602"
        sql += ",tb1.H404603 as tb1_H404603"
        sql += ",tb1.H404604 as tb1_H404604"
        sql += ",tb1.H404605 as tb1_H404605"
        sql += ",tb1.H404606 as tb1_H404606"
        sql += ",tb1.H404607 as tb1_H404607"
        sql += ",tb1.H404608 as tb1_H404608"
        sql += ",tb1.H404609 as tb1_H404609"
        sql += ",tb1.H404701 as tb1_H404701"
        sql += ",tb1.H404702 as tb1_H404702"
        sql += ",tb1.H404703 as tb1_H404703"
        sql += ",tb1.H404704 as tb1_H404704"
        sql += ",tb1.H404705 as tb1_H404705"
        sql += ",tb1.H404706 as tb1_H404706"
        sql += ",tb1.H404707 as tb1_H404707"
        sql += ",tb1.H404708 as tb1_H404708"
        sql += ",tb1.H404709 as tb1_H404709"
        sql += ",tb1.H404801 as tb1_H404801"
        sql += ",tb1.H404802 as tb1_H404802"
        sql += ",tb1.H404803 as tb1_H404803"
        sql += ",tb1.H404804 as tb1_H404804"
        sql += ",tb1.H404805 as tb1_H404805"
        sql += ",tb1.H404806 as tb1_H404806"
        sql += ",tb1.H404807 as tb1_H404807"
        sql += ",tb1.H404808 as tb1_H404808"
        sql += ",tb1.H404809 as tb1_H404809"
        sql += ",tb1.H404901 as tb1_H404901"
        sql += ",tb1.H404902 as tb1_H404902"
        sql += ",tb1.H404903 as tb1_H404903"
        sql += ",tb1.H404904 as tb1_H404904"
        sql += ",tb1.H404905 as tb1_H404905"
        sql += ",tb1.H404906 as tb1_H404906"
        sql += ",tb1.H404907 as tb1_H404907"
        sql += ",tb1.H404908 as tb1_H404908"
        sql += ",tb1.H404909 as tb1_H404909"
        sql += ",tb1.H4201 as tb1_H4201"
        sql += ",tb1.H4203 as tb1_H4203"
        sql += ",tb1.H4204 as tb1_H4204"
        sql += ",tb1.H4207 as tb1_H4207"
        sql += ",tb1.H4208 as tb1_H4208"
        sql += ",tb1.H4209 as tb1_H4209"
        sql += ",tb1.H4211 as tb1_H4211"
        sql += ",tb1.H4213 as tb1_H4213"
        sql += ",tb1.H4214 as tb1_H4214"
        sql += ",tb1.H4217 as tb1_H4217"
        sql += ",tb1.H4218 as tb1_H4218"
        sql += ",tb1.H4219 as tb1_H4219"
        sql += " from HENY08002 as tb1"
        ' NENDO is compared as quoted text, while TCD and HCD are spliced in as bare numbers. The
        ' UPDATE and the Refer2 conditions below repeat the same quoting for each column.
        sql += "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' "
        sql += " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " "
        ' gikbn1 is inlined as a literal into both OR branches, so with 0 the database sees "0 =
        ' 0" in the first branch and "0= 1" in the second; exactly one branch can hold for 0 or 1.
        ' The subquery checks SEL on the 保険者マスタ row with the same TCD and HCD as the current row.
        sql += " and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & "  and   " & gikbn1.ToString & " = 0) or ( "
        sql += "(select SEL from 保険者マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD)  = 1  "
        sql += "and   " & gikbn1.ToString & "= 1))"
        ' Applies to both branches, so even a single requested HCD is skipped unless it lies
        ' between 1 and 299; the leading zeros in 001 are only the literal form.
        sql += "  and  tb1.HCD between 001 and 299 "


        Try

            ' The reader returned by db.ExecuteSql2 stays open for the whole loop, while each
            ' row's UPDATE is issued through db.ExecuteSql.
            tb1 = db.ExecuteSql2(sql)

            ' With no rows the loop is skipped and the function still reports True.
            If tb1.HasRows = True Then

                While tb1.Read

                    ' Refer2 is given table HENY0914, an expression of three column differences
                    ' and a condition matching this row's NENDO, TCD and HCD. Whether this result
                    ' is zero decides below which slot or bucket takes the rounding leftovers.
                    Dim H0011_H0014 As Decimal = Refer2("HENY0914", "H0011-H0014+H0071-H0074+H0171-H0174", "NENDO = '" & tb1("tb1_NENDO") & "'" & " And " & "TCD" & " = " & tb1("tb1_TCD") & " And " & "HCD" & " = " & tb1("tb1_HCD"), "")
                    ' Same lookup with five column differences. When H0011_H0014 is zero but this
                    ' amount is not, the H4031 bucket takes the leftovers; when both are zero,
                    ' slot 01 does.
                    Dim H0031_H0034 As Decimal = Refer2("HENY0914", "H0031-H0034+H0051-H0054+H0091-H0094+H0111-H0114+H0161-H0164", "NENDO = '" & tb1("tb1_NENDO") & "'" & " And " & "TCD" & " = " & tb1("tb1_TCD") & " And " & "HCD" & " = " & tb1("tb1_HCD"), "")

                    ' CDec fails on a NULL column, which aborts the whole run through the Catch.
                    ' The H4041 group read here is written back unchanged by the UPDATE.
                    Dim H404101 As Decimal = CDec(tb1("tb1_H404101"))
                    Dim H404102 As Decimal = CDec(tb1("tb1_H404102"))
                    Dim H404103 As Decimal = CDec(tb1("tb1_H404103"))
                    Dim H404104 As Decimal = CDec(tb1("tb1_H404104"))
                    Dim H404105 As Decimal = CDec(tb1("tb1_H404105"))
                    Dim H404106 As Decimal = CDec(tb1("tb1_H404106"))
                    Dim H404107 As Decimal = CDec(tb1("tb1_H404107"))
                    Dim H404108 As Decimal = CDec(tb1("tb1_H404108"))
                    Dim H404109 As Decimal = CDec(tb1("tb1_H404109"))

                    ' The H4044 group is only summed into H4204 and rewritten as read.
                    Dim H404401 As Decimal = CDec(tb1("tb1_H404401"))
                    Dim H404402 As Decimal = CDec(tb1("tb1_H404402"))
                    Dim H404403 As Decimal = CDec(tb1("tb1_H404403"))
                    Dim H404404 As Decimal = CDec(tb1("tb1_H404404"))
                    Dim H404405 As Decimal = CDec(tb1("tb1_H404405"))
                    Dim H404406 As Decimal = CDec(tb1("tb1_H404406"))
                    Dim H404407 As Decimal = CDec(tb1("tb1_H404407"))
                    Dim H404408 As Decimal = CDec(tb1("tb1_H404408"))
                    Dim H404409 As Decimal = CDec(tb1("tb1_H404409"))

                    ' The H4046 group holds the per-slot factors multiplied into the allotted
                    ' amounts for H4047.
                    Dim H404601 As Decimal = CDec(tb1("tb1_H404601"))
                    Dim H404602 As Decimal = CDec(tb1("tb1_H404602"))
                    Dim H404603 As Decimal = CDec(tb1("tb1_H404603"))
                    Dim H404604 As Decimal = CDec(tb1("tb1_H404604"))

                    Dim H404605 As Decimal = CDec(tb1("tb1_H404605"))
                    Dim H404606 As Decimal = CDec(tb1("tb1_H404606"))
                    Dim H404607 As Decimal = CDec(tb1("tb1_H404607"))
                    Dim H404608 As Decimal = CDec(tb1("tb1_H404608"))
                    Dim H404609 As Decimal = CDec(tb1("tb1_H404609"))

                    ' The H4048 and H4049 groups take no part in the calculation; they are summed
                    ' into H4208 and H4209 and written back as read.
                    Dim H404801 As Decimal = CDec(tb1("tb1_H404801"))
                    Dim H404802 As Decimal = CDec(tb1("tb1_H404802"))
                    Dim H404803 As Decimal = CDec(tb1("tb1_H404803"))
                    Dim H404804 As Decimal = CDec(tb1("tb1_H404804"))

                    Dim H404805 As Decimal = CDec(tb1("tb1_H404805"))
                    Dim H404806 As Decimal = CDec(tb1("tb1_H404806"))
                    Dim H404807 As Decimal = CDec(tb1("tb1_H404807"))
                    Dim H404808 As Decimal = CDec(tb1("tb1_H404808"))
                    Dim H404809 As Decimal = CDec(tb1("tb1_H404809"))

                    Dim H404901 As Decimal = CDec(tb1("tb1_H404901"))
                    Dim H404902 As Decimal = CDec(tb1("tb1_H404902"))
                    Dim H404903 As Decimal = CDec(tb1("tb1_H404903"))
                    Dim H404904 As Decimal = CDec(tb1("tb1_H404904"))

                    Dim H404905 As Decimal = CDec(tb1("tb1_H404905"))
                    Dim H404906 As Decimal = CDec(tb1("tb1_H404906"))
                    Dim H404907 As Decimal = CDec(tb1("tb1_H404907"))
                    Dim H404908 As Decimal = CDec(tb1("tb1_H404908"))
                    Dim H404909 As Decimal = CDec(tb1("tb1_H404909"))


                    ' H0015 is the nine-slot total of H4041, and H0016 adds the two HENY0914
                    ' amounts to it, making H0016 the common denominator for every share below.
                    ' Example: slots 01 and 02 holding 300 and 700, with both HENY0914 amounts 0,
                    ' give H0015 = H0016 = 1000.
                    Dim H0015 As Decimal = H404101 + H404102 + H404103 + H404104 + H404105 + H404106 + H404107 + H404108 + H404109
                    Dim H0016 As Decimal = H0011_H0014 + H0031_H0034 + H0015
                    ' H0314 is the amount spread over the slots and buckets, taken from column
                    ' H0314 of HENY071 for the same NENDO, TCD and HCD.
                    Dim H0314 As Decimal = Refer2("HENY071", "H0314", "NENDO = '" & tb1("tb1_NENDO") & "'" & " And " & "TCD" & " = " & tb1("tb1_TCD") & " And " & "HCD" & " = " & tb1("tb1_HCD"), "")

                    '按分割合
                    Dim H404101_16 As Decimal = cm.Round(If(H0016 = 0, 0, H404101 / H0016), 4, MidpointRounding.AwayFromZero)
                    ' Each share, including H404101_16 on the line above, is the slot amount
                    ' divided by H0016 and handed to cm.Round with 4 digits and AwayFromZero. A
                    ' zero H0016 yields 0 instead of a division error. In the example, 300/1000
                    ' and 700/1000 give 0.3 and 0.7, and the seven empty slots give 0.
                    Dim H404102_16 As Decimal = cm.Round(If(H0016 = 0, 0, H404102 / H0016), 4, MidpointRounding.AwayFromZero)
                    Dim H404103_16 As Decimal = cm.Round(If(H0016 = 0, 0, H404103 / H0016), 4, MidpointRounding.AwayFromZero)
                    Dim H404104_16 As Decimal = cm.Round(If(H0016 = 0, 0, H404104 / H0016), 4, MidpointRounding.AwayFromZero)
                    Dim H404105_16 As Decimal = cm.Round(If(H0016 = 0, 0, H404105 / H0016), 4, MidpointRounding.AwayFromZero)
                    Dim H404106_16 As Decimal = cm.Round(If(H0016 = 0, 0, H404106 / H0016), 4, MidpointRounding.AwayFromZero)
                    Dim H404107_16 As Decimal = cm.Round(If(H0016 = 0, 0, H404107 / H0016), 4, MidpointRounding.AwayFromZero)
                    Dim H404108_16 As Decimal = cm.Round(If(H0016 = 0, 0, H404108 / H0016), 4, MidpointRounding.AwayFromZero)
                    Dim H404109_16 As Decimal = cm.Round(If(H0016 = 0, 0, H404109 / H0016), 4, MidpointRounding.AwayFromZero)
                    ' H4014_16 is what remains of 1 after slots 02–09, so using it for slot 01
                    ' makes the nine shares total exactly 1 whatever the rounding did. In the
                    ' example, 1 - 0.7 = 0.3.
                    Dim H4014_16 As Decimal = 1 - (H404102_16 + H404103_16 + H404104_16 + H404105_16 + H404106_16 + H404107_16 + H404108_16 + H404109_16)
                    '750億
                    Dim H4201 As Decimal = H404102_16
                    ' H4201 through H4208 hold the shares of slots 02–09 under names shifted by
                    ' one. In the fallback below, slot n takes the value named n-1, which is again
                    ' slot n's own share, so only slot 01 differs between the two branches.
                    Dim H4202 As Decimal = H404103_16
                    Dim H4203 As Decimal = H404104_16
                    '75億総報酬
                    Dim H4204 As Decimal = H404105_16
                    Dim H4205 As Decimal = H404106_16
                    Dim H4206 As Decimal = H404107_16
                    '1号被保険者
                    Dim H4207 As Decimal = H404108_16
                    '2号被保険者
                    Dim H4208 As Decimal = H404109_16
                    '約95億
                    Dim H4201_16 As Decimal = If(H0016 = 0, 0, If(H0011_H0014 <> 0 Or H0031_H0034 <> 0, H404101_16, H4014_16))
                    ' Each final share is 0 when H0016 is 0. Otherwise, if either HENY0914 amount
                    ' is non-zero, the plain share is used; if both are zero, slot 01 (the line
                    ' above) takes the remainder H4014_16 while slots 02–09 keep their own shares.
                    ' The example, with both amounts zero, keeps 0.3 and 0.7.
                    Dim H4202_16 As Decimal = If(H0016 = 0, 0, If(H0011_H0014 <> 0 Or H0031_H0034 <> 0, H404102_16, H4201))
                    Dim H4203_16 As Decimal = If(H0016 = 0, 0, If(H0011_H0014 <> 0 Or H0031_H0034 <> 0, H404103_16, H4202))
                    Dim H4204_16 As Decimal = If(H0016 = 0, 0, If(H0011_H0014 <> 0 Or H0031_H0034 <> 0, H404104_16, H4203))
                    Dim H4205_16 As Decimal = If(H0016 = 0, 0, If(H0011_H0014 <> 0 Or H0031_H0034 <> 0, H404105_16, H4204))
                    Dim H4206_16 As Decimal = If(H0016 = 0, 0, If(H0011_H0014 <> 0 Or H0031_H0034 <> 0, H404106_16, H4205))
                    Dim H4207_16 As Decimal = If(H0016 = 0, 0, If(H0011_H0014 <> 0 Or H0031_H0034 <> 0, H404107_16, H4206))
                    Dim H4208_16 As Decimal = If(H0016 = 0, 0, If(H0011_H0014 <> 0 Or H0031_H0034 <> 0, H404108_16, H4207))
                    Dim H4209_16 As Decimal = If(H0016 = 0, 0, If(H0011_H0014 <> 0 Or H0031_H0034 <> 0, H404109_16, H4208))

                    ' Each slot's amount is H0314 times its final share, handed to cm.Round with 0
                    ' digits. A zero share, as for empty slots or a zero H0016, falls back to the
                    ' slot's own H4041 amount unscaled. With H0314 = 999, slot 02 gets 999 * 0.7 =
                    ' 699.3 before rounding.
                    Dim H4301_950 As Decimal = cm.Round(If(H4201_16 = 0, H404101, H0314 * H4201_16), 0, MidpointRounding.AwayFromZero)
                    Dim H4302_950 As Decimal = cm.Round(If(H4202_16 = 0, H404102, H0314 * H4202_16), 0, MidpointRounding.AwayFromZero)
                    Dim H4303_950 As Decimal = cm.Round(If(H4203_16 = 0, H404103, H0314 * H4203_16), 0, MidpointRounding.AwayFromZero)
                    Dim H4304_950 As Decimal = cm.Round(If(H4204_16 = 0, H404104, H0314 * H4204_16), 0, MidpointRounding.AwayFromZero)
                    Dim H4305_950 As Decimal = cm.Round(If(H4205_16 = 0, H404105, H0314 * H4205_16), 0, MidpointRounding.AwayFromZero)
                    Dim H4306_950 As Decimal = cm.Round(If(H4206_16 = 0, H404106, H0314 * H4206_16), 0, MidpointRounding.AwayFromZero)
                    Dim H4307_950 As Decimal = cm.Round(If(H4207_16 = 0, H404107, H0314 * H4207_16), 0, MidpointRounding.AwayFromZero)
                    Dim H4308_950 As Decimal = cm.Round(If(H4208_16 = 0, H404108, H0314 * H4208_16), 0, MidpointRounding.AwayFromZero)
                    Dim H4309_950 As Decimal = cm.Round(If(H4209_16 = 0, H404109, H0314 * H4209_16), 0, MidpointRounding.AwayFromZero)
                    ' H4014_950 is H0314 less the amounts of slots 02–09, which lets slot 01
                    ' absorb the rounding leftovers. If slot 02 comes back as 699, slot 01 gets
                    ' 999 - 699 = 300.
                    Dim H4014_950 As Decimal = H0314 - (H4302_950 + H4303_950 + H4304_950 + H4305_950 + H4306_950 + H4307_950 + H4308_950 + H4309_950)

                    ' Slots 02–09 get the same value in both branches below; these copies only
                    ' mirror the share-level naming.
                    Dim H4211_950 As Decimal = H4302_950
                    Dim H4212_950 As Decimal = H4303_950
                    Dim H4213_950 As Decimal = H4304_950
                    Dim H4214_950 As Decimal = H4305_950
                    Dim H4215_950 As Decimal = H4306_950
                    Dim H4216_950 As Decimal = H4307_950
                    Dim H4217_950 As Decimal = H4308_950
                    Dim H4218_950 As Decimal = H4309_950
                    '按
                    Dim H4301 As Decimal = If(H0011_H0014 <> 0 Or H0031_H0034 <> 0, H4301_950, H4014_950)
                    ' Only slot 01 (the line above) differs. With either HENY0914 amount non-zero
                    ' it keeps its own rounded amount; otherwise it takes the remainder H4014_950,
                    ' which makes H43 equal H0314 exactly.
                    Dim H4302 As Decimal = If(H0011_H0014 <> 0 Or H0031_H0034 <> 0, H4302_950, H4211_950)
                    Dim H4303 As Decimal = If(H0011_H0014 <> 0 Or H0031_H0034 <> 0, H4303_950, H4212_950)
                    Dim H4304 As Decimal = If(H0011_H0014 <> 0 Or H0031_H0034 <> 0, H4304_950, H4213_950)
                    Dim H4305 As Decimal = If(H0011_H0014 <> 0 Or H0031_H0034 <> 0, H4305_950, H4214_950)
                    Dim H4306 As Decimal = If(H0011_H0014 <> 0 Or H0031_H0034 <> 0, H4306_950, H4215_950)
                    Dim H4307 As Decimal = If(H0011_H0014 <> 0 Or H0031_H0034 <> 0, H4307_950, H4216_950)
                    Dim H4308 As Decimal = If(H0011_H0014 <> 0 Or H0031_H0034 <> 0, H4308_950, H4217_950)
                    Dim H4309 As Decimal = If(H0011_H0014 <> 0 Or H0031_H0034 <> 0, H4309_950, H4218_950)
                    ' H43 totals the nine allotted amounts; it is stored in H4203 and subtracted
                    ' from H0314 when the buckets are settled.
                    Dim H43 As Decimal = H4301 + H4302 + H4303 + H4304 + H4305 + H4306 + H4307 + H4308 + H4309

                    ' Each allotted amount is multiplied by the matching H4046 factor and handed
                    ' to cm.Round with 0 digits. The nine results go to H404701–H404709, and their
                    ' total H44 feeds H4207 and H4217.
                    Dim H4401 As Decimal = cm.Round(H4301 * H404601, 0, MidpointRounding.AwayFromZero)
                    Dim H4402 As Decimal = cm.Round(H4302 * H404602, 0, MidpointRounding.AwayFromZero)
                    Dim H4403 As Decimal = cm.Round(H4303 * H404603, 0, MidpointRounding.AwayFromZero)
                    Dim H4404 As Decimal = cm.Round(H4304 * H404604, 0, MidpointRounding.AwayFromZero)
                    Dim H4405 As Decimal = cm.Round(H4305 * H404605, 0, MidpointRounding.AwayFromZero)
                    Dim H4406 As Decimal = cm.Round(H4306 * H404606, 0, MidpointRounding.AwayFromZero)
                    Dim H4407 As Decimal = cm.Round(H4307 * H404607, 0, MidpointRounding.AwayFromZero)
                    Dim H4408 As Decimal = cm.Round(H4308 * H404608, 0, MidpointRounding.AwayFromZero)
                    Dim H4409 As Decimal = cm.Round(H4309 * H404609, 0, MidpointRounding.AwayFromZero)
                    Dim H44 As Decimal = H4401 + H4402 + H4403 + H4404 + H4405 + H4406 + H4407 + H4408 + H4409

                    ' This is the share for the H4031 bucket. With H0011_H0014 non-zero, it is
                    ' H0031_H0034 over H0016 (0 when H0016 is 0). With both amounts zero it is 0.
                    ' With only H0031_H0034 non-zero, it is 1 less the nine slot shares, so this
                    ' bucket absorbs their rounding; for example, slot shares totalling 0.8 give
                    ' 0.2.
                    Dim H4501_16 As Decimal = cm.Round(If(H0011_H0014 <> 0, If(H0016 <> 0, H0031_H0034 / H0016, 0), If(H0031_H0034 = 0, 0, 1 - (H4201_16 + H4202_16 + H4203_16 + H4204_16 + H4205_16 + H4206_16 + H4207_16 + H4208_16 + H4209_16))), 4, MidpointRounding.AwayFromZero)
                    ' This is the amount for the H4031 bucket, following the same three cases. It
                    ' is either H0314 times its share (or H0031_H0034 itself when the share is 0),
                    ' or zero, or H0314 - H43 so that this bucket closes the gap to H0314. For
                    ' example, H0314 = 1000 and H43 = 800 give 200.
                    Dim H4501_950 As Decimal = cm.Round(If(H0011_H0014 <> 0, If(H4501_16 = 0, H0031_H0034, H0314 * H4501_16), If(H0031_H0034 = 0, 0, H0314 - H43)), 0, MidpointRounding.AwayFromZero)
                    ' The amount for the H4021 bucket is the remainder H0314 - H4501_950 - H43, so
                    ' the slots and both buckets add up to H0314 exactly. With H0011_H0014 zero it
                    ' is 0, because the remainder has already gone to the H4031 bucket or to slot
                    ' 01.
                    Dim H4502_950_3 As Decimal = If(H0011_H0014 = 0, 0, H0314 - H4501_950 - H43)

                    ' The key columns NENDO, TCD, HCD, DIV and CHKKEY are set to the values just
                    ' read, which leaves them unchanged; the WHERE on PKSEQ selects the row.
                    sql = "UPDATE HENY08002 SET "
                    sql += " NENDO =  '" & tb1("tb1_NENDO") & "'"
                    sql += ",TCD =  " & tb1("tb1_TCD") & ""
                    sql += ",HCD =  " & tb1("tb1_HCD") & ""
                    sql += ",DIV =  " & tb1("tb1_DIV") & ""
                    sql += ",CHKKEY =  '" & tb1("tb1_CHKKEY") & "'"

                    sql += ",H4021 =  " & H0011_H0014
                    ' The H4021 bucket share is what remains of 1 after the H4031 share and the
                    ' nine slot shares, so with H0011_H0014 non-zero all eleven shares total 1;
                    ' otherwise it is 0. Example: an H4031 share of 0.25 and slot shares totalling
                    ' 0.5 give 0.25.
                    sql += ",H4022 =  " & If(H0011_H0014 = 0, 0, 1 - H4501_16 - (H4201_16 + H4202_16 + H4203_16 + H4204_16 + H4205_16 + H4206_16 + H4207_16 + H4208_16 + H4209_16))
                    sql += ",H4023 =  " & H4502_950_3
                    sql += ",H4031 =  " & H0031_H0034
                    sql += ",H4032 =  " & H4501_16
                    sql += ",H4033 =  " & H4501_950

                    ' The H4041 group goes back unchanged; H4042 receives the final shares and
                    ' H4043 the allotted amounts.
                    sql += ",H404101 =  " & H404101
                    sql += ",H404102 =  " & H404102
                    sql += ",H404103 =  " & H404103
                    sql += ",H404104 =  " & H404104
                    sql += ",H404105 =  " & H404105
                    sql += ",H404106 =  " & H404106
                    sql += ",H404107 =  " & H404107
                    sql += ",H404108 =  " & H404108
                    sql += ",H404109 =  " & H404109

                    sql += ",H404201 =  " & H4201_16
                    sql += ",H404202 =  " & H4202_16
                    sql += ",H404203 =  " & H4203_16
                    sql += ",H404204 =  " & H4204_16
                    sql += ",H404205 =  " & H4205_16
                    sql += ",H404206 =  " & H4206_16
                    sql += ",H404207 =  " & H4207_16
                    sql += ",H404208 =  " & H4208_16
                    sql += ",H404209 =  " & H4209_16

                    sql += ",H404301 =  " & H4301
                    sql += ",H404302 =  " & H4302
                    sql += ",H404303 =  " & H4303
                    sql += ",H404304 =  " & H4304
                    sql += ",H404305 =  " & H4305
                    sql += ",H404306 =  " & H4306
                    sql += ",H404307 =  " & H4307
                    sql += ",H404308 =  " & H4308
                    sql += ",H404309 =  " & H4309

                    ' H4044, H4046, H4048 and H4049 are rewritten with the values read, so of the
                    ' slot groups only H4042, H4043 and H4047 change.
                    sql += ",H404401 =  " & H404401
                    sql += ",H404402 =  " & H404402
                    sql += ",H404403 =  " & H404403
                    sql += ",H404404 =  " & H404404
                    sql += ",H404405 =  " & H404405
                    sql += ",H404406 =  " & H404406
                    sql += ",H404407 =  " & H404407
                    sql += ",H404408 =  " & H404408
                    sql += ",H404409 =  " & H404409

                    sql += ",H404601 =  " & H404601
                    sql += ",H404602 =  " & H404602
                    sql += ",H404603 =  " & H404603
                    sql += ",H404604 =  " & H404604
                    sql += ",H404605 =  " & H404605
                    sql += ",H404606 =  " & H404606
                    sql += ",H404607 =  " & H404607
                    sql += ",H404608 =  " & H404608
                    sql += ",H404609 =  " & H404609

                    ' H4047 receives the factor products computed from H4043 and H4046.
                    sql += ",H404701 =  " & H4401
                    sql += ",H404702 =  " & H4402
                    sql += ",H404703 =  " & H4403
                    sql += ",H404704 =  " & H4404
                    sql += ",H404705 =  " & H4405
                    sql += ",H404706 =  " & H4406
                    sql += ",H404707 =  " & H4407
                    sql += ",H404708 =  " & H4408
                    sql += ",H404709 =  " & H4409

                    sql += ",H404801 =  " & H404801
                    sql += ",H404802 =  " & H404802
                    sql += ",H404803 =  " & H404803
                    sql += ",H404804 =  " & H404804
                    sql += ",H404805 =  " & H404805
                    sql += ",H404806 =  " & H404806
                    sql += ",H404807 =  " & H404807
                    sql += ",H404808 =  " & H404808
                    sql += ",H404809 =  " & H404809

                    sql += ",H404901 =  " & H404901
                    sql += ",H404902 =  " & H404902
                    sql += ",H404903 =  " & H404903
                    sql += ",H404904 =  " & H404904
                    sql += ",H404905 =  " & H404905
                    sql += ",H404906 =  " & H404906
                    sql += ",H404907 =  " & H404907
                    sql += ",H404908 =  " & H404908
                    sql += ",H404909 =  " & H404909

                    ' These are the group totals. H4201 is H0015, H4203 is the allotted total H43
                    ' and H4207 is the product total H44; H4204, H4208 and H4209 are summed
                    ' straight from the values read.
                    sql += ",H4201 =  " & H0015
                    sql += ",H4203 =  " & H43
                    sql += ",H4204 =  " & (H404401 + H404402 + H404403 + H404404 + H404405 + H404406 + H404407 + H404408 + H404409)
                    sql += ",H4207 =  " & H44
                    sql += ",H4208 =  " & (H404801 + H404802 + H404803 + H404804 + H404805 + H404806 + H404807 + H404808 + H404809)
                    sql += ",H4209 =  " & (H404901 + H404902 + H404903 + H404904 + H404905 + H404906 + H404907 + H404908 + H404909)

                    ' H4211 stores the denominator H0016 and H4213 the spread amount H0314, while
                    ' H4214, H4218 and H4219 are copied from the row as read.
                    sql += ",H4211 =  " & H0016
                    sql += ",H4213 =  " & H0314
                    sql += ",H4214 =  " & tb1("tb1_H4214")
                    ' H4217 adds both bucket amounts to the product total H44.
                    sql += ",H4217 =  " & (H4502_950_3 + H4501_950 + H44)
                    sql += ",H4218 =  " & tb1("tb1_H4218")
                    sql += ",H4219 =  " & tb1("tb1_H4219")

                    ' The statement ends in a semicolon and is sent through db.ExecuteSql, with
                    ' one call per row inside the read loop.
                    sql += " where PKSEQ = " & tb1("tb1_PKSEQ") & ";"
                    db.ExecuteSql(sql)

                End While

            End If
            ' Reached after the loop finishes or when there are no rows; Exit Try still runs the
            ' Finally before the Return.
            rtn = True
            Exit Try
        Catch ex As Exception
            ' Any failure, including CDec on a NULL column, is rethrown with the function name
            ' prefixed and the original kept as the inner exception.
            Throw New Exception("H07更43 " + ex.Message, ex)
        Finally
            ' Disposes the reader on both success and failure; it is Nothing only when the query
            ' call failed before assignment.
            If tb1 IsNot Nothing Then tb1.Dispose()
        End Try

        Return rtn

    End Function

End Class
