' Rebuilds per-insurer detail in two dependent steps. H0701更31 empties the work table HENY08WK and
' refills it from HENY09F31. H0701更32 then reads those work rows back and copies them into
' numbered slot columns of HENY08012, so it only sees what the last H0701更31 run left behind. Both
' select by gﾈﾝﾄﾞ and gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, plus either the single insurer gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ (gikbn1 = 0) or
' every insurer with SEL = 1 in 保険者マスタ (gikbn1 = 1). SQL is built by string concatenation, with
' single quotes doubled in text values, and written back one statement per row read.
Imports System.Data.Odbc
Partial Public Class ClsKousin

	''' <summary>
	''' Returns True whenever it returns normally; any failure reaches the caller as a wrapped
	''' exception instead of a False result.
	''' </summary>
	Public Function H0701更31(ByVal gikbn1 As Integer) As Boolean
		Dim dr As OdbcDataReader = Nothing
		Dim ret As Boolean = False

		' The table is cleared before the select, so each call replaces the whole work set rather
		' than appending to it, and any other gikbn1 value leaves it empty.
		db.ExecuteSql("Delete From HENY08WK")


		' Keeps rows with a non-empty H0010, HCD 300–887 and DIV 1–18. H0011 must be non-zero on
		' the row itself or on its companion row with the same keys and DIV + 18; for example, a
		' DIV 5 row with H0011 = 0 is still taken if the DIV 23 row has H0011 = 5.
		Dim sql As String =
		"select " &
		    " tb1.NENDO as tb1_NENDO" &
		    ",tb1.TUKI as tb1_TUKI" &
		    ",tb1.TCD as tb1_TCD" &
		    ",tb1.HCD as tb1_HCD" &
		    ",tb1.DIV as tb1_DIV" &
		    ",tb1.CHKKEY as tb1_CHKKEY" &
		    ",tb1.H0001 as tb1_H0001" &
		    ",tb1.H0002 as tb1_H0002" &
		    ",tb1.H0003 as tb1_H0003" &
		    ",tb1.H0004 as tb1_H0004" &
		    ",tb1.H0010 as tb1_H0010" &
		    ",tb1.H0011 as tb1_H0011" &
		    ",tb1.H0014 as tb1_H0014" &
		    ",tb1.H0017 as tb1_H0017" &
			" from HENY09F31 as tb1" &
		    "  where tb1.NENDO =  " & "'" & gﾈﾝﾄﾞ & "' " &
		    " and  " & "tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " " &
		    " and  " & "((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & "  and   " & gikbn1.ToString & " = 0)" &
					     " or " & "( " &
					     "(select SEL from 保険者マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD) " &
					     " = 1 " &
					     " and   " & gikbn1.ToString & "= 1" &
					     ")" &
					 ") " &
			" and  tb1.H0010<>'' " &
			" and  tb1.HCD between 300 and 887 " &
			" and  tb1.DIV between 01 and 18 " &
			" and  (tb1.H0011<>0 or ( (select H0011 from HENY09F31 where  NENDO = tb1.NENDO " &
																  " and  TCD = tb1.TCD " &
																  " and  HCD = tb1.HCD " &
														  " and  DIV = tb1.DIV+18) <>0)) "

		Try

			dr = db.ExecuteSql2(sql)
			If dr.HasRows Then
				Do While dr.Read
					Dim strsql As String =
					"insert into HENY08WK(" &
					"  NENDO" &
					" ,TUKI" &
					" ,TCD" &
					" ,HCD" &
					" ,DIV" &
					" ,GYO" &
					" ,CHKKEY" &
					" ,H0001" &
					" ,H0002" &
					" ,H0003" &
					" ,H0004" &
					" ,H0040" &
					" ,H0042" &
					" ,H0043" &
					" ,H0044" &
					" ,H0045" &
					" ,H0047" &
					" ,H0048" &
					")" &
					" values("

					' Text columns get their quotes doubled. TUKI is always written as null, and
					' numeric keys go in unquoted.
					strsql += " " & "'" & Replace(dr("tb1_NENDO") & "", "'", "''") & "'"
					strsql += "," & "null"
					strsql += "," & dr("tb1_TCD").ToString
					strsql += "," & dr("tb1_HCD").ToString
					strsql += "," & "'" & dr("tb1_DIV") & "'"
					' The line number is derived from DIV. DIV 9 stays 9, while DIV 10 becomes 16
					' and DIV 18 becomes 24; the trailing comment covers 12–16.
					strsql += "," & If(dr("tb1_DIV") >= 10, dr("tb1_DIV") + 6, dr("tb1_DIV")) '12～16@　→　18～22
					strsql += "," & "'" & Replace(dr("tb1_CHKKEY") & "", "'", "''") & "'"
					strsql += "," & "'" & Replace(dr("tb1_H0001") & "", "'", "''") & "'"
					strsql += "," & "'" & Replace(dr("tb1_H0002") & "", "'", "''") & "'"
					strsql += "," & "'" & Replace(dr("tb1_H0003") & "", "'", "''") & "'"
					strsql += "," & "'" & Replace(dr("tb1_H0004") & "", "'", "''") & "'"
					strsql += "," & "'" & Replace(dr("tb1_H0010") & "", "'", "''") & "'"
					' H0042 is this row's H0011 − H0014 plus whatever Refer2 returns for the same
					' expression on the companion DIV + 18 row. Because + binds tighter than &,
					' the condition text reads "DIV = 23" for DIV 5. For example, 100 − 30 + 20
					' gives 90.
					strsql += "," & (dr("tb1_H0011") - dr("tb1_H0014") + Refer2("HENY09F31", "H0011-H0014",
											"NENDO = '" & Replace(dr("tb1_NENDO") & "", "'", "''") & "'" &
									  " And " & "TCD" & " = " & dr("tb1_TCD") &
									  " And " & "HCD" & " = " & dr("tb1_HCD") &
									  " And " & "DIV" & " = " & dr("tb1_DIV") + 18, "") + 0)
					' H0043, H0044, H0045 and H0048 always start at zero; only H0042 and H0047
					' carry amounts.
					strsql += "," & 0
					strsql += "," & 0
					strsql += "," & 0
					' H0017 is written to H0047 as a quoted value.
					strsql += "," & "'" & (dr("tb1_H0017") + 0) & "'"
					strsql += "," & 0
					strsql += ");"
					db.ExecuteSql(strsql)
				Loop
			End If

			' Only reached once every selected row has been inserted.
			ret = True

		Catch ex As Exception
			' Prefixing the method name tells the caller which step failed, and the original
			' exception is kept as the inner exception.
			Throw New Exception("H0701更31 " + ex.Message, ex)
		Finally
			' Runs on both success and failure, so the reader is released even when an insert
			' throws mid-loop.
			If dr IsNot Nothing Then dr.Dispose()
		End Try

		Return ret
	End Function

	''' <summary>
	''' Expects HENY08WK to hold rows from a prior H0701更31 call. Each HENY08012 row is paired with
	''' every work row that shares its NENDO, TCD and HCD.
	''' </summary>
	Public Function H0701更32(ByVal gikbn1 As Integer) As Boolean
		Dim dr As OdbcDataReader = Nothing
		Dim ret As Boolean = False

		' The select lists slot columns with suffixes 01–07 only, and the final condition limits
		' work rows to DIV 1–7. With this filter, a work row from DIV 10–18 is never joined.
		Dim sql As String =
		"select " &
		    " tb1.PKSEQ as tb1_PKSEQ" &
		    ",tb1.NENDO as tb1_NENDO" &
		    ",tb1.TUKI as tb1_TUKI" &
		    ",tb1.TCD as tb1_TCD" &
		    ",tb1.HCD as tb1_HCD" &
		    ",tb1.DIV as tb1_DIV" &
		    ",tb1.CHKKEY as tb1_CHKKEY" &
		    ",tb1.H3021 as tb1_H3021" &
		    ",tb1.H3022 as tb1_H3022" &
		    ",tb1.H3023 as tb1_H3023" &
		    ",tb1.H3031 as tb1_H3031" &
		    ",tb1.H3032 as tb1_H3032" &
		    ",tb1.H3033 as tb1_H3033" &
		    ",tb1.H300101 as tb1_H300101" &
		    ",tb1.H300102 as tb1_H300102" &
		    ",tb1.H300103 as tb1_H300103" &
		    ",tb1.H300104 as tb1_H300104" &
		    ",tb1.H300105 as tb1_H300105" &
		    ",tb1.H300106 as tb1_H300106" &
		    ",tb1.H300107 as tb1_H300107" &
		    ",tb1.H300201 as tb1_H300201" &
		    ",tb1.H300202 as tb1_H300202" &
		    ",tb1.H300203 as tb1_H300203" &
		    ",tb1.H300204 as tb1_H300204" &
		    ",tb1.H300205 as tb1_H300205" &
		    ",tb1.H300206 as tb1_H300206" &
		    ",tb1.H300207 as tb1_H300207" &
		    ",tb1.H300301 as tb1_H300301" &
		    ",tb1.H300302 as tb1_H300302" &
		    ",tb1.H300303 as tb1_H300303" &
		    ",tb1.H300304 as tb1_H300304" &
		    ",tb1.H300305 as tb1_H300305" &
		    ",tb1.H300306 as tb1_H300306" &
		    ",tb1.H300307 as tb1_H300307" &
		    ",tb1.H300401 as tb1_H300401" &
		    ",tb1.H300402 as tb1_H300402" &
		    ",tb1.H300403 as tb1_H300403" &
		    ",tb1.H300404 as tb1_H300404" &
		    ",tb1.H300405 as tb1_H300405" &
		    ",tb1.H300406 as tb1_H300406" &
		    ",tb1.H300407 as tb1_H300407" &
		    ",tb1.H304001 as tb1_H304001" &
		    ",tb1.H304002 as tb1_H304002" &
		    ",tb1.H304003 as tb1_H304003" &
		    ",tb1.H304004 as tb1_H304004" &
		    ",tb1.H304005 as tb1_H304005" &
		    ",tb1.H304006 as tb1_H304006" &
		    ",tb1.H304007 as tb1_H304007" &
		    ",tb1.HGYO301 as tb1_HGYO301" &
		    ",tb1.HGYO302 as tb1_HGYO302" &
		    ",tb1.HGYO303 as tb1_HGYO303" &
		    ",tb1.HGYO304 as tb1_HGYO304" &
		    ",tb1.HGYO305 as tb1_HGYO305" &
		    ",tb1.HGYO306 as tb1_HGYO306" &
		    ",tb1.HGYO307 as tb1_HGYO307" &
		    ",tb1.H304101 as tb1_H304101" &
		    ",tb1.H304102 as tb1_H304102" &
		    ",tb1.H304103 as tb1_H304103" &
		    ",tb1.H304104 as tb1_H304104" &
		    ",tb1.H304105 as tb1_H304105" &
		    ",tb1.H304106 as tb1_H304106" &
		    ",tb1.H304107 as tb1_H304107" &
		    ",tb1.H304201 as tb1_H304201" &
		    ",tb1.H304202 as tb1_H304202" &
		    ",tb1.H304203 as tb1_H304203" &
		    ",tb1.H304204 as tb1_H304204" &
		    ",tb1.H304205 as tb1_H304205" &
		    ",tb1.H304206 as tb1_H304206" &
		    ",tb1.H304207 as tb1_H304207" &
		    ",tb1.H304301 as tb1_H304301" &
		    ",tb1.H304302 as tb1_H304302" &
		    ",tb1.H304303 as tb1_H304303" &
		    ",tb1.H304304 as tb1_H304304" &
		    ",tb1.H304305 as tb1_H304305" &
		    ",tb1.H304306 as tb1_H304306" &
		    ",tb1.H304307 as tb1_H304307" &
		    ",tb1.H304601 as tb1_H304601" &
		    ",tb1.H304602 as tb1_H304602" &
		    ",tb1.H304603 as tb1_H304603" &
		    ",tb1.H304604 as tb1_H304604" &
		    ",tb1.H304605 as tb1_H304605" &
		    ",tb1.H304606 as tb1_H304606" &
		    ",tb1.H304607 as tb1_H304607" &
		    ",tb1.H304701 as tb1_H304701" &
		    ",tb1.H304702 as tb1_H304702" &
		    ",tb1.H304703 as tb1_H304703" &
		    ",tb1.H304704 as tb1_H304704" &
		    ",tb1.H304705 as tb1_H304705" &
		    ",tb1.H304706 as tb1_H304706" &
		    ",tb1.H304707 as tb1_H304707" &
		    ",tb1.H3171 as tb1_H3171" &
		    ",tb1.H3173 as tb1_H3173" &
		    ",tb1.H3177 as tb1_H3177" &
		    ",tb1.H3181 as tb1_H3181" &
		    ",tb1.H3183 as tb1_H3183" &
		    ",tb1.H3187 as tb1_H3187" &
		    ",tb2.DIV as tb2_DIV" &
		    ",tb2.H0001 as tb2_H0001" &
		    ",tb2.H0002 as tb2_H0002" &
		    ",tb2.H0003 as tb2_H0003" &
		    ",tb2.H0004 as tb2_H0004" &
		    ",tb2.H0040 as tb2_H0040" &
		    ",tb2.GYO as tb2_GYO" &
		    ",tb2.H0042 as tb2_H0042" &
		    ",tb2.H0047 as tb2_H0047" &
			" from HENY08012 as tb1" &
			" inner join HENY08WK as tb2 on tb1.NENDO = " & " tb2.NENDO and " & "tb1.TCD" & " = " & " tb2.TCD and " & "tb1.HCD" & " = " & " tb2.HCD" &
		    "  where tb1.NENDO =  " & "'" & gﾈﾝﾄﾞ & "' " &
		    " and  " & "tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " " &
		    " and  " & "((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & "  and   " & gikbn1.ToString & " = 0)" &
					     " or " & "( " &
					     "(select SEL from 保険者マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD) " &
					     " = 1 " &
					     " and   " & gikbn1.ToString & "= 1" &
					     ")" &
					 ")" &
			" and  tb1.NENDO = tb2.NENDO " &
			" and  " & "tb1.TCD" & " = " & "tb2.TCD " &
			" and  " & "tb1.HCD" & " = " & "tb2.HCD" &
			" and tb2.DIV <= 7"

		' Returns True on normal completion; failures are rethrown with the method name prefixed.
		Try

			dr = db.ExecuteSql2(sql)
			If dr.HasRows Then
				Do While dr.Read
					' One UPDATE is issued per joined pair, so a HENY08012 row matched by three
					' work rows is updated three times, each time filling a different slot.
					Dim strsql As String = "UPDATE HENY08012 SET "
					strsql += " " & "NENDO = " & " " & "'" & Replace(dr("tb1_NENDO") & "", "'", "''") & "'"
					strsql += "," & "TCD =  " & dr("tb1_TCD")
					strsql += "," & "HCD =  " & dr("tb1_HCD")
					strsql += "," & "DIV =  " & dr("tb1_DIV")
					strsql += "," & "CHKKEY =  " & "'" & Replace(dr("tb1_CHKKEY") & "", "'", "''") & "'"
					strsql += "," & "H3021 =  " & dr("tb1_H3021")
					strsql += "," & "H3022 =  " & dr("tb1_H3022")
					strsql += "," & "H3023 =  " & dr("tb1_H3023")
					strsql += "," & "H3031 =  " & dr("tb1_H3031")
					strsql += "," & "H3032 =  " & dr("tb1_H3032")
					strsql += "," & "H3033 =  " & dr("tb1_H3033")
					' The work row's DIV chooses which numbered slot receives the data.
					Dim 兼用Div As Integer
					兼用Div = dr("tb2_DIV")

					' Formatting with "d2" pads the slot number to two digits. For example, DIV 3
					' targets H300103, H300203, H300303, H300403, H304003, HGYO303, H304103 and
					' H304603.
					strsql += "," & "H3001" & 兼用Div.ToString("d2") & "=" & "'" & Replace(dr("tb2_H0001") & "", "'", "''") & "'"
					strsql += "," & "H3002" & 兼用Div.ToString("d2") & "=" & "'" & Replace(dr("tb2_H0002") & "", "'", "''") & "'"
					strsql += "," & "H3003" & 兼用Div.ToString("d2") & "=" & "'" & Replace(dr("tb2_H0003") & "", "'", "''") & "'"
					strsql += "," & "H3004" & 兼用Div.ToString("d2") & "=" & "'" & Replace(dr("tb2_H0004") & "", "'", "''") & "'"
					strsql += "," & "H3040" & 兼用Div.ToString("d2") & "=" & "'" & Replace(dr("tb2_H0040") & "", "'", "''") & "'"
					' GYO and the two amounts are written unquoted. H0042 goes to H3041nn and
					' H0047 to H3046nn.
					strsql += "," & "HGYO3" & 兼用Div.ToString("d2") & "=" & dr("tb2_GYO")
					strsql += "," & "H3041" & 兼用Div.ToString("d2") & "=" & dr("tb2_H0042")
					strsql += "," & "H3046" & 兼用Div.ToString("d2") & "=" & dr("tb2_H0047")

					' These columns, like H3021–H3033 and the key columns above, are written back
					' with the values read at select time. Repeated updates of the same row
					' therefore rewrite them unchanged, while the slot columns differ per work
					' row.
					strsql += "," & "H3171 =  " & dr("tb1_H3171")
					strsql += "," & "H3173 =  " & dr("tb1_H3173")
					strsql += "," & "H3177 =  " & dr("tb1_H3177")
					strsql += "," & "H3181 =  " & dr("tb1_H3181")
					strsql += "," & "H3183 =  " & dr("tb1_H3183")
					strsql += "," & "H3187 =  " & dr("tb1_H3187")

					' PKSEQ alone identifies the target row, whatever the key columns were set to
					' above.
					strsql += " where PKSEQ = " & dr("tb1_PKSEQ") & ";"
					db.ExecuteSql(strsql)
				Loop
			End If

			' Reached only after every joined pair has been written.
			ret = True

		Catch ex As Exception
			Throw New Exception("H0701更32 " + ex.Message, ex)
		Finally
			If dr IsNot Nothing Then dr.Dispose()
		End Try

		Return ret
	End Function

End Class
