' Exports one CSV file of count columns for a given NENDO and TCD, with one line per HCD, by
' joining HENKT22 with HENKT222 through HENKT225 on NENDO, TCD and HCD. HB02021CV first builds the
' SELECT text. It then writes a quoted header line to pPATH in code page 932, runs the query
' through DBJ.ExecuteSql2 and appends one comma-joined line per returned row. Each line gets the
' insurer name from a per-row Refer lookup on 保険者マスタ and passes through CNM_CUT before it is
' written. The Finally block decides the file's fate: with no data lines the file is deleted,
' otherwise the line count is added to HENCNT.
Partial Public Class FPDCLASShcsvH30

    ''' <summary>
    ''' ﾍﾝｺｳﾃｰﾌﾞﾙ出力
    ''' </summary>
    Function HB02021CV(ByVal g選択 As Integer, ByVal pPATH As String, ByVal pﾈﾝﾄﾞ As String, ByVal pﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As String, ByVal pﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As String) As Boolean
        ' Declared outside the Try so that Finally can dispose it; it stays Nothing when the query
        ' never runs, and the null check in Finally allows for that.
        Dim RS As System.Data.Odbc.OdbcDataReader = Nothing
        Dim strSQL As String = ""
        Dim buf1 As String = ""
        ' Set from the moment the writer exists until the normal-path Close; Finally closes the
        ' writer only while this is still True, so an exception in the middle of writing still
        ' closes the file exactly once.
        Dim SW_OPEN As Boolean = False

        ' Counts data lines written, header excluded; Finally uses it both to decide whether to
        ' delete the file and to add to HENCNT.
        Dim totRec As Integer = 0

        '選択SQLの編集

        strSQL = "SELECT "
        'tb1:H22累積件数テーブル
        strSQL += " tb1.TCD As tb1_TCD"
        ' Every column is aliased with its table prefix (tb1_, tb5_ and so on), and the row loop
        ' reads values only by these aliases, so renaming a column here needs the same change in
        ' the loop.
        strSQL += ",tb1.NENDO As tb1_NENDO"
        strSQL += ",tb1.HCD As tb1_HCD"
        strSQL += ",tb1.H0011 As tb1_H0011"
        strSQL += ",tb1.H0012 As tb1_H0012"
        strSQL += ",tb1.H0013 As tb1_H0013"
        strSQL += ",tb1.H0014 As tb1_H0014"
        strSQL += ",tb1.H0017 As tb1_H0017"
        strSQL += ",tb1.H0301 As tb1_H0301"
        strSQL += ",tb1.H0302 As tb1_H0302"
        strSQL += ",tb1.H0303 As tb1_H0303"
        strSQL += ",tb1.H0304 As tb1_H0304"
        strSQL += ",tb1.H0307 As tb1_H0307"
        strSQL += ",tb1.H0021 As tb1_H0021"
        strSQL += ",tb1.H0023 As tb1_H0023"
        strSQL += ",tb1.H0024 As tb1_H0024"
        strSQL += ",tb1.H0027 As tb1_H0027"
        strSQL += ",tb1.H0031 As tb1_H0031"
        strSQL += ",tb1.H0032 As tb1_H0032"
        strSQL += ",tb1.H0033 As tb1_H0033"
        strSQL += ",tb1.H0034 As tb1_H0034"
        strSQL += ",tb1.H0037 As tb1_H0037"
        'tb5:H22累積件数テーブル
        strSQL += ",tb5.H1261 As tb5_H1261"
        strSQL += ",tb5.H1262 As tb5_H1262"
        strSQL += ",tb5.H1263 As tb5_H1263"
        strSQL += ",tb5.H1264 As tb5_H1264"
        strSQL += ",tb5.H1267 As tb5_H1267"
        strSQL += ",tb5.H1271 As tb5_H1271"
        strSQL += ",tb5.H1272 As tb5_H1272"
        strSQL += ",tb5.H1273 As tb5_H1273"
        strSQL += ",tb5.H1274 As tb5_H1274"
        strSQL += ",tb5.H1277 As tb5_H1277"
        strSQL += ",tb5.H1281 As tb5_H1281"
        strSQL += ",tb5.H1282 As tb5_H1282"
        strSQL += ",tb5.H1283 As tb5_H1283"
        strSQL += ",tb5.H1284 As tb5_H1284"
        strSQL += ",tb5.H1287 As tb5_H1287"
        strSQL += ",tb5.H1291 As tb5_H1291"
        strSQL += ",tb5.H1292 As tb5_H1292"
        strSQL += ",tb5.H1293 As tb5_H1293"
        strSQL += ",tb5.H1294 As tb5_H1294"
        strSQL += ",tb5.H1297 As tb5_H1297"

        ' The second tb1 group follows the first tb5 group, and the header and the row loop repeat
        ' this same interleaving.
        strSQL += ",tb1.H0041 As tb1_H0041"
        strSQL += ",tb1.H0042 As tb1_H0042"
        strSQL += ",tb1.H0043 As tb1_H0043"
        strSQL += ",tb1.H0044 As tb1_H0044"
        strSQL += ",tb1.H0047 As tb1_H0047"
        strSQL += ",tb1.H0051 As tb1_H0051"
        strSQL += ",tb1.H0052 As tb1_H0052"
        strSQL += ",tb1.H0053 As tb1_H0053"
        strSQL += ",tb1.H0054 As tb1_H0054"
        strSQL += ",tb1.H0057 As tb1_H0057"
        strSQL += ",tb1.H0071 As tb1_H0071"
        strSQL += ",tb1.H0072 As tb1_H0072"
        strSQL += ",tb1.H0073 As tb1_H0073"
        strSQL += ",tb1.H0074 As tb1_H0074"
        strSQL += ",tb1.H0077 As tb1_H0077"
        strSQL += ",tb1.H0081 As tb1_H0081"
        strSQL += ",tb1.H0082 As tb1_H0082"
        strSQL += ",tb1.H0083 As tb1_H0083"
        strSQL += ",tb1.H0084 As tb1_H0084"
        strSQL += ",tb1.H0087 As tb1_H0087"

        ' tb5 supplies 29 columns here in blocks ending 1,2,3,4,7, with H1022 absent; the header
        ' and the loop leave out the same code.
        strSQL += ",tb5.H1001 As tb5_H1001"
        strSQL += ",tb5.H1002 As tb5_H1002"
        strSQL += ",tb5.H1003 As tb5_H1003"
        strSQL += ",tb5.H1004 As tb5_H1004"
        strSQL += ",tb5.H1007 As tb5_H1007"
        strSQL += ",tb5.H1011 As tb5_H1011"
        strSQL += ",tb5.H1012 As tb5_H1012"
        strSQL += ",tb5.H1013 As tb5_H1013"
        strSQL += ",tb5.H1014 As tb5_H1014"
        strSQL += ",tb5.H1017 As tb5_H1017"
        strSQL += ",tb5.H1021 As tb5_H1021"
        strSQL += ",tb5.H1023 As tb5_H1023"
        strSQL += ",tb5.H1024 As tb5_H1024"
        strSQL += ",tb5.H1027 As tb5_H1027"
        strSQL += ",tb5.H1031 As tb5_H1031"
        strSQL += ",tb5.H1032 As tb5_H1032"
        strSQL += ",tb5.H1033 As tb5_H1033"
        strSQL += ",tb5.H1034 As tb5_H1034"
        strSQL += ",tb5.H1037 As tb5_H1037"
        strSQL += ",tb5.H1041 As tb5_H1041"
        strSQL += ",tb5.H1042 As tb5_H1042"
        strSQL += ",tb5.H1043 As tb5_H1043"
        strSQL += ",tb5.H1044 As tb5_H1044"
        strSQL += ",tb5.H1047 As tb5_H1047"
        strSQL += ",tb5.H1051 As tb5_H1051"
        strSQL += ",tb5.H1052 As tb5_H1052"
        strSQL += ",tb5.H1053 As tb5_H1053"
        strSQL += ",tb5.H1054 As tb5_H1054"
        strSQL += ",tb5.H1057 As tb5_H1057"

        'tb2:H22累積件数テーブル
        strSQL += ",tb2.H0311 As tb2_H0311"
        strSQL += ",tb2.H0312 As tb2_H0312"
        strSQL += ",tb2.H0313 As tb2_H0313"
        strSQL += ",tb2.H0314 As tb2_H0314"
        strSQL += ",tb2.H0317 As tb2_H0317"
        strSQL += ",tb2.H0321 As tb2_H0321"
        strSQL += ",tb2.H0322 As tb2_H0322"
        strSQL += ",tb2.H0323 As tb2_H0323"
        strSQL += ",tb2.H0324 As tb2_H0324"
        strSQL += ",tb2.H0327 As tb2_H0327"
        strSQL += ",tb2.H0331 As tb2_H0331"
        strSQL += ",tb2.H0333 As tb2_H0333"
        strSQL += ",tb2.H0334 As tb2_H0334"
        strSQL += ",tb2.H0337 As tb2_H0337"
        strSQL += ",tb2.H0361 As tb2_H0361"
        strSQL += ",tb2.H0362 As tb2_H0362"
        strSQL += ",tb2.H0363 As tb2_H0363"
        strSQL += ",tb2.H0364 As tb2_H0364"
        strSQL += ",tb2.H0367 As tb2_H0367"
        strSQL += ",tb2.H0381 As tb2_H0381"
        strSQL += ",tb2.H0382 As tb2_H0382"
        strSQL += ",tb2.H0383 As tb2_H0383"
        strSQL += ",tb2.H0384 As tb2_H0384"
        strSQL += ",tb2.H0387 As tb2_H0387"
        strSQL += ",tb2.H0391 As tb2_H0391"
        strSQL += ",tb2.H0392 As tb2_H0392"
        strSQL += ",tb2.H0393 As tb2_H0393"
        strSQL += ",tb2.H0394 As tb2_H0394"
        strSQL += ",tb2.H0397 As tb2_H0397"
        'tb3:H22累積件数テーブル
        strSQL += ",tb3.H0401 As tb3_H0401"
        strSQL += ",tb3.H0402 As tb3_H0402"
        strSQL += ",tb3.H0403 As tb3_H0403"
        strSQL += ",tb3.H0404 As tb3_H0404"
        strSQL += ",tb3.H0407 As tb3_H0407"
        strSQL += ",tb3.H0411 As tb3_H0411"
        strSQL += ",tb3.H0412 As tb3_H0412"
        strSQL += ",tb3.H0413 As tb3_H0413"
        strSQL += ",tb3.H0414 As tb3_H0414"
        strSQL += ",tb3.H0417 As tb3_H0417"
        strSQL += ",tb3.H0421 As tb3_H0421"
        strSQL += ",tb3.H0423 As tb3_H0423"
        strSQL += ",tb3.H0424 As tb3_H0424"
        strSQL += ",tb3.H0427 As tb3_H0427"
        strSQL += ",tb3.H0451 As tb3_H0451"
        strSQL += ",tb3.H0452 As tb3_H0452"
        strSQL += ",tb3.H0453 As tb3_H0453"
        strSQL += ",tb3.H0454 As tb3_H0454"
        strSQL += ",tb3.H0457 As tb3_H0457"
        strSQL += ",tb3.H0471 As tb3_H0471"
        strSQL += ",tb3.H0472 As tb3_H0472"
        strSQL += ",tb3.H0473 As tb3_H0473"
        strSQL += ",tb3.H0474 As tb3_H0474"
        strSQL += ",tb3.H0477 As tb3_H0477"
        strSQL += ",tb3.H0481 As tb3_H0481"
        strSQL += ",tb3.H0482 As tb3_H0482"
        strSQL += ",tb3.H0483 As tb3_H0483"
        strSQL += ",tb3.H0484 As tb3_H0484"
        strSQL += ",tb3.H0487 As tb3_H0487"
        'tb4:H22累積件数テーブル
        strSQL += ",tb4.H0491 As tb4_H0491"
        strSQL += ",tb4.H0492 As tb4_H0492"
        strSQL += ",tb4.H0493 As tb4_H0493"
        strSQL += ",tb4.H0494 As tb4_H0494"
        strSQL += ",tb4.H0497 As tb4_H0497"
        strSQL += ",tb4.H0501 As tb4_H0501"
        strSQL += ",tb4.H0502 As tb4_H0502"
        strSQL += ",tb4.H0503 As tb4_H0503"
        strSQL += ",tb4.H0504 As tb4_H0504"
        strSQL += ",tb4.H0507 As tb4_H0507"
        strSQL += ",tb4.H0511 As tb4_H0511"
        strSQL += ",tb4.H0513 As tb4_H0513"
        strSQL += ",tb4.H0514 As tb4_H0514"
        strSQL += ",tb4.H0517 As tb4_H0517"
        strSQL += ",tb4.H0541 As tb4_H0541"
        strSQL += ",tb4.H0542 As tb4_H0542"
        strSQL += ",tb4.H0543 As tb4_H0543"
        strSQL += ",tb4.H0544 As tb4_H0544"
        strSQL += ",tb4.H0547 As tb4_H0547"
        strSQL += ",tb4.H0561 As tb4_H0561"
        strSQL += ",tb4.H0562 As tb4_H0562"
        strSQL += ",tb4.H0563 As tb4_H0563"
        strSQL += ",tb4.H0564 As tb4_H0564"
        strSQL += ",tb4.H0567 As tb4_H0567"
        strSQL += ",tb4.H0571 As tb4_H0571"
        strSQL += ",tb4.H0572 As tb4_H0572"
        strSQL += ",tb4.H0573 As tb4_H0573"
        strSQL += ",tb4.H0574 As tb4_H0574"
        strSQL += ",tb4.H0577 As tb4_H0577"

        ' HENKT22 drives the query, and the inner joins keep only keys that exist in all five
        ' tables, so an HCD missing from any one of them produces no line.
        strSQL += " from HENKT22 As tb1 "
        ' Each join matches on all three key columns; with one of them dropped, a single HCD would
        ' match several rows of the joined table and yield duplicate lines.
        strSQL += " inner join HENKT222 As tb2 On tb1.NENDO =  tb2.NENDO And tb1.TCD =  tb2.TCD And tb1.HCD =  tb2.HCD"
        strSQL += " inner join HENKT223 As tb3 On tb1.NENDO =  tb3.NENDO And tb1.TCD =  tb3.TCD And tb1.HCD =  tb3.HCD"
        strSQL += " inner join HENKT224 As tb4 On tb1.NENDO =  tb4.NENDO And tb1.TCD =  tb4.TCD And tb1.HCD =  tb4.HCD"
        strSQL += " inner join HENKT225 As tb5 On tb1.NENDO =  tb5.NENDO And tb1.TCD =  tb5.TCD And tb1.HCD =  tb5.HCD"

        ' NENDO goes in as a quoted literal with single quotes doubled, while the two codes pass
        ' through Val and CLng, so "305" becomes 305 and non-numeric text becomes 0. With g選択=0
        ' only the HCD from pﾎｹﾝｼｬﾊﾞﾝｺﾞｳ matches; with 1, every HCD whose 保険者マスタ.SEL is 1 matches;
        ' any other value makes both branches false and returns no rows. HCD must also fall in 300
        ' to 887, so a passed code of 0 or 12 returns nothing.
        strSQL += " where tb1.NENDO='" & Replace(pﾈﾝﾄﾞ, "'", "''") & "' " _
                        & " and " _
                        & " tb1.TCD=" & CLng(Val(pﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ)) & " " _
                        & " and " _
                        & " ((tb1.HCD=" & CLng(Val(pﾎｹﾝｼｬﾊﾞﾝｺﾞｳ)) & "  and " & g選択 & "=0) or " _
                        & " ((select SEL from 保険者マスタ where TCD=tb1.TCD" _
                        & " and HCD=tb1.HCD)=1  and " & g選択 & "=1))" _
                        & " and tb1.HCD between 300 and 887 " _
                        & " and " _
                        & " tb1.NENDO=tb5.NENDO " _
                        & " and " _
                        & " tb1.TCD=tb5.TCD " _
                        & " and " _
                        & " tb1.HCD=tb5.HCD "

        ' Rows come back ordered by year, then by HCD, and this order becomes the line order of
        ' the file.
        strSQL += " ORDER BY tb1.NENDO ASC , tb1.HCD ASC "

        ' The result starts as False, but every path that returns normally reaches the assignment
        ' to True at the end, and failures leave as exceptions instead.
        HB02021CV = False

        'ファイル書き込みの準備 2008/04/24
        Dim Enc As System.Text.Encoding = System.Text.Encoding.GetEncoding(932)
        ' Output uses code page 932 (Shift_JIS), and the append flag is False, so any existing
        ' file at pPATH is overwritten. The writer is created before the Try, so an error opening
        ' it propagates without the method-name prefix and without the Finally cleanup.
        Dim sw As New System.IO.StreamWriter(pPATH, False, Enc)
        SW_OPEN = True
        Try

            'ファイルへの書き込み
            buf1 = ""
            ' Header titles are all wrapped in double quotes, unlike the count fields in the data
            ' lines, which are written bare.
            buf1 &= """年度"""

            ' The header order must stay in step with the append order in the row loop; a mismatch
            ' would put values under the wrong titles without any error.
            buf1 &= "," & """保険者番号"""
            buf1 &= "," & """保険者名"""


            ' The titles run 19 from tb1, 20 from tb5, 20 from tb1, then 29 each from tb5, tb2,
            ' tb3 and tb4; with the three leading titles, every line has 178 fields.
            buf1 &= "," & """H0011"""
            buf1 &= "," & """H0012"""
            buf1 &= "," & """H0013"""
            buf1 &= "," & """H0014"""
            buf1 &= "," & """H0017"""
            buf1 &= "," & """H0301"""
            buf1 &= "," & """H0302"""
            buf1 &= "," & """H0303"""
            buf1 &= "," & """H0304"""
            buf1 &= "," & """H0307"""
            buf1 &= "," & """H0021"""
            buf1 &= "," & """H0023"""
            buf1 &= "," & """H0024"""
            buf1 &= "," & """H0027"""
            buf1 &= "," & """H0031"""
            buf1 &= "," & """H0032"""
            buf1 &= "," & """H0033"""
            buf1 &= "," & """H0034"""
            buf1 &= "," & """H0037"""

            buf1 &= "," & """H1261"""
            buf1 &= "," & """H1262"""
            buf1 &= "," & """H1263"""
            buf1 &= "," & """H1264"""
            buf1 &= "," & """H1267"""
            buf1 &= "," & """H1271"""
            buf1 &= "," & """H1272"""
            buf1 &= "," & """H1273"""
            buf1 &= "," & """H1274"""
            buf1 &= "," & """H1277"""
            buf1 &= "," & """H1281"""
            buf1 &= "," & """H1282"""
            buf1 &= "," & """H1283"""
            buf1 &= "," & """H1284"""
            buf1 &= "," & """H1287"""
            buf1 &= "," & """H1291"""
            buf1 &= "," & """H1292"""
            buf1 &= "," & """H1293"""
            buf1 &= "," & """H1294"""
            buf1 &= "," & """H1297"""

            buf1 &= "," & """H0041"""
            buf1 &= "," & """H0042"""
            buf1 &= "," & """H0043"""
            buf1 &= "," & """H0044"""
            buf1 &= "," & """H0047"""
            buf1 &= "," & """H0051"""
            buf1 &= "," & """H0052"""
            buf1 &= "," & """H0053"""
            buf1 &= "," & """H0054"""
            buf1 &= "," & """H0057"""
            buf1 &= "," & """H0071"""
            buf1 &= "," & """H0072"""
            buf1 &= "," & """H0073"""
            buf1 &= "," & """H0074"""
            buf1 &= "," & """H0077"""
            buf1 &= "," & """H0081"""
            buf1 &= "," & """H0082"""
            buf1 &= "," & """H0083"""
            buf1 &= "," & """H0084"""
            buf1 &= "," & """H0087"""


            buf1 &= "," & """H1001"""
            buf1 &= "," & """H1002"""
            buf1 &= "," & """H1003"""
            buf1 &= "," & """H1004"""
            buf1 &= "," & """H1007"""
            buf1 &= "," & """H1011"""
            buf1 &= "," & """H1012"""
            buf1 &= "," & """H1013"""
            buf1 &= "," & """H1014"""
            buf1 &= "," & """H1017"""
            buf1 &= "," & """H1021"""
            buf1 &= "," & """H1023"""
            buf1 &= "," & """H1024"""
            buf1 &= "," & """H1027"""
            buf1 &= "," & """H1031"""
            buf1 &= "," & """H1032"""
            buf1 &= "," & """H1033"""
            buf1 &= "," & """H1034"""
            buf1 &= "," & """H1037"""
            buf1 &= "," & """H1041"""
            buf1 &= "," & """H1042"""
            buf1 &= "," & """H1043"""
            buf1 &= "," & """H1044"""
            buf1 &= "," & """H1047"""
            buf1 &= "," & """H1051"""
            buf1 &= "," & """H1052"""
            buf1 &= "," & """H1053"""
            buf1 &= "," & """H1054"""
            buf1 &= "," & """H1057"""

            buf1 &= "," & """H0311"""
            buf1 &= "," & """H0312"""
            buf1 &= "," & """H0313"""
            buf1 &= "," & """H0314"""
            buf1 &= "," & """H0317"""
            buf1 &= "," & """H0321"""
            buf1 &= "," & """H0322"""
            buf1 &= "," & """H0323"""
            buf1 &= "," & """H0324"""
            buf1 &= "," & """H0327"""
            buf1 &= "," & """H0331"""
            buf1 &= "," & """H0333"""
            buf1 &= "," & """H0334"""
            buf1 &= "," & """H0337"""
            buf1 &= "," & """H0361"""
            buf1 &= "," & """H0362"""
            buf1 &= "," & """H0363"""
            buf1 &= "," & """H0364"""
            buf1 &= "," & """H0367"""
            buf1 &= "," & """H0381"""
            buf1 &= "," & """H0382"""
            buf1 &= "," & """H0383"""
            buf1 &= "," & """H0384"""
            buf1 &= "," & """H0387"""
            buf1 &= "," & """H0391"""
            buf1 &= "," & """H0392"""
            buf1 &= "," & """H0393"""
            buf1 &= "," & """H0394"""
            buf1 &= "," & """H0397"""

            buf1 &= "," & """H0401"""
            buf1 &= "," & """H0402"""
            buf1 &= "," & """H0403"""
            buf1 &= "," & """H0404"""
            buf1 &= "," & """H0407"""
            buf1 &= "," & """H0411"""
            buf1 &= "," & """H0412"""
            buf1 &= "," & """H0413"""
            buf1 &= "," & """H0414"""
            buf1 &= "," & """H0417"""
            buf1 &= "," & """H0421"""
            buf1 &= "," & """H0423"""
            buf1 &= "," & """H0424"""
            buf1 &= "," & """H0427"""
            buf1 &= "," & """H0451"""
            buf1 &= "," & """H0452"""
            buf1 &= "," & """H0453"""
            buf1 &= "," & """H0454"""
            buf1 &= "," & """H0457"""
            buf1 &= "," & """H0471"""
            buf1 &= "," & """H0472"""
            buf1 &= "," & """H0473"""
            buf1 &= "," & """H0474"""
            buf1 &= "," & """H0477"""
            buf1 &= "," & """H0481"""
            buf1 &= "," & """H0482"""
            buf1 &= "," & """H0483"""
            buf1 &= "," & """H0484"""
            buf1 &= "," & """H0487"""

            buf1 &= "," & """H0491"""
            buf1 &= "," & """H0492"""
            buf1 &= "," & """H0493"""
            buf1 &= "," & """H0494"""
            buf1 &= "," & """H0497"""
            buf1 &= "," & """H0501"""
            buf1 &= "," & """H0502"""
            buf1 &= "," & """H0503"""
            buf1 &= "," & """H0504"""
            buf1 &= "," & """H0507"""
            buf1 &= "," & """H0511"""
            buf1 &= "," & """H0513"""
            buf1 &= "," & """H0514"""
            buf1 &= "," & """H0517"""
            buf1 &= "," & """H0541"""
            buf1 &= "," & """H0542"""
            buf1 &= "," & """H0543"""
            buf1 &= "," & """H0544"""
            buf1 &= "," & """H0547"""
            buf1 &= "," & """H0561"""
            buf1 &= "," & """H0562"""
            buf1 &= "," & """H0563"""
            buf1 &= "," & """H0564"""
            buf1 &= "," & """H0567"""
            buf1 &= "," & """H0571"""
            buf1 &= "," & """H0572"""
            buf1 &= "," & """H0573"""
            buf1 &= "," & """H0574"""
            buf1 &= "," & """H0577"""

            ' The header is written before the query runs. If the query fails, a header-only file
            ' remains until Finally deletes it, because totRec is still 0.
            sw.WriteLine(buf1)
            ' The returned reader is read forward once, and every field below is fetched by its
            ' alias name.
            RS = DBJ.ExecuteSql2(strSQL, -1)
            ' With no rows the loop is skipped, only the header has been written, and totRec stays
            ' 0.
            If RS.HasRows = True Then
                Do While RS.Read
                    'ﾌｧｲﾙの書き込み
                    buf1 = ""
                    ' NENDO is rendered by GetWareki2 with the pattern "ggJJ年度" and quoted. HCD is
                    ' then formatted with "000"; because the WHERE limits HCD to 300 to 887, the
                    ' pattern never pads, so 305 stays "305".
                    buf1 &= """" & GetWareki2(RS("tb1_NENDO"), "ggJJ年度") & """"

                    '保険者番号
                    buf1 &= "," & Val(RS("tb1_HCD")).ToString("000")
                    '保険者名
                    buf1 &= "," & If(IsDBNull(Refer("保険者マスタ", "HNM", "TCD=" & RS("tb1_TCD") & " AND " & "HCD" & "=" & RS("tb1_HCD"))), _
                                    "", _
                                    If(Refer("保険者マスタ", "HNM", "TCD=" & RS("tb1_TCD") & " AND " & "HCD" & "=" & RS("tb1_HCD")) <> "", _
                                                  """" & Refer("保険者マスタ", "HNM", "TCD=" & RS("tb1_TCD") & " AND " & "HCD" & "=" & RS("tb1_HCD")) & """", _
                                                  ""))

                    ' The name field is built from up to three Refer calls for HNM with the row's
                    ' TCD and HCD. A DBNull result gives an empty field, a non-empty name is
                    ' quoted, and an empty name stays empty. From here every count column is
                    ' appended bare, in the header's order.
                    buf1 &= "," & RS("tb1_H0011")
                    buf1 &= "," & RS("tb1_H0012")
                    buf1 &= "," & RS("tb1_H0013")
                    buf1 &= "," & RS("tb1_H0014")
                    buf1 &= "," & RS("tb1_H0017")
                    buf1 &= "," & RS("tb1_H0301")
                    buf1 &= "," & RS("tb1_H0302")
                    buf1 &= "," & RS("tb1_H0303")
                    buf1 &= "," & RS("tb1_H0304")
                    buf1 &= "," & RS("tb1_H0307")
                    buf1 &= "," & RS("tb1_H0021")
                    buf1 &= "," & RS("tb1_H0023")
                    buf1 &= "," & RS("tb1_H0024")
                    buf1 &= "," & RS("tb1_H0027")
                    buf1 &= "," & RS("tb1_H0031")
                    buf1 &= "," & RS("tb1_H0032")
                    buf1 &= "," & RS("tb1_H0033")
                    buf1 &= "," & RS("tb1_H0034")
                    buf1 &= "," & RS("tb1_H0037")

                    ' The tb5 values come next, matching the H1261 to H1297 titles, and the second
                    ' tb1 group follows them.
                    buf1 &= "," & RS("tb5_H1261")
                    buf1 &= "," & RS("tb5_H1262")
                    buf1 &= "," & RS("tb5_H1263")
                    buf1 &= "," & RS("tb5_H1264")
                    buf1 &= "," & RS("tb5_H1267")
                    buf1 &= "," & RS("tb5_H1271")
                    buf1 &= "," & RS("tb5_H1272")
                    buf1 &= "," & RS("tb5_H1273")
                    buf1 &= "," & RS("tb5_H1274")
                    buf1 &= "," & RS("tb5_H1277")
                    buf1 &= "," & RS("tb5_H1281")
                    buf1 &= "," & RS("tb5_H1282")
                    buf1 &= "," & RS("tb5_H1283")
                    buf1 &= "," & RS("tb5_H1284")
                    buf1 &= "," & RS("tb5_H1287")
                    buf1 &= "," & RS("tb5_H1291")
                    buf1 &= "," & RS("tb5_H1292")
                    buf1 &= "," & RS("tb5_H1293")
                    buf1 &= "," & RS("tb5_H1294")
                    buf1 &= "," & RS("tb5_H1297")

                    buf1 &= "," & RS("tb1_H0041")
                    buf1 &= "," & RS("tb1_H0042")
                    buf1 &= "," & RS("tb1_H0043")
                    buf1 &= "," & RS("tb1_H0044")
                    buf1 &= "," & RS("tb1_H0047")
                    buf1 &= "," & RS("tb1_H0051")
                    buf1 &= "," & RS("tb1_H0052")
                    buf1 &= "," & RS("tb1_H0053")
                    buf1 &= "," & RS("tb1_H0054")
                    buf1 &= "," & RS("tb1_H0057")
                    buf1 &= "," & RS("tb1_H0071")
                    buf1 &= "," & RS("tb1_H0072")
                    buf1 &= "," & RS("tb1_H0073")
                    buf1 &= "," & RS("tb1_H0074")
                    buf1 &= "," & RS("tb1_H0077")
                    buf1 &= "," & RS("tb1_H0081")
                    buf1 &= "," & RS("tb1_H0082")
                    buf1 &= "," & RS("tb1_H0083")
                    buf1 &= "," & RS("tb1_H0084")
                    buf1 &= "," & RS("tb1_H0087")

                    buf1 &= "," & RS("tb5_H1001")
                    buf1 &= "," & RS("tb5_H1002")
                    buf1 &= "," & RS("tb5_H1003")
                    buf1 &= "," & RS("tb5_H1004")
                    buf1 &= "," & RS("tb5_H1007")
                    buf1 &= "," & RS("tb5_H1011")
                    buf1 &= "," & RS("tb5_H1012")
                    buf1 &= "," & RS("tb5_H1013")
                    buf1 &= "," & RS("tb5_H1014")
                    buf1 &= "," & RS("tb5_H1017")
                    buf1 &= "," & RS("tb5_H1021")
                    buf1 &= "," & RS("tb5_H1023")
                    buf1 &= "," & RS("tb5_H1024")
                    buf1 &= "," & RS("tb5_H1027")
                    buf1 &= "," & RS("tb5_H1031")
                    buf1 &= "," & RS("tb5_H1032")
                    buf1 &= "," & RS("tb5_H1033")
                    buf1 &= "," & RS("tb5_H1034")
                    buf1 &= "," & RS("tb5_H1037")
                    buf1 &= "," & RS("tb5_H1041")
                    buf1 &= "," & RS("tb5_H1042")
                    buf1 &= "," & RS("tb5_H1043")
                    buf1 &= "," & RS("tb5_H1044")
                    buf1 &= "," & RS("tb5_H1047")
                    buf1 &= "," & RS("tb5_H1051")
                    buf1 &= "," & RS("tb5_H1052")
                    buf1 &= "," & RS("tb5_H1053")
                    buf1 &= "," & RS("tb5_H1054")
                    buf1 &= "," & RS("tb5_H1057")

                    ' From here the tb2, tb3 and tb4 values mirror the header sequence that starts
                    ' at H0311.
                    buf1 &= "," & RS("tb2_H0311")
                    buf1 &= "," & RS("tb2_H0312")
                    buf1 &= "," & RS("tb2_H0313")
                    buf1 &= "," & RS("tb2_H0314")
                    buf1 &= "," & RS("tb2_H0317")
                    buf1 &= "," & RS("tb2_H0321")
                    buf1 &= "," & RS("tb2_H0322")
                    buf1 &= "," & RS("tb2_H0323")
                    buf1 &= "," & RS("tb2_H0324")
                    buf1 &= "," & RS("tb2_H0327")
                    buf1 &= "," & RS("tb2_H0331")
                    buf1 &= "," & RS("tb2_H0333")
                    buf1 &= "," & RS("tb2_H0334")
                    buf1 &= "," & RS("tb2_H0337")
                    buf1 &= "," & RS("tb2_H0361")
                    buf1 &= "," & RS("tb2_H0362")
                    buf1 &= "," & RS("tb2_H0363")
                    buf1 &= "," & RS("tb2_H0364")
                    buf1 &= "," & RS("tb2_H0367")
                    buf1 &= "," & RS("tb2_H0381")
                    buf1 &= "," & RS("tb2_H0382")
                    buf1 &= "," & RS("tb2_H0383")
                    buf1 &= "," & RS("tb2_H0384")
                    buf1 &= "," & RS("tb2_H0387")
                    buf1 &= "," & RS("tb2_H0391")
                    buf1 &= "," & RS("tb2_H0392")
                    buf1 &= "," & RS("tb2_H0393")
                    buf1 &= "," & RS("tb2_H0394")
                    buf1 &= "," & RS("tb2_H0397")

                    buf1 &= "," & RS("tb3_H0401")
                    buf1 &= "," & RS("tb3_H0402")
                    buf1 &= "," & RS("tb3_H0403")
                    buf1 &= "," & RS("tb3_H0404")
                    buf1 &= "," & RS("tb3_H0407")
                    buf1 &= "," & RS("tb3_H0411")
                    buf1 &= "," & RS("tb3_H0412")
                    buf1 &= "," & RS("tb3_H0413")
                    buf1 &= "," & RS("tb3_H0414")
                    buf1 &= "," & RS("tb3_H0417")
                    buf1 &= "," & RS("tb3_H0421")
                    buf1 &= "," & RS("tb3_H0423")
                    buf1 &= "," & RS("tb3_H0424")
                    buf1 &= "," & RS("tb3_H0427")
                    buf1 &= "," & RS("tb3_H0451")
                    buf1 &= "," & RS("tb3_H0452")
                    buf1 &= "," & RS("tb3_H0453")
                    buf1 &= "," & RS("tb3_H0454")
                    buf1 &= "," & RS("tb3_H0457")
                    buf1 &= "," & RS("tb3_H0471")
                    buf1 &= "," & RS("tb3_H0472")
                    buf1 &= "," & RS("tb3_H0473")
                    buf1 &= "," & RS("tb3_H0474")
                    buf1 &= "," & RS("tb3_H0477")
                    buf1 &= "," & RS("tb3_H0481")
                    buf1 &= "," & RS("tb3_H0482")
                    buf1 &= "," & RS("tb3_H0483")
                    buf1 &= "," & RS("tb3_H0484")
                    buf1 &= "," & RS("tb3_H0487")

                    buf1 &= "," & RS("tb4_H0491")
                    buf1 &= "," & RS("tb4_H0492")
                    buf1 &= "," & RS("tb4_H0493")
                    buf1 &= "," & RS("tb4_H0494")
                    buf1 &= "," & RS("tb4_H0497")
                    buf1 &= "," & RS("tb4_H0501")
                    buf1 &= "," & RS("tb4_H0502")
                    buf1 &= "," & RS("tb4_H0503")
                    buf1 &= "," & RS("tb4_H0504")
                    buf1 &= "," & RS("tb4_H0507")
                    buf1 &= "," & RS("tb4_H0511")
                    buf1 &= "," & RS("tb4_H0513")
                    buf1 &= "," & RS("tb4_H0514")
                    buf1 &= "," & RS("tb4_H0517")
                    buf1 &= "," & RS("tb4_H0541")
                    buf1 &= "," & RS("tb4_H0542")
                    buf1 &= "," & RS("tb4_H0543")
                    buf1 &= "," & RS("tb4_H0544")
                    buf1 &= "," & RS("tb4_H0547")
                    buf1 &= "," & RS("tb4_H0561")
                    buf1 &= "," & RS("tb4_H0562")
                    buf1 &= "," & RS("tb4_H0563")
                    buf1 &= "," & RS("tb4_H0564")
                    buf1 &= "," & RS("tb4_H0567")
                    buf1 &= "," & RS("tb4_H0571")
                    buf1 &= "," & RS("tb4_H0572")
                    buf1 &= "," & RS("tb4_H0573")
                    buf1 &= "," & RS("tb4_H0574")
                    buf1 &= "," & RS("tb4_H0577")

                    ' The finished line, quoting included, passes through CNM_CUT before it is
                    ' written, and only lines written here are counted in totRec.
                    sw.WriteLine(CNM_CUT(buf1))
                    totRec += 1
                Loop
            End If


            ' Closing here and clearing SW_OPEN keeps Finally from closing the writer a second
            ' time on the normal path.
            sw.Close()
            SW_OPEN = False

        Catch ex As Exception
            ' The message is prefixed with the method name and the original exception is kept as
            ' InnerException; Finally still runs before the new exception leaves.
            Throw New Exception("HB02021CV " & ex.Message, ex)
        Finally
            'Close
            If SW_OPEN = True Then
                ' Reached only when an exception left the writer open; closing it first releases
                ' the file so it can be deleted below.
                sw.Close()
            End If

            ' Zero data lines means the file holds at most the header, so it is removed. For
            ' example, g選択=2 matches no rows, and no file is left at pPATH.
            If totRec = 0 And System.IO.File.Exists(pPATH) = True Then
                System.IO.File.Delete(pPATH)
            Else
                ' Otherwise HENCNT grows by the number of lines written. After an exception
                ' part-way through the loop, the partly written file is kept and its lines are
                ' counted.
                HENCNT += totRec
            End If

            'DataReader(RS)の廃棄
            If RS IsNot Nothing Then
                ' The reader is disposed whether the export succeeded or threw.
                RS.Dispose()
            End If
        End Try
        ' Only reached when no exception escaped, so a caller sees either True or an exception.
        HB02021CV = True
    End Function

End Class
