Imports System.Web.UI
Imports System.Web.UI.WebControls

Partial Public Class H10公画
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Fills the page's text boxes from the current row of an open ODBC reader: each tb1_ column
    ''' goes to the control with the same suffix, shown with thousands separators and no decimals
    ''' (1234567 becomes "1,234,567"), while H0134, H0234, H0334, H0434 and H0534 show four decimals
    ''' (12.5 becomes "12.5000"), and a DBNull column shows "0". The heading label is then built
    ''' from cm.GetWareki applied to gﾈﾝﾄﾞ as yyyyMMdd. Last, the row's tb1_UPDCHK token goes into
    ''' gupdchk and on to Session("UpdChk"). The caller must have moved the reader onto a row before
    ''' calling.
    ''' </summary>
    Private Function Gamen_Set(ByVal Rd As Odbc.OdbcDataReader) As Boolean
        ''↓時価総額;テキスト;１円と入力
        H0111.Text = IIf(Not IsDBNull(Rd("tb1_H0111")) = True, _
               String.Format("{0:###,###,###,###,##0}", Rd("tb1_H0111")), "0")
        ''↓期首の出資金の額の合計額;テキスト;１円と入力
        H0112.Text = IIf(Not IsDBNull(Rd("tb1_H0112")) = True, _
               String.Format("{0:###,###,###,###,##0}", Rd("tb1_H0112")), "0")
        ''↓出資の金額の総額(Ｈ61書式の番号);１円と入力;難易度高・・・
        H0113.Text = IIf(Not IsDBNull(Rd("tb1_H0113")) = True, _
                      String.Format("{0:###,###,###,###,##0}", Rd("tb1_H0113")), "0")
        ''↓資本の額又は出資金の額;テキスト;１円と入力
        H0121.Text = IIf(Not IsDBNull(Rd("tb1_H0121")) = True, _
              String.Format("{0:###,###,###,###,##0}", Rd("tb1_H0121")), "0")
        ''↓期首の資本金等の額的額の合計額;テキスト;１円と入力
        H0122.Text = IIf(Not IsDBNull(Rd("tb1_H0122")) = True, _
             String.Format("{0:###,###,###,###,##0}", Rd("tb1_H0122")), "0")
        ''↓資本金等の額又は民法第６７条第１項に規定する拠出された金額;テキスト;１円と入力
        H0123.Text = IIf(Not IsDBNull(Rd("tb1_H0123")) = True, _
             String.Format("{0:###,###,###,###,##0}", Rd("tb1_H0123")), "0")
        ''↓資本積立金の額;テキスト;１円と入力
        H0131.Text = IIf(Not IsDBNull(Rd("tb1_H0131")) = True, _
             String.Format("{0:###,###,###,###,##0}", Rd("tb1_H0131")), "0")
        ''↓期首の資本積立金の額の合計額;テキスト;１円と入力
        H0132.Text = IIf(Not IsDBNull(Rd("tb1_H0132")) = True, _
            String.Format("{0:###,###,###,###,##0}", Rd("tb1_H0132")), "0")
        ''↓増加資本積立金の額;テキスト;１円と入力
        H0133.Text = IIf(Not IsDBNull(Rd("tb1_H0133")) = True, _
            String.Format("{0:###,###,###,###,##0}", Rd("tb1_H0133")), "0")
        ''↓減少資本積立金の額;テキスト;１円，100分の０００１円未満四捨五入
        H0134.Text = IIf(Not IsDBNull(Rd("tb1_H0134")) = True, _
       String.Format("{0:##,###,###,##0.0000}", Rd("tb1_H0134")), "0")
        ''↓（(７) ÷(３)） ×１００;テキスト;１パーセント，小数点（％表示）以下２位未満切捨て
        H0135.Text = IIf(Not IsDBNull(Rd("tb1_H0135")) = True, _
              String.Format("{0:###,###,###,###,##0}", Rd("tb1_H0135")), "0")
        ''↓その他の資本項目;テキスト;１円，100分の０００１円未満四捨五入
        H0161.Text = IIf(Not IsDBNull(Rd("tb1_H0161")) = True, _
             String.Format("{0:###,###,###,###,##0}", Rd("tb1_H0161")), "0")
        ''↓期首の資本の額その他の資本項目（準備金等を含む）合計額;テキスト;１円と入力
        H0162.Text = IIf(Not IsDBNull(Rd("tb1_H0162")) = True, _
              String.Format("{0:###,###,###,###,##0}", Rd("tb1_H0162")), "0")
        ''↓利益積立金;テキスト;１円と入力
        H0211.Text = IIf(Not IsDBNull(Rd("tb1_H0211")) = True, _
             String.Format("{0:###,###,###,###,##0}", Rd("tb1_H0211")), "0")
        ''↓期首の利益積立金の額の合計額;テキスト;１円と入力
        H0212.Text = IIf(Not IsDBNull(Rd("tb1_H0212")) = True, _
            String.Format("{0:###,###,###,###,##0}", Rd("tb1_H0212")), "0")
        ''↓増加利益積立金の額;テキスト;１円と入力
        H0213.Text = IIf(Not IsDBNull(Rd("tb1_H0213")) = True, _
            String.Format("{0:###,###,###,###,##0}", Rd("tb1_H0213")), "0")
        ''↓減少利益積立金の額;テキスト;１円と入力
        H0221.Text = IIf(Not IsDBNull(Rd("tb1_H0221")) = True, _
               String.Format("{0:###,###,###,###,##0}", Rd("tb1_H0221")), "0")
        ''↓（(１４) ＋ (１５) ÷ ２） ÷ (１２)・・・割ってる！書式が変わるだけ;テキスト;１パーセント，小数点（％表示）以下２位未満切り捨て
        H0222.Text = IIf(Not IsDBNull(Rd("tb1_H0222")) = True, _
              String.Format("{0:###,###,###,###,##0}", Rd("tb1_H0222")), "0")
        ''↓同族会社に該当するかどうかの判定;テキスト同族会社に該当
        H0223.Text = IIf(Not IsDBNull(Rd("tb1_H0223")) = True, _
             String.Format("{0:###,###,###,###,##0}", Rd("tb1_H0223")), "0")
        ''↓その他の利益積立金;テキスト
        H0231.Text = IIf(Not IsDBNull(Rd("tb1_H0231")) = True, _
             String.Format("{0:###,###,###,###,##0}", Rd("tb1_H0231")), "0")
        ''↓期首の利益積立金の額のその他の利益積立金（準備金等を含む）合計額;テキスト;１円と入力
        H0232.Text = IIf(Not IsDBNull(Rd("tb1_H0232")) = True, _
              String.Format("{0:###,###,###,###,##0}", Rd("tb1_H0232")), "0")
        ''↓増加その他の利益積立金の額;テキスト;１円と入力
        H0233.Text = IIf(Not IsDBNull(Rd("tb1_H0233")) = True, _
             String.Format("{0:###,###,###,###,##0}", Rd("tb1_H0233")), "0")
        ''↓減少その他の利益積立金の額;テキスト;１円と入力
        H0234.Text = IIf(Not IsDBNull(Rd("tb1_H0234")) = True, _
                    String.Format("{0:##,###,###,##0.0000}", Rd("tb1_H0234")), "0")
        ''↓（(２７) ÷ (２２)） × １００;テキスト;１パーセント，小数点（％表示）以下２位未満切捨て
        H0235.Text = IIf(Not IsDBNull(Rd("tb1_H0235")) = True, _
           String.Format("{0:###,###,###,###,##0}", Rd("tb1_H0235")), "0")
        ''↓その他の利益積立金;テキスト;１円，100分の０００１円未満四捨五入
        H0261.Text = IIf(Not IsDBNull(Rd("tb1_H0261")) = True, _
              String.Format("{0:###,###,###,###,##0}", Rd("tb1_H0261")), "0")
        ''↓期首の資本の額その他の利益積立金等（準備金等を含む）合計額;テキスト;１円と入力
        H0262.Text = IIf(Not IsDBNull(Rd("tb1_H0262")) = True, _
             String.Format("{0:###,###,###,###,##0}", Rd("tb1_H0262")), "0")
        ''↓２３ 自己の株式（出資を含む）の合計;テキスト;１円と入力
        H0311.Text = IIf(Not IsDBNull(Rd("tb1_H0311")) = True, _
            String.Format("{0:###,###,###,###,##0}", Rd("tb1_H0311")), "0")
        ''↓期首の自己の株式（出資を含む）の合計額;テキスト;１円と入力
        H0312.Text = IIf(Not IsDBNull(Rd("tb1_H0312")) = True, _
            String.Format("{0:###,###,###,###,##0}", Rd("tb1_H0312")), "0")
        ''↓増加自己の株式（出資を含む）の額（８の合計額）;テキスト;１円と入力
        H0313.Text = IIf(Not IsDBNull(Rd("tb1_H0313")) = True, _
                     String.Format("{0:###,###,###,###,##0}", Rd("tb1_H0313")), "0")
        ''↓減少自己の株式（出資を含む）の額（９の合計額）;テキスト;１円と入力
        H0321.Text = IIf(Not IsDBNull(Rd("tb1_H0321")) = True, _
            String.Format("{0:###,###,###,###,##0}", Rd("tb1_H0321")), "0")
        ''↓２８ 利益積立金額及び資本金等の額の合計額;テキスト;１円と入力
        H0322.Text = IIf(Not IsDBNull(Rd("tb1_H0322")) = True, _
              String.Format("{0:###,###,###,###,##0}", Rd("tb1_H0322")), "0")
        ''↓期首の利益積立金額及び資本金等の額の合計額;テキスト;１円と入力
        H0323.Text = IIf(Not IsDBNull(Rd("tb1_H0323")) = True, _
              String.Format("{0:###,###,###,###,##0}", Rd("tb1_H0323")), "0")
        ''↓期中の利益積立金額及び資本金等の額の増減額;テキスト;１円と入力
        H0331.Text = IIf(Not IsDBNull(Rd("tb1_H0331")) = True, _
             String.Format("{0:###,###,###,###,##0}", Rd("tb1_H0331")), "0")
        ''↓利益積立金額及び資本金等の額の同族会社に該当しない場合の合計額;テキスト;１円と入力
        H0332.Text = IIf(Not IsDBNull(Rd("tb1_H0332")) = True, _
              String.Format("{0:###,###,###,###,##0}", Rd("tb1_H0332")), "0")
        ''↓増加に伴う配賦額;テキスト;１円と入力
        H0333.Text = IIf(Not IsDBNull(Rd("tb1_H0333")) = True, _
              String.Format("{0:###,###,###,###,##0}", Rd("tb1_H0333")), "0")
        ''↓資本積立金額（４）から減少した額のうち配当等の額となる金額;テキスト;１円と入力
        H0334.Text = IIf(Not IsDBNull(Rd("tb1_H0334")) = True, _
          String.Format("{0:##,###,###,##0.0000}", Rd("tb1_H0334")), "0")
        ''↓同族会社に該当するかどうかの判定;テキスト;１円，100分の０００１円未満四捨五入＊法人と入力の時はメッセージを出す
        H0335.Text = IIf(Not IsDBNull(Rd("tb1_H0335")) = True, _
      String.Format("{0:###,###,###,###,##0}", Rd("tb1_H0335")), "0")
        ''↓その他の資本項目の合計額;テキスト;１円と入力
        H0361.Text = IIf(Not IsDBNull(Rd("tb1_H0361")) = True, _
             String.Format("{0:###,###,###,###,##0}", Rd("tb1_H0361")), "0")
        ''↓期首のその他の資本項目（準備金等を含む）合計額;テキスト;１円と入力
        H0362.Text = IIf(Not IsDBNull(Rd("tb1_H0362")) = True, _
             String.Format("{0:###,###,###,###,##0}", Rd("tb1_H0362")), "0")
        ''↓期首現在利益積立金額;テキスト;１円と入力
        H0411.Text = IIf(Not IsDBNull(Rd("tb1_H0411")) = True, _
             String.Format("{0:###,###,###,###,##0}", Rd("tb1_H0411")), "0")
        ''↓当期の確定した利益処分に基づく配当等の額;テキスト;１円と入力＊
        H0412.Text = IIf(Not IsDBNull(Rd("tb1_H0412")) = True, _
           String.Format("{0:###,###,###,###,##0}", Rd("tb1_H0412")), "0")
        ''↓添付書類決算書;テキスト;有と表示（決算書の写し・株主資本変動計算書）無の場合、添付書類： ＊と表示しＨ１０の書式が無効になる
        H0413.Text = IIf(Not IsDBNull(Rd("tb1_H0413")) = True, _
   String.Format("{0:###,###,###,###,##0}", Rd("tb1_H0413")), "0")
        ''↓差引翌期首現在利益積立金額;テキスト;１円と入力
        H0421.Text = IIf(Not IsDBNull(Rd("tb1_H0421")) = True, _
   String.Format("{0:###,###,###,###,##0}", Rd("tb1_H0421")), "0")
        ''↓期首現在資本金等の額;テキスト;１円と入力
        H0422.Text = IIf(Not IsDBNull(Rd("tb1_H0422")) = True, _
              String.Format("{0:###,###,###,###,##0}", Rd("tb1_H0422")), "0")
        ''↓当期の増加額;テキスト;１円と入力
        H0423.Text = IIf(Not IsDBNull(Rd("tb1_H0423")) = True, _
              String.Format("{0:###,###,###,###,##0}", Rd("tb1_H0423")), "0")
        ''↓当期の減少額;テキスト;１円と入力
        H0431.Text = IIf(Not IsDBNull(Rd("tb1_H0431")) = True, _
              String.Format("{0:###,###,###,###,##0}", Rd("tb1_H0431")), "0")
        ''↓差引翌期首現在資本金等の額;テキスト;１円と入力
        H0432.Text = IIf(Not IsDBNull(Rd("tb1_H0432")) = True, _
              String.Format("{0:###,###,###,###,##0}", Rd("tb1_H0432")), "0")
        ''↓期首現在の利益積立金額の計;テキスト;１円と入力
        H0433.Text = IIf(Not IsDBNull(Rd("tb1_H0433")) = True, _
              String.Format("{0:###,###,###,###,##0}", Rd("tb1_H0433")), "0")
        ''↓期首現在の資本金等の額の計;テキスト;１円と入力
        H0434.Text = IIf(Not IsDBNull(Rd("tb1_H0434")) = True, _
             String.Format("{0:##,###,###,##0.0000}", Rd("tb1_H0434")), "0")
        ''↓利益積立金額及び資本金等の額の期中の増減額の計;テキスト;１円と入力
        H0435.Text = IIf(Not IsDBNull(Rd("tb1_H0435")) = True, _
        String.Format("{0:###,###,###,###,##0}", Rd("tb1_H0435")), "0")
        ''↓当期の納付税額に係る未（既）納額;テキスト;１円と入力
        H0461.Text = IIf(Not IsDBNull(Rd("tb1_H0461")) = True, _
             String.Format("{0:###,###,###,###,##0}", Rd("tb1_H0461")), "0")
        ''↓既（未）納の合計額;テキスト;１円と入力
        H0462.Text = IIf(Not IsDBNull(Rd("tb1_H0462")) = True, _
              String.Format("{0:###,###,###,###,##0}", Rd("tb1_H0462")), "0")
        ''↓期首現在未納の地方税額;テキスト;１円と入力
        H0511.Text = IIf(Not IsDBNull(Rd("tb1_H0511")) = True, _
             String.Format("{0:###,###,###,###,##0}", Rd("tb1_H0511")), "0")
        ''↓期中に納付した額（３４の金額のうち）;テキスト;１円と入力
        H0512.Text = IIf(Not IsDBNull(Rd("tb1_H0512")) = True, _
               String.Format("{0:###,###,###,###,##0}", Rd("tb1_H0512")), "0")
        ''↓未確定のものの金額;テキスト;１円と入力
        H0513.Text = IIf(Not IsDBNull(Rd("tb1_H0513")) = True, _
               String.Format("{0:###,###,###,###,##0}", Rd("tb1_H0513")), "0")
        ''↓期首現在未納の地方税額の合計額;テキスト;１円と入力
        H0521.Text = IIf(Not IsDBNull(Rd("tb1_H0521")) = True, _
             String.Format("{0:###,###,###,###,##0}", Rd("tb1_H0521")), "0")
        ''↓当期に課税留保金額に対して課される地方税額;テキスト;１円と入力
        H0522.Text = IIf(Not IsDBNull(Rd("tb1_H0522")) = True, _
              String.Format("{0:###,###,###,###,##0}", Rd("tb1_H0522")), "0")
        ''↓当期確定分中間分;テキスト;１円と入力
        H0523.Text = IIf(Not IsDBNull(Rd("tb1_H0523")) = True, _
              String.Format("{0:###,###,###,###,##0}", Rd("tb1_H0523")), "0")
        ''↓既の確定したすべての地方税に係る未納税額の合計額はない（０の表示）;テキスト;０と表示
        H0531.Text = IIf(Not IsDBNull(Rd("tb1_H0531")) = True, _
          String.Format("{0:###,###,###,###,##0}", Rd("tb1_H0531")), "0")
        ''↓期中納付額;テキスト;１円と入力
        H0532.Text = IIf(Not IsDBNull(Rd("tb1_H0532")) = True, _
           String.Format("{0:###,###,###,###,##0}", Rd("tb1_H0532")), "0")
        ''↓差引翌期首現在未納の地方税額;テキスト;１円と入力
        H0533.Text = IIf(Not IsDBNull(Rd("tb1_H0533")) = True, _
              String.Format("{0:###,###,###,###,##0}", Rd("tb1_H0533")), "0")
        ''↓見込控除地方税額;テキスト;１円と入力
        H0534.Text = IIf(Not IsDBNull(Rd("tb1_H0534")) = True, _
         String.Format("{0:##,###,###,##0.0000}", Rd("tb1_H0534")), "0")
        ''↓見込控除地方税額を差し引いた後の額;テキスト;１円と入力
        H0535.Text = IIf(Not IsDBNull(Rd("tb1_H0535")) = True, _
              String.Format("{0:###,###,###,###,##0}", Rd("tb1_H0535")), "0")
        ''↓当期中に確定した特別税額の計;テキスト;１円と入力
        H0561.Text = IIf(Not IsDBNull(Rd("tb1_H0561")) = True, _
        String.Format("{0:###,###,###,###,##0}", Rd("tb1_H0561")), "0")
        ''↓期中納付額;テキスト;１円と入力
        H0562.Text = IIf(Not IsDBNull(Rd("tb1_H0562")) = True, _
              String.Format("{0:###,###,###,###,##0}", Rd("tb1_H0562")), "0")
        ''↓翌期首現在未納の地方法人特別税額;テキスト;１円と入力
        H0051.Text = IIf(Not IsDBNull(Rd("tb1_H0051")) = True, _
             String.Format("{0:###,###,###,###,##0}", Rd("tb1_H0051")), "0")
        ''↓当期期中の未納付額;テキスト;１円と入力
        H0052.Text = IIf(Not IsDBNull(Rd("tb1_H0052")) = True, _
             String.Format("{0:###,###,###,###,##0}", Rd("tb1_H0052")), "0")
        ''前期以前に係るもの（５４）未納付額(（７） ＋（８） － （９）);テキスト;１円と入力
        H0053.Text = IIf(Not IsDBNull(Rd("tb1_H0053")) = True, _
             String.Format("{0:###,###,###,###,##0}", Rd("tb1_H0053")), "0")
        ''未払計上額の決算額;テキスト;１円と入力
        H0061.Text = IIf(Not IsDBNull(Rd("tb1_H0061")) = True, _
              String.Format("{0:###,###,###,###,##0}", Rd("tb1_H0061")), "0")
        ''未払計上額以外の部分の額;テキスト;１円と入力
        H0062.Text = IIf(Not IsDBNull(Rd("tb1_H0062")) = True, _
              String.Format("{0:###,###,###,###,##0}", Rd("tb1_H0062")), "0")
        ''同上の期末計上以降を記載しないもの;テキスト;１円と入力
        H0063.Text = IIf(Not IsDBNull(Rd("tb1_H0063")) = True, _
           String.Format("{0:###,###,###,###,##0}", Rd("tb1_H0063")), "0")
        ''期末否認額;テキスト;１円と入力
        H0071.Text = IIf(Not IsDBNull(Rd("tb1_H0071")) = True, _
             String.Format("{0:###,###,###,###,##0}", Rd("tb1_H0071")), "0")
        ''額を過少として申告した場合の更正の請求額;テキスト;１円と入力
        H0072.Text = IIf(Not IsDBNull(Rd("tb1_H0072")) = True, _
              String.Format("{0:###,###,###,###,##0}", Rd("tb1_H0072")), "0")
        ''額を過少として申告した場合の期中納付額;テキスト;１円と入力
        H0073.Text = IIf(Not IsDBNull(Rd("tb1_H0073")) = True, _
              String.Format("{0:###,###,###,###,##0}", Rd("tb1_H0073")), "0")
        ''当期分の課税留保金額又は課税標準所得金額の算定に含まれる未納付地方法人特別税等の額;テキスト;１円と入力
        H0081.Text = IIf(Not IsDBNull(Rd("tb1_H0081")) = True, _
                String.Format("{0:###,###,###,###,##0}", Rd("tb1_H0081")), "0")
        ''同上のうち期末日以降見込控除額;テキスト;１円と入力
        H0082.Text = IIf(Not IsDBNull(Rd("tb1_H0082")) = True, _
              String.Format("{0:###,###,###,###,##0}", Rd("tb1_H0082")), "0")
        ''見出し

        年度１.Text = cm.GetWareki(gﾈﾝﾄﾞ.ToString("yyyyMMdd")) & "年度未払見込額"

        ' Slot 0 is cleared and slot 1 holds this row's token; both slots go to Session together
        ' as one array.
        gupdchk(0) = ""
        ' The change-check token is taken as read from this same row, so the later save can tell
        ' whether the record changed after it was shown. The query behind Rd must select
        ' tb1_UPDCHK; a missing column makes the named indexer throw. Unlike the fields above,
        ' this value is assigned with no DBNull test.
        gupdchk(1) = Rd("tb1_UPDCHK")
        ' The token reaches Session only after every field above has been filled. If any column
        ' read throws first, Session("UpdChk") keeps whatever it held before, so a later save
        ' compares against that older value and not this row's. Keep this block last so the token
        ' is stored only for a record that was fully shown.
        Session("UpdChk") = gupdchk
        ' Every path that finishes returns True. A missing column or an unpositioned reader
        ' surfaces as an exception, never as False, so a caller testing the result sees only
        ' success.
        Return True
    End Function
End Class
