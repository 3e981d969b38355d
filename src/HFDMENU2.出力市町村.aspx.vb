' Runs one step of an output sequence for the page. The string in 継続番号.Value selects exactly one
' method on FD, which is called with NENDO as both of its first two arguments, followed by TCD and
' HCD. Steps that open a group, and the closing steps of most groups, also receive a path made by
' appending a fixed subfolder name to gPATH. Opening steps also write a form label into
' 実行MES.Text. The function returns True after the selected step, or rethrows any failure wrapped
' in a new exception.
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Data.SqlClient
Imports System.Data.SqlTypes
Imports System
Imports System.Web
Imports System.Web.HttpContext
Imports System.Web.HttpServerUtility
Imports System.Drawing.Color
Imports System.Net.Mail
Imports System.Security.Cryptography

Partial Public Class HFDMENU2
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' FD, NENDO, TCD and HCD are passed on unchanged, and gPATH is used only as the prefix of a
    ''' path argument. The result is True whenever no exception escapes, even when the value matches
    ''' no case. Failures never produce False, because the catch block rethrows them.
    ''' </summary>
    Private Function 出力市町村(ByRef FD As FPDCLASShH30, ByVal NENDO As String, ByVal TCD As String, ByVal HCD As String, ByVal gPATH As String) As Boolean
        出力市町村 = False
        Try

            ' Cases match exact strings. A value with surrounding spaces, or an empty value, calls
            ' nothing, and the function still returns True.
            Select Case 継続番号.Value

                ' Codes 300 to 327 form one run. 300 starts it with a path argument and a label,
                ' most later steps take only the year and codes, and 314 and 327 close their
                ' subgroups with their own paths.
                Case "300"
                    ' The label is assigned after the call. If DHOY0600 throws, 実行MES keeps its
                    ' previous text.
                    Call FD.DHOY0600(NENDO, NENDO, gPATH & "\HNK0060", TCD, HCD)
                    実行MES.Text = "様式第８－１"

                ' Steps without a path argument differ only in which FD method they call. Their
                ' arguments are identical.
                Case "301"
                    Call FD.DHOY081F01(NENDO, NENDO, TCD, HCD)
                Case "302"
                    Call FD.DHOY081F02(NENDO, NENDO, TCD, HCD)
                Case "303"
                    Call FD.DHOY081F03(NENDO, NENDO, TCD, HCD)
                Case "304"
                    Call FD.DHOY081F04(NENDO, NENDO, TCD, HCD)
                Case "305"
                    Call FD.DHOY081F05(NENDO, NENDO, TCD, HCD)
                Case "306"
                    Call FD.DHOY081F06(NENDO, NENDO, TCD, HCD)
                Case "307"
                    Call FD.DHOY081F07(NENDO, NENDO, TCD, HCD)
                Case "308"
                    Call FD.DHOY081F08(NENDO, NENDO, TCD, HCD)
                Case "309"
                    Call FD.DHOY081F09(NENDO, NENDO, TCD, HCD)
                Case "310"
                    Call FD.DHOY081F10(NENDO, NENDO, TCD, HCD)
                Case "311"
                    Call FD.DHOY081F11(NENDO, NENDO, TCD, HCD)
                Case "312"
                    Call FD.DHOY081F12(NENDO, NENDO, TCD, HCD)
                Case "313"
                    Call FD.DHOY081F13(NENDO, NENDO, TCD, HCD)
                Case "314"
                    ' Path arguments are plain string concatenation with a backslash. With gPATH
                    ' "D:\work" this passes "D:\work\HNK0814". A gPATH that already ends in a
                    ' backslash gives two in a row, because nothing trims it.
                    Call FD.DHOY081F14(NENDO, NENDO, gPATH & "\HNK0814", TCD, HCD)
                Case "315"
                    Call FD.DHOY081FZ01(NENDO, NENDO, TCD, HCD)
                Case "316"
                    Call FD.DHOY081FZ02(NENDO, NENDO, TCD, HCD)
                Case "317"
                    Call FD.DHOY081FZ03(NENDO, NENDO, TCD, HCD)
                Case "318"
                    Call FD.DHOY081FZ04(NENDO, NENDO, TCD, HCD)
                Case "319"
                    Call FD.DHOY081FZ05(NENDO, NENDO, TCD, HCD)
                Case "320"
                    Call FD.DHOY081FZ06(NENDO, NENDO, TCD, HCD)
                Case "321"
                    Call FD.DHOY081FZ07(NENDO, NENDO, TCD, HCD)
                Case "322"
                    Call FD.DHOY081FZ08(NENDO, NENDO, TCD, HCD)
                Case "323"
                    Call FD.DHOY081FZ09(NENDO, NENDO, TCD, HCD)
                Case "324"
                    Call FD.DHOY081FZ10(NENDO, NENDO, TCD, HCD)
                Case "325"
                    Call FD.DHOY081FZ11(NENDO, NENDO, TCD, HCD)
                Case "326"
                    Call FD.DHOY081FZ12(NENDO, NENDO, TCD, HCD)
                Case "327"
                    Call FD.DHOY081FZ14(NENDO, NENDO, gPATH & "\HNK0815", TCD, HCD)

                ' 328 to 355 repeat the same pattern for the 様式第８－２ group. The opening call gets
                ' HNK0810 and sets the label, and 341 and 355 pass HNK0824 and HNK0825.
                Case "328"
                    Call FD.DHOY0801(NENDO, NENDO, gPATH & "\HNK0810", TCD, HCD)
                    実行MES.Text = "様式第８－２"
                Case "329"
                    Call FD.DHOY082F01(NENDO, NENDO, TCD, HCD)
                Case "330"
                    Call FD.DHOY082F02(NENDO, NENDO, TCD, HCD)
                Case "331"
                    Call FD.DHOY082F03(NENDO, NENDO, TCD, HCD)
                Case "332"
                    Call FD.DHOY082F04(NENDO, NENDO, TCD, HCD)
                Case "333"
                    Call FD.DHOY082F05(NENDO, NENDO, TCD, HCD)
                Case "334"
                    Call FD.DHOY082F06(NENDO, NENDO, TCD, HCD)
                Case "335"
                    Call FD.DHOY082F07(NENDO, NENDO, TCD, HCD)
                Case "336"
                    Call FD.DHOY082F08(NENDO, NENDO, TCD, HCD)
                Case "337"
                    Call FD.DHOY082F09(NENDO, NENDO, TCD, HCD)
                Case "338"
                    Call FD.DHOY082F10(NENDO, NENDO, TCD, HCD)
                Case "339"
                    Call FD.DHOY082F11(NENDO, NENDO, TCD, HCD)
                Case "340"
                    Call FD.DHOY082F12(NENDO, NENDO, TCD, HCD)
                Case "341"
                    Call FD.DHOY082F13(NENDO, NENDO, gPATH & "\HNK0824", TCD, HCD)
                Case "342"
                    Call FD.DHOY082FZ01(NENDO, NENDO, TCD, HCD)
                Case "343"
                    Call FD.DHOY082FZ02(NENDO, NENDO, TCD, HCD)
                Case "344"
                    Call FD.DHOY082FZ03(NENDO, NENDO, TCD, HCD)
                Case "345"
                    Call FD.DHOY082FZ04(NENDO, NENDO, TCD, HCD)
                Case "346"
                    Call FD.DHOY082FZ05(NENDO, NENDO, TCD, HCD)
                Case "347"
                    Call FD.DHOY082FZ06(NENDO, NENDO, TCD, HCD)
                Case "348"
                    Call FD.DHOY082FZ07(NENDO, NENDO, TCD, HCD)
                Case "349"
                    Call FD.DHOY082FZ08(NENDO, NENDO, TCD, HCD)
                Case "350"
                    Call FD.DHOY082FZ09(NENDO, NENDO, TCD, HCD)
                Case "351"
                    Call FD.DHOY082FZ10(NENDO, NENDO, TCD, HCD)
                Case "352"
                    Call FD.DHOY082FZ11(NENDO, NENDO, TCD, HCD)
                Case "353"
                    Call FD.DHOY082FZ12(NENDO, NENDO, TCD, HCD)
                Case "354"
                    Call FD.DHOY082FZ13(NENDO, NENDO, TCD, HCD)
                Case "355"
                    Call FD.DHOY082FZ14(NENDO, NENDO, gPATH & "\HNK0825", TCD, HCD)

                ' 356 to 366 open with HNK0820 and the 様式第８－３ label. Only the closing step, 366,
                ' takes another path.
                Case "356"
                    Call FD.DHOY0802(NENDO, NENDO, gPATH & "\HNK0820", TCD, HCD)
                    実行MES.Text = "様式第８－３"
                Case "357"
                    Call FD.DHOY083F01(NENDO, NENDO, TCD, HCD)
                Case "358"
                    Call FD.DHOY083F02(NENDO, NENDO, TCD, HCD)
                Case "359"
                    Call FD.DHOY083F03(NENDO, NENDO, TCD, HCD)
                Case "360"
                    Call FD.DHOY083F04(NENDO, NENDO, TCD, HCD)
                Case "361"
                    Call FD.DHOY083F05(NENDO, NENDO, TCD, HCD)
                Case "362"
                    Call FD.DHOY083F06(NENDO, NENDO, TCD, HCD)
                Case "363"
                    Call FD.DHOY083F07(NENDO, NENDO, TCD, HCD)
                Case "364"
                    Call FD.DHOY083F08(NENDO, NENDO, TCD, HCD)
                Case "365"
                    Call FD.DHOY083F09(NENDO, NENDO, TCD, HCD)
                Case "366"
                    Call FD.DHOY083F10(NENDO, NENDO, gPATH & "\HNK0834", TCD, HCD)

                ' 367 to 377 mirror the previous group, with HNK0830 at the start and HNK0844 at
                ' the end.
                Case "367"
                    Call FD.DHOY0803(NENDO, NENDO, gPATH & "\HNK0830", TCD, HCD)
                    実行MES.Text = "様式第８－４"
                Case "368"
                    Call FD.DHOY084F01(NENDO, NENDO, TCD, HCD)
                Case "369"
                    Call FD.DHOY084F02(NENDO, NENDO, TCD, HCD)
                Case "370"
                    Call FD.DHOY084F03(NENDO, NENDO, TCD, HCD)
                Case "371"
                    Call FD.DHOY084F04(NENDO, NENDO, TCD, HCD)
                Case "372"
                    Call FD.DHOY084F05(NENDO, NENDO, TCD, HCD)
                Case "373"
                    Call FD.DHOY084F06(NENDO, NENDO, TCD, HCD)
                Case "374"
                    Call FD.DHOY084F07(NENDO, NENDO, TCD, HCD)
                Case "375"
                    Call FD.DHOY084F08(NENDO, NENDO, TCD, HCD)
                Case "376"
                    Call FD.DHOY084F09(NENDO, NENDO, TCD, HCD)
                Case "377"
                    Call FD.DHOY084F10(NENDO, NENDO, gPATH & "\HNK0844", TCD, HCD)

                ' The 様式第７ group spans 378 to 396. After the opening call with HNK0840, 379 to 389
                ' end with HNK070A.
                Case "378"
                    Call FD.DHOY0804(NENDO, NENDO, gPATH & "\HNK0840", TCD, HCD)
                    実行MES.Text = "様式第７"
                Case "379"
                    Call FD.DHOY07A01(NENDO, NENDO, TCD, HCD)
                Case "380"
                    Call FD.DHOY07A02(NENDO, NENDO, TCD, HCD)
                Case "381"
                    Call FD.DHOY07A03(NENDO, NENDO, TCD, HCD)
                Case "382"
                    Call FD.DHOY07A04(NENDO, NENDO, TCD, HCD)
                Case "383"
                    Call FD.DHOY07A05(NENDO, NENDO, TCD, HCD)
                Case "384"
                    Call FD.DHOY07A06(NENDO, NENDO, TCD, HCD)
                Case "385"
                    Call FD.DHOY07A07(NENDO, NENDO, TCD, HCD)
                Case "386"
                    Call FD.DHOY07A08(NENDO, NENDO, TCD, HCD)
                Case "387"
                    Call FD.DHOY07A09(NENDO, NENDO, TCD, HCD)
                Case "388"
                    Call FD.DHOY07A10(NENDO, NENDO, TCD, HCD)
                Case "389"
                    Call FD.DHOY07A11(NENDO, NENDO, gPATH & "\HNK070A", TCD, HCD)

                ' 390 to 396 form a second subgroup under the same label, with no new label set,
                ' and end with HNK071A at 396.
                Case "390"
                    Call FD.DHOY07AZ01(NENDO, NENDO, TCD, HCD)
                Case "391"
                    Call FD.DHOY07AZ02(NENDO, NENDO, TCD, HCD)
                Case "392"
                    Call FD.DHOY07AZ03(NENDO, NENDO, TCD, HCD)
                Case "393"
                    Call FD.DHOY07AZ04(NENDO, NENDO, TCD, HCD)
                Case "394"
                    Call FD.DHOY07AZ05(NENDO, NENDO, TCD, HCD)
                Case "395"
                    Call FD.DHOY07AZ06(NENDO, NENDO, TCD, HCD)
                Case "396"
                    Call FD.DHOY07AZ07(NENDO, NENDO, gPATH & "\HNK071A", TCD, HCD)

                ' 397 to 399 are single steps that each take their own path and set no label.
                ' 実行MES keeps whatever text an earlier step left there.
                Case "397"
                    Call FD.DHOY07B(NENDO, NENDO, gPATH & "\HNK070B", TCD, HCD)
                Case "398"
                    Call FD.DHOY1000(NENDO, NENDO, gPATH & "\HNK0100", TCD, HCD)
                Case "399"
                    Call FD.DHOY1100(NENDO, NENDO, gPATH & "\HNK0110", TCD, HCD)

                ' 400 is the highest code handled here and sets the 様式第２ label. Any code above 400
                ' or below 300 matches no case.
                Case "400"
                    Call FD.DHOY0100(NENDO, NENDO, gPATH & "\HNK0010", TCD, HCD)
                    実行MES.Text = "様式第２"
            End Select

            出力市町村 = True

        Catch ex As Exception
            ' The prefix is joined to the original message with no separator. ex is kept as the
            ' inner exception, so the caller can still reach the original type and stack trace.
            Throw New Exception("市町村出力処理" & ex.Message, ex)
        End Try
    End Function

End Class
