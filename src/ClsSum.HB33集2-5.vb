' These functions build summary rows for one year and prefecture through the shared db object.
' HB33集2 rebuilds HENY08WK2 by grouping HENY08WK and summing H0044 and H0048. HB33集3 inserts one
' zeroed HB03031 row for each year, prefecture and H0002 group, with HCD 999 and DIV 0. HB33集4
' then adds the HENY08WK2 sums into those rows, so HB33集2 and HB33集3 must run before it. HB33集5
' inserts HB03032 rows for the prefecture in gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ. Each returns True, or rethrows
' failures with its own name as a prefix, and disposes its readers in Finally.
Option Strict Off
Imports System.Data.Odbc
Partial Public Class ClsSum

	''' <summary>
	''' HB33集2
	''' </summary>
	Public Function HB33集2() As Boolean
		' Rs is declared outside Try so that Finally can dispose it even when the select itself
		' fails.
		Dim Rs As OdbcDataReader = Nothing
		Try
			Dim strsql As String
			' Emptying HENY08WK2 first makes each run a full rebuild; without it, a second run
			' would insert a duplicate row for every group.
			strsql = "delete from HENY08WK2"
			db.ExecuteSql(strsql)

			Dim desSql As String
			desSql = "select "
			desSql &= " NENDO as tb1_NENDO "
			desSql &= ",TCD   as tb1_TCD "
			desSql &= ",HCD   as tb1_HCD "
			desSql &= ",DIV   as tb1_DIV "
			desSql &= ",CHKKEY   as tb1_CHKKEY "
			desSql &= ",H0002 as tb1_H0002"
			desSql &= ",sum(H0044) as tb1_H0044"
			desSql &= ",sum(H0048) as tb1_H0048"
			desSql &= " from HENY08WK"
			' One output row is produced for each distinct NENDO, TCD, HCD, DIV, CHKKEY and H0002.
			' For example, two source rows in one group with H0044 of 10 and 5 become a single row
			' with 15.
			desSql &= " group by nendo, tcd, hcd, div, chkkey, H0002;"
			Rs = db.ExecuteSql2(desSql)


			If Rs.HasRows Then
				Do While Rs.Read()

					Dim sumH0044 As Decimal = Rs("tb1_H0044")
					Dim sumH0048 As Decimal = Rs("tb1_H0048")

					strsql = "insert into HENY08WK2("
					strsql &= "  NENDO"
					strsql &= " ,TUKI"
					strsql &= " ,TCD"
					strsql &= " ,HCD"
					strsql &= " ,DIV"
					strsql &= " ,CHKKEY"
					strsql &= " ,H0001"
					strsql &= " ,H0002"
					strsql &= " ,H0003"
					strsql &= " ,H0004"
					strsql &= " ,H0040"
					strsql &= " ,H0041"
					strsql &= " ,H0042"
					strsql &= " ,H0043"
					strsql &= " ,H0044"
					strsql &= " ,H0045"
					strsql &= " ,H0047"
					strsql &= " ,H0048"
					strsql &= ")"
					strsql &= " values("
					' TUKI is written as NULL and the post-correction columns get '' or 0. Only
					' H0044 and H0048 carry the group sums, which HB33集4 later reads.
					strsql += " '" & Rs("tb1_NENDO") & "'"									'年度
					strsql += ",null"												'月
					strsql += "," & Rs("tb1_TCD") 											'都道府県ｺｰﾄﾞ
					strsql += "," & Rs("tb1_HCD") 											'表番号ｺｰﾄﾞ
					strsql += "," & Rs("tb1_DIV") 											'補正区分
					strsql += ",'" & Rs("tb1_CHKKEY") & "'"										'補正前集計元データKEY
					strsql += ",''"												'補正後集計先データKEY
					strsql += ",'" & Rs("tb1_H0002").ToString().Replace("'", "''") & "'"											'大区分番号
					strsql += ",''"												'世帯区分(12)
					strsql += ",''"												'類型コード
					strsql += ",''"											'都道府県勘案補正ランク
					strsql += "," & 0											'市区町村勘案補正ランク
					strsql += "," & 0											'初期補正ポイント(14)
					strsql += "," & 0											'必須補正ポイント(15)
					strsql += "," & Rs("tb1_H0044")											'補正前集計平均値
					strsql += "," & 0											'補正後集計平均値
					strsql += "," & 0											'勘案補正後集計平均値(17)
					strsql += "," & Rs("tb1_H0048")											'補正前集計世帯数
					strsql += ");"
					db.ExecuteSql(strsql)

				Loop
			End If

			HB33集2 = True
			Exit Function
		Catch ex As Exception
			' The original exception is kept as InnerException, and the message shows which step
			' failed.
			Throw New Exception("HB33集2 " & ex.Message, ex)
		Finally
			If Rs IsNot Nothing Then Rs.Dispose()
		End Try
	End Function

	''' <summary>
	''' HB33集3
	''' </summary>
	Public Function HB33集3() As Boolean
		Dim Rs As OdbcDataReader = Nothing
		Try
			Dim desSql As String
			desSql = "select "
			desSql &= " tb1.NENDO as tb1_NENDO"
			desSql &= ",tb1.TCD as tb1_TCD"
			desSql &= ",tb1.H0002 as tb1_H0002"
			desSql &= ",tb1.NENDO  as tb1_NENDO "
			desSql &= " from HENY08WK as tb1"
			' Only NENDO, TCD and H0002 form the group, so all HCD, DIV and CHKKEY variants of one
			' H0002 collapse into one HB03031 row.
			desSql &= " group by tb1.NENDO , tb1.TCD , tb1.H0002;"
			Rs = db.ExecuteSql2(desSql)

			If Rs.HasRows Then
				Do While Rs.Read()
					' Cnt is fixed at 999 and is used only as the three-digit table segment of the
					' key.
					Dim Cnt As Decimal = 999

					Dim strsql As String
					strsql = "insert into HB03031("
					strsql &= "  NENDO"
					strsql &= " ,TCD"
					strsql &= " ,HCD"
					strsql &= " ,DIV"
					strsql &= " ,CHKKEY"
					strsql &= " ,HB0001"
					strsql &= " ,HB0002"
					strsql &= " ,HB0010"
					strsql &= " ,HB0011"
					strsql &= " ,HB0012"
					strsql &= " ,HB0013"
					strsql &= " ,HB0014"
					strsql &= ")"
					strsql &= " values("
					strsql += " '" & Rs("tb1_NENDO") & "'"
					strsql += "," & Rs("tb1_TCD")
					strsql += "," & 999 								'表番号ｺｰﾄﾞ:999(集計)
					strsql += "," & 0 									'補正の区分：0(補正前)

					' The key is the first four characters of NENDO, then "000000", a two-digit
					' TCD, 999, and a two-digit H0002. With TCD 7 and H0002 3, the part after the
					' year is "0000000799903". A NENDO shorter than four characters makes
					' Substring throw, and Catch wraps that exception.
					strsql &= ",'" & Rs("tb1_NENDO").ToString().Substring(0, 4) + "000000" & String.Format("{0:00}", Rs("tb1_TCD")) & String.Format("{0:000}", Cnt) & String.Format("{0:00}", Rs("tb1_H0002")).Replace("'", "''") & "'" '補正前集計元データKEY

					strsql += ",''"                  					'補正後集計先データKEY
					' HB0002 stores H0002, which HB33集4 joins to HENY08WK2.H0002. The next value
					' fills HB0010 from Refer, filtered on the year, 区分 1 and 大CD equal to H0002.
					strsql += ",'" & Rs("tb1_H0002").ToString().Replace("'", "''") & "'"                  '表側大の番号

					'戻り項目名が可変のため動的処理とした
					strsql += ",'" & Refer("附表大区分", "大名称",
						   "NENDO = '" & Rs("tb1_NENDO") & "'" &
						   " And " & "区分" & " = " & "1" &
						   " And " & "大CD" & " = " & "'" & Rs("tb1_H0002").ToString().Replace("'", "''") & "'", "") & "'"		 '表側大

					' HB0011 to HB0014 start at 0 because HB33集4 adds into them rather than
					' overwriting them.
					strsql += "," & 0            							'初期補正ポイント
					strsql += "," & 0            							'必須補正ポイント
					strsql += "," & 0            							'父集計平均値
					strsql += "," & 0            							'父集計世帯数
					strsql &= ");"
					db.ExecuteSql(strsql)

				Loop
			End If

			HB33集3 = True
			Exit Function
		Catch ex As Exception
			Throw New Exception("HB33集3 " & ex.Message, ex)
		Finally
			If Rs IsNot Nothing Then Rs.Dispose()
		End Try
	End Function

	''' <summary>
	''' HB33集4
	''' </summary>
	Public Function HB33集4() As Boolean
		Dim Rs As OdbcDataReader = Nothing
		Dim Rs2 As OdbcDataReader = Nothing
		Try
			Dim desSql As String = Nothing
			desSql = "select "
			desSql &= " tb1.PKSEQ as tb1_PKSEQ"
			desSql &= ",tb2.H0044 as tb2_H0044"
			desSql &= ",tb2.H0048 as tb2_H0048"
			desSql &= " from HB03031 as tb1"
			desSql &= " inner join HENY08WK2 as tb2 on tb1.NENDO =  tb2.NENDO and tb1.TCD =  tb2.TCD and tb1.HB0002 =  tb2.H0002"
			' The globals limit the rows to the current year and prefecture. DIV = 0 selects the
			' rows inserted by HB33集3.
			desSql &= "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' " &
					  "  and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & " " &
					  "and  tb1.NENDO = tb2.NENDO " &
					  " and  tb1.TCD = tb2.TCD " &
					  " and  tb1.HB0002 = tb2.H0002 " &
					  " and  tb1.DIV = 0"
			' HENY08WK2 is grouped more finely than HB03031, so one HB03031 row can match several
			' HENY08WK2 rows. Each match adds its sums once.
			Rs = db.ExecuteSql2(desSql)

			If Rs.HasRows Then
				Do While Rs.Read()
					desSql = "select "
					desSql &= " tb1.NENDO as tb1_NENDO"
					desSql &= ",tb1.TCD as tb1_TCD"
					desSql &= ",tb1.HCD as tb1_HCD"
					desSql &= ",tb1.DIV as tb1_DIV"
					desSql &= ",tb1.CHKKEY as tb1_CHKKEY"
					desSql &= ",tb1.HB0001 as tb1_HB0001"
					desSql &= ",tb1.HB0002 as tb1_HB0002"
					desSql &= ",tb1.HB0010 as tb1_HB0010"
					desSql &= ",tb1.HB0011 as tb1_HB0011"
					desSql &= ",tb1.HB0012 as tb1_HB0012"
					desSql &= ",tb1.HB0013 as tb1_HB0013"
					desSql &= ",tb1.HB0014 as tb1_HB0014"
					desSql &= " from HB03031 as tb1"
					desSql &= " where PKSEQ = " & Rs("tb1_PKSEQ") & ";"
					' The row is re-read by PKSEQ on every match, so the update builds on totals
					' written earlier in this same loop. The code assumes the row exists.
					Rs2 = db.ExecuteSql2(desSql)
					Rs2.Read()

					Dim JissuSum As Decimal = Rs2("tb1_HB0012") + Rs("tb2_H0044")
					Dim JissuSetaiSum As Decimal = Rs2("tb1_HB0013") + Rs("tb2_H0048")

					Dim upSql As String = "UPDATE HB03031 SET "
					' HB0011 counts matched groups, HB0012 and HB0013 accumulate H0044 and H0048,
					' and HB0014 is their new difference. Starting from zeros, the matches (10,4)
					' and (6,2) give 1,10,4,6 and then 2,16,6,10.
					upSql &= " HB0011 =  " & Rs2("tb1_HB0011") + 1
					upSql &= ",HB0012 =  " & Rs2("tb1_HB0012") + Rs("tb2_H0044")
					upSql &= ",HB0013 =  " & Rs2("tb1_HB0013") + Rs("tb2_H0048")
					upSql &= ",HB0014 =  " & JissuSum - JissuSetaiSum
					upSql &= " where PKSEQ = " & Rs("tb1_PKSEQ") & ";"
					db.ExecuteSql(upSql)
					' Each inner reader is closed before the next one opens. Finally covers a
					' reader left open when an exception is thrown mid-loop.
					Rs2.Dispose()
				Loop
			End If


			' Because values are added to the stored totals, calling HB33集4 twice without
			' rerunning HB33集3 doubles them.
			HB33集4 = True
			Exit Function
		Catch ex As Exception
			Throw New Exception("HB33集4 " & ex.Message, ex)
		Finally
			If Rs2 IsNot Nothing Then Rs2.Dispose()
			If Rs IsNot Nothing Then Rs.Dispose()
		End Try
	End Function

	''' <summary>
	''' HB33集5
	''' </summary>
	Public Function HB33集5() As Boolean
		Dim Rs As OdbcDataReader = Nothing
		Try
			Dim desSql As String = Nothing
			desSql = "select "
			desSql &= " tb1.TCD as tb1_TCD"
			desSql &= " from 都道府県ﾏｽﾀ as tb1"
			' One HB03032 row is inserted for each master row with this TCD. When no row matches,
			' nothing is inserted and True is still returned.
			desSql &= "  where tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & " "
			Rs = db.ExecuteSql2(desSql)

			If Rs.HasRows Then
				Do While Rs.Read()
					Dim strsql As String
					strsql = "insert into HB03032("
					strsql &= "  NENDO"
					strsql &= " ,TCD"
					strsql &= " ,HCD01"
					strsql &= " ,HCD02"
					strsql &= " ,HCD03"
					strsql &= " ,DIV01"
					strsql &= " ,DIV02"
					strsql &= " ,DIV03"
					strsql &= " ,CHKKEY01"
					strsql &= " ,CHKKEY02"
					strsql &= " ,CHKKEY03"
					strsql &= " ,HB011101"
					strsql &= " ,HB011102"
					strsql &= " ,HB011103"
					strsql &= " ,HB011201"
					strsql &= " ,HB011202"
					strsql &= " ,HB011203"
					strsql &= " ,HB011301"
					strsql &= " ,HB011302"
					strsql &= " ,HB011303"
					strsql &= " ,HB011401"
					strsql &= " ,HB011402"
					strsql &= " ,HB011403"
					strsql &= ")"
					strsql &= " values("
					strsql += " '" & gﾈﾝﾄﾞ & "'"              ' 年度
					strsql += "," & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ    ' 都道府県ｺｰﾄﾞ

					' The three slots carry source table codes 999, 888 and 0, all with correction
					' division 0.
					strsql += "," & 999                ' 元票種類ｺｰﾄﾞ_01:集計999
					strsql += "," & 888                ' 元票種類ｺｰﾄﾞ_02:補正平均表888
					strsql += "," & 0                ' 元票種類ｺｰﾄﾞ_03
					strsql += "," & 0                ' 補正区分01
					strsql += "," & 0                ' 補正区分02
					strsql += "," & 0                ' 補正区分03

					' The keys follow the HB33集3 layout with suffixes 88800, 99900 and 00000. For
					' TCD 7, the first key ends in "0000000788800".
					strsql &= ",'" & gﾈﾝﾄﾞ.ToString().Substring(0, 4) + "000000" & String.Format("{0:00}", Rs("tb1_TCD")) & "88800'" '補正前集計元データKEY_01
					strsql &= ",'" & gﾈﾝﾄﾞ.ToString().Substring(0, 4) + "000000" & String.Format("{0:00}", Rs("tb1_TCD")) & "99900'" '補正前集計元データKEY_02
					strsql &= ",'" & gﾈﾝﾄﾞ.ToString().Substring(0, 4) + "000000" & String.Format("{0:00}", Rs("tb1_TCD")) & "00000'" '補正前集計元データKEY_03
					' All twelve counters start at zero.
					strsql += "," & 0                               '勘案補正世帯数(区分01)
					strsql += "," & 0                               '欠損補正非農林世帯(区分02)
					strsql += "," & 0                               '欠損補正非農林事業所(区分03)
					strsql += "," & 0                               '実数決定世帯_01
					strsql += "," & 0                               '実数決定世帯_02
					strsql += "," & 0                               '実数決定世帯_03
					strsql += "," & 0                               '勘案補正後修正世帯数(区分01)
					strsql += "," & 0                               '欠損補正非農林世帯(区分02)
					strsql += "," & 0                               '欠損補正非農林事業所(区分03)
					strsql += "," & 0                               '補正(非)農林世帯_01
					strsql += "," & 0                               '補正(非)農林世帯_02
					strsql += "," & 0                               '補正(非)農林世帯_03
					strsql += ");"
					db.ExecuteSql(strsql)

				Loop
			End If

			HB33集5 = True
			Exit Function
		Catch ex As Exception
			Throw New Exception("HB33集5 " & ex.Message, ex)
		Finally
			If Rs IsNot Nothing Then Rs.Dispose()
		End Try
	End Function
End Class
