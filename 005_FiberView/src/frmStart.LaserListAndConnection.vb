' Runs the start form's laser selection and connection: the list of found lasers, the serial-port
' and Ethernet tabs, the language picker, the debug unlock and a power-supply readiness check. A
' user starts a connection by clicking Connect or double-clicking a list item.
' ConnectToSelectedLaser then fills in the form-level connection type, port, baud rate or IP
' address and starts tmrCountDownConnection. That timer finally calls
' MakeServerCommunicationsConnection, and cancelConnection undoes the sequence. The
' connectionInProgress flag is shared by these handlers so the list selection cannot change
' mid-connection. Comma-separated item text (address, laser type, serial number) drives both the
' status box and laserDownloadControl.LaserSelected.
#Region " Imports "

Imports System.ComponentModel
Imports System.ComponentModel.Design
Imports System.Drawing.Design
Imports FiberViewClassLib
Imports System.Drawing.Imaging
Imports System.Data.SqlClient
Imports System.Runtime.Serialization.Formatters
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Management
Imports FormTemplates
Imports LaserServerConnection
Imports LaserServerConnection.LaserConstants

#End Region

Partial Public Class frmStart
    Inherits Form

#Region " Delegates "

    ''' <summary>
    ''' Callback shapes keyed by a laser network ID byte. The two failure shapes also carry a fail
    ''' code, and the communications-error shape adds fail text.
    ''' </summary>
    Private Delegate Sub CommunicationsErrorEventDelegate(ByRef byLaserNetworkIDNumber As Byte, ByRef byFailCode As Byte, ByRef strFailData As String)
    Private Delegate Sub ConnectionEstablishedEventDelegate(ByRef bytLaserNetworkIDNumber As Byte)
    Private Delegate Sub ConnectionFailedEventDelegate(ByRef byLaserNetworkIDNumber As Byte, ByRef byFailCode As Byte)

#End Region

