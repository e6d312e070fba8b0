Imports Microsoft.Win32

' Helper of FirmwareDownloadTests, run in the network namespace beside the stand-in Ethernet laser:
' the start form's search lists the laser; on the Download Embedded Catalogues tab the DSP file of
' the first argument is downloaded and verified, then the file of the second argument verified.
' Prints the message of each "Process Finished" box, one a line.
Module DownloadProbe

    Sub Main(ByVal args() As String)
        Dim config As RegistryKey = Registry.CurrentUser.CreateSubKey(FiberViewClassLib.clsBrandingStrings.SoftwareSubKey & "Config")
        config.SetValue("SearchEthernetEnabled", True)
        config.SetValue("AutoConnectEnabled", False)
        config.SetValue("AutoConnectLastLaserEnabled", False)
        Dim start As Form = GetType(FiberView.frmStart).Assembly.GetType("FiberView.My.MyProject").GetProperty("Forms", AnyMember).GetValue(Nothing).frmStart
        ' The confirmation is answered Yes, the offer to save the memory read back No.
        Dim finished As New List(Of String), answer As DialogResult
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   For Each f As Form In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Modal).ToList()
                                       If TypeOf f Is FiberView.frmMsgBox Then
                                           finished.Add(DirectCast(Member(f, "labMessage"), Label).Text.Replace(Environment.NewLine, " "))
                                           f.DialogResult = DialogResult.OK
                                       Else
                                           f.DialogResult = answer
                                           answer = DialogResult.No
                                       End If
                                   Next
                               End Sub
        timer.Start()
        start.Show()
        Dim found As ListView = Member(start, "listVwLasersFound")
        WaitFor(Function() found.SelectedItems.Count = 1, 20000)
        Dim control As Control = Member(start, "laserDownloadControl")
        Dim tabs As TabControl = Member(control, "mainTabControl")
        tabs.SelectedIndex = 1
        Dim grid As DataGridView = Member(control, "softwareDownloadGrid")
        For Each run As String() In {New String() {args(0), "downloadToLaserBtn"}, New String() {args(0), "verifySwBtn"}, New String() {args(1), "verifySwBtn"}}
            ' The DSP row given its file, as File Selection does, and ticked.
            control.GetType().GetMethod("SetFile", AnyMember).Invoke(control, {0, run(0)})
            control.GetType().GetMethod("RefreshGrid", AnyMember).Invoke(control, Nothing)
            grid.Rows(0).Cells(0).Value = True
            answer = DialogResult.Yes
            Dim count As Integer = finished.Count
            DirectCast(Member(control, run(1)), Button).PerformClick()
            ' The job starts when the connection's timeout timer runs out (5-7 s).
            DirectCast(Member(start, "tmrEstablishCommsTimeout"), Timer).Interval = 1000
            WaitFor(Function() finished.Count > count, 40000)
        Next
        Console.WriteLine(String.Join(Environment.NewLine, finished))
        Environment.Exit(0)
    End Sub

End Module
