Imports Microsoft.Win32
Imports Xunit

''' <summary>
''' The start form's jobs: Simulation opens the main window on each model; Configuration's search
''' settings are kept and used by the next search.
''' </summary>
Public Class StartFormJobTests
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        CloseFiberView()
    End Sub

    <Fact>
    Public Sub EachSimulatedModelOpensTheMainWindowWithItsName()
        For Each model As String In {"Rack", "Cabinet", "QUBE2", "VHP QUBE2", "Cased", "200WAC", "JK50FL", "JK100FL", "JK200FL", "JK400FL", "JK1000FL"}
            Dim main As FiberView.frmMain = MainWindowOnSimulator(model)
            ' The System Status overview names the laser as it reports itself (Cased as TC_Cased).
            Dim name As Label = main.Controls.Find("labLaserType", True).Single()
            Assert.True(WaitFor(Function() name.Text.EndsWith(model), 10000), model & ": " & name.Text)
        Next
    End Sub

    <Fact>
    Public Sub SearchSettingsAreKeptAndUsedByTheNextSearch()
        Dim config As RegistryKey = Registry.CurrentUser.CreateSubKey(FiberViewClassLib.clsBrandingStrings.SoftwareSubKey & "Config")
        config.SetValue("BaudRate", "9600;57600")
        Dim shown As New List(Of String)
        ' Configuration: the dialog shows the settings, then only 19200 baud and no Ethernet search.
        Dim configure As Action(Of FiberView.frmCommsSearchSettings) = Sub(f)
                                                  Dim rates As CheckedListBox = Member(f, "clbBaudRates"), ethernet As CheckBox = Member(f, "chkSearchEthernet")
                                                  shown.Add(String.Join(";", rates.CheckedItems.Cast(Of String)) & " " & ethernet.Checked)
                                                  For i As Integer = 0 To rates.Items.Count - 1
                                                      rates.SetItemChecked(i, CStr(rates.Items(i)) = "19200")
                                                  Next
                                                  ethernet.Checked = False
                                                  DirectCast(Member(f, "btnOK"), Button).PerformClick()
                                              End Sub
        Try
            Dim start As FiberView.frmStart = StartForm(ethernetSearch:=True)
            Answer(Act(configure))
            DirectCast(Member(start, "btnConfig"), Button).PerformClick()
            DirectCast(Member(start, "btnSearchForLasers"), Button).PerformClick()
            Dim status As TextBox = Member(start, "txBxConStatus")
            Assert.True(WaitFor(Function() status.Text = Global.My.Resources.FiberViewResource.rs_No_Lasers_Found & "...", 20000), status.Text)
            ' The serial stage tried the one rate left.
            Assert.Equal("19200", FiberView.frmStart.LaserServerConnection.SerialConnection.GetBaudRate)
            ' FiberView started again shows what was kept.
            start = StartForm(ethernetSearch:=CBool(config.GetValue("SearchEthernetEnabled")))
            Answer(Act(configure))
            DirectCast(Member(start, "btnConfig"), Button).PerformClick()
            Assert.Equal({"9600;57600 True", "19200 False"}, shown)
        Finally
            config.SetValue("BaudRate", "9600;57600")
        End Try
    End Sub

End Class