#Region " Member Varibles "

    ''' <summary>
    ''' Form-level state for searching and connecting. Several fields are read or set by the
    ''' handlers below, and the rest are used by other parts of the form.
    ''' </summary>
    Private debug As Boolean = False
    Public BrandString As New clsBrandingStrings
    Private boolMainFormCreated As Boolean = False
    Private intOldActiveSetNumber As Integer = 1
    Private booScreenResMessageShown As Boolean = False
    Dim automaticallyConnect As Boolean = False
    Dim searchLaserCountIndex As Integer = 0
    Dim searchTime As Integer = 0
    ''' <summary>
    ''' Holds a single baud rate entry.
    ''' </summary>
    Private baudRateList() As String = {"57600"}

    ''' <summary>
    ''' Set while a connection is being counted down or made. The selection handler uses it to
    ''' refuse new list selections, and cancelConnection clears it.
    ''' </summary>
    Private connectionInProgress As Boolean = False
    ''' <summary>
    ''' Compared against "Download Embedded Catalogues" in DisplayTheListFirstItemSelected to keep
    ''' the Connect button locked during a catalogue download.
    ''' </summary>
    Private laserActivity As String = "Search"
    Private downloadEmbeddedCode As Boolean = False
    Private verifyEmbeddedCode As Boolean = False
    Private readEmbeddedSoftwareVers As Boolean = False
    Private downloadAndPatchCntrl As New DownloadAndPatchFuntions
    ''' <summary>
    ''' Set only by the Stop Search button, so the search code can tell a user stop from a search
    ''' that ends by itself.
    ''' </summary>
    Private searchStoppedByUser As Boolean = False

#End Region

    ''' <summary>
    ''' The start position is set after InitializeComponent so it overrides whatever the designer
    ''' assigned.
    ''' </summary>
    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        '' Set the start position of theform to the centre of the screen
        Me.StartPosition = FormStartPosition.CenterScreen

    End Sub

    ''' <summary>
    ''' Refreshes the status box from the current selection, re-enables the search and connect
    ''' controls, and then forces the first list item to be selected.
    ''' </summary>
    Private Sub DisplayTheListFirstItemSelected()

        If Me.listVwLasersFound.SelectedItems.Count > 0 Then
            ' Only the first comma field is tested for "COM" to pick the label wording. For
            ' example, "COM3,type,serial" is shown as a port number, and any other text is shown
            ' as an IP address; fields 1 and 2 give type and serial.
            If (Me.listVwLasersFound.SelectedItems(0).Text.Split(CChar(","))(0)).Contains("COM") Then
                Dim listFields() As String = CStr(Me.listVwLasersFound.SelectedItems(0).Text).Split(CChar(","))
                Me.txBxConStatus.Text = My.Resources.FiberViewResource.rs_Laser_Selected + ": " + Chr(13) + Chr(10) & My.Resources.FiberViewResource.rs_Port_Number + ": " & listFields(0) & Chr(13) & Chr(10) & My.Resources.FiberViewResource.rs_Laser_Type & ": " & listFields(1) & Chr(13) & Chr(10) & My.Resources.FiberViewResource.rs_Serial_Number & ": " & listFields(2)
            Else
                Dim listFields() As String = CStr(Me.listVwLasersFound.SelectedItems(0).Text).Split(CChar(","))
                Me.txBxConStatus.Text = My.Resources.FiberViewResource.rs_Laser_Selected + ": " + Chr(13) + Chr(10) & My.Resources.FiberViewResource.rs_IP_Address & ": " & listFields(0) & Chr(13) & Chr(10) & My.Resources.FiberViewResource.rs_Laser_Type & ": " & listFields(1) & Chr(13) & Chr(10) & My.Resources.FiberViewResource.rs_Serial_Number & ": " & listFields(2)
            End If

            ' Passes the raw item text to the download control, which keeps its own copy of the
            ' chosen laser.
            laserDownloadControl.LaserSelected = Me.listVwLasersFound.SelectedItems(0).Text
        End If

        Me.txbxSerialConStatus.Text = ""
        Me.txbxEtherConStatus.Text = ""
        ' Connect stays disabled during a catalogue download so the target laser cannot be
        ' switched.
        If laserActivity <> "Download Embedded Catalogues" Then
            'Only allow user to change laser in list if not downloading catalogue
            Me.btnConnectToLaser.Enabled = True
        End If

        Me.btnSearchForLasers.Enabled = True
        Me.btnStopLaserSearch.Enabled = True
        Me.btnSimulation.Enabled = True
        Me.btnConfig.Enabled = True
        Me.btnCommsSettings.Enabled = True
        ' Selecting item 0 raises ItemSelectionChanged, which rebuilds the status text for that
        ' item. This line needs at least one item in the list.
        Dim item As ListViewItem = listVwLasersFound.Items(0)
        item.Selected = True
        Me.cboPortNum.Enabled = True

    End Sub

    ''' <summary>
    ''' Updates the status box and download target when the user picks a list item, but only while
    ''' no search timer, connection or serial/Ethernet search is running.
    ''' </summary>
    Private Sub listVwLasersFound_ItemSelectionChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.ListViewItemSelectionChangedEventArgs) Handles listVwLasersFound.ItemSelectionChanged

        If Not Me.tmrSearchForLaser.Enabled And Not Me.connectionInProgress Then

            If Not LaserServerConnection.SerialConnection.SearchingForEthernetLasers And Not LaserServerConnection.SerialConnection.SearchingForSerialLasers Then

                'Make sure the selected item is visible
                Try
                    ' Any exception from here down, such as an item with fewer than three comma
                    ' fields, is caught and turns the form back to the "no laser selected" state.
                    e.Item.EnsureVisible()
                    Me.btnConnectToLaser.BackColor = Color.Green

                    If Me.listVwLasersFound.SelectedItems.Count <> 0 Then
                        ' Skips empty item text so an item with no fields is never passed on as a
                        ' target.
                        If Me.listVwLasersFound.SelectedItems(0).Text.Count > 0 Then
                            Me.btnCommsSettings.Enabled = True
                            If (Me.listVwLasersFound.SelectedItems(0).Text().Split(CChar(","))(0)).Contains("COM") Then
                                Dim listFields() As String = CStr(Me.listVwLasersFound.SelectedItems(0).Text).Split(CChar(","))
                                Me.txBxConStatus.Text = My.Resources.FiberViewResource.rs_Laser_Selected + ": " + Chr(13) + Chr(10) & My.Resources.FiberViewResource.rs_Port_Number + ": " & listFields(0) & Chr(13) & Chr(10) & My.Resources.FiberViewResource.rs_Laser_Type & ": " & listFields(1) & Chr(13) & Chr(10) & My.Resources.FiberViewResource.rs_Serial_Number & ": " & listFields(2)
                            Else
                                Dim listFields() As String = CStr(Me.listVwLasersFound.SelectedItems(0).Text).Split(CChar(","))
                                Me.txBxConStatus.Text = My.Resources.FiberViewResource.rs_Laser_Selected + ": " + Chr(13) + Chr(10) & My.Resources.FiberViewResource.rs_IP_Address & ": " & listFields(0) & Chr(13) & Chr(10) & My.Resources.FiberViewResource.rs_Laser_Type & ": " & listFields(1) & Chr(13) & Chr(10) & My.Resources.FiberViewResource.rs_Serial_Number & ": " & listFields(2)
                            End If

                            laserDownloadControl.LaserSelected = Me.listVwLasersFound.SelectedItems(0).Text
                        End If
                    End If
                Catch ex As Exception
                    Me.txBxConStatus.Text = My.Resources.FiberViewResource.rs_No_Laser_Selected + "..."
                    laserDownloadControl.LaserSelected = ""
                    Me.btnCommsSettings.Enabled = False
                End Try
            End If
        Else

            ' While a connection is in progress, any newly selected item is deselected at once, so
            ' the selection stays fixed until the connection finishes or is cancelled.
            If e.IsSelected Then
                If Me.connectionInProgress Then
                    e.Item.Selected = False
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Works out how to reach the laser from the active tab and stores it in the form-level
    ''' connection settings, then starts the countdown that makes the connection. Tab 1 means
    ''' serial, tab 2 means Ethernet, and tab 0 means the found-lasers list or a boot-loader
    ''' override.
    ''' </summary>
    Private Sub ConnectToSelectedLaser()

        ' Proceeds when exactly one list item is selected, the serial or Ethernet tab is active,
        ' or the download control has a boot-loader port set. Otherwise nothing happens.
        If listVwLasersFound.SelectedItems.Count = 1 Or tabConnectionMethod.SelectedIndex = 1 Or tabConnectionMethod.SelectedIndex = 2 Or laserDownloadControl.BootLoaderSet Then

            Me.connectionInProgress = True
            If tabConnectionMethod.SelectedIndex = 1 Then
                typeOfLaserCommunication = FLCONST2.LaserConstants.TypeOfLaserConnection.Serial
                ' Strips "COM" from the port text, so "COM5" becomes port 5.
                bytLaserCommPort = Convert.ToByte(Me.cboPortNum.Text.Replace("COM", String.Empty))
                lonBaudRate = Convert.ToInt32(Me.cboBaudRate.Text)
                Me.btnConnectToLaser.Text = My.Resources.FiberViewResource.rs_Connecting_To_Laser
                Me.txbxSerialConStatus.Text = My.Resources.FiberViewResource.rs_Connecting_To_Laser + "..."


            ElseIf tabConnectionMethod.SelectedIndex = 2 Then
                typeOfLaserCommunication = FLCONST2.LaserConstants.TypeOfLaserConnection.Ethernet
                strIPAddress = Me.txtIPAddress.Text
                Me.btnConnectToLaser.Text = My.Resources.FiberViewResource.rs_Connecting_To_Laser
                Me.txbxEtherConStatus.Text = My.Resources.FiberViewResource.rs_Connecting_To_Laser + "..."
            Else
                ' The boot-loader port and baud from the download control take priority over the
                ' list selection on tab 0.
                If laserDownloadControl.BootLoaderSet Then
                    typeOfLaserCommunication = FLCONST2.LaserConstants.TypeOfLaserConnection.Serial
                    bytLaserCommPort = laserDownloadControl.BootLoaderCOMPortSetting
                    lonBaudRate = laserDownloadControl.BootLoaderBaudSetting
                    ' This caption is what btnConnectToLaser_Click compares against to decide that
                    ' a second click means cancel.
                    Me.btnConnectToLaser.Text = My.Resources.FiberViewResource.rs_Cancel_Connection + "..."
                Else
                    'Split the string into the fields that hold the Port number and Baud Rate
                    If Me.listVwLasersFound.SelectedItems(0).Text.Split(CChar(";"))(0).Contains("COM") Then
                        typeOfLaserCommunication = FLCONST2.LaserConstants.TypeOfLaserConnection.Serial
                        Try
                            ' Expects text shaped like "COM3:57600,...", which gives port 3 and
                            ' baud 57600 with spaces removed. A parse failure is swallowed and
                            ' leaves the earlier port and baud values in place.
                            Dim portFields() As String = CStr(Me.listVwLasersFound.SelectedItems(0).Text).Split(CChar(":"))
                            Dim listFields() As String = portFields(1).Split(CChar(","))
                            bytLaserCommPort = CType((portFields(0).Replace("COM", String.Empty)), Byte)
                            lonBaudRate = CLng(listFields(0).Replace(" ", ""))
                        Catch
                            'Do nothing
                        End Try
                    Else
                        typeOfLaserCommunication = FLCONST2.LaserConstants.TypeOfLaserConnection.Ethernet
                        ' For Ethernet items, the first comma field is taken as the IP address.
                        Dim dataFields() As String = CStr(Me.listVwLasersFound.SelectedItems(0).Text).Split(CChar(","))
                        strIPAddress = dataFields(0)
                    End If

                    Me.btnConnectToLaser.Text = My.Resources.FiberViewResource.rs_Cancel_Connection + "..."
                End If
            End If

            ' The first tick comes after 2 s. The tick handler then shortens the interval to 500
            ' ms for the rest of the countdown.
            Me.tmrCountDownConnection.Interval = 2000
            Me.tmrCountDownConnection.Start()

        End If

    End Sub

    ''' <summary>
    ''' Acts as both Connect and Cancel, depending on the button caption ConnectToSelectedLaser set.
    ''' </summary>
    Private Sub btnConnectToLaser_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnConnectToLaser.Click

        If Me.btnConnectToLaser.Text = My.Resources.FiberViewResource.rs_Cancel_Connection + "..." Then
            Me.cancelConnection()
            Exit Sub
        End If

        ' A connection needs a list selection on tab 0. On the serial and Ethernet tabs it goes
        ' ahead without one.
        If Me.listVwLasersFound.SelectedItems.Count > 0 Or Me.tabConnectionMethod.SelectedIndex <> 0 Then

            ' Resets the countdown and disables every control that could change the target or
            ' start a search before handing off.
            Me.countDownConnection = 0
            Me.btnSearchForLasers.Enabled = False
            Me.btnStopLaserSearch.Enabled = False
            Me.btnSimulation.Enabled = False
            Me.btnConfig.Enabled = False
            Me.btnCommsSettings.Enabled = False
            Me.cboPortNum.Enabled = False
            Me.cboBaudRate.Enabled = False
            Me.txtIPAddress.Enabled = False
            Me.connectionInProgress = True
            Me.ConnectToSelectedLaser()

        Else
            Me.connectionInProgress = False
        End If

    End Sub

    ''' <summary>
    ''' Breaks the server connection, stops the countdown and restores the idle state of the buttons
    ''' and inputs. The search-stop and tab-change handlers also use it as a general reset.
    ''' </summary>
    Private Sub cancelConnection()
        '' If I decide to cancel a connection

        BreakServerCommunicationsConnection()
        ' The default "no lasers found" text is replaced below whenever a list item is still
        ' selected.
        Me.txBxConStatus.Text = My.Resources.FiberViewResource.rs_No_Lasers_Found & "..."
        Me.txbxSerialConStatus.Text = ""
        Me.txbxEtherConStatus.Text = ""
        If Me.listVwLasersFound.SelectedItems.Count > 0 Then
            If (Me.listVwLasersFound.SelectedItems(0).Text.Split(CChar(","))(0)).Contains("COM") Then
                Dim listFields() As String = CStr(Me.listVwLasersFound.SelectedItems(0).Text).Split(CChar(","))
                Me.txBxConStatus.Text = My.Resources.FiberViewResource.rs_Laser_Selected + ": " + Chr(13) + Chr(10) & My.Resources.FiberViewResource.rs_Port_Number + ": " & listFields(0) & Chr(13) & Chr(10) & My.Resources.FiberViewResource.rs_Laser_Type & ": " & listFields(1) & Chr(13) & Chr(10) & My.Resources.FiberViewResource.rs_Serial_Number & ": " & listFields(2)
            Else
                Dim listFields() As String = CStr(Me.listVwLasersFound.SelectedItems(0).Text).Split(CChar(","))
                Me.txBxConStatus.Text = My.Resources.FiberViewResource.rs_Laser_Selected + ": " + Chr(13) + Chr(10) & My.Resources.FiberViewResource.rs_IP_Address & ": " & listFields(0) & Chr(13) & Chr(10) & My.Resources.FiberViewResource.rs_Laser_Type & ": " & listFields(1) & Chr(13) & Chr(10) & My.Resources.FiberViewResource.rs_Serial_Number & ": " & listFields(2)
            End If
        End If

        Me.connectionInProgress = False
        Me.tmrCountDownConnection.Stop()
        Me.countDownConnection = 0
        ' Resets the caption so it no longer matches the cancel text tested in
        ' btnConnectToLaser_Click.
        Me.btnConnectToLaser.Text = My.Resources.FiberViewResource.rs_Connect_To_Laser & " "
        Me.btnConnectToLaser.ForeColor = Color.White

        Me.btnSearchForLasers.Enabled = True
        Me.btnStopLaserSearch.Enabled = True
        ' Comms settings only make sense when the list has at least one laser.
        If Me.listVwLasersFound.Items.Count > 0 Then
            Me.btnCommsSettings.Enabled = True
        End If

        Me.btnConfig.Enabled = True
        Me.btnSimulation.Enabled = True
        Me.cboPortNum.Enabled = True
        Me.cboBaudRate.Enabled = True
        Me.txtIPAddress.Enabled = True

    End Sub

    ''' <summary>
    ''' Double-clicking an item stops any running search and starts connecting to the selected item
    ''' straight away, bypassing the Connect button.
    ''' </summary>
    Private Sub listVwLasersFound_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles listVwLasersFound.DoubleClick
        If Not Me.connectionInProgress Then

            Me.progrBarSearchingForLasers.Visible = False
            Me.tmrSearchForLaser.Enabled = False
            Me.progrBarSearchingForLasers.Visible = False
            Me.tmrSearchForLaser.Stop()
            Me.countDownConnection = 0
            Me.txBxConStatus.Text = My.Resources.FiberViewResource.rs_Connecting_To_Laser + "..."
            Me.btnConnectToLaser.Enabled = True
            Me.btnSearchForLasers.Enabled = False
            Me.btnStopLaserSearch.Enabled = False
            Me.btnSimulation.Enabled = False
            Me.btnCommsSettings.Enabled = False
            Me.btnConfig.Enabled = False
            Me.btnExit.Enabled = True
            Me.listVwLasersFound.Focus()
            Me.ConnectToSelectedLaser()
        End If
    End Sub

    ''' <summary>
    ''' Drives the connect countdown. Without autoConnect the counter jumps to 8, so the connection
    ''' starts on the first tick, 2 s after the start. With autoConnect it counts 0 to 8 over about
    ''' 6 s, and reaching 8 stops the timer and connects.
    ''' </summary>
    Private Sub tmrCountDownConnection_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrCountDownConnection.Tick
        Me.btnCommsSettings.Enabled = False
        If Not Me.autoConnect Then
            Me.countDownConnection = 8
        End If

        ' Shows 5 minus count/2, rounded to even. Counts 0, 1, 2, 3 and 8 show 5, 5, 4, 3 and 1
        ' seconds.
        Me.txBxConStatus.Text = My.Resources.FiberViewResource.rs_Connecting_in & " " & Convert.ToString(5 - Convert.ToInt32(Me.countDownConnection / 2)) & " " & My.Resources.FiberViewResource.rs_Secs & "..."

        If Me.listVwLasersFound.SelectedItems.Count = 1 Then
            Me.listVwLasersFound.SelectedItems(0).BackColor = Color.LightGray
        End If

        ' Flipping the caption colour on every tick makes the Connect button blink during the
        ' countdown.
        If Me.btnConnectToLaser.ForeColor = Color.White Then
            Me.btnConnectToLaser.ForeColor = Color.Black
        Else
            Me.btnConnectToLaser.ForeColor = Color.White
        End If

        If Me.countDownConnection = 8 Then
            Me.btnConnectToLaser.ForeColor = Color.White
            Me.btnConnectToLaser.Enabled = False
            Me.tmrCountDownConnection.Stop()
            Me.MakeServerCommunicationsConnection()
            ' Clears autoConnect so the next connection attempt connects without the long
            ' countdown unless it is set again.
            Me.autoConnect = False
        End If

        ' Runs even after the timer is stopped at count 8, leaving the counter at 9 until the next
        ' start resets it.
        Me.tmrCountDownConnection.Interval = 500
        Me.countDownConnection += 1S

    End Sub

    ''' <summary>
    ''' Stores the chosen language under the branding registry key, reloads the UI strings, and
    ''' rebuilds the status text in the new language.
    ''' </summary>
    Private Sub selectedLanguage_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles selectedLanguage.SelectedIndexChanged

        Dim registryKey As String = BrandString.BaseCurrentUserKey

        ' Creates the Language value with English when it is missing, so later reads never find it
        ' absent.
        If My.Computer.Registry.GetValue(registryKey, "Language", Nothing) Is Nothing Then
            My.Computer.Registry.SetValue(registryKey, "Language", eLanguages.English)
        End If

        Try
            If selectedLanguage.SelectedItems.Count > 0 Then

                ' List index 1 is German, 2 is Chinese, 3 is Japanese, and anything else is
                ' English. Each branch writes the value, reads it back as a string, and converts
                ' it to eLanguages with the enum's type converter.
                If selectedLanguage.SelectedItems(0).Index = 1 Then
                    My.Computer.Registry.SetValue(registryKey, "Language", eLanguages.German)
                    eLanguage = CType(ComponentModel.TypeDescriptor.GetConverter(GetType(eLanguages)).ConvertFromString(CType(My.Computer.Registry.GetValue(registryKey, "Language", eLanguages.German), String)), eLanguages)
                ElseIf selectedLanguage.SelectedItems(0).Index = 2 Then
                    My.Computer.Registry.SetValue(registryKey, "Language", eLanguages.Chinese)
                    eLanguage = CType(ComponentModel.TypeDescriptor.GetConverter(GetType(eLanguages)).ConvertFromString(CType(My.Computer.Registry.GetValue(registryKey, "Language", eLanguages.Chinese), String)), eLanguages)
                ElseIf selectedLanguage.SelectedItems(0).Index = 3 Then
                    My.Computer.Registry.SetValue(registryKey, "Language", eLanguages.Japanese)
                    eLanguage = CType(ComponentModel.TypeDescriptor.GetConverter(GetType(eLanguages)).ConvertFromString(CType(My.Computer.Registry.GetValue(registryKey, "Language", eLanguages.Japanese), String)), eLanguages)
                Else
                    My.Computer.Registry.SetValue(registryKey, "Language", eLanguages.English)
                    eLanguage = CType(ComponentModel.TypeDescriptor.GetConverter(GetType(eLanguages)).ConvertFromString(CType(My.Computer.Registry.GetValue(registryKey, "Language", eLanguages.English), String)), eLanguages)
                End If


            End If

        Catch ex As Exception

        End Try


        ' Relabels the form in the new language before the status text is rebuilt from the same
        ' resources.
        WriteLanguageStringsAuto()

        If Me.listVwLasersFound.Items.Count > 0 Then
            ' Reselects the first item so the status box is redrawn with translated labels.
            Dim item As ListViewItem = listVwLasersFound.Items(0)
            item.Selected = True

            Try
                If (Me.listVwLasersFound.SelectedItems(0).Text.Split(CChar(","))(0)).Contains("COM") Then
                    Dim listFields() As String = CStr(Me.listVwLasersFound.SelectedItems(0).Text).Split(CChar(","))
                    Me.txBxConStatus.Text = My.Resources.FiberViewResource.rs_Laser_Selected + ": " + Chr(13) + Chr(10) & My.Resources.FiberViewResource.rs_Port_Number + ": " & listFields(0) & Chr(13) & Chr(10) & My.Resources.FiberViewResource.rs_Laser_Type & ": " & listFields(1) & Chr(13) & Chr(10) & My.Resources.FiberViewResource.rs_Serial_Number & ": " & listFields(2)
                Else
                    Dim listFields() As String = CStr(Me.listVwLasersFound.SelectedItems(0).Text).Split(CChar(","))
                    Me.txBxConStatus.Text = My.Resources.FiberViewResource.rs_Laser_Selected + ": " + Chr(13) + Chr(10) & My.Resources.FiberViewResource.rs_IP_Address & ": " & listFields(0) & Chr(13) & Chr(10) & My.Resources.FiberViewResource.rs_Laser_Type & ": " & listFields(1) & Chr(13) & Chr(10) & My.Resources.FiberViewResource.rs_Serial_Number & ": " & listFields(2)
                End If
            Catch ex As Exception

            End Try

        Else
            Me.txBxConStatus.Text = My.Resources.FiberViewResource.rs_No_Lasers_Found

        End If

    End Sub

    ''' <summary>
    ''' Owner-draws each found laser: a 48x48 icon from imageListConnectionType at the item's
    ''' ImageIndex, with the item's fields drawn to its right.
    ''' </summary>
    Private Sub listVwLasersFound_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawListViewItemEventArgs) Handles listVwLasersFound.DrawItem
        Try
            Dim r As New Rectangle(e.Bounds.X, e.Bounds.Y, 48, 48)
            e.Graphics.DrawImage(imageListConnectionType.Images(e.Item.ImageIndex), r)

            Dim t As String = String.Empty
            ' Starts with five empty entries. Text containing neither ":" nor "," therefore keeps
            ' a count of 5 and is drawn unchanged.
            Dim text As String() = New String(4) {}

            If e.Item.Text.Contains(":") Then
                text = e.Item.Text.Split(CChar(":"))
            End If

            ' When both separators are present, the comma split replaces the colon split.
            If e.Item.Text.Contains(",") Then
                text = e.Item.Text.Split(CChar(","))
            End If

            ' Four fields are drawn as three lines with the last two joined. Three fields, such as
            ' "IP,type,serial", are drawn one per line.
            If text.Count = 4 Then
                t = text(0) & vbCrLf
                t &= text(1) & vbCrLf
                t &= text(2) & " " & text(3)
            ElseIf text.Count = 3 Then
                t = text(0) & vbCrLf
                t &= text(1) & vbCrLf
                t &= text(2)
            Else
                t = e.Item.Text
            End If


            Using itemFont As New System.Drawing.Font("Aerial", 9)
                e.Graphics.DrawString(t, itemFont, Brushes.SteelBlue, New System.Drawing.Point(e.Bounds.X + 55, e.Bounds.Y))
            End Using

            ' The focus rectangle is left off while a serial or Ethernet search is running.
            If Not LaserServerConnection.SerialConnection.SearchingForEthernetLasers And Not LaserServerConnection.SerialConnection.SearchingForSerialLasers Then
                If e.Item.Selected Then e.DrawFocusRectangle()
            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Forwards download status text to the download control.
    ''' </summary>
    Private Sub DownloadTextStatus(ByVal status As String)
        laserDownloadControl.UpdateDownLoadtext(status)
    End Sub

    ''' <summary>
    ''' Forwards a download progress step and its hardware type to the download control's progress
    ''' list.
    ''' </summary>
    Private Sub ProgressDetailsOfDownload(ByVal text As DownloadAndPatchFuntions.DownLoadText, ByVal hardware As DownloadAndPatchFuntions.HardwareType)
        laserDownloadControl.UpdateDownloadProgressList(text, hardware)
    End Sub


    ''' <summary>
    ''' Any tab change stops the search timer and cancels a pending connection, then sets up the
    ''' Connect button and the download target for the new tab.
    ''' </summary>
    Private Sub tabConnectionMethod_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tabConnectionMethod.SelectedIndexChanged

        If TypeOf sender Is TabControl Then

            Dim tab As TabControl = CType(sender, TabControl)
            tmrSearchForLaser.Stop()
            Me.cancelConnection()
            progrBarSearchingForLasers.Visible = False

            If tab.SelectedIndex = 0 Then
                btnSearchForLasers.Enabled = True
                btnStopLaserSearch.Enabled = True
                If listVwLasersFound.SelectedItems.Count > 0 Then
                    btnConnectToLaser.Enabled = True
                    Me.btnConnectToLaser.BackColor = Color.Green
                    btnCommsSettings.Enabled = True
                    ' Tab 0 targets whatever list item is selected, and Connect is enabled only
                    ' when one exists.
                    laserDownloadControl.LaserSelected = listVwLasersFound.SelectedItems(0).Text
                Else
                    btnConnectToLaser.Enabled = False
                    Me.btnConnectToLaser.BackColor = Color.SteelBlue
                    btnCommsSettings.Enabled = False
                    laserDownloadControl.LaserSelected = ""
                End If
            Else
                btnSearchForLasers.Enabled = False
                btnStopLaserSearch.Enabled = False

                If tab.SelectedIndex = 1 Then
                    Me.cboPortNum.Items.Clear()
                    Me.cboPortNum.Text = ""

                    ' Refills the port combo from the ports present now, skipping empty names.
                    Dim thePorts() As String = IO.Ports.SerialPort.GetPortNames
                    For Each portName As String In thePorts
                        If portName <> "" Then
                            Me.cboPortNum.Items.Add(portName)
                        End If
                    Next

                    If Me.cboPortNum.Items.Count > 0 Then

                        Me.cboPortNum.SelectedIndex = 0
                        Me.cboBaudRate.Enabled = True
                        btnConnectToLaser.Enabled = True
                        Me.btnConnectToLaser.BackColor = Color.Green
                        btnCommsSettings.Enabled = True
                        ' The serial target string is shaped like "COM3, , ,57600", with the port
                        ' and baud on either side of two empty fields.
                        laserDownloadControl.LaserSelected = cboPortNum.Text + ", , ," + cboBaudRate.Text
                    Else
                        cboPortNum.Text = "None"
                        Me.cboBaudRate.Enabled = False
                        btnConnectToLaser.Enabled = False
                        Me.btnConnectToLaser.BackColor = Color.SteelBlue
                        btnCommsSettings.Enabled = False
                        laserDownloadControl.LaserSelected = ""
                    End If

                ElseIf tab.SelectedIndex = 2 Then

                    'Enable the Connect button if valid IP address entered
                    If CheckValidIPAddress() Then
                        btnConnectToLaser.Enabled = True
                        Me.btnConnectToLaser.BackColor = Color.Green
                        btnCommsSettings.Enabled = True
                        laserDownloadControl.LaserSelected = txtIPAddress.Text & ":9003: : "
                    Else
                        btnConnectToLaser.Enabled = False
                        Me.btnConnectToLaser.BackColor = Color.SteelBlue
                        btnCommsSettings.Enabled = False
                        laserDownloadControl.LaserSelected = ""
                    End If
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Clears the box on click if its text does not start with a digit, so the user types a fresh
    ''' address instead of editing non-numeric text.
    ''' </summary>
    Private Sub txtIPAddress_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIPAddress.Click
        If TypeOf sender Is TextBox Then
            Dim tbox As TextBox = CType(sender, TextBox)
            If tbox.Text.Length > 0 Then
                If Not Char.IsNumber(CChar(tbox.Text.Substring(0, 1))) Then
                    tbox.Text = String.Empty
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds the IP address one key at a time. Digits, dots and backspace are handled here and
    ''' always placed at the end; any other key is left to the TextBox's default handling.
    ''' </summary>
    Private Sub txtIPAddress_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIPAddress.KeyPress

        If TypeOf sender Is TextBox Then
            Dim tbox As TextBox = CType(sender, TextBox)
            If tbox.BackColor <> SystemColors.ControlLightLight Then
                tbox.BackColor = SystemColors.ControlLightLight
            End If

            If Char.IsNumber(e.KeyChar) Then
                e.Handled = True
                Dim strFields() As String = tbox.Text.Split(CChar("."))
                Dim str As String = strFields(strFields.Length - 1)
                str &= CStr(e.KeyChar)
                Dim ipNumber As Short
                If Short.TryParse(str, ipNumber) Then
                    If ipNumber <= 255 Then
                        tbox.Text &= CStr(e.KeyChar)
                    End If
                End If

            ElseIf CStr(e.KeyChar) = "." Then
                e.Handled = True
                If tbox.Text.Length > 0 Then
                    Dim c As String = tbox.Text.Substring(tbox.Text.Length - 1, 1)
                    If Char.IsNumber(CChar(c)) Then
                        Dim strFields() As String = tbox.Text.Split(CChar("."))
                        If strFields.Length < 4 Then
                            tbox.Text &= "."
                        End If
                    End If
                End If
            ElseIf CStr(e.KeyChar) = ChrW(Keys.Back) Then
                e.Handled = True
                If tbox.Text.Length > 0 Then
                    Dim s As String = tbox.Text
                    tbox.Text = s.Substring(0, s.Length - 1)
                End If
            End If

            ' Moves the caret to the end, because the text was replaced rather than typed in
            ' place.
            tbox.Select(tbox.Text.Length, 0)

            'Enable the Connect button if valid IP address entered
            If CheckValidIPAddress() Then
                btnConnectToLaser.Enabled = True
                Me.btnConnectToLaser.BackColor = Color.Green
                btnCommsSettings.Enabled = True
                laserDownloadControl.LaserSelected = txtIPAddress.Text & ":9003: : "
            Else
                btnConnectToLaser.Enabled = False
                Me.btnConnectToLaser.BackColor = Color.SteelBlue
                btnCommsSettings.Enabled = False
                laserDownloadControl.LaserSelected = ""
            End If
        End If
    End Sub

    Private Function CheckValidIPAddress() As Boolean
        ' Check that the address is in the format 192.168.233.40
        Dim validAddress As Boolean = False
        Dim ipFields() As String = Me.txtIPAddress.Text.Split(CChar("."))
        If ipFields.Count = 4 Then
            If ipFields(3).Length > 0 Then
                validAddress = True
            End If
        End If

        Return validAddress
    End Function

    ''' <summary>
    ''' Keeps the download target in step with the serial combos, in the same "port, , ,baud" form
    ''' the serial tab uses.
    ''' </summary>
    Private Sub SerialComboBox_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboPortNum.SelectedIndexChanged, cboBaudRate.SelectedIndexChanged
        'Enable the Connect button if COM parameters are set
        If Me.cboPortNum.Items.Count > 0 And Me.cboBaudRate.Items.Count > 0 Then
            laserDownloadControl.LaserSelected = cboPortNum.Text + ", , ," + cboBaudRate.Text
        Else
            laserDownloadControl.LaserSelected = ""
        End If
    End Sub

    ''' <summary>
    ''' The user-stop flag is set before ExitLaserSearch runs. cancelConnection then restores the
    ''' idle button state.
    ''' </summary>
    Private Sub btnStopLaserSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnStopLaserSearch.Click
        searchStoppedByUser = True
        tmrSearchForLaser.Enabled = False
        Me.ExitLaserSearch()
        cancelConnection()
    End Sub


    Private Sub btnConfig_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnConfig.Click

        ' Opens the search settings dialog modally.
        frmCommsSearchSettings.ShowDialog()

    End Sub

    '' This method shows the laser selected label when the status text names a selected laser
    '' and hides it otherwise
    Private Sub txBxStatus_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txBxConStatus.TextChanged, txbxSerialConStatus.TextChanged, txbxEtherConStatus.TextChanged
        ' The handler is attached to three boxes but acts only on the main status box.
        If DirectCast(sender, TextBox).Name = "txBxConStatus" Then
            ' The extra "no laser selected" test keeps the label hidden for that message, even if
            ' its text contains the "laser selected" phrase.
            If DirectCast(sender, TextBox).Text.Contains(My.Resources.FiberViewResource.rs_Laser_Selected) And Not _
                DirectCast(sender, TextBox).Text.Contains(My.Resources.FiberViewResource.rs_No_Laser_Selected) Then
                setLaserSelectedVisible(True)
            Else
                setLaserSelectedVisible(False)
            End If
        End If
    End Sub 'txBxStatus_TextChanged


    Public Sub setLaserSelectedVisible(ByVal visible As Boolean)
        lblLaserSelected.Visible = visible
    End Sub

    ''' <summary>
    ''' With nothing selected, SelectedItems(0) throws. The empty Catch makes such a click do
    ''' nothing.
    ''' </summary>
    Private Sub listVwLasersFound_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles listVwLasersFound.Click
        Try

            If Me.listVwLasersFound.SelectedItems(0).Text.Count > 0 Then
                laserDownloadControl.LaserSelected = Me.listVwLasersFound.SelectedItems(0).Text
            End If
        Catch

        End Try

    End Sub

    ''' <summary>
    ''' Asks for a password and, if it matches one of the accepted values, turns on SerialConnection
    ''' debug mode. A wrong password shows a message, and cancelling the dialog does nothing.
    ''' </summary>
    Private Sub btnDebug_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDebug.Click
        ' Password authorisation
        Using db As New frmPassword
        db.ShowDialog(Me)

        If db.DialogResult = DialogResult.OK Then
            If db.txtPassword.Text = "<DEBUG_PASSWORD_1>" Or db.txtPassword.Text = "<DEBUG_PASSWORD_2>" _
                Or db.txtPassword.Text = "<DEBUG_PASSWORD_3>" Then
                LaserServerConnection.SerialConnection.EnableDebug(True)
            Else : MessageBox.Show(My.Resources.FiberViewResource.rs_frmSysTray_Password_is_not_correct)
            End If
        End If
        End Using
    End Sub 'btnDebug_Click

    ''' <summary>
    ''' Reports whether the smart card parameters mark the power supply as ready. It returns False
    ''' unless the parameters are a 24-byte array.
    ''' </summary>
    Public Function PsuReadyThreshold() As Boolean
        Dim psuReady As Boolean = False
        Dim smartCardParams() As Byte = CType(LaserServerConnection.LaserData.SmartCardParameters, Byte())
        If smartCardParams IsNot Nothing Then
            If smartCardParams.Length = 24 Then
                ' BitArray numbers bits from the least significant, so bit 3 is mask &H08 of byte
                ' 8. For example, &H0C gives True and &H04 gives False.
                Dim statusBits As New BitArray(New Byte() {smartCardParams(8)})
                If statusBits.Get(3) Then
                    psuReady = True
                End If
            End If
        End If

        Return psuReady
    End Function


End Class
