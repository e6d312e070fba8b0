' Runs the advanced diagnostics form's panels for shutters, modulators, laser modules, temperature
' compensation, safety cards and analogue readings. Most actions either set a field of
' frmStart.LaserServerConnection.LaserData or send a comma-separated command through
' frmStart.ExecuteSingleCommunicationsTask or frmStart.AddSchedulerTask. Replies come back into
' LaserData, where timers read them. tmrModulatorEnabledState polls enable bitmasks into the tree
' view. tmrAnalogueDiags reads the AnDiags reply one tick after each request and, while
' auto-logging, requests the next of nine channels in a loop, writing one row per pass. Several
' handlers share intSelectedModulator and intshutterNumbSelected, and the password-gated actions
' accept only a fixed set of entries.
Imports System.Windows.Forms
Imports System.ComponentModel
Imports System.Threading
Imports System.Drawing
Imports FiberView.modAppDefs

Imports System.Runtime.InteropServices
Imports System.Drawing.Imaging
Imports System.Timers
Imports System.Threading.Timer
Imports System.Text
Imports System.Net.Sockets

Imports LaserControlInterface.ILaserControlEvents
Imports LaserControlInterface.ILaserControlEventsServer

Imports System.Diagnostics
Imports System.Data.OleDb

Imports LaserRemoting
Imports System.Management
Imports System.Drawing.Drawing2D


