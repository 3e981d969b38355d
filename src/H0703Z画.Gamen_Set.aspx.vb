Imports System.Data.Odbc

Partial Public Class H0703Z画
    Inherits System.Web.UI.Page
    ''' <summary>
    ''' Copies one row from the reader into the page's controls, so the caller must already have
    ''' moved the reader onto a row that holds every column named here. Each date is shown as
    ''' cm.GetWareki output followed by the month and day. Each of the nine numbered groups shows a
    ''' ratio label from cm.割合区分表示, an office number, comma-grouped amounts and a four-decimal unit
    ''' count. Nulls become blank date slots, an empty string, or "0". For example, 1234567 shows as
    ''' "1,234,567" and 12.5 as "12.5000". It then stores the row's change-check token in the
    ''' session and returns True.
    ''' </summary>
    Private Function Gamen_Set(ByVal Rd As OdbcDataReader) As Boolean


        '追加年月日
        Me.Text005.Text = If(IsDBNull(Rd("tb1_H0013")) = False, _
             String.Format("{0}年{1}", cm.GetWareki(Date.Parse(Rd("tb1_H0013")).ToString("yyyMMdd")), Date.Parse(Rd("tb1_H0013")).ToString("MM月dd日")), _
             "  年  月  日")

        '排除年月日
        Me.Text006.Text = If(IsDBNull(Rd("tb1_H0020")) = False, _
             String.Format("{0}年{1}", cm.GetWareki(Date.Parse(Rd("tb1_H0020")).ToString("yyyMMdd")), Date.Parse(Rd("tb1_H0020")).ToString("MM月dd日")), _
             "  年  月  日")



        '割合区分01
        Me.割合区分01.Text = If(IsDBNull(Rd("tb1_H200101")) = False, _
            cm.割合区分表示(Rd("tb1_H200101")), _
            "")

        '事務所番号
        Me.H204001.Text = CStr(If(IsDBNull(Rd("tb1_H204001")) = False, Rd("tb1_H204001"), ""))

        '利用者負担額
        Me.H204101.Text = If(IsDBNull(Rd("tb1_H204101")) = False, _
                            String.Format("{0:###,###,###,##0}", Rd("tb1_H204101")), "0")

        '公費負担額
        Me.H204301.Text = If(IsDBNull(Rd("tb1_H204301")) = False, _
                            String.Format("{0:###,###,###,##0}", Rd("tb1_H204301")), "0")

        '地域支援事業1
        Me.H204401.Text = If(IsDBNull(Rd("tb1_H204401")) = False, _
                            String.Format("{0:###,###,##0}", Rd("tb1_H204401")), "0")

        '食費
        Me.H204801.Text = If(IsDBNull(Rd("tb1_H204801")) = False, _
                            String.Format("{0:###,###,##0}", Rd("tb1_H204801")), "0")

        '居住費
        Me.H204901.Text = If(IsDBNull(Rd("tb1_H204901")) = False, _
                            String.Format("{0:###,###,##0}", Rd("tb1_H204901")), "0")

        '単位数
        Me.H204601.Text = If(IsDBNull(Rd("tb1_H204601")) = False, _
                            String.Format("{0:##0.0000}", Rd("tb1_H204601")), "0")

        '単価
        Me.H204701.Text = If(IsDBNull(Rd("tb1_H204701")) = False, _
                            String.Format("{0:###,###,###,##0}", Rd("tb1_H204701")), "0")

        '割合区分02
        Me.割合区分02.Text = If(IsDBNull(Rd("tb1_H200102")) = False, _
            cm.割合区分表示(Rd("tb1_H200102")), _
            "")

        '事務所番号
        Me.H204002.Text = CStr(If(IsDBNull(Rd("tb1_H204002")) = False, Rd("tb1_H204002"), ""))

        '利用者負担額
        Me.H204102.Text = If(IsDBNull(Rd("tb1_H204102")) = False, _
                            String.Format("{0:###,###,###,##0}", Rd("tb1_H204102")), "0")

        '公費負担額
        Me.H204302.Text = If(IsDBNull(Rd("tb1_H204302")) = False, _
                            String.Format("{0:###,###,###,##0}", Rd("tb1_H204302")), "0")

        '地域支援事業1
        Me.H204402.Text = If(IsDBNull(Rd("tb1_H204402")) = False, _
                            String.Format("{0:###,###,##0}", Rd("tb1_H204402")), "0")

        '食費
        Me.H204802.Text = If(IsDBNull(Rd("tb1_H204802")) = False, _
                            String.Format("{0:###,###,##0}", Rd("tb1_H204802")), "0")

        '居住費
        Me.H204902.Text = If(IsDBNull(Rd("tb1_H204902")) = False, _
                            String.Format("{0:###,###,##0}", Rd("tb1_H204902")), "0")

        '単位数
        Me.H204602.Text = If(IsDBNull(Rd("tb1_H204602")) = False, _
                            String.Format("{0:##0.0000}", Rd("tb1_H204602")), "0")

        '単価
        Me.H204702.Text = If(IsDBNull(Rd("tb1_H204702")) = False, _
                            String.Format("{0:###,###,###,##0}", Rd("tb1_H204702")), "0")

        '割合区分03
        Me.割合区分03.Text = If(IsDBNull(Rd("tb1_H200103")) = False, _
            cm.割合区分表示(Rd("tb1_H200103")), _
            "")

        '事務所番号
        Me.H204003.Text = CStr(If(IsDBNull(Rd("tb1_H204003")) = False, Rd("tb1_H204003"), ""))

        '利用者負担額
        Me.H204103.Text = If(IsDBNull(Rd("tb1_H204103")) = False, _
                            String.Format("{0:###,###,###,##0}", Rd("tb1_H204103")), "0")

        '公費負担額
        Me.H204303.Text = If(IsDBNull(Rd("tb1_H204303")) = False, _
                            String.Format("{0:###,###,###,##0}", Rd("tb1_H204303")), "0")

        '地域支援事業1
        Me.H204403.Text = If(IsDBNull(Rd("tb1_H204403")) = False, _
                            String.Format("{0:###,###,##0}", Rd("tb1_H204403")), "0")

        '食費
        Me.H204803.Text = If(IsDBNull(Rd("tb1_H204803")) = False, _
                            String.Format("{0:###,###,##0}", Rd("tb1_H204803")), "0")

        '居住費
        Me.H204903.Text = If(IsDBNull(Rd("tb1_H204903")) = False, _
                            String.Format("{0:###,###,##0}", Rd("tb1_H204903")), "0")

        '単位数
        Me.H204603.Text = If(IsDBNull(Rd("tb1_H204603")) = False, _
                            String.Format("{0:##0.0000}", Rd("tb1_H204603")), "0")

        '単価
        Me.H204703.Text = If(IsDBNull(Rd("tb1_H204703")) = False, _
                            String.Format("{0:###,###,###,##0}", Rd("tb1_H204703")), "0")

        '割合区分04
        Me.割合区分04.Text = If(IsDBNull(Rd("tb1_H200104")) = False, _
            cm.割合区分表示(Rd("tb1_H200104")), _
            "")

        '事務所番号
        Me.H204004.Text = CStr(If(IsDBNull(Rd("tb1_H204004")) = False, Rd("tb1_H204004"), ""))

        '利用者負担額
        Me.H204104.Text = If(IsDBNull(Rd("tb1_H204104")) = False, _
                            String.Format("{0:###,###,###,##0}", Rd("tb1_H204104")), "0")

        '公費負担額
        Me.H204304.Text = If(IsDBNull(Rd("tb1_H204304")) = False, _
                            String.Format("{0:###,###,###,##0}", Rd("tb1_H204304")), "0")

        '地域支援事業1
        Me.H204404.Text = If(IsDBNull(Rd("tb1_H204404")) = False, _
                            String.Format("{0:###,###,##0}", Rd("tb1_H204404")), "0")

        '食費
        Me.H204804.Text = If(IsDBNull(Rd("tb1_H204804")) = False, _
                            String.Format("{0:###,###,##0}", Rd("tb1_H204804")), "0")

        '居住費
        Me.H204904.Text = If(IsDBNull(Rd("tb1_H204904")) = False, _
                            String.Format("{0:###,###,##0}", Rd("tb1_H204904")), "0")

        '単位数
        Me.H204604.Text = If(IsDBNull(Rd("tb1_H204604")) = False, _
                            String.Format("{0:##0.0000}", Rd("tb1_H204604")), "0")

        '単価
        Me.H204704.Text = If(IsDBNull(Rd("tb1_H204704")) = False, _
                            String.Format("{0:###,###,###,##0}", Rd("tb1_H204704")), "0")

        '割合区分05
        Me.割合区分05.Text = If(IsDBNull(Rd("tb1_H200105")) = False, _
            cm.割合区分表示(Rd("tb1_H200105")), _
            "")

        '事務所番号
        Me.H204005.Text = CStr(If(IsDBNull(Rd("tb1_H204005")) = False, Rd("tb1_H204005"), ""))

        '利用者負担額
        Me.H204105.Text = If(IsDBNull(Rd("tb1_H204105")) = False, _
                            String.Format("{0:###,###,###,##0}", Rd("tb1_H204105")), "0")

        '公費負担額
        Me.H204305.Text = If(IsDBNull(Rd("tb1_H204305")) = False, _
                            String.Format("{0:###,###,###,##0}", Rd("tb1_H204305")), "0")

        '地域支援事業1
        Me.H204405.Text = If(IsDBNull(Rd("tb1_H204405")) = False, _
                            String.Format("{0:###,###,##0}", Rd("tb1_H204405")), "0")

        '食費
        Me.H204805.Text = If(IsDBNull(Rd("tb1_H204805")) = False, _
                            String.Format("{0:###,###,##0}", Rd("tb1_H204805")), "0")

        '居住費
        Me.H204905.Text = If(IsDBNull(Rd("tb1_H204905")) = False, _
                            String.Format("{0:###,###,##0}", Rd("tb1_H204905")), "0")

        '単位数
        Me.H204605.Text = If(IsDBNull(Rd("tb1_H204605")) = False, _
                            String.Format("{0:##0.0000}", Rd("tb1_H204605")), "0")

        '単価
        Me.H204705.Text = If(IsDBNull(Rd("tb1_H204705")) = False, _
                            String.Format("{0:###,###,###,##0}", Rd("tb1_H204705")), "0")

        '割合区分06
        Me.割合区分06.Text = If(IsDBNull(Rd("tb1_H200106")) = False, _
            cm.割合区分表示(Rd("tb1_H200106")), _
            "")

        '事務所番号
        Me.H204006.Text = CStr(If(IsDBNull(Rd("tb1_H204006")) = False, Rd("tb1_H204006"), ""))

        '利用者負担額
        Me.H204106.Text = If(IsDBNull(Rd("tb1_H204106")) = False, _
                            String.Format("{0:###,###,###,##0}", Rd("tb1_H204106")), "0")

        '公費負担額
        Me.H204306.Text = If(IsDBNull(Rd("tb1_H204306")) = False, _
                            String.Format("{0:###,###,###,##0}", Rd("tb1_H204306")), "0")

        '地域支援事業1
        Me.H204406.Text = If(IsDBNull(Rd("tb1_H204406")) = False, _
                            String.Format("{0:###,###,##0}", Rd("tb1_H204406")), "0")

        '食費
        Me.H204806.Text = If(IsDBNull(Rd("tb1_H204806")) = False, _
                            String.Format("{0:###,###,##0}", Rd("tb1_H204806")), "0")

        '居住費
        Me.H204906.Text = If(IsDBNull(Rd("tb1_H204906")) = False, _
                            String.Format("{0:###,###,##0}", Rd("tb1_H204906")), "0")

        '単位数
        Me.H204606.Text = If(IsDBNull(Rd("tb1_H204606")) = False, _
                            String.Format("{0:##0.0000}", Rd("tb1_H204606")), "0")

        '単価
        Me.H204706.Text = If(IsDBNull(Rd("tb1_H204706")) = False, _
                            String.Format("{0:###,###,###,##0}", Rd("tb1_H204706")), "0")

        '割合区分07
        Me.割合区分07.Text = If(IsDBNull(Rd("tb1_H200107")) = False, _
            cm.割合区分表示(Rd("tb1_H200107")), _
            "")

        '事務所番号
        Me.H204007.Text = CStr(If(IsDBNull(Rd("tb1_H204007")) = False, Rd("tb1_H204007"), ""))

        '利用者負担額
        Me.H204107.Text = If(IsDBNull(Rd("tb1_H204107")) = False, _
                            String.Format("{0:###,###,###,##0}", Rd("tb1_H204107")), "0")

        '公費負担額
        Me.H204307.Text = If(IsDBNull(Rd("tb1_H204307")) = False, _
                            String.Format("{0:###,###,###,##0}", Rd("tb1_H204307")), "0")

        '地域支援事業1
        Me.H204407.Text = If(IsDBNull(Rd("tb1_H204407")) = False, _
                            String.Format("{0:###,###,##0}", Rd("tb1_H204407")), "0")

        '食費
        Me.H204807.Text = If(IsDBNull(Rd("tb1_H204807")) = False, _
                            String.Format("{0:###,###,##0}", Rd("tb1_H204807")), "0")

        '居住費
        Me.H204907.Text = If(IsDBNull(Rd("tb1_H204907")) = False, _
                            String.Format("{0:###,###,##0}", Rd("tb1_H204907")), "0")

        '単位数
        Me.H204607.Text = If(IsDBNull(Rd("tb1_H204607")) = False, _
                            String.Format("{0:##0.0000}", Rd("tb1_H204607")), "0")

        '単価
        Me.H204707.Text = If(IsDBNull(Rd("tb1_H204707")) = False, _
                            String.Format("{0:###,###,###,##0}", Rd("tb1_H204707")), "0")

        '割合区分08
        Me.割合区分08.Text = If(IsDBNull(Rd("tb1_H200108")) = False, _
            cm.割合区分表示(Rd("tb1_H200108")), _
            "")

        '事務所番号
        Me.H204008.Text = CStr(If(IsDBNull(Rd("tb1_H204008")) = False, Rd("tb1_H204008"), ""))

        '利用者負担額
        Me.H204108.Text = If(IsDBNull(Rd("tb1_H204108")) = False, _
                            String.Format("{0:###,###,###,##0}", Rd("tb1_H204108")), "0")

        '公費負担額
        Me.H204308.Text = If(IsDBNull(Rd("tb1_H204308")) = False, _
                            String.Format("{0:###,###,###,##0}", Rd("tb1_H204308")), "0")

        '地域支援事業1
        Me.H204408.Text = If(IsDBNull(Rd("tb1_H204408")) = False, _
                            String.Format("{0:###,###,##0}", Rd("tb1_H204408")), "0")

        '食費
        Me.H204808.Text = If(IsDBNull(Rd("tb1_H204808")) = False, _
                            String.Format("{0:###,###,##0}", Rd("tb1_H204808")), "0")

        '居住費
        Me.H204908.Text = If(IsDBNull(Rd("tb1_H204908")) = False, _
                            String.Format("{0:###,###,##0}", Rd("tb1_H204908")), "0")

        '単位数
        Me.H204608.Text = If(IsDBNull(Rd("tb1_H204608")) = False, _
                            String.Format("{0:##0.0000}", Rd("tb1_H204608")), "0")

        '単価
        Me.H204708.Text = If(IsDBNull(Rd("tb1_H204708")) = False, _
                            String.Format("{0:###,###,###,##0}", Rd("tb1_H204708")), "0")

        '割合区分09
        Me.割合区分09.Text = If(IsDBNull(Rd("tb1_H200109")) = False, _
            cm.割合区分表示(Rd("tb1_H200109")), _
            "")

        '事務所番号
        Me.H204009.Text = CStr(If(IsDBNull(Rd("tb1_H204009")) = False, Rd("tb1_H204009"), ""))

        '利用者負担額
        Me.H204109.Text = If(IsDBNull(Rd("tb1_H204109")) = False, _
                            String.Format("{0:###,###,###,##0}", Rd("tb1_H204109")), "0")

        '公費負担額
        Me.H204309.Text = If(IsDBNull(Rd("tb1_H204309")) = False, _
                            String.Format("{0:###,###,###,##0}", Rd("tb1_H204309")), "0")

        '地域支援事業1
        Me.H204409.Text = If(IsDBNull(Rd("tb1_H204409")) = False, _
                            String.Format("{0:###,###,##0}", Rd("tb1_H204409")), "0")

        '食費
        Me.H204809.Text = If(IsDBNull(Rd("tb1_H204809")) = False, _
                            String.Format("{0:###,###,##0}", Rd("tb1_H204809")), "0")

        '居住費
        Me.H204909.Text = If(IsDBNull(Rd("tb1_H204909")) = False, _
                            String.Format("{0:###,###,##0}", Rd("tb1_H204909")), "0")

        '単位数
        Me.H204609.Text = If(IsDBNull(Rd("tb1_H204609")) = False, _
                            String.Format("{0:##0.0000}", Rd("tb1_H204609")), "0")

        '単価
        Me.H204709.Text = If(IsDBNull(Rd("tb1_H204709")) = False, _
                            String.Format("{0:###,###,###,##0}", Rd("tb1_H204709")), "0")

        '保険請求額
        Me.H2171.Text = If(IsDBNull(Rd("tb1_H2171")) = False, _
                            String.Format("{0:###,###,###,##0}", Rd("tb1_H2171")), "0")

        '全額特定入所者利用者負担額
        Me.H2173.Text = If(IsDBNull(Rd("tb1_H2173")) = False, _
                            String.Format("{0:###,###,###,##0}", Rd("tb1_H2173")), "0")

        '特定入所者利用者負担額
        Me.H2174.Text = If(IsDBNull(Rd("tb1_H2174")) = False, _
                            String.Format("{0:###,###,##0}", Rd("tb1_H2174")), "0")

        '特定入所者食費
        Me.H2178.Text = If(IsDBNull(Rd("tb1_H2178")) = False, _
                            String.Format("{0:###,###,##0}", Rd("tb1_H2178")), "0")

        '特定入所者居住費
        Me.H2179.Text = If(IsDBNull(Rd("tb1_H2179")) = False, _
                            String.Format("{0:###,###,##0}", Rd("tb1_H2179")), "0")

        '全額利用者負担額
        Me.H2177.Text = If(IsDBNull(Rd("tb1_H2177")) = False, _
                            String.Format("{0:###,###,###,##0}", Rd("tb1_H2177")), "0")


        'データの更新チェック用で使う
        '|====================================|
        Me.gupdchk(0) = ""
        ' The change-check token is read from the same row as the values on screen. A later
        ' comparison then checks the data the user actually saw. Unlike the other columns, it has
        ' no IsDBNull guard, so it is stored exactly as the reader returns it. Element 0 is reset
        ' to empty on every fill, so nothing from an earlier fill is left in it.
        Me.gupdchk(1) = Rd("tb1_UPDCHK")

        ' The session key "UpdChk" is one slot per user session. If another page in the same
        ' session writes this key, it replaces this token, and the later check compares against
        ' that page's value. This line must come after both elements are set, so the session
        ' always gets a complete pair.
        Session("UpdChk") = Me.gupdchk
        '|====================================|

        Return True
    End Function

End Class
