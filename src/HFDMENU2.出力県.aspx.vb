' Runs one numbered output step per call: the value in the page control 継続番号 selects one method of
' the FPDCLASShH30 object passed in. That method receives a path built from gPATH plus a fixed
' .KEN file name, together with NENDO and TCD. Codes are laid out in contiguous blocks, one block
' per file, so covering every file takes one call for each code from "001" to "201". After the
' last step of most blocks, the page label 実行MES is set to the form name of the block that comes
' next. Any failure in a step reaches the caller as a wrapped exception.
Imports System.IO.File
Imports System.Data.OleDb                               'ACCESS格納 
Imports iTextSharp.text.pdf
Imports iTextSharp.text
Partial Public Class HFDMENU2
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Returns True once the chosen step has finished. The False set first is never seen by a
    ''' caller, because every exception inside the Try is rethrown, so callers must catch exceptions
    ''' rather than test for False. NENDO and TCD are passed through unchanged to the chosen method,
    ''' and gPATH is used only as the folder part of the path.
    ''' </summary>
    Private Function 出力県(ByVal FD As FPDCLASShH30, ByVal NENDO As String, ByVal TCD As String, ByVal gPATH As String) As Boolean
        出力県 = False

        Try
            ' The selector is compared as an exact string, so a code must keep its leading zeros:
            ' "1" or " 001" matches no case. A value that matches no case calls no method, leaves
            ' 実行MES untouched, and still lets the function return True. Inside each block the
            ' method number is found by an offset. For example, "045" lies in the 021–057 block
            ' and calls H06公FD25, because 45 − 20 = 25.
            Select Case 継続番号.Value
                Case "001"
                    ' Codes 001 to 020 cover the nine files HB0301 to HB0309. Each file gets an
                    ' FD1 and an FD2 step, and HB0304 and HB0308 also get an FD3, which is why
                    ' 007–009 and 016–018 are three-code groups while the others use two. With
                    ' gPATH "C:\out" this step is given "C:\out\HB0301.KEN". The separator is
                    ' added here, so gPATH is expected without a trailing backslash.
                    FD.HB31FD1(gPATH & "\HB0301.KEN", NENDO, TCD)
                Case "002"
                    ' Same HB0301.KEN path as code 001, with a different method. The path is
                    ' rebuilt from gPATH on every call, so a gPATH that changes between calls
                    ' would send the steps of one file to different folders.
                    FD.HB31FD2(gPATH & "\HB0301.KEN", NENDO, TCD)
                Case "003"
                    FD.HB32FD1(gPATH & "\HB0302.KEN", NENDO, TCD)
                Case "004"
                    FD.HB32FD2(gPATH & "\HB0302.KEN", NENDO, TCD)
                Case "005"
                    FD.HB33FD1(gPATH & "\HB0303.KEN", NENDO, TCD)
                Case "006"
                    FD.HB33FD2(gPATH & "\HB0303.KEN", NENDO, TCD)
                Case "007"
                    FD.HB34FD1(gPATH & "\HB0304.KEN", NENDO, TCD)
                Case "008"
                    FD.HB34FD2(gPATH & "\HB0304.KEN", NENDO, TCD)
                Case "009"
                    ' Third method for HB0304.KEN, the same file that codes 007 and 008 are given,
                    ' so this block spans three codes instead of two.
                    FD.HB34FD3(gPATH & "\HB0304.KEN", NENDO, TCD)
                Case "010"
                    FD.HB35FD1(gPATH & "\HB0305.KEN", NENDO, TCD)
                Case "011"
                    FD.HB35FD2(gPATH & "\HB0305.KEN", NENDO, TCD)
                Case "012"
                    FD.HB36FD1(gPATH & "\HB0306.KEN", NENDO, TCD)
                Case "013"
                    FD.HB36FD2(gPATH & "\HB0306.KEN", NENDO, TCD)
                Case "014"
                    FD.HB37FD1(gPATH & "\HB0307.KEN", NENDO, TCD)
                Case "015"
                    FD.HB37FD2(gPATH & "\HB0307.KEN", NENDO, TCD)
                Case "016"
                    FD.HB38FD1(gPATH & "\HB0308.KEN", NENDO, TCD)
                Case "017"
                    FD.HB38FD2(gPATH & "\HB0308.KEN", NENDO, TCD)
                Case "018"
                    FD.HB38FD3(gPATH & "\HB0308.KEN", NENDO, TCD)
                Case "019"
                    FD.HB39FD1(gPATH & "\HB0309.KEN", NENDO, TCD)
                Case "020"
                    ' Last step for HB0309.KEN. The label is assigned only after the method call
                    ' returns, so if the call throws, the label keeps its previous text. The name
                    ' set here belongs to the block starting at "021", which uses HB0600.KEN.
                    FD.HB39FD2(gPATH & "\HB0309.KEN", NENDO, TCD)
                    実行MES.Text = "様式６"

                '（Ｈ25.12.25～）
                Case "021"
                    ' Block 021–057 has 37 steps, all given HB0600.KEN. The method number is the
                    ' code minus 20, so "021" calls H06公FD01 and "057" calls H06公FD37.
                    FD.H06公FD01(gPATH & "\HB0600.KEN", NENDO, TCD)
                Case "022"
                    FD.H06公FD02(gPATH & "\HB0600.KEN", NENDO, TCD)
                Case "023"
                    FD.H06公FD03(gPATH & "\HB0600.KEN", NENDO, TCD)
                Case "024"
                    FD.H06公FD04(gPATH & "\HB0600.KEN", NENDO, TCD)
                Case "025"
                    FD.H06公FD05(gPATH & "\HB0600.KEN", NENDO, TCD)
                Case "026"
                    FD.H06公FD06(gPATH & "\HB0600.KEN", NENDO, TCD)
                Case "027"
                    FD.H06公FD07(gPATH & "\HB0600.KEN", NENDO, TCD)
                Case "028"
                    FD.H06公FD08(gPATH & "\HB0600.KEN", NENDO, TCD)
                Case "029"
                    FD.H06公FD09(gPATH & "\HB0600.KEN", NENDO, TCD)
                Case "030"
                    FD.H06公FD10(gPATH & "\HB0600.KEN", NENDO, TCD)
                Case "031"
                    FD.H06公FD11(gPATH & "\HB0600.KEN", NENDO, TCD)
                Case "032"
                    FD.H06公FD12(gPATH & "\HB0600.KEN", NENDO, TCD)
                Case "033"
                    FD.H06公FD13(gPATH & "\HB0600.KEN", NENDO, TCD)
                Case "034"
                    FD.H06公FD14(gPATH & "\HB0600.KEN", NENDO, TCD)
                Case "035"
                    FD.H06公FD15(gPATH & "\HB0600.KEN", NENDO, TCD)
                Case "036"
                    FD.H06公FD16(gPATH & "\HB0600.KEN", NENDO, TCD)
                Case "037"
                    FD.H06公FD17(gPATH & "\HB0600.KEN", NENDO, TCD)
                Case "038"
                    FD.H06公FD18(gPATH & "\HB0600.KEN", NENDO, TCD)
                Case "039"
                    FD.H06公FD19(gPATH & "\HB0600.KEN", NENDO, TCD)
                Case "040"
                    FD.H06公FD20(gPATH & "\HB0600.KEN", NENDO, TCD)
                Case "041"
                    FD.H06公FD21(gPATH & "\HB0600.KEN", NENDO, TCD)
                Case "042"
                    FD.H06公FD22(gPATH & "\HB0600.KEN", NENDO, TCD)
                Case "043"
                    FD.H06公FD23(gPATH & "\HB0600.KEN", NENDO, TCD)
                Case "044"
                    FD.H06公FD24(gPATH & "\HB0600.KEN", NENDO, TCD)
                Case "045"
                    FD.H06公FD25(gPATH & "\HB0600.KEN", NENDO, TCD)
                Case "046"
                    FD.H06公FD26(gPATH & "\HB0600.KEN", NENDO, TCD)
                Case "047"
                    FD.H06公FD27(gPATH & "\HB0600.KEN", NENDO, TCD)
                Case "048"
                    FD.H06公FD28(gPATH & "\HB0600.KEN", NENDO, TCD)
                Case "049"
                    FD.H06公FD29(gPATH & "\HB0600.KEN", NENDO, TCD)
                Case "050"
                    FD.H06公FD30(gPATH & "\HB0600.KEN", NENDO, TCD)
                Case "051"
                    FD.H06公FD31(gPATH & "\HB0600.KEN", NENDO, TCD)
                Case "052"
                    FD.H06公FD32(gPATH & "\HB0600.KEN", NENDO, TCD)
                Case "053"
                    FD.H06公FD33(gPATH & "\HB0600.KEN", NENDO, TCD)
                Case "054"
                    FD.H06公FD34(gPATH & "\HB0600.KEN", NENDO, TCD)
                Case "055"
                    FD.H06公FD35(gPATH & "\HB0600.KEN", NENDO, TCD)
                Case "056"
                    FD.H06公FD36(gPATH & "\HB0600.KEN", NENDO, TCD)
                Case "057"
                    ' Last HB0600.KEN step. The label set after it names the form of the next
                    ' block, 058–064, which uses HB07B0.KEN.
                    FD.H06公FD37(gPATH & "\HB0600.KEN", NENDO, TCD)
                    実行MES.Text = "様式７－Ｂ"

                Case "058"
                    ' Seven steps on HB07B0.KEN, where the method number equals the code minus 57;
                    ' for example, "060" calls H07B公FD03. After "064" the label switches to the
                    ' name of the HB0810.KEN block.
                    FD.H07B公FD01(gPATH & "\HB07B0.KEN", NENDO, TCD)
                Case "059"
                    FD.H07B公FD02(gPATH & "\HB07B0.KEN", NENDO, TCD)
                Case "060"
                    FD.H07B公FD03(gPATH & "\HB07B0.KEN", NENDO, TCD)
                Case "061"
                    FD.H07B公FD04(gPATH & "\HB07B0.KEN", NENDO, TCD)
                Case "062"
                    FD.H07B公FD05(gPATH & "\HB07B0.KEN", NENDO, TCD)
                Case "063"
                    FD.H07B公FD06(gPATH & "\HB07B0.KEN", NENDO, TCD)
                Case "064"
                    FD.H07B公FD07(gPATH & "\HB07B0.KEN", NENDO, TCD)
                    実行MES.Text = "様式８－１"

                Case "065"
                    ' Blocks 065–084, 085–104, 105–124 and 125–144 each have twenty steps on one
                    ' file: HB0810, HB0820, HB0830 and HB0840 in that order. Within a block the
                    ' method number is the code minus the code just before the block, so "065"
                    ' calls H0801公FD01 and "084" calls H0801公FD20.
                    FD.H0801公FD01(gPATH & "\HB0810.KEN", NENDO, TCD)
                Case "066"
                    FD.H0801公FD02(gPATH & "\HB0810.KEN", NENDO, TCD)
                Case "067"
                    FD.H0801公FD03(gPATH & "\HB0810.KEN", NENDO, TCD)
                Case "068"
                    FD.H0801公FD04(gPATH & "\HB0810.KEN", NENDO, TCD)
                Case "069"
                    FD.H0801公FD05(gPATH & "\HB0810.KEN", NENDO, TCD)
                Case "070"
                    FD.H0801公FD06(gPATH & "\HB0810.KEN", NENDO, TCD)
                Case "071"
                    FD.H0801公FD07(gPATH & "\HB0810.KEN", NENDO, TCD)
                Case "072"
                    FD.H0801公FD08(gPATH & "\HB0810.KEN", NENDO, TCD)
                Case "073"
                    FD.H0801公FD09(gPATH & "\HB0810.KEN", NENDO, TCD)
                Case "074"
                    FD.H0801公FD10(gPATH & "\HB0810.KEN", NENDO, TCD)
                Case "075"
                    FD.H0801公FD11(gPATH & "\HB0810.KEN", NENDO, TCD)
                Case "076"
                    FD.H0801公FD12(gPATH & "\HB0810.KEN", NENDO, TCD)
                Case "077"
                    FD.H0801公FD13(gPATH & "\HB0810.KEN", NENDO, TCD)
                Case "078"
                    FD.H0801公FD14(gPATH & "\HB0810.KEN", NENDO, TCD)
                Case "079"
                    FD.H0801公FD15(gPATH & "\HB0810.KEN", NENDO, TCD)
                Case "080"
                    FD.H0801公FD16(gPATH & "\HB0810.KEN", NENDO, TCD)
                Case "081"
                    FD.H0801公FD17(gPATH & "\HB0810.KEN", NENDO, TCD)
                Case "082"
                    FD.H0801公FD18(gPATH & "\HB0810.KEN", NENDO, TCD)
                Case "083"
                    FD.H0801公FD19(gPATH & "\HB0810.KEN", NENDO, TCD)
                Case "084"
                    FD.H0801公FD20(gPATH & "\HB0810.KEN", NENDO, TCD)
                    実行MES.Text = "様式８－２"

                Case "085"
                    ' Method number is the code minus 84; for example, "100" calls H0802公FD16.
                    ' After "104" the label names the HB0830.KEN block.
                    FD.H0802公FD01(gPATH & "\HB0820.KEN", NENDO, TCD)
                Case "086"
                    FD.H0802公FD02(gPATH & "\HB0820.KEN", NENDO, TCD)
                Case "087"
                    FD.H0802公FD03(gPATH & "\HB0820.KEN", NENDO, TCD)
                Case "088"
                    FD.H0802公FD04(gPATH & "\HB0820.KEN", NENDO, TCD)
                Case "089"
                    FD.H0802公FD05(gPATH & "\HB0820.KEN", NENDO, TCD)
                Case "090"
                    FD.H0802公FD06(gPATH & "\HB0820.KEN", NENDO, TCD)
                Case "091"
                    FD.H0802公FD07(gPATH & "\HB0820.KEN", NENDO, TCD)
                Case "092"
                    FD.H0802公FD08(gPATH & "\HB0820.KEN", NENDO, TCD)
                Case "093"
                    FD.H0802公FD09(gPATH & "\HB0820.KEN", NENDO, TCD)
                Case "094"
                    FD.H0802公FD10(gPATH & "\HB0820.KEN", NENDO, TCD)
                Case "095"
                    FD.H0802公FD11(gPATH & "\HB0820.KEN", NENDO, TCD)
                Case "096"
                    FD.H0802公FD12(gPATH & "\HB0820.KEN", NENDO, TCD)
                Case "097"
                    FD.H0802公FD13(gPATH & "\HB0820.KEN", NENDO, TCD)
                Case "098"
                    FD.H0802公FD14(gPATH & "\HB0820.KEN", NENDO, TCD)
                Case "099"
                    FD.H0802公FD15(gPATH & "\HB0820.KEN", NENDO, TCD)
                Case "100"
                    FD.H0802公FD16(gPATH & "\HB0820.KEN", NENDO, TCD)
                Case "101"
                    FD.H0802公FD17(gPATH & "\HB0820.KEN", NENDO, TCD)
                Case "102"
                    FD.H0802公FD18(gPATH & "\HB0820.KEN", NENDO, TCD)
                Case "103"
                    FD.H0802公FD19(gPATH & "\HB0820.KEN", NENDO, TCD)
                Case "104"
                    FD.H0802公FD20(gPATH & "\HB0820.KEN", NENDO, TCD)
                    実行MES.Text = "様式８－３"

                Case "105"
                    ' Method number is the code minus 104; for example, "110" calls H0803公FD06.
                    ' After "124" the label names the HB0840.KEN block.
                    FD.H0803公FD01(gPATH & "\HB0830.KEN", NENDO, TCD)
                Case "106"
                    FD.H0803公FD02(gPATH & "\HB0830.KEN", NENDO, TCD)
                Case "107"
                    FD.H0803公FD03(gPATH & "\HB0830.KEN", NENDO, TCD)
                Case "108"
                    FD.H0803公FD04(gPATH & "\HB0830.KEN", NENDO, TCD)
                Case "109"
                    FD.H0803公FD05(gPATH & "\HB0830.KEN", NENDO, TCD)
                Case "110"
                    FD.H0803公FD06(gPATH & "\HB0830.KEN", NENDO, TCD)
                Case "111"
                    FD.H0803公FD07(gPATH & "\HB0830.KEN", NENDO, TCD)
                Case "112"
                    FD.H0803公FD08(gPATH & "\HB0830.KEN", NENDO, TCD)
                Case "113"
                    FD.H0803公FD09(gPATH & "\HB0830.KEN", NENDO, TCD)
                Case "114"
                    FD.H0803公FD10(gPATH & "\HB0830.KEN", NENDO, TCD)
                Case "115"
                    FD.H0803公FD11(gPATH & "\HB0830.KEN", NENDO, TCD)
                Case "116"
                    FD.H0803公FD12(gPATH & "\HB0830.KEN", NENDO, TCD)
                Case "117"
                    FD.H0803公FD13(gPATH & "\HB0830.KEN", NENDO, TCD)
                Case "118"
                    FD.H0803公FD14(gPATH & "\HB0830.KEN", NENDO, TCD)
                Case "119"
                    FD.H0803公FD15(gPATH & "\HB0830.KEN", NENDO, TCD)
                Case "120"
                    FD.H0803公FD16(gPATH & "\HB0830.KEN", NENDO, TCD)
                Case "121"
                    FD.H0803公FD17(gPATH & "\HB0830.KEN", NENDO, TCD)
                Case "122"
                    FD.H0803公FD18(gPATH & "\HB0830.KEN", NENDO, TCD)
                Case "123"
                    FD.H0803公FD19(gPATH & "\HB0830.KEN", NENDO, TCD)
                Case "124"
                    FD.H0803公FD20(gPATH & "\HB0830.KEN", NENDO, TCD)
                    実行MES.Text = "様式８－４"

                Case "125"
                    ' Method number is the code minus 124, so "144" calls H0804公FD20. That is the
                    ' last step before the label names the HB1000.KEN block.
                    FD.H0804公FD01(gPATH & "\HB0840.KEN", NENDO, TCD)
                Case "126"
                    FD.H0804公FD02(gPATH & "\HB0840.KEN", NENDO, TCD)
                Case "127"
                    FD.H0804公FD03(gPATH & "\HB0840.KEN", NENDO, TCD)
                Case "128"
                    FD.H0804公FD04(gPATH & "\HB0840.KEN", NENDO, TCD)
                Case "129"
                    FD.H0804公FD05(gPATH & "\HB0840.KEN", NENDO, TCD)
                Case "130"
                    FD.H0804公FD06(gPATH & "\HB0840.KEN", NENDO, TCD)
                Case "131"
                    FD.H0804公FD07(gPATH & "\HB0840.KEN", NENDO, TCD)
                Case "132"
                    FD.H0804公FD08(gPATH & "\HB0840.KEN", NENDO, TCD)
                Case "133"
                    FD.H0804公FD09(gPATH & "\HB0840.KEN", NENDO, TCD)
                Case "134"
                    FD.H0804公FD10(gPATH & "\HB0840.KEN", NENDO, TCD)
                Case "135"
                    FD.H0804公FD11(gPATH & "\HB0840.KEN", NENDO, TCD)
                Case "136"
                    FD.H0804公FD12(gPATH & "\HB0840.KEN", NENDO, TCD)
                Case "137"
                    FD.H0804公FD13(gPATH & "\HB0840.KEN", NENDO, TCD)
                Case "138"
                    FD.H0804公FD14(gPATH & "\HB0840.KEN", NENDO, TCD)
                Case "139"
                    FD.H0804公FD15(gPATH & "\HB0840.KEN", NENDO, TCD)
                Case "140"
                    FD.H0804公FD16(gPATH & "\HB0840.KEN", NENDO, TCD)
                Case "141"
                    FD.H0804公FD17(gPATH & "\HB0840.KEN", NENDO, TCD)
                Case "142"
                    FD.H0804公FD18(gPATH & "\HB0840.KEN", NENDO, TCD)
                Case "143"
                    FD.H0804公FD19(gPATH & "\HB0840.KEN", NENDO, TCD)
                Case "144"
                    FD.H0804公FD20(gPATH & "\HB0840.KEN", NENDO, TCD)
                    実行MES.Text = "様式１０"

                Case "145"
                    ' Twenty-four steps on HB1000.KEN, with the method number equal to the code
                    ' minus 144: "145" calls H10公FD01 and "168" calls H10公FD24.
                    FD.H10公FD01(gPATH & "\HB1000.KEN", NENDO, TCD)
                Case "146"
                    FD.H10公FD02(gPATH & "\HB1000.KEN", NENDO, TCD)
                Case "147"
                    FD.H10公FD03(gPATH & "\HB1000.KEN", NENDO, TCD)
                Case "148"
                    FD.H10公FD04(gPATH & "\HB1000.KEN", NENDO, TCD)
                Case "149"
                    FD.H10公FD05(gPATH & "\HB1000.KEN", NENDO, TCD)
                Case "150"
                    FD.H10公FD06(gPATH & "\HB1000.KEN", NENDO, TCD)
                Case "151"
                    FD.H10公FD07(gPATH & "\HB1000.KEN", NENDO, TCD)
                Case "152"
                    FD.H10公FD08(gPATH & "\HB1000.KEN", NENDO, TCD)
                Case "153"
                    FD.H10公FD09(gPATH & "\HB1000.KEN", NENDO, TCD)
                Case "154"
                    FD.H10公FD10(gPATH & "\HB1000.KEN", NENDO, TCD)
                Case "155"
                    FD.H10公FD11(gPATH & "\HB1000.KEN", NENDO, TCD)
                Case "156"
                    FD.H10公FD12(gPATH & "\HB1000.KEN", NENDO, TCD)
                Case "157"
                    FD.H10公FD13(gPATH & "\HB1000.KEN", NENDO, TCD)
                Case "158"
                    FD.H10公FD14(gPATH & "\HB1000.KEN", NENDO, TCD)
                Case "159"
                    FD.H10公FD15(gPATH & "\HB1000.KEN", NENDO, TCD)
                Case "160"
                    FD.H10公FD16(gPATH & "\HB1000.KEN", NENDO, TCD)
                Case "161"
                    FD.H10公FD17(gPATH & "\HB1000.KEN", NENDO, TCD)
                Case "162"
                    FD.H10公FD18(gPATH & "\HB1000.KEN", NENDO, TCD)
                Case "163"
                    FD.H10公FD19(gPATH & "\HB1000.KEN", NENDO, TCD)
                Case "164"
                    FD.H10公FD20(gPATH & "\HB1000.KEN", NENDO, TCD)
                Case "165"
                    FD.H10公FD21(gPATH & "\HB1000.KEN", NENDO, TCD)
                Case "166"
                    FD.H10公FD22(gPATH & "\HB1000.KEN", NENDO, TCD)
                Case "167"
                    FD.H10公FD23(gPATH & "\HB1000.KEN", NENDO, TCD)
                Case "168"
                    FD.H10公FD24(gPATH & "\HB1000.KEN", NENDO, TCD)
                    実行MES.Text = "様式１１"

                Case "169"
                    ' Thirteen steps on HB1100.KEN, with the code minus 168 as the method number.
                    ' "181" calls H11公FD13, after which the label names the HB0100.KEN block.
                    FD.H11公FD01(gPATH & "\HB1100.KEN", NENDO, TCD)
                Case "170"
                    FD.H11公FD02(gPATH & "\HB1100.KEN", NENDO, TCD)
                Case "171"
                    FD.H11公FD03(gPATH & "\HB1100.KEN", NENDO, TCD)
                Case "172"
                    FD.H11公FD04(gPATH & "\HB1100.KEN", NENDO, TCD)
                Case "173"
                    FD.H11公FD05(gPATH & "\HB1100.KEN", NENDO, TCD)
                Case "174"
                    FD.H11公FD06(gPATH & "\HB1100.KEN", NENDO, TCD)
                Case "175"
                    FD.H11公FD07(gPATH & "\HB1100.KEN", NENDO, TCD)
                Case "176"
                    FD.H11公FD08(gPATH & "\HB1100.KEN", NENDO, TCD)
                Case "177"
                    FD.H11公FD09(gPATH & "\HB1100.KEN", NENDO, TCD)
                Case "178"
                    FD.H11公FD10(gPATH & "\HB1100.KEN", NENDO, TCD)
                Case "179"
                    FD.H11公FD11(gPATH & "\HB1100.KEN", NENDO, TCD)
                Case "180"
                    FD.H11公FD12(gPATH & "\HB1100.KEN", NENDO, TCD)
                Case "181"
                    FD.H11公FD13(gPATH & "\HB1100.KEN", NENDO, TCD)
                    実行MES.Text = "様式１"

                    '（Ｈ25.12.25まで）
                Case "182"
                    ' Seven steps on HB0100.KEN, with the code minus 181 as the method number, so
                    ' "188" calls H01公FD07. After that step the label names the HB0310.KEN block.
                    FD.H01公FD01(gPATH & "\HB0100.KEN", NENDO, TCD)
                Case "183"
                    FD.H01公FD02(gPATH & "\HB0100.KEN", NENDO, TCD)
                Case "184"
                    FD.H01公FD03(gPATH & "\HB0100.KEN", NENDO, TCD)
                Case "185"
                    FD.H01公FD04(gPATH & "\HB0100.KEN", NENDO, TCD)
                Case "186"
                    FD.H01公FD05(gPATH & "\HB0100.KEN", NENDO, TCD)
                Case "187"
                    FD.H01公FD06(gPATH & "\HB0100.KEN", NENDO, TCD)
                Case "188"
                    FD.H01公FD07(gPATH & "\HB0100.KEN", NENDO, TCD)
                    実行MES.Text = "交付要綱様式第3-1"
                Case "189"
                    ' The HB0310.KEN block spans codes 189 to 195 but calls six methods: 189 to
                    ' 193 call HK31公FD01 to FD05, using the code minus 188, and 195 calls
                    ' HK31公FD06.
                    FD.HK31公FD01(gPATH & "\HB0310.KEN", NENDO, TCD)
                Case "190"
                    FD.HK31公FD02(gPATH & "\HB0310.KEN", NENDO, TCD)
                Case "191"
                    FD.HK31公FD03(gPATH & "\HB0310.KEN", NENDO, TCD)
                Case "192"
                    FD.HK31公FD04(gPATH & "\HB0310.KEN", NENDO, TCD)
                Case "193"
                    FD.HK31公FD05(gPATH & "\HB0310.KEN", NENDO, TCD)
                Case "194"
                Case "195"
                    ' Last HB0310.KEN step; after it the label names the block that uses
                    ' HB031B.KEN.
                    FD.HK31公FD06(gPATH & "\HB0310.KEN", NENDO, TCD)
                    実行MES.Text = "交付要綱様式第3-1別紙"
                Case "196"
                    ' Six steps on HB031B.KEN, with the method number equal to the code minus 195.
                    ' "201" calls HK31B公FD06; it is the highest code handled, and the label set
                    ' after it is the last one this function assigns.
                    FD.HK31B公FD01(gPATH & "\HB031B.KEN", NENDO, TCD)
                Case "197"
                    FD.HK31B公FD02(gPATH & "\HB031B.KEN", NENDO, TCD)
                Case "198"
                    FD.HK31B公FD03(gPATH & "\HB031B.KEN", NENDO, TCD)
                Case "199"
                    FD.HK31B公FD04(gPATH & "\HB031B.KEN", NENDO, TCD)
                Case "200"
                    FD.HK31B公FD05(gPATH & "\HB031B.KEN", NENDO, TCD)
                Case "201"
                    FD.HK31B公FD06(gPATH & "\HB031B.KEN", NENDO, TCD)
                    実行MES.Text = "様式第６"
            End Select

            出力県 = True
        Catch ex As Exception
            ' Keeps the original failure as InnerException and prefixes its message so the source
            ' can be told from the text. Because this rethrows, the True assignment above is
            ' skipped and the caller gets no return value. The step code is not in the message, so
            ' the failing step has to be read from the page state or the inner exception.
            Throw New Exception("県データ出力処理 " & ex.Message, ex)
        End Try

    End Function

End Class
