''' <summary>
''' Start screen, Config: the baud rates the laser search tries on the serial port, whether it
''' searches Ethernet, and whether it connects by itself to the only laser found or to the last
''' laser used. It shows the variables that LoadSavedRegistrySettings loads from the Config
''' registry values; OK stores the choices in both, Cancel leaves both alone.
''' </summary>
Public Class frmCommsSearchSettings

    Private BrandString As New FiberViewClassLib.clsBrandingStrings

    ''' <summary>
    ''' The rates offered, as in the start form's baud rate list. A rate in the search list but missing
    ''' here is added to the list, so it is kept.
    ''' </summary>
    Private strBaudRates() As String = {"2400", "4800", "9600", "19200", "38400", "57600", "115200"}

    Private Sub WriteLanguageStringsAuto()
        Me.Text = My.Resources.FiberViewResource.rs_LaserSearchSettings
        labBaudRates.Text = My.Resources.FiberViewResource.rs_BaudRateSearchEnabled
        chkSearchEthernet.Text = My.Resources.FiberViewResource.rs_EthernetSearchEnabled
        chkAutoConnect.Text = My.Resources.FiberViewResource.rs_AutoConnectOneLaser
        chkAutoConnectLastLaser.Text = My.Resources.FiberViewResource.rs_AutoConnectLastLaser
        btnOK.Text = My.Resources.FiberViewResource.rs_OK
        btnCancel.Text = My.Resources.FiberViewResource.rs_Cancel
    End Sub

    Private Sub frmCommsSearchSettings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call WriteLanguageStringsAuto()

        Dim strSearchRates() As String = listSearchBaudRates.Split(";"c)
        clbBaudRates.Items.Clear()
        For Each strRate As String In strBaudRates.Union(strSearchRates)
            If strRate <> "" Then clbBaudRates.Items.Add(strRate, strSearchRates.Contains(strRate))
        Next
        chkSearchEthernet.Checked = SearchEthernetEnabled
        chkAutoConnect.Checked = AutoConnectEnabled
        chkAutoConnectLastLaser.Checked = AutoConnectLastLaserEnabled
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim strKeyConfig As String = BrandString.BaseCurrentUserKey & "Config"

        listSearchBaudRates = String.Join(";", clbBaudRates.CheckedItems.Cast(Of String)())
        SearchEthernetEnabled = chkSearchEthernet.Checked
        AutoConnectEnabled = chkAutoConnect.Checked
        AutoConnectLastLaserEnabled = chkAutoConnectLastLaser.Checked

        My.Computer.Registry.SetValue(strKeyConfig, "BaudRate", listSearchBaudRates)
        My.Computer.Registry.SetValue(strKeyConfig, "SearchEthernetEnabled", SearchEthernetEnabled)
        My.Computer.Registry.SetValue(strKeyConfig, "AutoConnectEnabled", AutoConnectEnabled)
        My.Computer.Registry.SetValue(strKeyConfig, "AutoConnectLastLaserEnabled", AutoConnectLastLaserEnabled)
    End Sub

End Class
