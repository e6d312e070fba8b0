' Refreshes the start form's visible text from the FiberViewResource strings, and shuts the
' program down when the form closes. The relabel routine clears the three connection status boxes
' and resets captions, language list items and tab titles. The close handler uses the shared
' booServerConnectionLost flag to decide whether to tear down the server link and its event
' subscription before exiting.
Imports System.Threading
Imports FiberView.My.Resources
Imports LaserRemoting
Imports PRIRIVIK.LaserConst

Partial Public Class frmStart
    Inherits System.Windows.Forms.Form

#Region "Language Settings TRANSLATION"
    Private Sub WriteLanguageStringsAuto()
        Dim sFromVersion As String

        txBxConStatus.Text = ""
        txbxSerialConStatus.Text = ""
        txbxEtherConStatus.Text = ""

        btnExit.Text = FiberViewResource.rs_frmStart_btnExit_T
        btnSimulation.Text = FiberViewResource.rs_frmStart_btnSimulation_T
        btnCommsSettings.Text = FiberViewResource.rs_frmStart_btnCommsSettings_T

        ' Language items are addressed by position 0 to 3, so the list must hold at least four
        ' entries.
        selectedLanguage.Items(0).Text = FiberViewResource.rs_English
        selectedLanguage.Items(1).Text = FiberViewResource.rs_German
        selectedLanguage.Items(2).Text = FiberViewResource.rs_Chinese
        selectedLanguage.Items(3).Text = FiberViewResource.rs_Japanese

        sFromVersion = String.Format(FiberViewResource.rs_Version + " {0}", My.Application.Info.Version.ToString)

        Text = FiberViewResource.rs_Search_For_Lasers & " - FiberView - " & sFromVersion
        btnSearchForLasers.Text = FiberViewResource.rs_Search_For_Lasers
        btnConnectToLaser.Text = FiberViewResource.rs_Connect_To_Laser
        btnStopLaserSearch.Text = FiberViewResource.rs_StopLaserSearch

        btnConfig.Text = FiberViewResource.rs_frmMain_msmConfiguration_T
        lblSerialPortNum.Text = FiberViewResource.rs_Port_Number
        lblIPAddress.Text = FiberViewResource.rs_IP_Address
        lblBaudRate.Text = FiberViewResource.rs_frmCommsMonitor_labRS232BaudRate_T
        lblLaserSelected.Text = FiberViewResource.rs_Laser_Selected
        ' Running this replaces any address the user already typed with the prompt text.
        txtIPAddress.Text = FiberViewResource.rs_ClickToEnterAddress

        'Change the tab text as well:
        Me.tabConnectionMethod.TabPages.Item(0).Text = FiberViewResource.rs_Auto_Search
        ' Tabs are addressed by index, so their order must stay auto search, serial port, then IP
        ' address.
        Me.tabConnectionMethod.TabPages.Item(1).Text = FiberViewResource.rs_frmCommunicationsSettings_Serial_Port
        Me.tabConnectionMethod.TabPages.Item(2).Text = FiberViewResource.rs_IP_Address

        'Initalise the Download Control globe tooltips etc
        laserDownloadControl.InitialiseDownLoadControlStrings()
    End Sub
#End Region 'AUTOTRANSLATE

#Region "Event Handler - LaserEvent LASERSERVERLASEREVENT"
    Public WithEvents LaserServerEvents As PRIRIVIK.LaserEvent
#End Region

    Private Sub frmStart_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' When the connection is already flagged as lost, teardown is skipped and only the exit
        ' runs.
        If Not booServerConnectionLost Then
            BreakServerCommunicationsConnection()
            ' The subscription is cancelled using LaserServerEvents before that reference and the
            ' connection are cleared.
            LaserServerConnection.CancelNotify(LaserServerEvents)
            LaserServerEvents = Nothing
            LaserServerConnection = Nothing
        End If
        ' Application.Exit ends the message loops of all open forms, so closing this form ends the
        ' program.
        System.Windows.Forms.Application.Exit()
    End Sub
End Class
