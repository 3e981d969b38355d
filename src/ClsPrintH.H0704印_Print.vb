' Builds one SQL query that reads a single year's rows from HENY08032 for one TCD and either a
' single HCD or every HCD flagged SEL = 1. It joins those rows to master, status and GENGO tables
' and passes the query to PrintExec under the key "H0704印". The shared values gﾈﾝﾄﾞ, gﾈﾝｹﾞﾂ,
' gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ and gikbn1 must be set before the call, because they are spliced
' into the SQL text as literals.
Partial Public Class ClsPrintH
    Inherits System.Web.UI.Page

    Public Function H0704印_Print() As Boolean

        ' Stays False unless PrintExec reports True, so every other outcome reads as failure.
        H0704印_Print = False

        Dim strSQL = ""

        strSQL = "select "

        ' Each column is aliased with its table alias as a prefix, which keeps names distinct
        ' across the joined tables.
        strSQL += " tb1.NENDO as tb1_NENDO"
        strSQL += ",tb1.TCD as tb1_TCD"
        strSQL += ",tb1.HCD as tb1_HCD"
        strSQL += ",tb1.H5281 as tb1_H5281"
        strSQL += ",tb1.H5282 as tb1_H5282"
        strSQL += ",tb1.H5283 as tb1_H5283"
        strSQL += ",tb1.H5321 as tb1_H5321"
        strSQL += ",tb1.H5322 as tb1_H5322"
        strSQL += ",tb1.H5323 as tb1_H5323"
        strSQL += ",tb1.H5431 as tb1_H5431"
        strSQL += ",tb1.H5432 as tb1_H5432"
        strSQL += ",tb1.H5433 as tb1_H5433"
        strSQL += ",tb1.H5291 as tb1_H5291"
        strSQL += ",tb1.H5294 as tb1_H5294"
        strSQL += ",tb1.H5311 as tb1_H5311"
        strSQL += ",tb1.H5314 as tb1_H5314"
        strSQL += ",tb1.H5251 as tb1_H5251"
        strSQL += ",tb1.H5252 as tb1_H5252"
        strSQL += ",tb1.H5254 as tb1_H5254"
        strSQL += ",tb1.H5261 as tb1_H5261"
        strSQL += ",tb1.H5264 as tb1_H5264"
        strSQL += ",tb1.H5271 as tb1_H5271"
        strSQL += ",tb1.H5272 as tb1_H5272"
        strSQL += ",tb1.H5274 as tb1_H5274"
        strSQL += ",tb1.H5361 as tb1_H5361"
        strSQL += ",tb1.H5363 as tb1_H5363"
        strSQL += ",tb1.H5371 as tb1_H5371"
        strSQL += ",tb1.H5373 as tb1_H5373"
        strSQL += ",tb1.H5381 as tb1_H5381"
        strSQL += ",tb1.H5383 as tb1_H5383"
        strSQL += ",tb1.H5391 as tb1_H5391"
        strSQL += ",tb1.H5393 as tb1_H5393"
        strSQL += ",tb1.H5401 as tb1_H5401"
        strSQL += ",tb1.H5403 as tb1_H5403"
        strSQL += ",tb1.H5411 as tb1_H5411"
        strSQL += ",tb1.H5413 as tb1_H5413"
        strSQL += ",tb1.H5421 as tb1_H5421"
        strSQL += ",tb1.H5422 as tb1_H5422"
        strSQL += ",tb1.H5423 as tb1_H5423"
        strSQL += ",tb1.H5292 as tb1_H5292"
        strSQL += ",tb1.H5312 as tb1_H5312"
        strSQL += ",tb1.H5441 as tb1_H5441"
        strSQL += ",tb1.H5444 as tb1_H5444"
        strSQL += ",tb1.H5362 as tb1_H5362"
        strSQL += ",tb1.H5372 as tb1_H5372"
        strSQL += ",tb1.H5382 as tb1_H5382"
        strSQL += ",tb1.H5392 as tb1_H5392"
        strSQL += ",tb1.H5402 as tb1_H5402"
        strSQL += ",tb1.H5412 as tb1_H5412"
        strSQL += ",tb1.H5424 as tb1_H5424"
        strSQL += ",tb1.H5442 as tb1_H5442"
        strSQL += ",tb1.H5262 as tb1_H5262"
        strSQL += ",tb1.H5471 as tb1_H5471"
        strSQL += ",tb1.H5481 as tb1_H5481"
        strSQL += ",tb1.H5491 as tb1_H5491"
        strSQL += ",tb1.H5504 as tb1_H5504"
        strSQL += ",tb1.H5503 as tb1_H5503"
        strSQL += ",tb1.H5502 as tb1_H5502"
        strSQL += ",tb1.H5511 as tb1_H5511"
        strSQL += ",tb1.H5521 as tb1_H5521"
        strSQL += ",tb1.H5531 as tb1_H5531"
        strSQL += ",tb1.H5501 as tb1_H5501"
        ' These four literals are worked out in VB, not SQL, from gﾈﾝﾄﾞ shifted by -2, -1, 0 and
        ' +1 years, with spaces stripped, so every row carries the same values.
        strSQL += ",'" + cm.GetWareki(DateAdd("yyyy", -2, gﾈﾝﾄﾞ)).Replace(" ", "") + "' as Wareki02"
        strSQL += ",'" + cm.GetWareki(DateAdd("yyyy", -1, gﾈﾝﾄﾞ)).Replace(" ", "") + "' as Wareki01"
        strSQL += ",'" + cm.GetWareki(gﾈﾝﾄﾞ).Replace(" ", "") + "' as Wareki"
        strSQL += ",'" + cm.GetWareki(DateAdd("yyyy", +1, gﾈﾝﾄﾞ)).Replace(" ", "") + "' as Wareki1"
        strSQL += ", hm1.TNM as hm1_TNM"
        strSQL += ", hm1.HNM as hm1_HNM"
        strSQL += ", tm1.TNM as tm1_TNM"
        ' Uses oldhcd when it is positive and hcd otherwise, zero-padded to three digits by
        ' 'FM000' (for example, 7 becomes "007").
        strSQL += ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd"
        strSQL += ", jm1.印刷F as jm1_印刷F"
        strSQL += ", jm1.ﾁｪｯｸ日付 as jm1_ﾁｪｯｸ日付"
        strSQL += ", to_char(jm1.ﾁｪｯｸ時間,'HH24:MI:SS') as jm1_ﾁｪｯｸ時間"
        strSQL += ", gm1.GENGO as gm1_GENGO"
        strSQL += ", gm1.SDATE as gm1_SDATE"
        strSQL += ", gm2.GENGO as gm2_GENGO"
        strSQL += ", gm2.SDATE as gm2_SDATE"
        strSQL += ", gm3.GENGO as gm3_GENGO"
        strSQL += ", gm3.SDATE as gm3_SDATE"

        ' And binds tighter than Or, so the test is (1..299) Or 0 Or 999. For example, 150 gives
        ' gﾈﾝｹﾞﾂ minus three months and 300 gives minus two. IIf evaluates both DateAdd calls
        ' either way.
        Dim stuki As Date = IIf(gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999, DateAdd("m", -3, gﾈﾝｹﾞﾂ), DateAdd("m", -2, gﾈﾝｹﾞﾂ))

        ' stuki is embedded through VB's default Date-to-String conversion, so its text follows
        ' the current culture.
        strSQL += ",'" & stuki & "' as stuki"

        strSQL += " from HENY08032 as tb1"
        strSQL += " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and  hm1.HCD = tb1.HCD"
        strSQL += " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"
        ' The join only matches status rows with DIV = 'H'. Because it is a left join, rows
        ' without a status still appear, with null jm1 columns.
        strSQL += " left join 状況F as jm1 on jm1.NENDO=tb1.NENDO and jm1.TCD=tb1.TCD and jm1.HCD=tb1.HCD and jm1.DIV='H'"
        ' Each GENGO join picks rows whose SDATE..EDATE span contains gﾈﾝﾄﾞ, gﾈﾝｹﾞﾂ or stuki,
        ' compared as fixed-width yyyyMMdd strings.
        strSQL += " left join GENGO as gm1 on gm1.SDATE <= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'"
        strSQL += " left join GENGO as gm2 on gm2.SDATE <= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "' AND gm2.EDATE >= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'"
        strSQL += " left join GENGO as gm3 on gm3.SDATE <= '" & stuki.ToString("yyyyMMdd") & "' AND gm3.EDATE >= '" & stuki.ToString("yyyyMMdd") & "'"
        ' gikbn1 = 0 keeps only the HCD in gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, and gikbn1 = 1 keeps each HCD whose
        ' master SEL is 1. Either way, HCD must fall in 300..887, so gikbn1 = 0 with an HCD below
        ' 300 returns no rows.
        strSQL += "  where tb1.NENDO =  '" & CStr(gﾈﾝﾄﾞ) & "'  and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & "  and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & "  and   " & gikbn1.ToString() & " = 0) or ( (select SEL from 保険者マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD)  = 1  and   " & gikbn1.ToString() & "= 1))  and  tb1.HCD between 300 and 887"
        strSQL += " ORDER BY tb1.hcd "


        strSQL += ";"


        Try
            ' PrintExec's True is the only success signal this method uses.
            If PrintExec("H0704印", strSQL) = True Then
                H0704印_Print = True
            End If
        Catch ex As Exception
            ' The original exception is kept as the inner exception, and its message is prefixed
            ' with the report key with no separator.
            Throw New Exception("H0704印" & ex.Message, ex)
        End Try
    End Function

End Class
