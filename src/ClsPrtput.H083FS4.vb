' Copies values from joined HENY09F31 rows into numbered slot columns of the matching HENYFINP2
' row, for the year in gﾈﾝﾄﾞ and the TCD in gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ. One SELECT joins the two tables on
' NENDO, TCD and HCD and keeps only DIV values 19 through 36. Each returned row then drives its
' own UPDATE, which is built as text and run through db.ExecuteSql before the next Read. The DIV
' number picks both the column family (H301 for 19 to 27, H401 for 28 to 36) and the two-digit
' slot suffix, so nine HENY09F31 fields land in nine distinct HENYFINP2 columns. Option Strict Off
' lets the code compare and concatenate the reader's Object values without casts.
Option Strict Off
Imports Microsoft.VisualBasic
Imports System
Imports System.Web
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports System.Drawing.Printing
Imports System.Data.Odbc

Partial Public Class ClsPrtput

    ''' <summary>
    ''' H083FS4処理
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function H083FS4() As Boolean

        ' Declared outside the Try block so that Finally can dispose it even when the query or an
        ' update throws part way through the loop.
        Dim dr As OdbcDataReader = Nothing
        ' Set to True only after every update has run. On any exception the method throws instead,
        ' so a caller that receives a return value always receives True, including when no rows
        ' matched.
        Dim flag As Boolean = False

        'SQL文作成
        Dim Sql As String
        ' The select list returns HENYFINP2 columns with a tb1_ prefix and HENY09F31 fields with a
        ' tb2_ prefix. The prefixes are needed because both tables have NENDO, TCD and HCD, and
        ' the loop reads every value by these aliased names. tb1_NENDO, tb1_TCD and tb1_HCD
        ' identify the row each UPDATE targets.
        Sql = "select "
        Sql += " tb1.NENDO as tb1_NENDO"
        Sql += ",tb1.TCD as tb1_TCD"
        Sql += ",tb1.HCD as tb1_HCD"
        Sql += ",tb1.H301001 as tb1_H301001"
        Sql += ",tb1.H301002 as tb1_H301002"
        Sql += ",tb1.H301003 as tb1_H301003"
        Sql += ",tb1.H301004 as tb1_H301004"
        Sql += ",tb1.H301005 as tb1_H301005"
        Sql += ",tb1.H301006 as tb1_H301006"
        Sql += ",tb1.H301007 as tb1_H301007"
        Sql += ",tb1.H301008 as tb1_H301008"
        Sql += ",tb1.H301009 as tb1_H301009"
        Sql += ",tb1.H301101 as tb1_H301101"
        Sql += ",tb1.H301102 as tb1_H301102"
        Sql += ",tb1.H301103 as tb1_H301103"
        Sql += ",tb1.H301104 as tb1_H301104"
        Sql += ",tb1.H301105 as tb1_H301105"
        Sql += ",tb1.H301106 as tb1_H301106"
        Sql += ",tb1.H301107 as tb1_H301107"
        Sql += ",tb1.H301108 as tb1_H301108"
        Sql += ",tb1.H301109 as tb1_H301109"
        Sql += ",tb1.H301201 as tb1_H301201"
        Sql += ",tb1.H301202 as tb1_H301202"
        Sql += ",tb1.H301203 as tb1_H301203"
        Sql += ",tb1.H301204 as tb1_H301204"
        Sql += ",tb1.H301205 as tb1_H301205"
        Sql += ",tb1.H301206 as tb1_H301206"
        Sql += ",tb1.H301207 as tb1_H301207"
        Sql += ",tb1.H301208 as tb1_H301208"
        Sql += ",tb1.H301209 as tb1_H301209"
        Sql += ",tb1.H301301 as tb1_H301301"
        Sql += ",tb1.H301302 as tb1_H301302"
        Sql += ",tb1.H301303 as tb1_H301303"
        Sql += ",tb1.H301304 as tb1_H301304"
        Sql += ",tb1.H301305 as tb1_H301305"
        Sql += ",tb1.H301306 as tb1_H301306"
        Sql += ",tb1.H301307 as tb1_H301307"
        Sql += ",tb1.H301308 as tb1_H301308"
        Sql += ",tb1.H301309 as tb1_H301309"
        Sql += ",tb1.H301401 as tb1_H301401"
        Sql += ",tb1.H301402 as tb1_H301402"
        Sql += ",tb1.H301403 as tb1_H301403"
        Sql += ",tb1.H301404 as tb1_H301404"
        Sql += ",tb1.H301405 as tb1_H301405"
        Sql += ",tb1.H301406 as tb1_H301406"
        Sql += ",tb1.H301407 as tb1_H301407"
        Sql += ",tb1.H301408 as tb1_H301408"
        Sql += ",tb1.H301409 as tb1_H301409"
        Sql += ",tb1.H301501 as tb1_H301501"
        Sql += ",tb1.H301502 as tb1_H301502"
        Sql += ",tb1.H301503 as tb1_H301503"
        Sql += ",tb1.H301504 as tb1_H301504"
        Sql += ",tb1.H301505 as tb1_H301505"
        Sql += ",tb1.H301506 as tb1_H301506"
        Sql += ",tb1.H301507 as tb1_H301507"
        Sql += ",tb1.H301508 as tb1_H301508"
        Sql += ",tb1.H301509 as tb1_H301509"
        Sql += ",tb1.H301701 as tb1_H301701"
        Sql += ",tb1.H301702 as tb1_H301702"
        Sql += ",tb1.H301703 as tb1_H301703"
        Sql += ",tb1.H301704 as tb1_H301704"
        Sql += ",tb1.H301705 as tb1_H301705"
        Sql += ",tb1.H301706 as tb1_H301706"
        Sql += ",tb1.H301707 as tb1_H301707"
        Sql += ",tb1.H301708 as tb1_H301708"
        Sql += ",tb1.H301709 as tb1_H301709"
        Sql += ",tb1.H301801 as tb1_H301801"
        Sql += ",tb1.H301802 as tb1_H301802"
        Sql += ",tb1.H301803 as tb1_H301803"
        Sql += ",tb1.H301804 as tb1_H301804"
        Sql += ",tb1.H301805 as tb1_H301805"
        Sql += ",tb1.H301806 as tb1_H301806"
        Sql += ",tb1.H301807 as tb1_H301807"
        Sql += ",tb1.H301808 as tb1_H301808"
        Sql += ",tb1.H301809 as tb1_H301809"
        Sql += ",tb1.H301901 as tb1_H301901"
        Sql += ",tb1.H301902 as tb1_H301902"
        Sql += ",tb1.H301903 as tb1_H301903"
        Sql += ",tb1.H301904 as tb1_H301904"
        Sql += ",tb1.H301905 as tb1_H301905"
        Sql += ",tb1.H301906 as tb1_H301906"
        Sql += ",tb1.H301907 as tb1_H301907"
        Sql += ",tb1.H301908 as tb1_H301908"
        Sql += ",tb1.H301909 as tb1_H301909"
        Sql += ",tb1.H401001 as tb1_H401001"
        Sql += ",tb1.H401002 as tb1_H401002"
        Sql += ",tb1.H401003 as tb1_H401003"
        Sql += ",tb1.H401004 as tb1_H401004"
        Sql += ",tb1.H401005 as tb1_H401005"
        Sql += ",tb1.H401006 as tb1_H401006"
        Sql += ",tb1.H401007 as tb1_H401007"
        Sql += ",tb1.H401008 as tb1_H401008"
        Sql += ",tb1.H401009 as tb1_H401009"
        Sql += ",tb1.H401101 as tb1_H401101"
        Sql += ",tb1.H401102 as tb1_H401102"
        Sql += ",tb1.H401103 as tb1_H401103"
        Sql += ",tb1.H401104 as tb1_H401104"
        Sql += ",tb1.H401105 as tb1_H401105"
        Sql += ",tb1.H401106 as tb1_H401106"
        Sql += ",tb1.H401107 as tb1_H401107"
        Sql += ",tb1.H401108 as tb1_H401108"
        Sql += ",tb1.H401109 as tb1_H401109"
        Sql += ",tb1.H401201 as tb1_H401201"
        Sql += ",tb1.H401202 as tb1_H401202"
        Sql += ",tb1.H401203 as tb1_H401203"
        Sql += ",tb1.H401204 as tb1_H401204"
        Sql += ",tb1.H401205 as tb1_H401205"
        Sql += ",tb1.H401206 as tb1_H401206"
        Sql += ",tb1.H401207 as tb1_H401207"
        Sql += ",tb1.H401208 as tb1_H401208"
        Sql += ",tb1.H401209 as tb1_H401209"
        Sql += ",tb1.H401301 as tb1_H401301"
        Sql += ",tb1.H401302 as tb1_H401302"
        Sql += ",tb1.H401303 as tb1_H401303"
        Sql += ",tb1.H401304 as tb1_H401304"
        Sql += ",tb1.H401305 as tb1_H401305"
        Sql += ",tb1.H401306 as tb1_H401306"
        Sql += ",tb1.H401307 as tb1_H401307"
        Sql += ",tb1.H401308 as tb1_H401308"
        Sql += ",tb1.H401309 as tb1_H401309"
        Sql += ",tb1.H401401 as tb1_H401401"
        Sql += ",tb1.H401402 as tb1_H401402"
        Sql += ",tb1.H401403 as tb1_H401403"
        Sql += ",tb1.H401404 as tb1_H401404"
        Sql += ",tb1.H401405 as tb1_H401405"
        Sql += ",tb1.H401406 as tb1_H401406"
        Sql += ",tb1.H401407 as tb1_H401407"
        Sql += ",tb1.H401408 as tb1_H401408"
        Sql += ",tb1.H401409 as tb1_H401409"
        Sql += ",tb1.H401501 as tb1_H401501"
        Sql += ",tb1.H401502 as tb1_H401502"
        Sql += ",tb1.H401503 as tb1_H401503"
        Sql += ",tb1.H401504 as tb1_H401504"
        Sql += ",tb1.H401505 as tb1_H401505"
        Sql += ",tb1.H401506 as tb1_H401506"
        Sql += ",tb1.H401507 as tb1_H401507"
        Sql += ",tb1.H401508 as tb1_H401508"
        Sql += ",tb1.H401509 as tb1_H401509"
        Sql += ",tb1.H401701 as tb1_H401701"
        Sql += ",tb1.H401702 as tb1_H401702"
        Sql += ",tb1.H401703 as tb1_H401703"
        Sql += ",tb1.H401704 as tb1_H401704"
        Sql += ",tb1.H401705 as tb1_H401705"
        Sql += ",tb1.H401706 as tb1_H401706"
        Sql += ",tb1.H401707 as tb1_H401707"
        Sql += ",tb1.H401708 as tb1_H401708"
        Sql += ",tb1.H401709 as tb1_H401709"
        Sql += ",tb1.H401801 as tb1_H401801"
        Sql += ",tb1.H401802 as tb1_H401802"
        Sql += ",tb1.H401803 as tb1_H401803"
        Sql += ",tb1.H401804 as tb1_H401804"
        Sql += ",tb1.H401805 as tb1_H401805"
        Sql += ",tb1.H401806 as tb1_H401806"
        Sql += ",tb1.H401807 as tb1_H401807"
        Sql += ",tb1.H401808 as tb1_H401808"
        Sql += ",tb1.H401809 as tb1_H401809"
        Sql += ",tb1.H401901 as tb1_H401901"
        Sql += ",tb1.H401902 as tb1_H401902"
        Sql += ",tb1.H401903 as tb1_H401903"
        Sql += ",tb1.H401904 as tb1_H401904"
        Sql += ",tb1.H401905 as tb1_H401905"
        Sql += ",tb1.H401906 as tb1_H401906"
        Sql += ",tb1.H401907 as tb1_H401907"
        Sql += ",tb1.H401908 as tb1_H401908"
        Sql += ",tb1.H401909 as tb1_H401909"
        ' These tb2 fields are the source values. H0010 is written as quoted text, while H0011 to
        ' H0015 and H0017 to H0019 are written unquoted. There is no H0016 here, so the target
        ' families also skip it: H3015xx is followed directly by H3017xx, and likewise for H401.
        Sql += ",tb2.DIV as tb2_DIV"
        Sql += ",tb2.H0010 as tb2_H0010"
        Sql += ",tb2.H0011 as tb2_H0011"
        Sql += ",tb2.H0012 as tb2_H0012"
        Sql += ",tb2.H0013 as tb2_H0013"
        Sql += ",tb2.H0014 as tb2_H0014"
        Sql += ",tb2.H0015 as tb2_H0015"
        Sql += ",tb2.H0017 as tb2_H0017"
        Sql += ",tb2.H0018 as tb2_H0018"
        Sql += ",tb2.H0019 as tb2_H0019"
        ' tb1 is the table updated later and tb2 supplies the values. Because of the inner join, a
        ' HENYFINP2 row with no HENY09F31 row in range is left untouched, and a HENY09F31 row with
        ' no HENYFINP2 counterpart produces no statement.
        Sql += " from HENYFINP2 as tb1"
        ' Matching on all three key columns pairs each HENYFINP2 row with every HENY09F31 row that
        ' shares its NENDO, TCD and HCD. As a result, one tb1 row can appear several times, once
        ' per matching DIV.
        Sql += " inner join HENY09F31 as tb2 on tb1.NENDO =  tb2.NENDO and tb1.TCD =  tb2.TCD and tb1.HCD =  tb2.HCD"
        ' Only DIV 19 through 36 have target slots below. The block 19 to 27 maps to the H301
        ' slots 01 to 09, and the block 28 to 36 maps to the H401 slots 01 to 09.
        Sql += " where tb2.DIV between 19 and 36"
        ' The year value is inserted as a quoted string and the TCD as a bare number from
        ' ToString, both written straight into the SQL text. Sorting by DIV makes the updates run
        ' in DIV order. If two joined rows ever share a key and a DIV, the one read later decides
        ' the stored values.
        Sql &= " and tb1.NENDO = '" & gﾈﾝﾄﾞ & "' and tb1.TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & " order by tb2.DIV;"

        ' Any failure in the select or in a single update stops the loop. This method does not
        ' undo updates that have already been executed.
        Try
            '実行
            dr = db.ExecuteSql2(Sql, -1)

            ' When no rows match, nothing is updated and execution still reaches flag = True.
            If dr.HasRows Then
                ' Reading until Read returns False visits each joined row once, and each iteration
                ' issues exactly one UPDATE statement.
                Do Until dr.Read = False
                    ' The statement is rebuilt from empty on every row, so assignments from the
                    ' previous DIV never carry over into the next statement.
                    Dim Sql2 As String = ""
                    Sql2 = "UPDATE HENYFINP2 SET "
                    ' NENDO is set to its own value so the SET list always has a first item. Every
                    ' DIV-specific assignment below starts with a comma and can be appended
                    ' without checking whether it comes first; without this line the statement
                    ' would read "SET ," and fail. The value is joined with + through late
                    ' binding.
                    Sql2 += " NENDO =  " & "'" + dr("tb1_NENDO") + "'"
                    ' Each group of nine If statements tests DIV against a different value, so for
                    ' a DIV in 19 to 27 exactly one If per H301 group matches and no H401 If
                    ' matches; the reverse holds for 28 to 36. The slot suffix is DIV minus 18 for
                    ' H301 and DIV minus 27 for H401. For example, DIV 21 gives slot 03 in H301,
                    ' and DIV 30 gives slot 03 in H401.
                    If dr("tb2_DIV") = 19 Then
                        ' H0010 is the only value written as a text literal. It is wrapped in
                        ' single quotes and any embedded single quote is doubled, so a value ab'c
                        ' becomes 'ab''c' in the statement.
                        Sql2 += ",H301001 =  " & "'" + dr("tb2_H0010").ToString().Replace("'", "''") + "'"
                    End If
                    ' The H0010 branches differ only in the DIV tested and the slot written: DIV
                    ' 20 writes H301002 and DIV 27 writes H301009.
                    If dr("tb2_DIV") = 20 Then
                        Sql2 += ",H301002 =  " & "'" + dr("tb2_H0010").ToString().Replace("'", "''") + "'"
                    End If
                    If dr("tb2_DIV") = 21 Then
                        Sql2 += ",H301003 =  " & "'" + dr("tb2_H0010").ToString().Replace("'", "''") + "'"
                    End If
                    If dr("tb2_DIV") = 22 Then
                        Sql2 += ",H301004 =  " & "'" + dr("tb2_H0010").ToString().Replace("'", "''") + "'"
                    End If
                    If dr("tb2_DIV") = 23 Then
                        Sql2 += ",H301005 =  " & "'" + dr("tb2_H0010").ToString().Replace("'", "''") + "'"
                    End If
                    If dr("tb2_DIV") = 24 Then
                        Sql2 += ",H301006 =  " & "'" + dr("tb2_H0010").ToString().Replace("'", "''") + "'"
                    End If
                    If dr("tb2_DIV") = 25 Then
                        Sql2 += ",H301007 =  " & "'" + dr("tb2_H0010").ToString().Replace("'", "''") + "'"
                    End If
                    If dr("tb2_DIV") = 26 Then
                        Sql2 += ",H301008 =  " & "'" + dr("tb2_H0010").ToString().Replace("'", "''") + "'"
                    End If
                    If dr("tb2_DIV") = 27 Then
                        Sql2 += ",H301009 =  " & "'" + dr("tb2_H0010").ToString().Replace("'", "''") + "'"
                    End If
                    ' From here on, values are appended without quotes exactly as ToString renders
                    ' them, so they have to be valid SQL literals for their target columns. The
                    ' target name is H301, then the last digit of the source field, then the
                    ' two-digit slot. For DIV 19 with H0011 equal to 120, the fragment is
                    ' ",H301101 =  120".
                    If dr("tb2_DIV") = 19 Then
                        Sql2 += ",H301101 =  " & dr("tb2_H0011").ToString()
                    End If
                    If dr("tb2_DIV") = 20 Then
                        Sql2 += ",H301102 =  " & dr("tb2_H0011").ToString()
                    End If
                    If dr("tb2_DIV") = 21 Then
                        Sql2 += ",H301103 =  " & dr("tb2_H0011").ToString()
                    End If
                    If dr("tb2_DIV") = 22 Then
                        Sql2 += ",H301104 =  " & dr("tb2_H0011").ToString()
                    End If
                    If dr("tb2_DIV") = 23 Then
                        Sql2 += ",H301105 =  " & dr("tb2_H0011").ToString()
                    End If
                    If dr("tb2_DIV") = 24 Then
                        Sql2 += ",H301106 =  " & dr("tb2_H0011").ToString()
                    End If
                    If dr("tb2_DIV") = 25 Then
                        Sql2 += ",H301107 =  " & dr("tb2_H0011").ToString()
                    End If
                    If dr("tb2_DIV") = 26 Then
                        Sql2 += ",H301108 =  " & dr("tb2_H0011").ToString()
                    End If
                    If dr("tb2_DIV") = 27 Then
                        Sql2 += ",H301109 =  " & dr("tb2_H0011").ToString()
                    End If
                    ' H0012 fills H3012xx. For example, DIV 24 writes H301206, because 24 minus 18
                    ' gives slot 06.
                    If dr("tb2_DIV") = 19 Then
                        Sql2 += ",H301201 =  " & dr("tb2_H0012").ToString()
                    End If
                    If dr("tb2_DIV") = 20 Then
                        Sql2 += ",H301202 =  " & dr("tb2_H0012").ToString()
                    End If
                    If dr("tb2_DIV") = 21 Then
                        Sql2 += ",H301203 =  " & dr("tb2_H0012").ToString()
                    End If
                    If dr("tb2_DIV") = 22 Then
                        Sql2 += ",H301204 =  " & dr("tb2_H0012").ToString()
                    End If
                    If dr("tb2_DIV") = 23 Then
                        Sql2 += ",H301205 =  " & dr("tb2_H0012").ToString()
                    End If
                    If dr("tb2_DIV") = 24 Then
                        Sql2 += ",H301206 =  " & dr("tb2_H0012").ToString()
                    End If
                    If dr("tb2_DIV") = 25 Then
                        Sql2 += ",H301207 =  " & dr("tb2_H0012").ToString()
                    End If
                    If dr("tb2_DIV") = 26 Then
                        Sql2 += ",H301208 =  " & dr("tb2_H0012").ToString()
                    End If
                    If dr("tb2_DIV") = 27 Then
                        Sql2 += ",H301209 =  " & dr("tb2_H0012").ToString()
                    End If
                    ' H0013 fills H3013xx. DIV 27, the last H301 slot, writes H301309.
                    If dr("tb2_DIV") = 19 Then
                        Sql2 += ",H301301 =  " & dr("tb2_H0013").ToString()
                    End If
                    If dr("tb2_DIV") = 20 Then
                        Sql2 += ",H301302 =  " & dr("tb2_H0013").ToString()
                    End If
                    If dr("tb2_DIV") = 21 Then
                        Sql2 += ",H301303 =  " & dr("tb2_H0013").ToString()
                    End If
                    If dr("tb2_DIV") = 22 Then
                        Sql2 += ",H301304 =  " & dr("tb2_H0013").ToString()
                    End If
                    If dr("tb2_DIV") = 23 Then
                        Sql2 += ",H301305 =  " & dr("tb2_H0013").ToString()
                    End If
                    If dr("tb2_DIV") = 24 Then
                        Sql2 += ",H301306 =  " & dr("tb2_H0013").ToString()
                    End If
                    If dr("tb2_DIV") = 25 Then
                        Sql2 += ",H301307 =  " & dr("tb2_H0013").ToString()
                    End If
                    If dr("tb2_DIV") = 26 Then
                        Sql2 += ",H301308 =  " & dr("tb2_H0013").ToString()
                    End If
                    If dr("tb2_DIV") = 27 Then
                        Sql2 += ",H301309 =  " & dr("tb2_H0013").ToString()
                    End If
                    ' H0014 fills H3014xx, so DIV 19 writes H301401.
                    If dr("tb2_DIV") = 19 Then
                        Sql2 += ",H301401 =  " & dr("tb2_H0014").ToString()
                    End If
                    If dr("tb2_DIV") = 20 Then
                        Sql2 += ",H301402 =  " & dr("tb2_H0014").ToString()
                    End If
                    If dr("tb2_DIV") = 21 Then
                        Sql2 += ",H301403 =  " & dr("tb2_H0014").ToString()
                    End If
                    If dr("tb2_DIV") = 22 Then
                        Sql2 += ",H301404 =  " & dr("tb2_H0014").ToString()
                    End If
                    If dr("tb2_DIV") = 23 Then
                        Sql2 += ",H301405 =  " & dr("tb2_H0014").ToString()
                    End If
                    If dr("tb2_DIV") = 24 Then
                        Sql2 += ",H301406 =  " & dr("tb2_H0014").ToString()
                    End If
                    If dr("tb2_DIV") = 25 Then
                        Sql2 += ",H301407 =  " & dr("tb2_H0014").ToString()
                    End If
                    If dr("tb2_DIV") = 26 Then
                        Sql2 += ",H301408 =  " & dr("tb2_H0014").ToString()
                    End If
                    If dr("tb2_DIV") = 27 Then
                        Sql2 += ",H301409 =  " & dr("tb2_H0014").ToString()
                    End If
                    ' H0015 fills H3015xx. DIV 23 writes H301505, because 23 minus 18 gives slot
                    ' 05.
                    If dr("tb2_DIV") = 19 Then
                        Sql2 += ",H301501 =  " & dr("tb2_H0015").ToString()
                    End If
                    If dr("tb2_DIV") = 20 Then
                        Sql2 += ",H301502 =  " & dr("tb2_H0015").ToString()
                    End If
                    If dr("tb2_DIV") = 21 Then
                        Sql2 += ",H301503 =  " & dr("tb2_H0015").ToString()
                    End If
                    If dr("tb2_DIV") = 22 Then
                        Sql2 += ",H301504 =  " & dr("tb2_H0015").ToString()
                    End If
                    If dr("tb2_DIV") = 23 Then
                        Sql2 += ",H301505 =  " & dr("tb2_H0015").ToString()
                    End If
                    If dr("tb2_DIV") = 24 Then
                        Sql2 += ",H301506 =  " & dr("tb2_H0015").ToString()
                    End If
                    If dr("tb2_DIV") = 25 Then
                        Sql2 += ",H301507 =  " & dr("tb2_H0015").ToString()
                    End If
                    If dr("tb2_DIV") = 26 Then
                        Sql2 += ",H301508 =  " & dr("tb2_H0015").ToString()
                    End If
                    If dr("tb2_DIV") = 27 Then
                        Sql2 += ",H301509 =  " & dr("tb2_H0015").ToString()
                    End If
                    ' The source list jumps from H0015 to H0017, and the targets follow: H0017
                    ' fills H3017xx, and no H3016xx column is ever assigned.
                    If dr("tb2_DIV") = 19 Then
                        Sql2 += ",H301701 =  " & dr("tb2_H0017").ToString()
                    End If
                    If dr("tb2_DIV") = 20 Then
                        Sql2 += ",H301702 =  " & dr("tb2_H0017").ToString()
                    End If
                    If dr("tb2_DIV") = 21 Then
                        Sql2 += ",H301703 =  " & dr("tb2_H0017").ToString()
                    End If
                    If dr("tb2_DIV") = 22 Then
                        Sql2 += ",H301704 =  " & dr("tb2_H0017").ToString()
                    End If
                    If dr("tb2_DIV") = 23 Then
                        Sql2 += ",H301705 =  " & dr("tb2_H0017").ToString()
                    End If
                    If dr("tb2_DIV") = 24 Then
                        Sql2 += ",H301706 =  " & dr("tb2_H0017").ToString()
                    End If
                    If dr("tb2_DIV") = 25 Then
                        Sql2 += ",H301707 =  " & dr("tb2_H0017").ToString()
                    End If
                    If dr("tb2_DIV") = 26 Then
                        Sql2 += ",H301708 =  " & dr("tb2_H0017").ToString()
                    End If
                    If dr("tb2_DIV") = 27 Then
                        Sql2 += ",H301709 =  " & dr("tb2_H0017").ToString()
                    End If
                    ' H0018 fills H3018xx. DIV 26 writes H301808.
                    If dr("tb2_DIV") = 19 Then
                        Sql2 += ",H301801 =  " & dr("tb2_H0018").ToString()
                    End If
                    If dr("tb2_DIV") = 20 Then
                        Sql2 += ",H301802 =  " & dr("tb2_H0018").ToString()
                    End If
                    If dr("tb2_DIV") = 21 Then
                        Sql2 += ",H301803 =  " & dr("tb2_H0018").ToString()
                    End If
                    If dr("tb2_DIV") = 22 Then
                        Sql2 += ",H301804 =  " & dr("tb2_H0018").ToString()
                    End If
                    If dr("tb2_DIV") = 23 Then
                        Sql2 += ",H301805 =  " & dr("tb2_H0018").ToString()
                    End If
                    If dr("tb2_DIV") = 24 Then
                        Sql2 += ",H301806 =  " & dr("tb2_H0018").ToString()
                    End If
                    If dr("tb2_DIV") = 25 Then
                        Sql2 += ",H301807 =  " & dr("tb2_H0018").ToString()
                    End If
                    If dr("tb2_DIV") = 26 Then
                        Sql2 += ",H301808 =  " & dr("tb2_H0018").ToString()
                    End If
                    If dr("tb2_DIV") = 27 Then
                        Sql2 += ",H301809 =  " & dr("tb2_H0018").ToString()
                    End If
                    ' H0019 fills H3019xx, the last H301 family. After this group, a DIV 19 to 27
                    ' row has collected exactly nine assignments plus the NENDO one.
                    If dr("tb2_DIV") = 19 Then
                        Sql2 += ",H301901 =  " & dr("tb2_H0019").ToString()
                    End If
                    If dr("tb2_DIV") = 20 Then
                        Sql2 += ",H301902 =  " & dr("tb2_H0019").ToString()
                    End If
                    If dr("tb2_DIV") = 21 Then
                        Sql2 += ",H301903 =  " & dr("tb2_H0019").ToString()
                    End If
                    If dr("tb2_DIV") = 22 Then
                        Sql2 += ",H301904 =  " & dr("tb2_H0019").ToString()
                    End If
                    If dr("tb2_DIV") = 23 Then
                        Sql2 += ",H301905 =  " & dr("tb2_H0019").ToString()
                    End If
                    If dr("tb2_DIV") = 24 Then
                        Sql2 += ",H301906 =  " & dr("tb2_H0019").ToString()
                    End If
                    If dr("tb2_DIV") = 25 Then
                        Sql2 += ",H301907 =  " & dr("tb2_H0019").ToString()
                    End If
                    If dr("tb2_DIV") = 26 Then
                        Sql2 += ",H301908 =  " & dr("tb2_H0019").ToString()
                    End If
                    If dr("tb2_DIV") = 27 Then
                        Sql2 += ",H301909 =  " & dr("tb2_H0019").ToString()
                    End If

                    ' The H401 half repeats the same layout shifted by nine DIV values: DIV 28
                    ' maps to slot 01 and DIV 36 to slot 09. As before, H0010 is the quoted text
                    ' value, so DIV 32 writes H401005 as a quoted string.
                    If dr("tb2_DIV") = 28 Then
                        Sql2 += ",H401001 =  " & "'" + dr("tb2_H0010").ToString().Replace("'", "''") + "'"
                    End If
                    If dr("tb2_DIV") = 29 Then
                        Sql2 += ",H401002 =  " & "'" + dr("tb2_H0010").ToString().Replace("'", "''") + "'"
                    End If
                    If dr("tb2_DIV") = 30 Then
                        Sql2 += ",H401003 =  " & "'" + dr("tb2_H0010").ToString().Replace("'", "''") + "'"
                    End If
                    If dr("tb2_DIV") = 31 Then
                        Sql2 += ",H401004 =  " & "'" + dr("tb2_H0010").ToString().Replace("'", "''") + "'"
                    End If
                    If dr("tb2_DIV") = 32 Then
                        Sql2 += ",H401005 =  " & "'" + dr("tb2_H0010").ToString().Replace("'", "''") + "'"
                    End If
                    If dr("tb2_DIV") = 33 Then
                        Sql2 += ",H401006 =  " & "'" + dr("tb2_H0010").ToString().Replace("'", "''") + "'"
                    End If
                    If dr("tb2_DIV") = 34 Then
                        Sql2 += ",H401007 =  " & "'" + dr("tb2_H0010").ToString().Replace("'", "''") + "'"
                    End If
                    If dr("tb2_DIV") = 35 Then
                        Sql2 += ",H401008 =  " & "'" + dr("tb2_H0010").ToString().Replace("'", "''") + "'"
                    End If
                    If dr("tb2_DIV") = 36 Then
                        Sql2 += ",H401009 =  " & "'" + dr("tb2_H0010").ToString().Replace("'", "''") + "'"
                    End If
                    ' H0011 fills H4011xx unquoted. DIV 36 writes H401109.
                    If dr("tb2_DIV") = 28 Then
                        Sql2 += ",H401101 =  " & dr("tb2_H0011").ToString()
                    End If
                    If dr("tb2_DIV") = 29 Then
                        Sql2 += ",H401102 =  " & dr("tb2_H0011").ToString()
                    End If
                    If dr("tb2_DIV") = 30 Then
                        Sql2 += ",H401103 =  " & dr("tb2_H0011").ToString()
                    End If
                    If dr("tb2_DIV") = 31 Then
                        Sql2 += ",H401104 =  " & dr("tb2_H0011").ToString()
                    End If
                    If dr("tb2_DIV") = 32 Then
                        Sql2 += ",H401105 =  " & dr("tb2_H0011").ToString()
                    End If
                    If dr("tb2_DIV") = 33 Then
                        Sql2 += ",H401106 =  " & dr("tb2_H0011").ToString()
                    End If
                    If dr("tb2_DIV") = 34 Then
                        Sql2 += ",H401107 =  " & dr("tb2_H0011").ToString()
                    End If
                    If dr("tb2_DIV") = 35 Then
                        Sql2 += ",H401108 =  " & dr("tb2_H0011").ToString()
                    End If
                    If dr("tb2_DIV") = 36 Then
                        Sql2 += ",H401109 =  " & dr("tb2_H0011").ToString()
                    End If
                    ' H0012 fills H4012xx. DIV 29 writes H401202.
                    If dr("tb2_DIV") = 28 Then
                        Sql2 += ",H401201 =  " & dr("tb2_H0012").ToString()
                    End If
                    If dr("tb2_DIV") = 29 Then
                        Sql2 += ",H401202 =  " & dr("tb2_H0012").ToString()
                    End If
                    If dr("tb2_DIV") = 30 Then
                        Sql2 += ",H401203 =  " & dr("tb2_H0012").ToString()
                    End If
                    If dr("tb2_DIV") = 31 Then
                        Sql2 += ",H401204 =  " & dr("tb2_H0012").ToString()
                    End If
                    If dr("tb2_DIV") = 32 Then
                        Sql2 += ",H401205 =  " & dr("tb2_H0012").ToString()
                    End If
                    If dr("tb2_DIV") = 33 Then
                        Sql2 += ",H401206 =  " & dr("tb2_H0012").ToString()
                    End If
                    If dr("tb2_DIV") = 34 Then
                        Sql2 += ",H401207 =  " & dr("tb2_H0012").ToString()
                    End If
                    If dr("tb2_DIV") = 35 Then
                        Sql2 += ",H401208 =  " & dr("tb2_H0012").ToString()
                    End If
                    If dr("tb2_DIV") = 36 Then
                        Sql2 += ",H401209 =  " & dr("tb2_H0012").ToString()
                    End If
                    ' H0013 fills H4013xx. DIV 31 writes H401304, because 31 minus 27 gives slot
                    ' 04.
                    If dr("tb2_DIV") = 28 Then
                        Sql2 += ",H401301 =  " & dr("tb2_H0013").ToString()
                    End If
                    If dr("tb2_DIV") = 29 Then
                        Sql2 += ",H401302 =  " & dr("tb2_H0013").ToString()
                    End If
                    If dr("tb2_DIV") = 30 Then
                        Sql2 += ",H401303 =  " & dr("tb2_H0013").ToString()
                    End If
                    If dr("tb2_DIV") = 31 Then
                        Sql2 += ",H401304 =  " & dr("tb2_H0013").ToString()
                    End If
                    If dr("tb2_DIV") = 32 Then
                        Sql2 += ",H401305 =  " & dr("tb2_H0013").ToString()
                    End If
                    If dr("tb2_DIV") = 33 Then
                        Sql2 += ",H401306 =  " & dr("tb2_H0013").ToString()
                    End If
                    If dr("tb2_DIV") = 34 Then
                        Sql2 += ",H401307 =  " & dr("tb2_H0013").ToString()
                    End If
                    If dr("tb2_DIV") = 35 Then
                        Sql2 += ",H401308 =  " & dr("tb2_H0013").ToString()
                    End If
                    If dr("tb2_DIV") = 36 Then
                        Sql2 += ",H401309 =  " & dr("tb2_H0013").ToString()
                    End If
                    ' H0014 fills H4014xx. DIV 28 writes H401401.
                    If dr("tb2_DIV") = 28 Then
                        Sql2 += ",H401401 =  " & dr("tb2_H0014").ToString()
                    End If
                    If dr("tb2_DIV") = 29 Then
                        Sql2 += ",H401402 =  " & dr("tb2_H0014").ToString()
                    End If
                    If dr("tb2_DIV") = 30 Then
                        Sql2 += ",H401403 =  " & dr("tb2_H0014").ToString()
                    End If
                    If dr("tb2_DIV") = 31 Then
                        Sql2 += ",H401404 =  " & dr("tb2_H0014").ToString()
                    End If
                    If dr("tb2_DIV") = 32 Then
                        Sql2 += ",H401405 =  " & dr("tb2_H0014").ToString()
                    End If
                    If dr("tb2_DIV") = 33 Then
                        Sql2 += ",H401406 =  " & dr("tb2_H0014").ToString()
                    End If
                    If dr("tb2_DIV") = 34 Then
                        Sql2 += ",H401407 =  " & dr("tb2_H0014").ToString()
                    End If
                    If dr("tb2_DIV") = 35 Then
                        Sql2 += ",H401408 =  " & dr("tb2_H0014").ToString()
                    End If
                    If dr("tb2_DIV") = 36 Then
                        Sql2 += ",H401409 =  " & dr("tb2_H0014").ToString()
                    End If
                    ' H0015 fills H4015xx. DIV 33 writes H401506.
                    If dr("tb2_DIV") = 28 Then
                        Sql2 += ",H401501 =  " & dr("tb2_H0015").ToString()
                    End If
                    If dr("tb2_DIV") = 29 Then
                        Sql2 += ",H401502 =  " & dr("tb2_H0015").ToString()
                    End If
                    If dr("tb2_DIV") = 30 Then
                        Sql2 += ",H401503 =  " & dr("tb2_H0015").ToString()
                    End If
                    If dr("tb2_DIV") = 31 Then
                        Sql2 += ",H401504 =  " & dr("tb2_H0015").ToString()
                    End If
                    If dr("tb2_DIV") = 32 Then
                        Sql2 += ",H401505 =  " & dr("tb2_H0015").ToString()
                    End If
                    If dr("tb2_DIV") = 33 Then
                        Sql2 += ",H401506 =  " & dr("tb2_H0015").ToString()
                    End If
                    If dr("tb2_DIV") = 34 Then
                        Sql2 += ",H401507 =  " & dr("tb2_H0015").ToString()
                    End If
                    If dr("tb2_DIV") = 35 Then
                        Sql2 += ",H401508 =  " & dr("tb2_H0015").ToString()
                    End If
                    If dr("tb2_DIV") = 36 Then
                        Sql2 += ",H401509 =  " & dr("tb2_H0015").ToString()
                    End If
                    ' H0017 fills H4017xx, skipping 16 just as the H301 half does.
                    If dr("tb2_DIV") = 28 Then
                        Sql2 += ",H401701 =  " & dr("tb2_H0017").ToString()
                    End If
                    If dr("tb2_DIV") = 29 Then
                        Sql2 += ",H401702 =  " & dr("tb2_H0017").ToString()
                    End If
                    If dr("tb2_DIV") = 30 Then
                        Sql2 += ",H401703 =  " & dr("tb2_H0017").ToString()
                    End If
                    If dr("tb2_DIV") = 31 Then
                        Sql2 += ",H401704 =  " & dr("tb2_H0017").ToString()
                    End If
                    If dr("tb2_DIV") = 32 Then
                        Sql2 += ",H401705 =  " & dr("tb2_H0017").ToString()
                    End If
                    If dr("tb2_DIV") = 33 Then
                        Sql2 += ",H401706 =  " & dr("tb2_H0017").ToString()
                    End If
                    If dr("tb2_DIV") = 34 Then
                        Sql2 += ",H401707 =  " & dr("tb2_H0017").ToString()
                    End If
                    If dr("tb2_DIV") = 35 Then
                        Sql2 += ",H401708 =  " & dr("tb2_H0017").ToString()
                    End If
                    If dr("tb2_DIV") = 36 Then
                        Sql2 += ",H401709 =  " & dr("tb2_H0017").ToString()
                    End If
                    ' H0018 fills H4018xx. DIV 35 writes H401808.
                    If dr("tb2_DIV") = 28 Then
                        Sql2 += ",H401801 =  " & dr("tb2_H0018").ToString()
                    End If
                    If dr("tb2_DIV") = 29 Then
                        Sql2 += ",H401802 =  " & dr("tb2_H0018").ToString()
                    End If
                    If dr("tb2_DIV") = 30 Then
                        Sql2 += ",H401803 =  " & dr("tb2_H0018").ToString()
                    End If
                    If dr("tb2_DIV") = 31 Then
                        Sql2 += ",H401804 =  " & dr("tb2_H0018").ToString()
                    End If
                    If dr("tb2_DIV") = 32 Then
                        Sql2 += ",H401805 =  " & dr("tb2_H0018").ToString()
                    End If
                    If dr("tb2_DIV") = 33 Then
                        Sql2 += ",H401806 =  " & dr("tb2_H0018").ToString()
                    End If
                    If dr("tb2_DIV") = 34 Then
                        Sql2 += ",H401807 =  " & dr("tb2_H0018").ToString()
                    End If
                    If dr("tb2_DIV") = 35 Then
                        Sql2 += ",H401808 =  " & dr("tb2_H0018").ToString()
                    End If
                    If dr("tb2_DIV") = 36 Then
                        Sql2 += ",H401809 =  " & dr("tb2_H0018").ToString()
                    End If
                    ' This is the last group. A DIV 28 to 36 row ends with nine H401 assignments
                    ' and no H301 ones, so H301 columns written by earlier rows for the same key
                    ' keep their values.
                    If dr("tb2_DIV") = 28 Then
                        Sql2 += ",H401901 =  " & dr("tb2_H0019").ToString()
                    End If
                    If dr("tb2_DIV") = 29 Then
                        Sql2 += ",H401902 =  " & dr("tb2_H0019").ToString()
                    End If
                    If dr("tb2_DIV") = 30 Then
                        Sql2 += ",H401903 =  " & dr("tb2_H0019").ToString()
                    End If
                    If dr("tb2_DIV") = 31 Then
                        Sql2 += ",H401904 =  " & dr("tb2_H0019").ToString()
                    End If
                    If dr("tb2_DIV") = 32 Then
                        Sql2 += ",H401905 =  " & dr("tb2_H0019").ToString()
                    End If
                    If dr("tb2_DIV") = 33 Then
                        Sql2 += ",H401906 =  " & dr("tb2_H0019").ToString()
                    End If
                    If dr("tb2_DIV") = 34 Then
                        Sql2 += ",H401907 =  " & dr("tb2_H0019").ToString()
                    End If
                    If dr("tb2_DIV") = 35 Then
                        Sql2 += ",H401908 =  " & dr("tb2_H0019").ToString()
                    End If
                    If dr("tb2_DIV") = 36 Then
                        Sql2 += ",H401909 =  " & dr("tb2_H0019").ToString()
                    End If

                    ' The key comes from the tb1 side of the join, so each statement updates the
                    ' HENYFINP2 row that produced the joined record. Several DIV rows for one key
                    ' each update that same row, each filling different columns, so after the loop
                    ' one HENYFINP2 row can hold up to 18 filled slots. NENDO is quoted here,
                    ' while TCD and HCD are inserted as bare values.
                    Sql2 += " where NENDO = " & "'" & dr("tb1_NENDO") & "'" & " and TCD = " & dr("tb1_TCD") & " and HCD = " & dr("tb1_HCD") & ";"

                    '実行
                    db.ExecuteSql(Sql2, -1)
                Loop
            End If
            ' Reached only when the select and every update have finished without throwing.
            flag = True

        Catch ex As Exception
            ' The message is prefixed with the method name and the original exception is kept as
            ' InnerException. The caller can therefore see which routine failed and still inspect
            ' the underlying error. Because of this rethrow, the method never returns False.
            Throw New Exception("H083FS4 " + ex.Message, ex)

        Finally
            ' Disposing in Finally releases the reader on both success and failure. The reader
            ' stays Nothing only when ExecuteSql2 throws before it is assigned.
            If dr IsNot Nothing Then dr.Dispose()

        End Try

        ' Returns True on success, since failures surface as exceptions rather than as a False
        ' result.
        Return flag

    End Function

End Class