Partial Public Class frmAdvancedDiagnostics
    Inherits Form

    ''' <summary>
    ''' Sets every field's default before InitializeComponent runs, so any handler raised while the
    ''' designer code builds the controls finds them already set. Each of the thirteen monitor
    ''' channels gets its own Tracker, an empty ArrayList record and a value of zero.
    ''' </summary>
    Public Sub New()
        imgLedGreen = My.Resources.led_green
        imgLedRed = My.Resources.led_red
        imgLedDkGrey = My.Resources.led_dkGrey
        imgLedBlue = My.Resources.led_blue
        imgArrowLeft = My.Resources.arrowLeft
        imgArrowRight = My.Resources.arrowRight
        CellStyle = New DataGridViewCellStyle()
        CellFont = New Font("Microsoft Sans Serif", 8.25F, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        soakCycleFrmOpen = False
        intSelectedModulator = 1
        intSafetyCard = 1
        colTargetOutputPower = Color.Red
        colNewCalibrationData = Color.Green
        colOldCalibrationData = Color.Blue
        RunTimesBarColour = Color.Red
        intMaximumRecordCount = 300
        MonitorChannel1Graph = New Tracker()
        MonitorChannel2Graph = New Tracker()
        MonitorChannel3Graph = New Tracker()
        MonitorChannel4Graph = New Tracker()
        MonitorChannel5Graph = New Tracker()
        MonitorChannel6Graph = New Tracker()
        MonitorChannel7Graph = New Tracker()
        MonitorChannel8Graph = New Tracker()
        MonitorChannel9Graph = New Tracker()
        MonitorChannel10Graph = New Tracker()
        MonitorChannel11Graph = New Tracker()
        MonitorChannel12Graph = New Tracker()
        MonitorChannel13Graph = New Tracker()
        sinMonitorChannel1Record = New ArrayList()
        sinMonitorChannel2Record = New ArrayList()
        sinMonitorChannel3Record = New ArrayList()
        sinMonitorChannel4Record = New ArrayList()
        sinMonitorChannel5Record = New ArrayList()
        sinMonitorChannel6Record = New ArrayList()
        sinMonitorChannel7Record = New ArrayList()
        sinMonitorChannel8Record = New ArrayList()
        sinMonitorChannel9Record = New ArrayList()
        sinMonitorChannel10Record = New ArrayList()
        sinMonitorChannel11Record = New ArrayList()
        sinMonitorChannel12Record = New ArrayList()
        sinMonitorChannel13Record = New ArrayList()
        sinMonitorChannel1Value = 0.0F
        sinMonitorChannel2Value = 0.0F
        sinMonitorChannel3Value = 0.0F
        sinMonitorChannel4Value = 0.0F
        sinMonitorChannel5Value = 0.0F
        sinMonitorChannel6Value = 0.0F
        sinMonitorChannel7Value = 0.0F
        sinMonitorChannel8Value = 0.0F
        sinMonitorChannel9Value = 0.0F
        sinMonitorChannel10Value = 0.0F
        sinMonitorChannel11Value = 0.0F
        sinMonitorChannel12Value = 0.0F
        sinMonitorChannel13Value = 0.0F
        intshutterDiagnosticsSelection = 1
        intshutterNumbSelected = 0
        booShuttersFitted = False
        intModulatorSelected = 1
        intNumberOfModulators = 0
        ' New Boolean(6) gives seven elements, indices 0 to 6, so modulator numbers 1 to 6 can
        ' index it directly.
        boolModulatorsEnabled = New Boolean(6) {}
        ' The 13 is an initial capacity, not a count: both lists start empty and must be filled
        ' with Add before they are indexed.
        laserMonitorRangesMax = New List(Of Integer)(13)
        laserMonitorRangesMin = New List(Of Integer)(13)
        dFont = New Font(Control.DefaultFont, FontStyle.Bold)
        TxtNumeric = New DataGridViewTextBoxEditingControl()
        autoLogging = False
        ' dataBuilder collects auto-log text between file writes, and laserDataWriter writes that
        ' text to disk.
        dataBuilder = New StringBuilder()
        laserDataWriter = New LaserData.LogController()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Stops the form's four timers when it closes, so their Tick handlers no longer read LaserData
    ''' or update controls. The close itself is never cancelled here.
    ''' </summary>
    Private Sub frmAdvancedDiagnostics_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        tmrUpdateDisplay.Enabled = False
        tmrModulatorEnabledState.Enabled = False
        tmrThirtySeconds.Enabled = False
        tmrAnalogueDiags.Enabled = False
    End Sub
      
#Region "Shutters"

    ''' <summary>
    ''' Selects all the advanced diagnostics parameters to read and starts reading the parameters 2
    ''' </summary>
    Private Sub btnShutterHouseDiag2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShutterHouseDiag2.Click
        ' The selection is stored first, so it already holds 6 when IntialiseShutterParam is
        ' called.
        intshutterDiagnosticsSelection = 6
        IntialiseShutterParam()
        Me.btnShutterHouseDiag2.BackColor = Color.White
        ' DataGridView indexers take the column first; this writes to column 0 of row 0.
        dataGridVwShutterAdvDiagnostics(0, 0).Value = "Reading In house Diagnostics#1..."
    End Sub

    ''' <summary>
    ''' 'Deselects all the Adv Diag Shutter radio buttons and populates the appropriate ones for the given selection
    ''' </summary>
    Private Sub DeselectChkBoxes(ByVal checkboxSelection As Integer)

        'deselect all
        Me.chkboxShutter1StatusSelect.Checked = False
        ' Changing Checked raises CheckedChanged on the status boxes, and those handlers select
        ' cells in dataGridViewShuttStatus. Every box is cleared first, so the requested box is
        ' checked last and its handler runs last.
        Me.chkboxShutter1DiagSelect.Checked = False

        Me.chkboxShutter2StatusSelect.Checked = False
        Me.chkboxShutter2DiagSelect.Checked = False

        Me.chkboxShutter3StatusSelect.Checked = False
        Me.chkboxShutter3DiagSelect.Checked = False

        Me.chkboxShutter4StatusSelect.Checked = False
        Me.chkboxShutter4DiagSelect.Checked = False

        'Select the requested one
        Select Case checkboxSelection
            ' A value outside 1 to 4 leaves every box unchecked, but the count box and reset
            ' button below are still enabled and shown.
            Case 1

                Me.chkboxShutter1StatusSelect.Checked = True
                Me.chkboxShutter1DiagSelect.Checked = True
            Case 2
                Me.chkboxShutter2StatusSelect.Checked = True
                Me.chkboxShutter2DiagSelect.Checked = True


            Case 3
                Me.chkboxShutter3StatusSelect.Checked = True
                Me.chkboxShutter3DiagSelect.Checked = True

            Case 4
                Me.chkboxShutter4StatusSelect.Checked = True
                Me.chkboxShutter4DiagSelect.Checked = True
        End Select

        Me.maskTxtBxShutterCount.Enabled = True
        Me.btnResetShutterOperations.Visible = True
    End Sub

    ''' <summary>
    ''' Handles clicks on both of shutter 1's boxes, so clicking either one checks the pair
    ''' together. It records the shutter in intshutterNumbSelected, which the reset prompt reads,
    ''' and tells the laser server which shutter to address through intSelectedShutter.
    ''' </summary>
    Private Sub chkboxShutter1DiagSelect_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkboxShutter1DiagSelect.Click, chkboxShutter1StatusSelect.Click
        DeselectChkBoxes(1)
        intshutterNumbSelected = 1

        'Set up the status control property set (sets the selected laser in the shutter control structure)
        frmStart.LaserServerConnection.LaserData.intSelectedShutter = 1
        Me.btnResetShutterOperations.Text = My.Resources.FiberViewResource.rs_Reset_Shutters_1_Operations

    End Sub

    ''' <summary>
    ''' Follows the same steps as shutter 1, for shutter 2. Shutters 3 and 4 repeat this pattern
    ''' with their own number and reset-button text.
    ''' </summary>
    Private Sub chkboxShutter2DiagSelect_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkboxShutter2DiagSelect.Click, chkboxShutter2StatusSelect.Click
        DeselectChkBoxes(2)
        intshutterNumbSelected = 2
        'Set up the status control property set (sets the selected laser in the shutter control structure)
        frmStart.LaserServerConnection.LaserData.intSelectedShutter = 2
        Me.btnResetShutterOperations.Text = My.Resources.FiberViewResource.rs_Reset_Shutters_2_Operations

    End Sub

    Private Sub chkboxShutter3DiagSelect_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkboxShutter3DiagSelect.Click, chkboxShutter3StatusSelect.Click
        DeselectChkBoxes(3)
        intshutterNumbSelected = 3
        'Set up the status control property set (sets the selected laser in the shutter control structure)
        frmStart.LaserServerConnection.LaserData.intSelectedShutter = 3
        Me.btnResetShutterOperations.Text = My.Resources.FiberViewResource.rs_Reset_Shutters_3_Operations

    End Sub

    Private Sub chkboxShutter4DiagSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkboxShutter4DiagSelect.Click, chkboxShutter4StatusSelect.Click
        DeselectChkBoxes(4)
        intshutterNumbSelected = 4
        'Set up the status control property set (sets the selected laser in the shutter control structure)
        frmStart.LaserServerConnection.LaserData.intSelectedShutter = 4
        Me.btnResetShutterOperations.Text = My.Resources.FiberViewResource.rs_Reset_Shutters_4_Operations

    End Sub

    ''' <summary>
    ''' This handler runs on both check and uncheck. Column 0 is selected in the row for the
    ''' shutter, and shutters 1 to 4 map to rows 0 to 3.
    ''' </summary>
    Private Sub chkboxShutter1StatusSelect_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkboxShutter1StatusSelect.CheckedChanged
        dataGridViewShuttStatus(0, 0).Selected = True
    End Sub

    Private Sub chkboxShutter2StatusSelect_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkboxShutter2StatusSelect.CheckedChanged
        dataGridViewShuttStatus(0, 1).Selected = True
    End Sub

    Private Sub chkboxShutter3StatusSelect_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkboxShutter3StatusSelect.CheckedChanged
        dataGridViewShuttStatus(0, 2).Selected = True

    End Sub

    Private Sub chkboxShutter4StatusSelect_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkboxShutter4StatusSelect.CheckedChanged
        dataGridViewShuttStatus(0, 3).Selected = True
    End Sub

    ''' <summary>
    ''' Acts only when a shutter is fitted, a count has been typed and the user confirms. varActual
    ''' receives the typed count plus one, while varDemand receives the typed text unchanged. For an
    ''' entry of 500, varActual is 501 and varDemand is "500".
    ''' </summary>
    Private Sub btnResetShutterOperations_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnResetShutterOperations.Click
        If shutterControl.booShutterFitted Then

            If maskTxtBxShutterCount.Text <> String.Empty Then

                If MessageBox.Show("This will reset the shutter " & CStr(intshutterNumbSelected) & " " & "operations count to " & maskTxtBxShutterCount.Text & ". Continue?", "Reset Shutter Count", _
                                        MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = System.Windows.Forms.DialogResult.Yes Then

                    frmStart.LaserServerConnection.LaserData.shutterCount.varActual = Convert.ToInt32(maskTxtBxShutterCount.Text) + 1
                    frmStart.LaserServerConnection.LaserData.shutterCount.varDemand = maskTxtBxShutterCount.Text

                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Selecting all the text on click means a newly typed count replaces the old one instead of
    ''' being inserted into it.
    ''' </summary>
    Private Sub maskTxtBxShutterCount_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles maskTxtBxShutterCount.MouseClick
        maskTxtBxShutterCount.Focus()
        maskTxtBxShutterCount.SelectAll()

    End Sub

#End Region

#Region "HPFL Modulators"

    ''' <summary>
    ''' Checks the firing mode of the laser modulators and acts on buttons and the state selector to show state changes
    ''' </summary>
    Private Sub tmrModulatorEnabledState_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrModulatorEnabledState.Tick

        'Show the modulator state if it is an HPFL laser
        If clsLaserSpec.byLaserStyle = 1 Or clsLaserSpec.byLaserStyle = 3 Then

            ' byLaserStyle 1 or 3 updates the HPFL modulator display, and 128 updates the red
            ' power module display. Any other style leaves both displays untouched on every tick.
            CheckModulatorEnabledState()
            'Show the module state if it is a red power laser
        ElseIf clsLaserSpec.byLaserStyle = 128 Then

            CheckLaserModuleEnabledState()
        End If


    End Sub

    ''' <summary>
    ''' Enables the highligted modulator in the treeview and acknowlages the users
    ''' </summary>
    Private Sub btnModulatorEnableState_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModulatorEnableState.Click

        Dim modName As String

        ' Convert.ToByte throws OverflowException, before any prompt appears, when
        ' intSelectedModulator is outside 0 to 255. Otherwise the number becomes its plain decimal
        ' text.
        modName = CStr(Convert.ToByte(intSelectedModulator))

        ' Button2 makes No the default button, so pressing Enter declines.
        If MessageBox.Show(My.Resources.FiberViewResource.rs_DoYouWantTo & " " & My.Resources.FiberViewResource.rs_Enable & " " & My.Resources.FiberViewResource.rs_Modulator & " " & modName & "?", My.Resources.FiberViewResource.rs_Enable_Modulator, _
                            MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then

            ' The last field of the command is the enable state: 1 here and 0 in the disable
            ' handler. For modulator 2, the text sent is SetDiscreteZoneParameter,3,2,1,1.
            frmStart.ExecuteSingleCommunicationsTask("SetDiscreteZoneParameter,3," & modName & ",1,1")

        End If


    End Sub

    ''' <summary>
    ''' Disables the highligted modulator in the treeview and acknowlages the users
    ''' </summary>
    Private Sub btnModulatorDisableState_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModulatorDisableState.Click

        Dim modName As String

        modName = CStr(Convert.ToByte(intSelectedModulator))
        If MessageBox.Show(My.Resources.FiberViewResource.rs_DoYouWantTo & " " & My.Resources.FiberViewResource.rs_Disable & " " & My.Resources.FiberViewResource.rs_Modulator & " " & modName & "?", _
              My.Resources.FiberViewResource.rs_Disable_Modulator, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then

            ' Identical to the enable command except for the final 0.
            frmStart.ExecuteSingleCommunicationsTask("SetDiscreteZoneParameter,3," & modName & ",1,0")
        End If

    End Sub

    ''' <summary>
    ''' Updates the controls in the modulator detection panel to reflect the enable status of the modulators
    ''' </summary>
    Private Sub CheckModulatorEnabledState()

        ' Nothing is updated unless LaserData reports that an external modulator is fitted.
        If frmStart.LaserServerConnection.LaserData.ExternalModulatorFitted Then

            'Get the enable status of all the modulators
            Dim bytModulatorIsConnected As Byte = frmStart.LaserServerConnection.LaserData.HPFLNumberOfModulators

            ' Bit i of each mask stands for modulator i, for i from 1 to 6, so bit 0 is never
            ' tested. For example, a fitted mask of 6 (binary 110) covers modulators 1 and 2. If
            ' the enabled mask is then 2, modulator 1 shows as enabled and modulator 2 as
            ' disabled.
            For i As Integer = 1 To 6 ' max number of modulators


                'Check if the modulator is fitted
                If (bytModulatorIsConnected And (2 ^ i)) > 0 Then

                    'Check the enable status for the modulator
                    If (frmStart.LaserServerConnection.LaserData.ModulatorsEnabled And (2 ^ i)) Then

                        'Update the tree view to show that the modulator is enabled
                        If trvAdvancedDiagnostics.Nodes("tv1HPFLMod") IsNot Nothing Then

                            ' The child node is found by the name tv1HPFLMod followed by the
                            ' modulator number. A checked node with StateImageKey "1" marks an
                            ' enabled modulator; the disabled branch uses False and "-1".
                            trvAdvancedDiagnostics.Nodes("tv1HPFLMod").Nodes("tv1HPFLMod" & i.ToString()).Checked = True
                            trvAdvancedDiagnostics.Nodes("tv1HPFLMod").Nodes("tv1HPFLMod" & i.ToString()).StateImageKey = CStr(1)
                        End If

                        ' Only the modulator chosen by intSelectedModulator changes the label.
                        ' Other fitted modulators affect only the tree.
                        If i = intSelectedModulator Then
                            'Update the modulator status label to show that the selected modulator is enabled
                            lblModulatorState.Text = My.Resources.FiberViewResource.rs_Modulator & " " & i.ToString() & " " & My.Resources.FiberViewResource.rs_Enabled
                            lblModulatorState.ForeColor = System.Drawing.Color.Green
                        End If

                    Else

                        If i = intSelectedModulator Then
                            'Update the modulator status label to show that the selected modulator is disabled
                            lblModulatorState.ForeColor = System.Drawing.Color.Red
                            lblModulatorState.Text = My.Resources.FiberViewResource.rs_Modulator & " " & i.ToString() & " " & My.Resources.FiberViewResource.rs_Disabled
                        End If

                        'Update the tree view to show that the modulator is disabled
                        If trvAdvancedDiagnostics.Nodes("tv1HPFLMod") IsNot Nothing Then

                            ' Modulators whose fitted bit is clear reach neither branch, so their
                            ' nodes keep whatever state they last had.
                            trvAdvancedDiagnostics.Nodes("tv1HPFLMod").Nodes("tv1HPFLMod" & i.ToString()).Checked = False
                            trvAdvancedDiagnostics.Nodes("tv1HPFLMod").Nodes("tv1HPFLMod" & i.ToString()).StateImageKey = CStr(-1)
                        End If
                    End If

                End If

            Next

        End If
    End Sub

#End Region

#Region "Red power laser modules"


    ''' <summary>
    ''' Sends the same SetDiscreteZoneParameter command as the HPFL modulator buttons, using
    ''' intSelectedModulator as the module number. Only the prompt wording differs.
    ''' </summary>
    Private Sub btnRedPowerEnableModule_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim modName As String

        modName = CStr(Convert.ToByte(intSelectedModulator))
        If MessageBox.Show(My.Resources.FiberViewResource.rs_DoYouWantTo & " " & My.Resources.FiberViewResource.rs_Enable & " " & My.Resources.FiberViewResource.rs_Module & " " & modName & "?", My.Resources.FiberViewResource.rs_Enable & " " & My.Resources.FiberViewResource.rs_Module, _
                           MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then

            frmStart.ExecuteSingleCommunicationsTask("SetDiscreteZoneParameter,3," & modName & ",1,1")

        End If
    End Sub

    ''' <summary>
    ''' Mirror of the enable handler, with the command ending in 0.
    ''' </summary>
    Private Sub btnRedPowerDisableModule_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim modName As String

        modName = CStr(Convert.ToByte(intSelectedModulator))
        If MessageBox.Show(My.Resources.FiberViewResource.rs_DoYouWantTo & " " & My.Resources.FiberViewResource.rs_Disable & " " & My.Resources.FiberViewResource.rs_Module & " " & modName & "?", My.Resources.FiberViewResource.rs_Disable & " " & My.Resources.FiberViewResource.rs_Module, _
               MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then

            frmStart.ExecuteSingleCommunicationsTask("SetDiscreteZoneParameter,3," & modName & ",1,0")

        End If
    End Sub

    ''' <summary>
    ''' Updates the controls in the laser module detection panel to reflect the enable status of the modules
    ''' </summary>
    Private Sub CheckLaserModuleEnabledState()
        ' Uses the same bit tests as CheckModulatorEnabledState, but against the tv1LaserMod nodes
        ' and lblLaserModuleState. Any exception is swallowed, which ends this tick's update
        ' without an error; the next timer tick runs the check again.
        Try

            If frmStart.LaserServerConnection.LaserData.ExternalModulatorFitted Then

                'Get the enable status of all the modulators
                Dim bytModulatorIsConnected As Byte = frmStart.LaserServerConnection.LaserData.HPFLNumberOfModulators

                For i As Integer = 1 To 6 ' max number of modulators


                    'Check if the modulator is fitted
                    If (bytModulatorIsConnected And (2 ^ i)) > 0 Then

                        'Check the enable status for the modulator
                        If (frmStart.LaserServerConnection.LaserData.ModulatorsEnabled And (2 ^ i)) Then

                            'Update the tree view to show that the modulator is enabled
                            If trvAdvancedDiagnostics.Nodes("tv1LaserMod") IsNot Nothing Then

                                trvAdvancedDiagnostics.Nodes("tv1LaserMod").Nodes("tv1LaserMod" & i.ToString()).Checked = True
                                trvAdvancedDiagnostics.Nodes("tv1LaserMod").Nodes("tv1LaserMod" & i.ToString()).StateImageKey = CStr(1)
                            End If

                            If i = intSelectedModulator Then
                                'Update the modulator status label to show that the selected modulator is enabled
                                Me.lblLaserModuleState.Text = My.Resources.FiberViewResource.rs_Laser_Module & " " & i.ToString() & " " & My.Resources.FiberViewResource.rs_Enabled
                                Me.lblLaserModuleState.ForeColor = System.Drawing.Color.Green
                            End If

                        Else

                            If i = intSelectedModulator Then
                                'Update the modulator status label to show that the selected modulator is disabled
                                Me.lblLaserModuleState.ForeColor = System.Drawing.Color.Red
                                Me.lblLaserModuleState.Text = My.Resources.FiberViewResource.rs_Laser_Module & " " & i.ToString() & " " & My.Resources.FiberViewResource.rs_Disabled
                            End If

                            'Update the tree view to show that the modulator is disabled
                            If trvAdvancedDiagnostics.Nodes("tv1LaserMod") IsNot Nothing Then

                                trvAdvancedDiagnostics.Nodes("tv1LaserMod").Nodes("tv1LaserMod" & i.ToString()).Checked = False
                                trvAdvancedDiagnostics.Nodes("tv1LaserMod").Nodes("tv1LaserMod" & i.ToString()).StateImageKey = CStr(-1)
                            End If
                        End If

                    End If

                Next

            End If
        Catch
        End Try

    End Sub


#End Region

#Region "General purpose extra Temp Comp"

    ''' <summary>
    ''' Builds a 14-byte SetGeneralPurpose payload as &amp;H-prefixed hex text and queues it on the
    ''' scheduler instead of executing it directly. The fourth byte joins a fixed high digit with
    ''' the laser number in hex: 2 when clsLaserSpec.vhpConfiguration is set, and 4 otherwise.
    ''' </summary>
    Private Sub CreateGeneralPurposeTempCompMsg(ByVal laserId As String, ByVal enableState As String)

        Dim laserHex As String
        Dim dacEnableHex As String
        Dim ptrEnableHex As String

        'Convert the laser address into hex
        laserHex = Hex(laserId)

        ' Hex turns the decimal laser text into hex digits, so laser 3 gives &H23 here and &H43 in
        ' the other form. The seventh byte is enableState, and the last seven bytes are zero.
        dacEnableHex = "&H00,&H00,&H01,&H2" & laserHex & ",&H00,&H01"
        ptrEnableHex = "&H00,&H00,&H01,&H4" & laserHex & ",&H00,&H01"

        Dim strPtrDac As String
        If clsLaserSpec.vhpConfiguration Then
            strPtrDac = dacEnableHex & "," & enableState & ",&H00,&H00,&H00,&H00,&H00,&H00,&H00"
        Else
            strPtrDac = ptrEnableHex & "," & enableState & ",&H00,&H00,&H00,&H00,&H00,&H00,&H00"
        End If

        ' For laser 2 with enableState &H01 and vhpConfiguration set, the task is
        ' SetGeneralPurpose,2,&H00,&H00,&H01,&H22,&H00,&H01,&H01 followed by seven ,&H00 fields.
        frmStart.AddSchedulerTask("SetGeneralPurpose,2," & strPtrDac)

    End Sub

    ''' <summary>
    ''' Serves both the enable and the disable buttons and tells them apart by the sender's Name:
    ''' btnEnableTempComp sends &amp;H01, and any other button sends &amp;H00. The message is built
    ''' only when the password dialog returns OK with one of the three accepted entries. A wrong
    ''' entry shows an error, and a cancelled dialog does nothing.
    ''' </summary>
    Private Sub btnEnableTempComp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim btnEnableDisableTempComp As Button = CType(sender, Button)

        Dim frmPsWord As frmPassword

        frmPsWord = New frmPassword
        frmPsWord.ShowDialog(Me)


        If frmPsWord.DialogResult = DialogResult.OK Then


            If frmPsWord.txtPassword.Text = "PASSWORD_PLACEHOLDER_1" Or frmPsWord.txtPassword.Text = "PASSWORD_PLACEHOLDER_2" Or frmPsWord.txtPassword.Text = "PASSWORD_PLACEHOLDER_3" Then

                Dim modName As String

                modName = CStr(Convert.ToByte(intSelectedModulator))

                If btnEnableDisableTempComp.Name = "btnEnableTempComp" Then
                    Me.CreateGeneralPurposeTempCompMsg(modName, "&H01") '1

                Else
                    Me.CreateGeneralPurposeTempCompMsg(modName, "&H00") '0
                End If

                frmPsWord.txtPassword.Text = ""

            Else

                MessageBox.Show(My.Resources.FiberViewResource.rs_frmSysTray_Password_is_not_correct)
            End If

        End If

        ' Dispose runs on every path because closing a form shown with ShowDialog does not dispose
        ' it.
        frmPsWord.Dispose()

    End Sub

#End Region

#Region "Off the shelf safety cards"

    Private Sub dataGridVwSafetyCardAdvDiag_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dataGridVwSafetyCardAdvDiag.SelectionChanged

        ' Setting CurrentCell changes the selection and raises this event again. The new cell is
        ' in column 0, 2 or 4, so the second pass changes nothing and the repetition stops. For
        ' example, clicking row 2, column 3 moves the current cell to row 2, column 2. An empty
        ' selection makes SelectedCells(0) throw, and the Catch absorbs that.
        Try

            'Only allow the current cell to be selected on the value columns otherwise error code data label selected causes problems
            If dataGridVwSafetyCardAdvDiag.SelectedCells(0).ColumnIndex = 1 _
            Or dataGridVwSafetyCardAdvDiag.SelectedCells(0).ColumnIndex = 3 _
            Or dataGridVwSafetyCardAdvDiag.SelectedCells(0).ColumnIndex = 5 Then

                dataGridVwSafetyCardAdvDiag.CurrentCell = dataGridVwSafetyCardAdvDiag.Rows(dataGridVwSafetyCardAdvDiag.SelectedCells(0).RowIndex).Cells(dataGridVwSafetyCardAdvDiag.SelectedCells(0).ColumnIndex - 1)

            End If
        Catch ex As Exception

        End Try

    End Sub

#End Region

#Region "Serial to can box"

    ''' <summary>
    ''' Opens the serial-to-CAN panel for only two of the three entries that the temperature
    ''' compensation check accepts. HideAllPanels runs first, so this is the only panel showing. A
    ''' wrong entry or a cancelled dialog leaves the panel hidden.
    ''' </summary>
    Private Sub displaySerialToCanPanel()

        Dim frmPsWord As frmPassword
        frmPsWord = New frmPassword
        frmPsWord.ShowDialog(Me)

        If frmPsWord.DialogResult = DialogResult.OK Then

            If frmPsWord.txtPassword.Text = "PASSWORD_PLACEHOLDER_2" Or frmPsWord.txtPassword.Text = "PASSWORD_PLACEHOLDER_3" Then

                HideAllPanels()
                Me.panRedPowerSerialToCAN.Visible = True
                frmPsWord.txtPassword.Text = ""

            Else
                panRedPowerSerialToCAN.Visible = False
                MessageBox.Show(My.Resources.FiberViewResource.rs_frmSysTray_Password_is_not_correct)
            End If
        Else
            panRedPowerSerialToCAN.Visible = False
        End If
        frmPsWord.Dispose()

    End Sub

#End Region

#Region "Tree Node Procedures"

    ''' <summary>
    ''' A Nothing node is ignored. Any other node is detached from the collection that holds it, and
    ''' its children go with it.
    ''' </summary>
    Private Sub removeTreeNode(ByVal tNode As TreeNode)
        If IsNothing(tNode) Then
            Exit Sub
        Else
            Dim nodeSearched = Me.trvAdvancedDiagnostics.Nodes.Find(tNode.Name, True)

            If nodeSearched.length = 1 Then
                tNode.Remove()
            Else
                tNode.Remove()
            End If
        End If
    End Sub

#End Region

#Region "Analogue diagnostics"

    ''' <summary>
    ''' Each read button asks for one analogue channel by number, 1 to 9, in the same order as the
    ''' auto-log header. It then starts tmrAnalogueDiags so the next tick shows the reply held in
    ''' LaserData.AnDiags. The tick stops the timer and restarts it only while logging, so a manual
    ''' read produces a single display update.
    ''' </summary>
    Private Sub btnReadOverflow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReadOverflow.Click
        frmStart.ExecuteSingleCommunicationsTask("ReadParameterSetParameter,1,1")
        tmrAnalogueDiags.Start()
    End Sub

    Private Sub btnRead24V_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRead24V.Click
        frmStart.ExecuteSingleCommunicationsTask("ReadParameterSetParameter,1,2")
        tmrAnalogueDiags.Start()
    End Sub

    Private Sub btnReadTherm1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReadTherm1.Click
        frmStart.ExecuteSingleCommunicationsTask("ReadParameterSetParameter,1,3")
        tmrAnalogueDiags.Start()
    End Sub

    Private Sub btnReadTherm2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReadTherm2.Click
        frmStart.ExecuteSingleCommunicationsTask("ReadParameterSetParameter,1,4")
        tmrAnalogueDiags.Start()
    End Sub

    Private Sub btnReadTherm3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReadTherm3.Click
        frmStart.ExecuteSingleCommunicationsTask("ReadParameterSetParameter,1,5")
        tmrAnalogueDiags.Start()
    End Sub

    Private Sub btnReadP2EnergyMonB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReadP2EnergyMonB.Click
        frmStart.ExecuteSingleCommunicationsTask("ReadParameterSetParameter,1,6")
        tmrAnalogueDiags.Start()
    End Sub

    Private Sub btnReadExtDemand_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReadExtDemand.Click
        frmStart.ExecuteSingleCommunicationsTask("ReadParameterSetParameter,1,7")
        tmrAnalogueDiags.Start()
    End Sub

    Private Sub btnReadP3SpareAnIn2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReadP3SpareAnIn2.Click
        frmStart.ExecuteSingleCommunicationsTask("ReadParameterSetParameter,1,8")
        tmrAnalogueDiags.Start()
    End Sub

    ''' <summary>
    ''' Channel 9 is the last in the logging cycle, and its reply ends a row.
    ''' </summary>
    Private Sub P1EnergyMonA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles P1EnergyMonA.Click
        frmStart.ExecuteSingleCommunicationsTask("ReadParameterSetParameter,1,9")
        tmrAnalogueDiags.Start()
    End Sub

    ''' <summary>
    ''' Shows the last analogue reading and, when logging, requests the next channel
    ''' </summary>
    Private Sub tmrAnalogueDiags_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrAnalogueDiags.Tick
        ' Stopping first means no further tick arrives while this one runs, including while a
        ' message box is open. The timer restarts below only while auto-logging.
        tmrAnalogueDiags.Stop()
        Try
            ' Byte 1 of the reply names the channel, and bytes 2 to 5 hold the reading, most
            ' significant byte first.
            If frmStart.LaserServerConnection.LaserData.AnDiags IsNot Nothing Then
                Dim anDiags As Byte() = frmStart.LaserServerConnection.LaserData.AnDiags
                Dim dblByte2 As Double = anDiags(2)
                Dim dblByte3 As Double = anDiags(3)
                Dim dblByte4 As Double = anDiags(4)
                ' The four bytes combine into an unsigned big-endian value held as a Double. For
                ' example, bytes 0x00 0x01 0x02 0x03 give 65536 + 512 + 3 = 66051.
                Dim rawValue As Object = dblByte2 * 16777216 + dblByte3 * 65536 + dblByte4 * 256 + anDiags(5)
                Dim hexByte2 As String = String.Format("0x{0:X2} ", anDiags(2))
                Dim hexByte3 As String = String.Format("0x{0:X2} ", anDiags(3))
                Dim hexByte4 As String = String.Format("0x{0:X2} ", anDiags(4))
                Dim hexByte5 As String = String.Format("0x{0:X2} ", anDiags(5))
                ' Each hex piece already ends in a space, so the pieces show in the label
                ' separated by two spaces.
                Dim hexValues As String = hexByte2 & " " & hexByte3 & " " & hexByte4 & " " & hexByte5

                ' Each channel writes to its own label. While logging, a channel adds two columns,
                ' the hex text and the raw decimal value. Thermistor channels 3 to 5 add a third
                ' column from CalcDisplayTemp, which matches the three-column header for Therm1 to
                ' Therm3.
                Select Case anDiags(1)
                    Case 1
                        lblOverflowVal.Text = hexValues
                        If autoLogging Then dataBuilder.Append(hexValues & "," & rawValue.ToString() & ",")
                    Case 2
                        lbl24VVal.Text = hexValues
                        If autoLogging Then dataBuilder.Append(hexValues & "," & rawValue.ToString() & ",")
                    Case 3
                        lblTherm1Val.Text = hexValues
                        If autoLogging Then dataBuilder.Append(hexValues & "," & rawValue.ToString() & "," & CalcDisplayTemp(CDbl(rawValue)) & ",")
                    Case 4
                        lblTherm2Val.Text = hexValues
                        If autoLogging Then dataBuilder.Append(hexValues & "," & rawValue.ToString() & "," & CalcDisplayTemp(CDbl(rawValue)) & ",")
                    Case 5
                        lblTherm3Val.Text = hexValues
                        If autoLogging Then dataBuilder.Append(hexValues & "," & rawValue.ToString() & "," & CalcDisplayTemp(CDbl(rawValue)) & ",")
                    Case 6
                        lblP2EnergyMonVal.Text = hexValues
                        If autoLogging Then dataBuilder.Append(hexValues & "," & rawValue.ToString() & ",")
                    Case 7
                        lblExtDemandVal.Text = hexValues
                        If autoLogging Then dataBuilder.Append(hexValues & "," & rawValue.ToString() & ",")
                    Case 8
                        lblP3SpareAnInVal.Text = hexValues
                        If autoLogging Then dataBuilder.Append(hexValues & "," & rawValue.ToString() & ",")
                    Case 9
                        lblP1EnergyMonAVal.Text = hexValues
                        ' Channel 9 ends the row without a trailing comma and starts a new line.
                        If autoLogging Then
                            dataBuilder.Append(hexValues & "," & rawValue.ToString())
                            dataBuilder.AppendLine()
                        End If
                End Select

                ' The logging cycle requests channel n + 1 after channel n. After channel 9 it
                ' goes back to channel 1, writes the finished row to fileName and clears the
                ' builder, so the builder holds only the next row.
                If autoLogging Then
                    If anDiags(1) = 9 Then
                        frmStart.ExecuteSingleCommunicationsTask("ReadParameterSetParameter,1,1")
                        laserDataWriter.WriteTextToFile(fileName, dataBuilder.ToString(), False)
                        dataBuilder.Clear()
                    Else
                        frmStart.ExecuteSingleCommunicationsTask("ReadParameterSetParameter,1," & (anDiags(1) + 1).ToString())
                    End If
                    ' The next tick reads AnDiags after one timer interval, whatever reply it
                    ' holds by then.
                    tmrAnalogueDiags.Start()
                End If
            End If
        Catch ex As Exception
            ' An exception while logging, such as a short AnDiags array or a failed file write,
            ' ends logging and reports the message. Outside logging, the exception is ignored and
            ' the labels keep their last values.
            If autoLogging Then
                btnStopLogging_Click(sender, e)
                MessageBox.Show(ex.Message)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Turns logging on, fills dataBuilder with the header and requests channel 1. It then asks
    ''' where to save, writes the header to the chosen file at once, and keeps fileName for the
    ''' per-row writes in the tick handler.
    ''' </summary>
    Private Sub btnAutoLog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAutoLog.Click
        autoLogging = True
        dataTableArray = GetConversionTable()
        btnAutoLog.Enabled = False
        btnStopLogging.Enabled = True
        dataBuilder.Clear()
        dataBuilder.AppendLine("Any decimal value = 9999 shows that there has been an error")
        dataBuilder.AppendLine()
        dataBuilder.Append("Overflow,,24V Monitor,,Therm1, Raw Val, Degrees C,Therm2, Raw Val, Degrees C,Therm3, Raw Val, Degrees C,P2 Energy mon,,Ext demand,,P3 spare an in,,P1 Energy mon")
        dataBuilder.AppendLine()
        ' The channel 1 request is sent before the save dialog opens, while the user is still
        ' choosing a file.
        frmStart.ExecuteSingleCommunicationsTask("ReadParameterSetParameter,1,1")

        Dim saveDialog As New SaveFileDialog()
        saveDialog.Filter = "Text Files (.txt) | *.txt | CSV Files (.csv) | *.csv"
        saveDialog.DefaultExt = "csv"
        ' FilterIndex counts from 1, so 2 selects the CSV entry.
        saveDialog.FilterIndex = 2
        ' The default name ends with the time as hour, minute and second, followed by day, month
        ' and two-digit year.
        saveDialog.FileName = "Read Analogue Report_" & DateTime.Now.ToString("HHmmssddMMyy")
        saveDialog.InitialDirectory = strApplicationFileFolder & "\Logs"

        If saveDialog.ShowDialog() = DialogResult.OK Then
            Try
                ' fileName is set only after the header write succeeds. A write failure or a
                ' cancelled dialog calls btnStopLogging_Click and leaves fileName unchanged.
                laserDataWriter.WriteTextToFile(saveDialog.FileName, dataBuilder.ToString(), False)
                dataBuilder.Clear()
                fileName = saveDialog.FileName
            Catch ex As Exception
                ' A file held open by another process gets an extra hint to close it.
                If ex.Message.Contains("The process cannot access the file") Then
                    MessageBox.Show(ex.Message & " Please close the file and try again")
                Else
                    MessageBox.Show(ex.Message)
                End If
                btnStopLogging_Click(sender, e)
            End Try
        Else
            btnStopLogging_Click(sender, e)
        End If

        ' The timer starts in every case. If logging was stopped above, the first tick only shows
        ' the channel 1 reading and does not continue the cycle.
        tmrAnalogueDiags.Start()
    End Sub

    ''' <summary>
    ''' Only clears the flag and swaps which button is enabled. The next tick still shows its
    ''' reading, but with autoLogging False it neither requests another channel nor restarts the
    ''' timer. Any partial row left in dataBuilder is cleared when logging next starts.
    ''' </summary>
    Private Sub btnStopLogging_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStopLogging.Click
        autoLogging = False
        btnAutoLog.Enabled = True
        btnStopLogging.Enabled = False
    End Sub

#End Region

End Class
