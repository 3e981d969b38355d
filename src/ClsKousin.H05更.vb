Imports SELNETIX.ClsCommon
Imports System.Data.Odbc
Imports EX = System.Data.Entity
Imports System.Web
Partial Public Class ClsKousin

    ''' <summary>
    ''' Recomputes, for each selected HENY06 row, seventeen item amounts from two stored inputs,
    ''' plus their total, and then writes the whole row back. gikbn1 chooses between one insurer and
    ''' all flagged insurers. Callers get True or an exception; the False held in retValue is never
    ''' returned.
    ''' </summary>
    Public Function H05更(ByVal gikbn1 As Integer) As Boolean

        ' Reader over the selected rows. It stays open for the whole loop, while each row's UPDATE
        ' runs, and is disposed in Finally. If the select itself fails, it is still Nothing there.
        Dim rsCnt As OdbcDataReader = Nothing
        ' Becomes True only once the loop has finished, whether or not any row was written.
        Dim retValue As Boolean = False
        Dim strSQL As String = "select "
        ' The key columns are read so that PKSEQ can target the row and NENDO, TCD, HCD, DIV and
        ' CHKKEY can be written back. TUKI is selected but not used below.
        strSQL = strSQL & " tb1.PKSEQ as tb1_PKSEQ"
        strSQL = strSQL & ",tb1.NENDO as tb1_NENDO"
        strSQL = strSQL & ",tb1.TUKI as tb1_TUKI"
        strSQL = strSQL & ",tb1.TCD as tb1_TCD"
        strSQL = strSQL & ",tb1.HCD as tb1_HCD"
        strSQL = strSQL & ",tb1.DIV as tb1_DIV"
        strSQL = strSQL & ",tb1.CHKKEY as tb1_CHKKEY"
        ' Groups H0011 through H0018 each have seventeen numbered columns, 01 to 17, one per item.
        ' The item number stays the same across groups, so column 05 of each group belongs to item
        ' 5.
        strSQL = strSQL & ",tb1.H001101 as tb1_H001101"
        strSQL = strSQL & ",tb1.H001102 as tb1_H001102"
        strSQL = strSQL & ",tb1.H001103 as tb1_H001103"
        strSQL = strSQL & ",tb1.H001104 as tb1_H001104"
        strSQL = strSQL & ",tb1.H001105 as tb1_H001105"
        strSQL = strSQL & ",tb1.H001106 as tb1_H001106"
        strSQL = strSQL & ",tb1.H001107 as tb1_H001107"
        strSQL = strSQL & ",tb1.H001108 as tb1_H001108"
        strSQL = strSQL & ",tb1.H001109 as tb1_H001109"
        strSQL = strSQL & ",tb1.H001110 as tb1_H001110"
        strSQL = strSQL & ",tb1.H001111 as tb1_H001111"
        strSQL = strSQL & ",tb1.H001112 as tb1_H001112"
        strSQL = strSQL & ",tb1.H001113 as tb1_H001113"
        strSQL = strSQL & ",tb1.H001114 as tb1_H001114"
        strSQL = strSQL & ",tb1.H001115 as tb1_H001115"
        strSQL = strSQL & ",tb1.H001116 as tb1_H001116"
        strSQL = strSQL & ",tb1.H001117 as tb1_H001117"
        ' Groups H0012 to H0014 and H0016 take part in no calculation. They are only passed
        ' through to the UPDATE.
        strSQL = strSQL & ",tb1.H001201 as tb1_H001201"
        strSQL = strSQL & ",tb1.H001202 as tb1_H001202"
        strSQL = strSQL & ",tb1.H001203 as tb1_H001203"
        strSQL = strSQL & ",tb1.H001204 as tb1_H001204"
        strSQL = strSQL & ",tb1.H001205 as tb1_H001205"
        strSQL = strSQL & ",tb1.H001206 as tb1_H001206"
        strSQL = strSQL & ",tb1.H001207 as tb1_H001207"
        strSQL = strSQL & ",tb1.H001208 as tb1_H001208"
        strSQL = strSQL & ",tb1.H001209 as tb1_H001209"
        strSQL = strSQL & ",tb1.H001210 as tb1_H001210"
        strSQL = strSQL & ",tb1.H001211 as tb1_H001211"
        strSQL = strSQL & ",tb1.H001212 as tb1_H001212"
        strSQL = strSQL & ",tb1.H001213 as tb1_H001213"
        strSQL = strSQL & ",tb1.H001214 as tb1_H001214"
        strSQL = strSQL & ",tb1.H001215 as tb1_H001215"
        strSQL = strSQL & ",tb1.H001216 as tb1_H001216"
        strSQL = strSQL & ",tb1.H001217 as tb1_H001217"
        strSQL = strSQL & ",tb1.H001301 as tb1_H001301"
        strSQL = strSQL & ",tb1.H001302 as tb1_H001302"
        strSQL = strSQL & ",tb1.H001303 as tb1_H001303"
        strSQL = strSQL & ",tb1.H001304 as tb1_H001304"
        strSQL = strSQL & ",tb1.H001305 as tb1_H001305"
        strSQL = strSQL & ",tb1.H001306 as tb1_H001306"
        strSQL = strSQL & ",tb1.H001307 as tb1_H001307"
        strSQL = strSQL & ",tb1.H001308 as tb1_H001308"
        strSQL = strSQL & ",tb1.H001309 as tb1_H001309"
        strSQL = strSQL & ",tb1.H001310 as tb1_H001310"
        strSQL = strSQL & ",tb1.H001311 as tb1_H001311"
        strSQL = strSQL & ",tb1.H001312 as tb1_H001312"
        strSQL = strSQL & ",tb1.H001313 as tb1_H001313"
        strSQL = strSQL & ",tb1.H001314 as tb1_H001314"
        strSQL = strSQL & ",tb1.H001315 as tb1_H001315"
        strSQL = strSQL & ",tb1.H001316 as tb1_H001316"
        strSQL = strSQL & ",tb1.H001317 as tb1_H001317"
        strSQL = strSQL & ",tb1.H001401 as tb1_H001401"
        strSQL = strSQL & ",tb1.H001402 as tb1_H001402"
        strSQL = strSQL & ",tb1.H001403 as tb1_H001403"
        strSQL = strSQL & ",tb1.H001404 as tb1_H001404"
        strSQL = strSQL & ",tb1.H001405 as tb1_H001405"
        strSQL = strSQL & ",tb1.H001406 as tb1_H001406"
        strSQL = strSQL & ",tb1.H001407 as tb1_H001407"
        strSQL = strSQL & ",tb1.H001408 as tb1_H001408"
        strSQL = strSQL & ",tb1.H001409 as tb1_H001409"
        strSQL = strSQL & ",tb1.H001410 as tb1_H001410"
        strSQL = strSQL & ",tb1.H001411 as tb1_H001411"
        strSQL = strSQL & ",tb1.H001412 as tb1_H001412"
        strSQL = strSQL & ",tb1.H001413 as tb1_H001413"
        strSQL = strSQL & ",tb1.H001414 as tb1_H001414"
        strSQL = strSQL & ",tb1.H001415 as tb1_H001415"
        strSQL = strSQL & ",tb1.H001416 as tb1_H001416"
        strSQL = strSQL & ",tb1.H001417 as tb1_H001417"
        ' Group H0015 is the first factor of each item's product. It is also written back
        ' unchanged.
        strSQL = strSQL & ",tb1.H001501 as tb1_H001501"
        strSQL = strSQL & ",tb1.H001502 as tb1_H001502"
        strSQL = strSQL & ",tb1.H001503 as tb1_H001503"
        strSQL = strSQL & ",tb1.H001504 as tb1_H001504"
        strSQL = strSQL & ",tb1.H001505 as tb1_H001505"
        strSQL = strSQL & ",tb1.H001506 as tb1_H001506"
        strSQL = strSQL & ",tb1.H001507 as tb1_H001507"
        strSQL = strSQL & ",tb1.H001508 as tb1_H001508"
        strSQL = strSQL & ",tb1.H001509 as tb1_H001509"
        strSQL = strSQL & ",tb1.H001510 as tb1_H001510"
        strSQL = strSQL & ",tb1.H001511 as tb1_H001511"
        strSQL = strSQL & ",tb1.H001512 as tb1_H001512"
        strSQL = strSQL & ",tb1.H001513 as tb1_H001513"
        strSQL = strSQL & ",tb1.H001514 as tb1_H001514"
        strSQL = strSQL & ",tb1.H001515 as tb1_H001515"
        strSQL = strSQL & ",tb1.H001516 as tb1_H001516"
        strSQL = strSQL & ",tb1.H001517 as tb1_H001517"
        strSQL = strSQL & ",tb1.H001601 as tb1_H001601"
        strSQL = strSQL & ",tb1.H001602 as tb1_H001602"
        strSQL = strSQL & ",tb1.H001603 as tb1_H001603"
        strSQL = strSQL & ",tb1.H001604 as tb1_H001604"
        strSQL = strSQL & ",tb1.H001605 as tb1_H001605"
        strSQL = strSQL & ",tb1.H001606 as tb1_H001606"
        strSQL = strSQL & ",tb1.H001607 as tb1_H001607"
        strSQL = strSQL & ",tb1.H001608 as tb1_H001608"
        strSQL = strSQL & ",tb1.H001609 as tb1_H001609"
        strSQL = strSQL & ",tb1.H001610 as tb1_H001610"
        strSQL = strSQL & ",tb1.H001611 as tb1_H001611"
        strSQL = strSQL & ",tb1.H001612 as tb1_H001612"
        strSQL = strSQL & ",tb1.H001613 as tb1_H001613"
        strSQL = strSQL & ",tb1.H001614 as tb1_H001614"
        strSQL = strSQL & ",tb1.H001615 as tb1_H001615"
        strSQL = strSQL & ",tb1.H001616 as tb1_H001616"
        strSQL = strSQL & ",tb1.H001617 as tb1_H001617"
        ' Group H0017 is the second factor. It is rounded to one place before use, and the rounded
        ' value is what gets stored.
        strSQL = strSQL & ",tb1.H001701 as tb1_H001701"
        strSQL = strSQL & ",tb1.H001702 as tb1_H001702"
        strSQL = strSQL & ",tb1.H001703 as tb1_H001703"
        strSQL = strSQL & ",tb1.H001704 as tb1_H001704"
        strSQL = strSQL & ",tb1.H001705 as tb1_H001705"
        strSQL = strSQL & ",tb1.H001706 as tb1_H001706"
        strSQL = strSQL & ",tb1.H001707 as tb1_H001707"
        strSQL = strSQL & ",tb1.H001708 as tb1_H001708"
        strSQL = strSQL & ",tb1.H001709 as tb1_H001709"
        strSQL = strSQL & ",tb1.H001710 as tb1_H001710"
        strSQL = strSQL & ",tb1.H001711 as tb1_H001711"
        strSQL = strSQL & ",tb1.H001712 as tb1_H001712"
        strSQL = strSQL & ",tb1.H001713 as tb1_H001713"
        strSQL = strSQL & ",tb1.H001714 as tb1_H001714"
        strSQL = strSQL & ",tb1.H001715 as tb1_H001715"
        strSQL = strSQL & ",tb1.H001716 as tb1_H001716"
        strSQL = strSQL & ",tb1.H001717 as tb1_H001717"
        ' The stored H0018 values are selected but never read in the loop. Each one is replaced by
        ' the newly computed product.
        strSQL = strSQL & ",tb1.H001801 as tb1_H001801"
        strSQL = strSQL & ",tb1.H001802 as tb1_H001802"
        strSQL = strSQL & ",tb1.H001803 as tb1_H001803"
        strSQL = strSQL & ",tb1.H001804 as tb1_H001804"
        strSQL = strSQL & ",tb1.H001805 as tb1_H001805"
        strSQL = strSQL & ",tb1.H001806 as tb1_H001806"
        strSQL = strSQL & ",tb1.H001807 as tb1_H001807"
        strSQL = strSQL & ",tb1.H001808 as tb1_H001808"
        strSQL = strSQL & ",tb1.H001809 as tb1_H001809"
        strSQL = strSQL & ",tb1.H001810 as tb1_H001810"
        strSQL = strSQL & ",tb1.H001811 as tb1_H001811"
        strSQL = strSQL & ",tb1.H001812 as tb1_H001812"
        strSQL = strSQL & ",tb1.H001813 as tb1_H001813"
        strSQL = strSQL & ",tb1.H001814 as tb1_H001814"
        strSQL = strSQL & ",tb1.H001815 as tb1_H001815"
        strSQL = strSQL & ",tb1.H001816 as tb1_H001816"
        strSQL = strSQL & ",tb1.H001817 as tb1_H001817"
        ' The stored H0188 is likewise replaced, by the total of the new H0018 amounts.
        strSQL = strSQL & ",tb1.H0188 as tb1_H0188"

        strSQL = strSQL & " from HENY06 as tb1"
        ' NENDO is compared as a quoted string, with gﾈﾝﾄﾞ inserted as it stands.
        strSQL = strSQL & "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' " '年度
        ' The prefecture code is inserted unquoted, as a number.
        strSQL = strSQL & " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & " " '都道府県
        ' gikbn1 is inserted as a literal into both branches. With 0, only the row of insurer
        ' gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ is taken. With 1, every insurer in the prefecture whose 保険者マスタ entry has
        ' SEL = 1 is taken. With any other value, such as 2, both branches are false and nothing
        ' is selected. An insurer without a master entry makes the subquery null, so it is never
        ' picked in mode 1.
        strSQL = strSQL & " and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & " " & " and   " & gikbn1.ToString() & " = 0) or ( (select SEL from 保険者マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD)  = 1  and   " & gikbn1.ToString() & "= 1))"

        ' This range test sits outside the OR, so it limits both modes. For example, gikbn1 = 0
        ' with gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 900 finds no row.
        strSQL = strSQL & " " & " and  tb1.HCD between 300 and 887 "
        Try
            ' An error while running the select goes straight to the Catch, with rsCnt still
            ' Nothing.
            rsCnt = db.ExecuteSql2(strSQL)
            ' An empty selection skips the loop, writes nothing and still returns True.
            If rsCnt.HasRows() Then
                ' Each pass handles one row: it reads the inputs, computes seventeen amounts and
                ' their total, then issues a single UPDATE for that row.
                Do While rsCnt.Read

                    ' Each value is converted implicitly from the reader's Object to Decimal,
                    ' which relies on Option Strict being off. A null column value makes the
                    ' conversion throw and stops the run at this row.
                    Dim k1501 As Decimal = rsCnt("tb1_H001501")
                    Dim k1502 As Decimal = rsCnt("tb1_H001502")
                    Dim k1503 As Decimal = rsCnt("tb1_H001503")
                    Dim k1504 As Decimal = rsCnt("tb1_H001504")
                    Dim k1505 As Decimal = rsCnt("tb1_H001505")
                    Dim k1506 As Decimal = rsCnt("tb1_H001506")
                    Dim k1507 As Decimal = rsCnt("tb1_H001507")
                    Dim k1508 As Decimal = rsCnt("tb1_H001508")
                    Dim k1509 As Decimal = rsCnt("tb1_H001509")
                    Dim k1510 As Decimal = rsCnt("tb1_H001510")
                    Dim k1511 As Decimal = rsCnt("tb1_H001511")
                    Dim k1512 As Decimal = rsCnt("tb1_H001512")
                    Dim k1513 As Decimal = rsCnt("tb1_H001513")
                    Dim k1514 As Decimal = rsCnt("tb1_H001514")
                    Dim k1515 As Decimal = rsCnt("tb1_H001515")
                    Dim k1516 As Decimal = rsCnt("tb1_H001516")
                    Dim k1517 As Decimal = rsCnt("tb1_H001517")

                    ' The value is rounded to one decimal place by Round first, so the product
                    ' below and the stored H0017 value use the same rounded figure.
                    Dim k1701 As Decimal = Round(rsCnt("tb1_H001701"), 1)
                    Dim k1702 As Decimal = Round(rsCnt("tb1_H001702"), 1)
                    Dim k1703 As Decimal = Round(rsCnt("tb1_H001703"), 1)
                    Dim k1704 As Decimal = Round(rsCnt("tb1_H001704"), 1)
                    Dim k1705 As Decimal = Round(rsCnt("tb1_H001705"), 1)
                    Dim k1706 As Decimal = Round(rsCnt("tb1_H001706"), 1)
                    Dim k1707 As Decimal = Round(rsCnt("tb1_H001707"), 1)
                    Dim k1708 As Decimal = Round(rsCnt("tb1_H001708"), 1)
                    Dim k1709 As Decimal = Round(rsCnt("tb1_H001709"), 1)
                    Dim k1710 As Decimal = Round(rsCnt("tb1_H001710"), 1)
                    Dim k1711 As Decimal = Round(rsCnt("tb1_H001711"), 1)
                    Dim k1712 As Decimal = Round(rsCnt("tb1_H001712"), 1)
                    Dim k1713 As Decimal = Round(rsCnt("tb1_H001713"), 1)
                    Dim k1714 As Decimal = Round(rsCnt("tb1_H001714"), 1)
                    Dim k1715 As Decimal = Round(rsCnt("tb1_H001715"), 1)
                    Dim k1716 As Decimal = Round(rsCnt("tb1_H001716"), 1)
                    Dim k1717 As Decimal = Round(rsCnt("tb1_H001717"), 1)

                    ' Each item amount is the H0015 value times the rounded H0017 value, divided
                    ' by 12 and rounded to two places. For example, 4 and 1.5 give 4 × 1.5 / 12 =
                    ' 0.5. A zero in either factor gives 0. Decimal arithmetic throws on overflow
                    ' rather than wrapping, and that exception reaches the Catch.
                    Dim k1801 As Decimal = Round(k1501 * k1701 / 12, 2)
                    Dim k1802 As Decimal = Round(k1502 * k1702 / 12, 2)
                    Dim k1803 As Decimal = Round(k1503 * k1703 / 12, 2)
                    Dim k1804 As Decimal = Round(k1504 * k1704 / 12, 2)
                    Dim k1805 As Decimal = Round(k1505 * k1705 / 12, 2)
                    Dim k1806 As Decimal = Round(k1506 * k1706 / 12, 2)
                    Dim k1807 As Decimal = Round(k1507 * k1707 / 12, 2)
                    Dim k1808 As Decimal = Round(k1508 * k1708 / 12, 2)
                    Dim k1809 As Decimal = Round(k1509 * k1709 / 12, 2)
                    Dim k1810 As Decimal = Round(k1510 * k1710 / 12, 2)
                    Dim k1811 As Decimal = Round(k1511 * k1711 / 12, 2)
                    Dim k1812 As Decimal = Round(k1512 * k1712 / 12, 2)
                    Dim k1813 As Decimal = Round(k1513 * k1713 / 12, 2)
                    Dim k1814 As Decimal = Round(k1514 * k1714 / 12, 2)
                    Dim k1815 As Decimal = Round(k1515 * k1715 / 12, 2)
                    Dim k1816 As Decimal = Round(k1516 * k1716 / 12, 2)
                    Dim k1817 As Decimal = Round(k1517 * k1717 / 12, 2)

                    ' The UPDATE sets every selected column except PKSEQ and TUKI. Columns that
                    ' are not calculated receive the values just read from this same row.
                    strSQL = "UPDATE HENY06 SET "
                    ' NENDO and CHKKEY are written inside quotes as strings. TCD, HCD and DIV are
                    ' inserted unquoted.
                    strSQL += " NENDO =  '" & rsCnt("tb1_NENDO") & "'"
                    strSQL += ",TCD =  " & rsCnt("tb1_TCD")
                    strSQL += ",HCD =  " & rsCnt("tb1_HCD")
                    strSQL += ",DIV =  " & rsCnt("tb1_DIV")
                    strSQL += ",CHKKEY =  '" & rsCnt("tb1_CHKKEY") & "'"
                    ' Values are appended by string concatenation of the reader's objects, so each
                    ' one lands in the statement in its ToString form. Group H0011 is inserted
                    ' unquoted.
                    strSQL += ",H001101 =  " & rsCnt("tb1_H001101")
                    strSQL += ",H001102 =  " & rsCnt("tb1_H001102")
                    strSQL += ",H001103 =  " & rsCnt("tb1_H001103")
                    strSQL += ",H001104 =  " & rsCnt("tb1_H001104")
                    strSQL += ",H001105 =  " & rsCnt("tb1_H001105")
                    strSQL += ",H001106 =  " & rsCnt("tb1_H001106")
                    strSQL += ",H001107 =  " & rsCnt("tb1_H001107")
                    strSQL += ",H001108 =  " & rsCnt("tb1_H001108")
                    strSQL += ",H001109 =  " & rsCnt("tb1_H001109")
                    strSQL += ",H001110 =  " & rsCnt("tb1_H001110")
                    strSQL += ",H001111 =  " & rsCnt("tb1_H001111")
                    strSQL += ",H001112 =  " & rsCnt("tb1_H001112")
                    strSQL += ",H001113 =  " & rsCnt("tb1_H001113")
                    strSQL += ",H001114 =  " & rsCnt("tb1_H001114")
                    strSQL += ",H001115 =  " & rsCnt("tb1_H001115")
                    strSQL += ",H001116 =  " & rsCnt("tb1_H001116")
                    strSQL += ",H001117 =  " & rsCnt("tb1_H001117")
                    ' Groups H0012, H0013, H0014 and H0016 are wrapped in single quotes, so they
                    ' are sent as text literals whatever their column type.
                    strSQL += ",H001201 =  '" & rsCnt("tb1_H001201") & "'"
                    strSQL += ",H001202 =  '" & rsCnt("tb1_H001202") & "'"
                    strSQL += ",H001203 =  '" & rsCnt("tb1_H001203") & "'"
                    strSQL += ",H001204 =  '" & rsCnt("tb1_H001204") & "'"
                    strSQL += ",H001205 =  '" & rsCnt("tb1_H001205") & "'"
                    strSQL += ",H001206 =  '" & rsCnt("tb1_H001206") & "'"
                    strSQL += ",H001207 =  '" & rsCnt("tb1_H001207") & "'"
                    strSQL += ",H001208 =  '" & rsCnt("tb1_H001208") & "'"
                    strSQL += ",H001209 =  '" & rsCnt("tb1_H001209") & "'"
                    strSQL += ",H001210 =  '" & rsCnt("tb1_H001210") & "'"
                    strSQL += ",H001211 =  '" & rsCnt("tb1_H001211") & "'"
                    strSQL += ",H001212 =  '" & rsCnt("tb1_H001212") & "'"
                    strSQL += ",H001213 =  '" & rsCnt("tb1_H001213") & "'"
                    strSQL += ",H001214 =  '" & rsCnt("tb1_H001214") & "'"
                    strSQL += ",H001215 =  '" & rsCnt("tb1_H001215") & "'"
                    strSQL += ",H001216 =  '" & rsCnt("tb1_H001216") & "'"
                    strSQL += ",H001217 =  '" & rsCnt("tb1_H001217") & "'"
                    strSQL += ",H001301 =  '" & rsCnt("tb1_H001301") & "'"
                    strSQL += ",H001302 =  '" & rsCnt("tb1_H001302") & "'"
                    strSQL += ",H001303 =  '" & rsCnt("tb1_H001303") & "'"
                    strSQL += ",H001304 =  '" & rsCnt("tb1_H001304") & "'"
                    strSQL += ",H001305 =  '" & rsCnt("tb1_H001305") & "'"
                    strSQL += ",H001306 =  '" & rsCnt("tb1_H001306") & "'"
                    strSQL += ",H001307 =  '" & rsCnt("tb1_H001307") & "'"
                    strSQL += ",H001308 =  '" & rsCnt("tb1_H001308") & "'"
                    strSQL += ",H001309 =  '" & rsCnt("tb1_H001309") & "'"
                    strSQL += ",H001310 =  '" & rsCnt("tb1_H001310") & "'"
                    strSQL += ",H001311 =  '" & rsCnt("tb1_H001311") & "'"
                    strSQL += ",H001312 =  '" & rsCnt("tb1_H001312") & "'"
                    strSQL += ",H001313 =  '" & rsCnt("tb1_H001313") & "'"
                    strSQL += ",H001314 =  '" & rsCnt("tb1_H001314") & "'"
                    strSQL += ",H001315 =  '" & rsCnt("tb1_H001315") & "'"
                    strSQL += ",H001316 =  '" & rsCnt("tb1_H001316") & "'"
                    strSQL += ",H001317 =  '" & rsCnt("tb1_H001317") & "'"
                    strSQL += ",H001401 =  '" & rsCnt("tb1_H001401") & "'"
                    strSQL += ",H001402 =  '" & rsCnt("tb1_H001402") & "'"
                    strSQL += ",H001403 =  '" & rsCnt("tb1_H001403") & "'"
                    strSQL += ",H001404 =  '" & rsCnt("tb1_H001404") & "'"
                    strSQL += ",H001405 =  '" & rsCnt("tb1_H001405") & "'"
                    strSQL += ",H001406 =  '" & rsCnt("tb1_H001406") & "'"
                    strSQL += ",H001407 =  '" & rsCnt("tb1_H001407") & "'"
                    strSQL += ",H001408 =  '" & rsCnt("tb1_H001408") & "'"
                    strSQL += ",H001409 =  '" & rsCnt("tb1_H001409") & "'"
                    strSQL += ",H001410 =  '" & rsCnt("tb1_H001410") & "'"
                    strSQL += ",H001411 =  '" & rsCnt("tb1_H001411") & "'"
                    strSQL += ",H001412 =  '" & rsCnt("tb1_H001412") & "'"
                    strSQL += ",H001413 =  '" & rsCnt("tb1_H001413") & "'"
                    strSQL += ",H001414 =  '" & rsCnt("tb1_H001414") & "'"
                    strSQL += ",H001415 =  '" & rsCnt("tb1_H001415") & "'"
                    strSQL += ",H001416 =  '" & rsCnt("tb1_H001416") & "'"
                    strSQL += ",H001417 =  '" & rsCnt("tb1_H001417") & "'"

                    ' H0015 is written from the converted Decimal values, not straight from the
                    ' reader. A null here would already have thrown during the conversion.
                    strSQL += ",H001501 =  " & k1501
                    strSQL += ",H001502 =  " & k1502
                    strSQL += ",H001503 =  " & k1503
                    strSQL += ",H001504 =  " & k1504
                    strSQL += ",H001505 =  " & k1505
                    strSQL += ",H001506 =  " & k1506
                    strSQL += ",H001507 =  " & k1507
                    strSQL += ",H001508 =  " & k1508
                    strSQL += ",H001509 =  " & k1509
                    strSQL += ",H001510 =  " & k1510
                    strSQL += ",H001511 =  " & k1511
                    strSQL += ",H001512 =  " & k1512
                    strSQL += ",H001513 =  " & k1513
                    strSQL += ",H001514 =  " & k1514
                    strSQL += ",H001515 =  " & k1515
                    strSQL += ",H001516 =  " & k1516
                    strSQL += ",H001517 =  " & k1517

                    ' H0016 passes through as quoted text, like groups H0012 to H0014.
                    strSQL += ",H001601 =  '" & rsCnt("tb1_H001601") & "'"
                    strSQL += ",H001602 =  '" & rsCnt("tb1_H001602") & "'"
                    strSQL += ",H001603 =  '" & rsCnt("tb1_H001603") & "'"
                    strSQL += ",H001604 =  '" & rsCnt("tb1_H001604") & "'"
                    strSQL += ",H001605 =  '" & rsCnt("tb1_H001605") & "'"
                    strSQL += ",H001606 =  '" & rsCnt("tb1_H001606") & "'"
                    strSQL += ",H001607 =  '" & rsCnt("tb1_H001607") & "'"
                    strSQL += ",H001608 =  '" & rsCnt("tb1_H001608") & "'"
                    strSQL += ",H001609 =  '" & rsCnt("tb1_H001609") & "'"
                    strSQL += ",H001610 =  '" & rsCnt("tb1_H001610") & "'"
                    strSQL += ",H001611 =  '" & rsCnt("tb1_H001611") & "'"
                    strSQL += ",H001612 =  '" & rsCnt("tb1_H001612") & "'"
                    strSQL += ",H001613 =  '" & rsCnt("tb1_H001613") & "'"
                    strSQL += ",H001614 =  '" & rsCnt("tb1_H001614") & "'"
                    strSQL += ",H001615 =  '" & rsCnt("tb1_H001615") & "'"
                    strSQL += ",H001616 =  '" & rsCnt("tb1_H001616") & "'"
                    strSQL += ",H001617 =  '" & rsCnt("tb1_H001617") & "'"

                    ' Written from the one-place values computed above, which are the same figures
                    ' the products used.
                    strSQL += ",H001701 =  " & Round(k1701, 1)
                    strSQL += ",H001702 =  " & Round(k1702, 1)
                    strSQL += ",H001703 =  " & Round(k1703, 1)
                    strSQL += ",H001704 =  " & Round(k1704, 1)
                    strSQL += ",H001705 =  " & Round(k1705, 1)
                    strSQL += ",H001706 =  " & Round(k1706, 1)
                    strSQL += ",H001707 =  " & Round(k1707, 1)
                    strSQL += ",H001708 =  " & Round(k1708, 1)
                    strSQL += ",H001709 =  " & Round(k1709, 1)
                    strSQL += ",H001710 =  " & Round(k1710, 1)
                    strSQL += ",H001711 =  " & Round(k1711, 1)
                    strSQL += ",H001712 =  " & Round(k1712, 1)
                    strSQL += ",H001713 =  " & Round(k1713, 1)
                    strSQL += ",H001714 =  " & Round(k1714, 1)
                    strSQL += ",H001715 =  " & Round(k1715, 1)
                    strSQL += ",H001716 =  " & Round(k1716, 1)
                    strSQL += ",H001717 =  " & Round(k1717, 1)

                    ' Written from the two-place item amounts computed above, one per item column.
                    strSQL += ",H001801 =  " & Round(k1801, 2)
                    strSQL += ",H001802 =  " & Round(k1802, 2)
                    strSQL += ",H001803 =  " & Round(k1803, 2)
                    strSQL += ",H001804 =  " & Round(k1804, 2)
                    strSQL += ",H001805 =  " & Round(k1805, 2)
                    strSQL += ",H001806 =  " & Round(k1806, 2)
                    strSQL += ",H001807 =  " & Round(k1807, 2)
                    strSQL += ",H001808 =  " & Round(k1808, 2)
                    strSQL += ",H001809 =  " & Round(k1809, 2)
                    strSQL += ",H001810 =  " & Round(k1810, 2)
                    strSQL += ",H001811 =  " & Round(k1811, 2)
                    strSQL += ",H001812 =  " & Round(k1812, 2)
                    strSQL += ",H001813 =  " & Round(k1813, 2)
                    strSQL += ",H001814 =  " & Round(k1814, 2)
                    strSQL += ",H001815 =  " & Round(k1815, 2)
                    strSQL += ",H001816 =  " & Round(k1816, 2)
                    strSQL += ",H001817 =  " & Round(k1817, 2)

                    ' The total adds the seventeen item amounts after each has been rounded, not
                    ' the raw products, and rounds the sum to two places. For example, items of
                    ' 0.5 and 0.25 with fifteen zeros give 0.75.
                    strSQL += ",H0188 =  " & Round(k1801 + k1802 + k1803 + k1804 + k1805 + k1806 + k1807 + k1808 + k1809 + k1810 + k1811 + k1812 + k1813 + k1814 + k1815 + k1816 + k1817, 2)

                    ' The row is targeted by its own PKSEQ, so each UPDATE touches only the row
                    ' just read, even when many insurers are selected.
                    strSQL += " where PKSEQ = " & rsCnt("tb1_PKSEQ") & ";"
                    ' Rows are written one at a time as they are read. A failure on a later row
                    ' leaves the earlier rows updated and the rest unchanged.
                    db.ExecuteSql(strSQL)
                Loop
            End If
            ' Reached only after every selected row has been updated, or when none matched.
            retValue = True
            Return retValue   '処理終了
        Catch ex As Exception
            ' Any failure, whether from the select, a conversion, the arithmetic or an UPDATE, is
            ' rethrown. The method name is added as a prefix to the message, and the original
            ' exception is kept as InnerException.
            Throw New Exception("H05更 " & ex.Message, ex)
        Finally
            ' Disposing here releases the reader on success and on error alike.
            If rsCnt IsNot Nothing Then rsCnt.Dispose()
        End Try
    End Function
End Class
