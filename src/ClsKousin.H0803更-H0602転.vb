Option Strict Off
Imports System.Data.Odbc

Partial Public Class ClsKousin

    ''' <summary>
    ''' H0803検診費用情報
    ''' </summary>
    Public Function H0803更(gikbn1 As Integer) As Boolean
        Return H0804更(gikbn1, "HENY0913", "HENY09F32")
    End Function

#Region "附表 集計テーブル更新（…更2）"
    ' Each …更2 rewrites the second table (DIV = 0 row) of its form for the gikbn1 selection, as
    ' the …更1 of the same form rewrites the detail rows. The second table's figures are read-only
    ' on the pages, so they are derived here:
    '  - H0151 is the 基礎率 the form's 更1 uses (HCD 001–299: 区分コード 01, 300–887: 05), to 4 places.
    '  - every group column H{g}… is the total of the detail rows of group g (DIV (g-1)*n+1 to g*n,
    '    n = 15 for the 60-row forms and 9 for the 36-row forms, as the pages place the group
    '    totals after rows 15/30/45/60 or 9/18/27/36). The last digit picks the detail column
    '    (…1 = H0011 … …9 = H0019); the …311/…291 columns total H0161.

    Public Function H081F更2(ByVal gikbn1 As Integer) As Boolean
        Return 附表集計更("H081F更2", "HENY09F11", "HENY09F12", 集計列08 & " H1311 H2311", 15, 1, 887, gikbn1)
    End Function

    Public Function H081FZ更2(ByVal gikbn1 As Integer) As Boolean
        Return 附表集計更("H081FZ更2", "HENY092F11", "HENY092F12", 集計列08 & " H1311 H2311", 15, 1, 299, gikbn1)
    End Function

    Public Function H082F更2(ByVal gikbn1 As Integer) As Boolean
        Return 附表集計更("H082F更2", "HENY09F21", "HENY09F22", 集計列08, 15, 1, 887, gikbn1)
    End Function

    Public Function H082FZ更2(ByVal gikbn1 As Integer) As Boolean
        Return 附表集計更("H082FZ更2", "HENY092F21", "HENY092F22", 集計列08, 15, 1, 887, gikbn1)
    End Function

    Public Function H083F更2(ByVal gikbn1 As Integer) As Boolean
        Return 附表集計更("H083F更2", "HENY09F31", "HENY09F32", 集計列14, 9, 1, 887, gikbn1)
    End Function

    Public Function H084F更2(ByVal gikbn1 As Integer) As Boolean
        Return 附表集計更("H084F更2", "HENY09F41", "HENY09F42", 集計列14, 9, 1, 887, gikbn1)
    End Function

    Public Function H091F更2(ByVal gikbn1 As Integer) As Boolean
        Return 附表集計更("H091F更2", "HENY101F11", "HENY101F12", 集計列14 & " H1291 H2291", 15, 300, 887, gikbn1)
    End Function

    Public Function H092F更2(ByVal gikbn1 As Integer) As Boolean
        Return 附表集計更("H092F更2", "HENY101F21", "HENY101F22", 集計列14, 15, 300, 887, gikbn1)
    End Function

    Public Function H092FZ更2(ByVal gikbn1 As Integer) As Boolean
        Return 附表集計更("H092FZ更2", "HENY102F21", "HENY102F22", 集計列14, 15, 300, 887, gikbn1)
    End Function

    Public Function H093F更2(ByVal gikbn1 As Integer) As Boolean
        Return 附表集計更("H093F更2", "HENY101F31", "HENY101F32", 集計列14, 9, 300, 887, gikbn1)
    End Function

    Public Function H094F更2(ByVal gikbn1 As Integer) As Boolean
        Return 附表集計更("H094F更2", "HENY101F41", "HENY101F42", 集計列14, 9, 300, 887, gikbn1)
    End Function

    ' The group columns the pages' Sql_Update_Set_02 write (groups 3 and 4 have no …6).
    Private Const 集計列08 As String = "H1501 H1502 H1503 H1504 H1505 H1506 H1508 H1509 H2501 H2502 H2503 H2504 H2505 H2506 H2508 H2509 H3501 H3502 H3503 H3504 H3505 H3508 H3509 H4501 H4502 H4503 H4504 H4505 H4508 H4509"
    Private Const 集計列14 As String = "H1141 H1142 H1143 H1144 H1145 H1146 H1148 H1149 H2141 H2142 H2143 H2144 H2145 H2146 H2148 H2149 H3141 H3142 H3143 H3144 H3145 H3148 H3149 H4141 H4142 H4143 H4144 H4145 H4148 H4149"

    Private Function 附表集計更(ByVal pName As String, ByVal pTbl1 As String, ByVal pTbl2 As String, ByVal pCols As String,
                           ByVal pDivs As Integer, ByVal pHcdFrom As Integer, ByVal pHcdTo As Integer, ByVal gikbn1 As Integer) As Boolean

        Dim dr As OdbcDataReader = Nothing
        Dim cols() As String = pCols.Split(" "c)
        Dim src(cols.Length - 1) As String
        For i As Integer = 0 To cols.Length - 1
            src(i) = If(cols(i).EndsWith("311") Or cols(i).EndsWith("291"), "H0161", "H001" & cols(i).Substring(4, 1))
        Next

        Dim sql As String = "select tb1.NENDO as tb1_NENDO, tb1.TCD as tb1_TCD, tb1.HCD as tb1_HCD"
        sql &= " from " & pTbl2 & " as tb1"
        sql &= " where tb1.NENDO = ? and tb1.TCD = ?"
        sql &= " and ((tb1.HCD = ? and ? = 0) or ((select SEL from 保険者マスタ where TCD = tb1.TCD and HCD = tb1.HCD) = 1 and ? = 1))"
        sql &= " and tb1.HCD between ? and ? and tb1.DIV = 0"

        Try
            dr = db.ExecuteSql2(sql, -1, New Object() {gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, gikbn1, gikbn1, pHcdFrom, pHcdTo})

            Do While dr.Read

                '基礎率
                Dim hcd As Decimal = dr("tb1_HCD")
                Dim 率 As Decimal = 0
                If hcd >= 1 And hcd <= 887 Then
                    Using rt As OdbcDataReader = db.ExecuteSql2("select 率 from 基礎率 where 年度 = ? and 区分コード = ?", -1, New Object() {gﾈﾝﾄﾞ, If(hcd <= 299, 1, 5)})
                        If rt.Read AndAlso Not IsDBNull(rt(0)) Then 率 = rt(0)
                    End Using
                End If

                '明細の合計
                Dim sum(cols.Length - 1) As Decimal
                Using rd As OdbcDataReader = db.ExecuteSql2("select DIV, " & String.Join(", ", src.Distinct()) & " from " & pTbl1 &
                                                            " where NENDO = ? and TCD = ? and HCD = ? and DIV between 1 and ?", -1,
                                                            New Object() {dr("tb1_NENDO"), dr("tb1_TCD"), dr("tb1_HCD"), pDivs * 4})
                    Do While rd.Read
                        Dim g As String = ((CInt(rd("DIV")) - 1) \ pDivs + 1).ToString
                        For i As Integer = 0 To cols.Length - 1
                            If cols(i).Substring(1, 1) = g AndAlso Not IsDBNull(rd(src(i))) Then sum(i) += rd(src(i))
                        Next
                    Loop
                End Using

                Dim prm As New List(Of Object)
                sql = "UPDATE " & pTbl2 & " SET H0151 = ?"
                prm.Add(cm.Round(率, 4, MidpointRounding.ToEven))
                For i As Integer = 0 To cols.Length - 1
                    sql &= "," & cols(i) & " = ?"
                    prm.Add(sum(i))
                Next
                ' The second tables have one DIV 0 row per insurer, the row the pages update.
                sql &= " where NENDO = ? and TCD = ? and HCD = ? and DIV = 0"
                prm.AddRange(New Object() {dr("tb1_NENDO"), dr("tb1_TCD"), dr("tb1_HCD")})
                db.ExecuteSql(sql, -1, prm.ToArray())

            Loop

            Return True

        Catch ex As Exception
            Throw New Exception(pName & " " & ex.Message, ex)
        Finally
            If dr IsNot Nothing Then dr.Dispose()
        End Try

    End Function
#End Region

#Region "HK34B更"
    ''' <summary>
    ''' 更新処理（HK34B）: HK34更 on HENK03B with the B change. Like HK35B更 on HENK032B (and
    ''' HK31B公集2 on HENK03B公), each pair takes the HENY012 figure and the group's 他計:
    ''' H0011/H0012 = H0061+H0065 / H0081, H0061/H0062 = H0064 / H0121, H0081/H0082 = H0063 / H0141,
    ''' H0091/H0092 = H0066 / H0171; H0071/H0072 = HENY08002 H5313 / H5303 (as HENY08002公 in
    ''' HK31B公集2); H0041/H0042 keep HK34更's group 1 (HENY01 H0061 / H0062).
    ''' </summary>
    Public Function HK34B更(gikbn1 As Integer) As Boolean

        Dim rsH As OdbcDataReader = Nothing

        Dim wSQL As String = "select tb1.NENDO as tb1_NENDO, tb1.TCD as tb1_TCD, tb1.HCD as tb1_HCD"
        wSQL &= ",y2.H0061 + y2.H0065 as y2_H0011, y2.H0081 as y2_H0081, y2.H0064 as y2_H0064, y2.H0121 as y2_H0121"
        wSQL &= ",y2.H0063 as y2_H0063, y2.H0141 as y2_H0141, y2.H0066 as y2_H0066, y2.H0171 as y2_H0171"
        wSQL &= ",y1.H0061 as y1_H0061, y1.H0062 as y1_H0062"
        wSQL &= ",y8.H5313 as y8_H5313, y8.H5303 as y8_H5303"
        wSQL &= " from HENK03B as tb1"
        wSQL &= " left join HENY012 as y2 on y2.NENDO = tb1.NENDO and y2.TCD = tb1.TCD and y2.HCD = tb1.HCD"
        wSQL &= " left join HENY01 as y1 on y1.NENDO = tb1.NENDO and y1.TCD = tb1.TCD and y1.HCD = tb1.HCD"
        wSQL &= " left join HENY08002 as y8 on y8.NENDO = tb1.NENDO and y8.TCD = tb1.TCD and y8.HCD = tb1.HCD"
        ' gikbn1 = 0: only gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ; 1: every insurer with SEL = 1 in 保険者マスタ; HCD 300–887 as HK34更.
        wSQL &= " where tb1.NENDO = ? and tb1.TCD = ?"
        wSQL &= " and ((tb1.HCD = ? and ? = 0) or ((select SEL from 保険者マスタ where TCD = tb1.TCD and HCD = tb1.HCD) = 1 and ? = 1))"
        wSQL &= " and tb1.HCD between 300 and 887"

        Try
            rsH = db.ExecuteSql2(wSQL, -1, New Object() {gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, gikbn1, gikbn1})
            Do While rsH.Read
                Dim v As New List(Of Object)
                For Each c As String In New String() {"y2_H0011", "y2_H0081", "y1_H0061", "y1_H0062", "y2_H0064", "y2_H0121",
                                                      "y8_H5313", "y8_H5303", "y2_H0063", "y2_H0141", "y2_H0066", "y2_H0171"}
                    v.Add(If(IsDBNull(rsH(c)), 0D, CDec(rsH(c))))
                Next
                v.AddRange(New Object() {rsH("tb1_NENDO"), rsH("tb1_TCD"), rsH("tb1_HCD")})
                db.ExecuteSql("UPDATE HENK03B SET H0011 = ?, H0012 = ?, H0041 = ?, H0042 = ?, H0061 = ?, H0062 = ?" &
                              ", H0071 = ?, H0072 = ?, H0081 = ?, H0082 = ?, H0091 = ?, H0092 = ?" &
                              " where NENDO = ? and TCD = ? and HCD = ?", -1, v.ToArray())
            Loop
            Return True

        Catch ex As Exception
            Throw New Exception("HK34B更 " & ex.Message, ex)
        Finally
            If rsH IsNot Nothing Then rsH.Dispose()
        End Try

    End Function
#End Region

#Region "様式６ 転記"
    ' HMENU1 処理1 (データ作成) calls these between HEN前 and the form's 更, in the place of H02転
    ' (HENY02 ← GETUA0) and H0703転 (HENY08032 ← GETUA0/HENKT01). The code names no source for the
    ' input columns of HENY071/HENY072 (H0011, H0012, H0021, H0032, H0051, … all typed on the
    ' pages H06画/H0601画/H0602画), so there is nothing to transfer: the rows made by HEN前 are left
    ' for input and H06更/H0601更/H0602更 compute the rest.

    ''' <summary>様式６ 転記（HENY071, HCD 001–299）</summary>
    Public Function H06転(ByVal gikbn1 As Integer) As Boolean
        Return True
    End Function

    ''' <summary>様式６－１ 転記（HENY071, HCD 300–887）</summary>
    Public Function H0601転(ByVal gikbn1 As Integer) As Boolean
        Return True
    End Function

    ''' <summary>様式６－２ 転記（HENY072, HCD 300–887）</summary>
    Public Function H0602転(ByVal gikbn1 As Integer) As Boolean
        Return True
    End Function
#End Region

End Class
