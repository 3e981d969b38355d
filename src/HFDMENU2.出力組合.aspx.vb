' Runs one step of a numbered output sequence for the page: 出力組合 reads the string in 継続番号.Value, a
' code from 500 to 595, and calls the FD method tied to that code, passing NENDO twice followed by
' TCD and HCD. Some steps also receive a folder path made by appending a fixed HNK name to gPATH,
' and four codes call two methods in a row. Several steps also set 実行MES.Text. Exceptions from any
' call are rewrapped with a prefix and rethrown, so the caller gets either True or an exception.
Imports System.Web.UI
Imports System.Data.SqlClient

Partial Public Class HFDMENU2
    Inherits System.Web.UI.Page

#Region "出力組合"
    ''' <summary>
    ''' FD is passed ByRef but is never reassigned here, so the caller's variable still refers to
    ''' the same object afterwards. NENDO fills both of the first two arguments of every call, and
    ''' TCD and HCD are passed through unchanged.
    ''' </summary>
    Private Function 出力組合(ByRef FD As FPDCLASShH30, NENDO As String, TCD As String, HCD As String, gPATH As String) As Boolean
        ' flag stays False only when the Select throws, and in that case the Catch rethrows, so a
        ' normal return never yields False.
        Dim flag As Boolean = False
        Try
            ' Matching is an exact string comparison against literals, so a value such as "0500"
            ' or " 500" selects no case. With no Case Else, nothing is called and the method still
            ' returns True.
            Select Case 継続番号.Value
                Case "500"
                    ' The path argument is plain concatenation: with gPATH = "D:\work" the call
                    ' receives "D:\work\HNK0020". A gPATH that already ends in a backslash yields
                    ' a doubled separator.
                    FD.DHOY0200(NENDO, NENDO, gPATH + "\HNK0020", TCD, HCD)
                Case "501"
                    FD.DHOY0400(NENDO, NENDO, gPATH + "\HNK0040", TCD, HCD)
                Case "502"
                    FD.DHOY0500(NENDO, NENDO, gPATH + "\HNK0050", TCD, HCD)
                Case "503"
                    FD.DHOY0610(NENDO, NENDO, gPATH + "\HNK0061", TCD, HCD)
                Case "504"
                    ' The message is assigned after the call, so it changes only when DHOY0620
                    ' returns without throwing. Each message set in this Select is followed by a
                    ' run of cases whose method names share a prefix, here DHOY091 for codes 505
                    ' to 513.
                    FD.DHOY0620(NENDO, NENDO, gPATH + "\HNK0062", TCD, HCD)
                    実行MES.Text = "様式第９－１"
                Case "505"
                    FD.DHOY091F1(NENDO, NENDO, TCD, HCD)
                Case "506"
                    FD.DHOY091F2(NENDO, NENDO, TCD, HCD)
                Case "507"
                    FD.DHOY091F3(NENDO, NENDO, TCD, HCD)
                Case "508"
                    FD.DHOY091F4(NENDO, NENDO, TCD, HCD)
                Case "509"
                    FD.DHOY091F5(NENDO, NENDO, TCD, HCD)
                Case "510"
                    FD.DHOY091F6(NENDO, NENDO, TCD, HCD)
                Case "511"
                    FD.DHOY091F7(NENDO, NENDO, TCD, HCD)
                Case "512"
                    FD.DHOY091F8(NENDO, NENDO, TCD, HCD)
                Case "513"
                    FD.DHOY091F9(NENDO, NENDO, TCD, HCD)
                    ' Code 513 makes two calls in order. If DHOY091F9 throws, the path-taking
                    ' DHOY091F10 never runs. Codes 532, 540 and 548 follow the same two-call
                    ' pattern.
                    FD.DHOY091F10(NENDO, NENDO, gPATH + "\HNK0914", TCD, HCD)
                Case "514"
                    FD.DHOY0901(NENDO, NENDO, gPATH + "\HNK0910", TCD, HCD)
                    実行MES.Text = "様式第９－２"
                Case "515"
                    FD.DHOY092F1(NENDO, NENDO, TCD, HCD)
                Case "516"
                    FD.DHOY092F2(NENDO, NENDO, TCD, HCD)
                Case "517"
                    FD.DHOY092F3(NENDO, NENDO, TCD, HCD)
                Case "518"
                    FD.DHOY092F4(NENDO, NENDO, TCD, HCD)
                Case "519"
                    FD.DHOY092F5(NENDO, NENDO, TCD, HCD)
                Case "520"
                    FD.DHOY092F6(NENDO, NENDO, TCD, HCD)
                Case "521"
                    FD.DHOY092F7(NENDO, NENDO, TCD, HCD)
                Case "522"
                    FD.DHOY092F8(NENDO, NENDO, TCD, HCD)
                Case "523"
                    ' The 092 run takes a path in the middle of the sequence at 523. It then
                    ' continues with the FZ steps 524 to 532, which end in a second path-taking
                    ' call.
                    FD.DHOY092F9(NENDO, NENDO, gPATH + "\HNK0924", TCD, HCD)
                Case "524"
                    FD.DHOY092FZ1(NENDO, NENDO, TCD, HCD)
                Case "525"
                    FD.DHOY092FZ2(NENDO, NENDO, TCD, HCD)
                Case "526"
                    FD.DHOY092FZ3(NENDO, NENDO, TCD, HCD)
                Case "527"
                    FD.DHOY092FZ4(NENDO, NENDO, TCD, HCD)
                Case "528"
                    FD.DHOY092FZ5(NENDO, NENDO, TCD, HCD)
                Case "529"
                    FD.DHOY092FZ6(NENDO, NENDO, TCD, HCD)
                Case "530"
                    FD.DHOY092FZ7(NENDO, NENDO, TCD, HCD)
                Case "531"
                    FD.DHOY092FZ8(NENDO, NENDO, TCD, HCD)
                Case "532"
                    FD.DHOY092FZ9(NENDO, NENDO, TCD, HCD)
                    FD.DHOY092FZ10(NENDO, NENDO, gPATH + "\HNK0925", TCD, HCD)
                Case "533"
                    FD.DHOY0902(NENDO, NENDO, gPATH + "\HNK0920", TCD, HCD)
                    実行MES.Text = "様式第９－３"
                Case "534"
                    FD.DHOY093F1(NENDO, NENDO, TCD, HCD)
                Case "535"
                    FD.DHOY093F2(NENDO, NENDO, TCD, HCD)
                Case "536"
                    FD.DHOY093F3(NENDO, NENDO, TCD, HCD)
                Case "537"
                    FD.DHOY093F4(NENDO, NENDO, TCD, HCD)
                Case "538"
                    FD.DHOY093F5(NENDO, NENDO, TCD, HCD)
                Case "539"
                    FD.DHOY093F6(NENDO, NENDO, TCD, HCD)
                Case "540"
                    FD.DHOY093F7(NENDO, NENDO, TCD, HCD)
                    FD.DHOY093F9(NENDO, NENDO, gPATH + "\HNK0934", TCD, HCD)
                Case "541"
                    FD.DHOY0903(NENDO, NENDO, gPATH + "\HNK0930", TCD, HCD)
                    実行MES.Text = "様式第９－４"
                Case "542"
                    FD.DHOY094F1(NENDO, NENDO, TCD, HCD)
                Case "543"
                    FD.DHOY094F2(NENDO, NENDO, TCD, HCD)
                Case "544"
                    FD.DHOY094F3(NENDO, NENDO, TCD, HCD)
                Case "545"
                    FD.DHOY094F4(NENDO, NENDO, TCD, HCD)
                Case "546"
                    FD.DHOY094F5(NENDO, NENDO, TCD, HCD)
                Case "547"
                    FD.DHOY094F6(NENDO, NENDO, TCD, HCD)
                Case "548"
                    FD.DHOY094F7(NENDO, NENDO, TCD, HCD)
                    FD.DHOY094F9(NENDO, NENDO, gPATH + "\HNK0944", TCD, HCD)
                Case "549"
                    FD.DHOY0904(NENDO, NENDO, gPATH + "\HNK0940", TCD, HCD)
                    実行MES.Text = "様式第７－１"
                Case "550"
                    ' Codes 550 to 555 form the 071 run. Only its last step, 555, and the 071Z
                    ' step at 556 receive a path.
                    FD.DHOY07101(NENDO, NENDO, TCD, HCD)

                Case "551"
                    FD.DHOY07102(NENDO, NENDO, TCD, HCD)
                Case "552"
                    FD.DHOY07103(NENDO, NENDO, TCD, HCD)
                Case "553"
                    FD.DHOY07104(NENDO, NENDO, TCD, HCD)
                Case "554"
                    FD.DHOY07105(NENDO, NENDO, TCD, HCD)
                Case "555"
                    FD.DHOY07106(NENDO, NENDO, gPATH + "\HNK0710", TCD, HCD)
                Case "556"
                    FD.DHOY071Z(NENDO, NENDO, gPATH + "\HNK0711", TCD, HCD)
                    実行MES.Text = "様式第７－２"
                Case "557"
                    FD.DHOY07201(NENDO, NENDO, TCD, HCD)
                Case "558"
                    FD.DHOY07202(NENDO, NENDO, TCD, HCD)
                Case "559"
                    FD.DHOY07203(NENDO, NENDO, TCD, HCD)
                Case "560"
                    FD.DHOY07204(NENDO, NENDO, TCD, HCD)
                Case "561"
                    FD.DHOY07205(NENDO, NENDO, TCD, HCD)
                Case "562"
                    FD.DHOY07206(NENDO, NENDO, gPATH + "\HNK0720", TCD, HCD)
                Case "563"
                    FD.DHOY072Z(NENDO, NENDO, gPATH + "\HNK0721", TCD, HCD)
                    実行MES.Text = "様式第７－３"
                Case "564"
                    FD.DHOY07301(NENDO, NENDO, TCD, HCD)
                Case "565"
                    FD.DHOY07302(NENDO, NENDO, TCD, HCD)
                Case "566"
                    FD.DHOY07303(NENDO, NENDO, TCD, HCD)
                Case "567"
                    FD.DHOY07304(NENDO, NENDO, TCD, HCD)
                Case "568"
                    FD.DHOY07305(NENDO, NENDO, TCD, HCD)
                Case "569"
                    FD.DHOY07306(NENDO, NENDO, TCD, HCD)
                Case "570"
                    FD.DHOY07307(NENDO, NENDO, TCD, HCD)
                Case "571"
                    FD.DHOY07308(NENDO, NENDO, TCD, HCD)
                Case "572"
                    FD.DHOY07309(NENDO, NENDO, gPATH + "\HNK0730", TCD, HCD)
                Case "573"
                    ' The 073 run ends at 572 with a path. Three 073Z steps follow, and only 575
                    ' among them takes a path.
                    FD.DHOY073Z01(NENDO, NENDO, TCD, HCD)
                Case "574"
                    FD.DHOY073Z02(NENDO, NENDO, TCD, HCD)
                Case "575"
                    FD.DHOY073Z03(NENDO, NENDO, gPATH + "\HNK0731", TCD, HCD)
                Case "576"
                    FD.DHOY074(NENDO, NENDO, gPATH + "\HNK0740", TCD, HCD)
                    実行MES.Text = "様式第１０"
                Case "577"
                    ' Each of codes 577 to 580 passes a path, so every step in this run can write
                    ' under gPATH.
                    FD.DHOY1010(NENDO, NENDO, gPATH + "\HNK0101", TCD, HCD)
                Case "578"
                    FD.DHOY1020(NENDO, NENDO, gPATH + "\HNK0102", TCD, HCD)
                Case "579"
                    FD.DHOY1200(NENDO, NENDO, gPATH + "\HNK0120", TCD, HCD)
                Case "580"
                    FD.DHOY012(NENDO, NENDO, gPATH + "\HNK0012", TCD, HCD)
                    実行MES.Text = "交付要綱様式第３"
                Case "581"
                    ' Codes 581 to 584 switch to DHOK methods, with B variants alternating with
                    ' the plain ones, and each step has its own HNK path.
                    FD.DHOK034(NENDO, NENDO, gPATH + "\HNK0000", TCD, HCD)
                Case "582"
                    FD.DHOK034B(NENDO, NENDO, gPATH + "\HNK0990", TCD, HCD)
                Case "583"
                    FD.DHOK035(NENDO, NENDO, gPATH + "\HNK0002", TCD, HCD)
                Case "584"
                    FD.DHOK035B(NENDO, NENDO, gPATH + "\HNK0992", TCD, HCD)
                    実行MES.Text = "別添"
                Case "585"
                    ' From 585 on, the 221x, 222x and 223x runs each end in a path-taking step, at
                    ' 589, 592 and 595.
                    FD.DHOK2000(NENDO, NENDO, gPATH + "\HNK2000", TCD, HCD)
                Case "586"
                    FD.DHOK2211(NENDO, NENDO, TCD, HCD)
                Case "587"
                    FD.DHOK2212(NENDO, NENDO, TCD, HCD)
                Case "588"
                    FD.DHOK2213(NENDO, NENDO, TCD, HCD)
                Case "589"
                    FD.DHOK2215(NENDO, NENDO, gPATH + "\HNK2201", TCD, HCD)
                Case "590"
                    FD.DHOK2221(NENDO, NENDO, TCD, HCD)
                Case "591"
                    FD.DHOK2222(NENDO, NENDO, TCD, HCD)
                Case "592"
                    FD.DHOK2225(NENDO, NENDO, gPATH + "\HNK2202", TCD, HCD)
                Case "593"
                    FD.DHOK2231(NENDO, NENDO, TCD, HCD)
                Case "594"
                    FD.DHOK2232(NENDO, NENDO, TCD, HCD)
                Case "595"
                    ' 595 is the highest code handled here. Any code above it falls through to the
                    ' True return.
                    FD.DHOK2235(NENDO, NENDO, gPATH + "\HNK2203", TCD, HCD)
            End Select

            ' This line is reached after any case, including an unmatched code, so True means only
            ' that no call threw.
            flag = True

        Catch ex As Exception
            ' The original exception is kept as InnerException, and its message gets a fixed
            ' prefix. The failing code value is not included in the new message.
            Throw New Exception("組合出力処理 " & ex.Message, ex)
        End Try

        Return flag

    End Function

#End Region

End Class
