' Builds and prunes the advanced-diagnostics tree view according to the connected laser's style,
' build configuration and fitted-hardware bit masks, sets the form's window chrome for the current
' display mode, and refreshes the diagnostic panels on a timer. The Display routines read shared
' state from frmStart.LaserServerConnection.LaserData and clsLaserSpec, and they add or remove
' nodes by string key, so keys such as "tv1LaserMod", "tv1SafetyCard" and "tv1Shutters" and their
' children are the contract with the rest of the form. SetUpDisplayBasedOnRunMode records the
' position that the Move handler later enforces. The tick handler writes the selected modulator
' into the server data and then calls every update routine in a fixed order, and the
' modulator-status routine reads per-modulator arrays indexed by that same intSelectedModulator.
Imports FiberView.CardFirmwareVersions
Imports FiberView.modLaserDefs
Partial Public Class frmAdvancedDiagnostics
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the laser-module branch from scratch, then removes modulators whose logged-on bit
    ''' is clear, and finally selects a leaf of the first remaining modulator or drops the branch if
    ''' none remain.
    ''' </summary>
    Private Sub DisplayLaserModuleControls()

        'First set all modulator nodes invisible
        If trvAdvancedDiagnostics.Nodes.ContainsKey("tv1LaserMod") Then
            ' Any existing branch is removed here, so the ContainsKey test further down finds it
            ' absent and the branch is rebuilt on every call from the current laser style.
            removeTreeNode(trvAdvancedDiagnostics.Nodes("tv1LaserMod"))
        End If
        'In order to add nodes, you have to switch to the TreeNode level
        'TreeNode props include Nodes() array which contains single treenodes
        'TreeNodeCollection splits it all up into objects - one of which is the Node.textbox.
        If frmStart.LaserServerConnection.LaserData.ExternalModulatorFitted = False Then
            If trvAdvancedDiagnostics.Nodes.ContainsKey("tv1LaserMod") Then
                removeTreeNode(trvAdvancedDiagnostics.Nodes("tv1LaserMod"))
            End If
            ' With no external modulator fitted, nothing else in this method runs, so the
            ' modulator selection and the enabled-state check are skipped.
            Exit Sub
        End If

        'If the modulator node doesn't exist, add it
        If trvAdvancedDiagnostics.Nodes.ContainsKey("tv1LaserMod") = False Then

            ' BeginUpdate/EndUpdate suspend repainting while the top-level node is inserted.
            trvAdvancedDiagnostics.BeginUpdate()
            trvAdvancedDiagnostics.Nodes.Add("tv1LaserMod", My.Resources.FiberViewResource.rs_Laser_Module)
            trvAdvancedDiagnostics.EndUpdate()
            'Add the six modulators nodes to the laser modules node
            Dim intModulatorNumber As Integer = 1
            Do While intModulatorNumber <= 6
                Dim trvModNode As New TreeNode
                trvAdvancedDiagnostics.BeginUpdate()
                ' Child keys are "tv1LaserMod1" to "tv1LaserMod6"; the pruning loop below finds
                ' them by rebuilding the same key from the counter.
                trvAdvancedDiagnostics.Nodes("tv1LaserMod").Nodes.Add("tv1LaserMod" & intModulatorNumber.ToString, My.Resources.FiberViewResource.rs_Laser_Module & " " & intModulatorNumber.ToString)
                'Only add the nodes if it is a model 3 or HF
                If clsLaserSpec.byLaserStyle = 128 Then
                    ' Style 128 gets Analogue, Digital and Enable leaves; the leaf keys repeat
                    ' under every modulator but stay distinct because each lives in its own
                    ' parent's collection.
                    trvAdvancedDiagnostics.Nodes("tv1LaserMod").Nodes("tv1LaserMod" & intModulatorNumber.ToString).Nodes.Add("tv1LaserModAnalogue", My.Resources.FiberViewResource.rs_Analogue)
                    trvAdvancedDiagnostics.Nodes("tv1LaserMod").Nodes("tv1LaserMod" & intModulatorNumber.ToString).Nodes.Add("tv1LaserModDigital", My.Resources.FiberViewResource.rs_Digital)
                    trvAdvancedDiagnostics.Nodes("tv1LaserMod").Nodes("tv1LaserMod" & intModulatorNumber.ToString).Nodes.Add("tv1LaserModEnable", My.Resources.FiberViewResource.rs_Enable)
                ElseIf clsLaserSpec.byLaserStyle = modLaserDefs.LaserStyle.HPFL Then
                    ' For HPFL the leaf shown as Configuration uses the key "tv1LaserModEnable",
                    ' so code that looks up that key treats it as the Enable node; any other style
                    ' leaves the modulator nodes without children.
                    trvAdvancedDiagnostics.Nodes("tv1LaserMod").Nodes("tv1LaserMod" & intModulatorNumber.ToString).Nodes.Add("tv1LaserModEnable", My.Resources.FiberViewResource.rs_Configuration)
                    trvAdvancedDiagnostics.Nodes("tv1LaserMod").Nodes("tv1LaserMod" & intModulatorNumber.ToString).Nodes.Add("tv1LaserModAnalogue", My.Resources.FiberViewResource.rs_Analogue)
                    trvAdvancedDiagnostics.Nodes("tv1LaserMod").Nodes("tv1LaserMod" & intModulatorNumber.ToString).Nodes.Add("tv1LaserModDigital", My.Resources.FiberViewResource.rs_Digital)
                    trvAdvancedDiagnostics.Nodes("tv1LaserMod").Nodes("tv1LaserMod" & intModulatorNumber.ToString).Nodes.Add("tv1LaserModLimits", My.Resources.FiberViewResource.rs_Limits)
                End If
                ' ExpandAll runs once per modulator, inside that iteration's Begin/EndUpdate pair.
                trvAdvancedDiagnostics.ExpandAll()
                trvAdvancedDiagnostics.EndUpdate()
                intModulatorNumber += 1
            Loop
        End If
        Dim intModCounter As Integer = 1
        'remove the modulators that are not logged on
        Do While intModCounter <= 6
            ' Bit n of HPFLNumberOfModulators marks modulator n as logged on, and bit 0 is never
            ' tested; for example a value of 6 (binary 110) keeps modulators 1 and 2 and removes
            ' nodes 3 to 6.
            If (frmStart.LaserServerConnection.LaserData.HPFLNumberOfModulators And (1 << intModCounter)) = 0 Then
                removeTreeNode(trvAdvancedDiagnostics.Nodes("tv1LaserMod").Nodes("tv1LaserMod" & Convert.ToString(intModCounter)))
            End If
            intModCounter += 1
        Loop
        If frmStart.LaserServerConnection.LaserData.HPFLNumberOfModulators <> 0 Then
            ' Any logged-on bit resets the modulator demand to 1, matching the selection of the
            ' first remaining modulator made below.
            frmStart.LaserServerConnection.LaserData.ModulatorSelected.varDemand = 1
        End If

        ' Nodes(0).Nodes(0) is the first leaf of the first surviving modulator: Configuration for
        ' HPFL, Analogue for style 128. Selecting it comes before CheckLaserModuleEnabledState.
        If trvAdvancedDiagnostics.Nodes("tv1LaserMod").Nodes.Count > 0 Then
            'select the laser limits node for the first modulator
            trvAdvancedDiagnostics.SelectedNode = trvAdvancedDiagnostics.Nodes("tv1LaserMod").Nodes(0).Nodes(0)
            CheckLaserModuleEnabledState()
        ElseIf trvAdvancedDiagnostics.Nodes("tv1LaserMod").Nodes.Count = 0 Then
            ' If every modulator was pruned, the empty parent is removed as well.
            removeTreeNode(trvAdvancedDiagnostics.Nodes("tv1LaserMod"))
        End If
    End Sub

    ''' <summary>
    ''' Safety-card nodes are only removed here, never added, so the branch and its card and status
    ''' children must already exist in the tree before this runs.
    ''' </summary>
    Private Sub DisplaySafetyCardControls()
        'Don't display nodes if there are no shutters fitted OR the laser style is not model 3
        'First, clear shutters and safety card nodes..
        If shutterControl.booShutterFitted = True And (clsLaserSpec.byLaserStyle = 1 Or clsLaserSpec.byLaserStyle = 3) _
            Or clsLaserSpec.byLaserStyle = 2 _
            Or clsLaserSpec.byLaserStyle = 0 _
            Or clsLaserSpec.byLaserStyle = 130 _
            Or (clsLaserSpec.byLaserStyle = modLaserDefs.LaserStyle.HPFL And (clsLaserSpec.intBuildConfiguration = 0 Or clsLaserSpec.intBuildConfiguration = 3)) _
            Or frmStart.LaserServerConnection.LaserData.isFd88 _
            Or frmStart.LaserServerConnection.LaserData.byteShuttersEnabled = 0 Then
            'Then remove safety card nodes
            If trvAdvancedDiagnostics.Nodes.ContainsKey("tv1SafetyCard") Then
                removeTreeNode(trvAdvancedDiagnostics.Nodes("tv1SafetyCard"))
            End If
            Exit Sub

            'if no shutters are fitted, but the laser style = 3, remove the redundant safety card node(s)
        ElseIf shutterControl.booShutterFitted = False And (clsLaserSpec.byLaserStyle = 1 Or clsLaserSpec.byLaserStyle = 3) Then
            ' This branch is reached only with no shutters fitted, style 1 or 3 and a non-zero
            ' byteShuttersEnabled, because a zero value is caught by the first test.
            Dim byteShuttersEnabled As Byte = frmStart.LaserServerConnection.LaserData.byteShuttersEnabled
            ' Bits 1 to 6 of byteShuttersEnabled (masks 2, 4, 8, 16, 32, 64) mark safety cards 1
            ' to 6 as enabled; for example 10 (binary 1010) keeps cards 1 and 3 and removes 2, 4,
            ' 5 and 6.
            If (byteShuttersEnabled And 2) = 0 Then 'reflects safety card one not enabled state
                If trvAdvancedDiagnostics.Nodes("tv1SafetyCard").Nodes.ContainsKey("tv1SafetyCard1") Then
                    removeTreeNode(trvAdvancedDiagnostics.Nodes("tv1SafetyCard").Nodes("tv1SafetyCard1"))
                    ' Selection moves to the laser limits node whenever a card node is removed, so
                    ' the tree keeps a valid selection; that node must exist under "tv1Laser".
                    trvAdvancedDiagnostics.SelectedNode = trvAdvancedDiagnostics.Nodes("tv1Laser").Nodes("tv1LaserLimits")
                End If
            End If
            If (byteShuttersEnabled And 4) = 0 Then 'reflects safety card two not enabled state
                If trvAdvancedDiagnostics.Nodes("tv1SafetyCard").Nodes.ContainsKey("tv1SafetyCard2") Then
                    removeTreeNode(trvAdvancedDiagnostics.Nodes("tv1SafetyCard").Nodes("tv1SafetyCard2"))
                    trvAdvancedDiagnostics.SelectedNode = trvAdvancedDiagnostics.Nodes("tv1Laser").Nodes("tv1LaserLimits")
                End If
            End If
            If (byteShuttersEnabled And 8) = 0 Then 'reflects safety card three not enabled state
                If trvAdvancedDiagnostics.Nodes("tv1SafetyCard").Nodes.ContainsKey("tv1SafetyCard3") Then
                    removeTreeNode(trvAdvancedDiagnostics.Nodes("tv1SafetyCard").Nodes("tv1SafetyCard3"))
                    trvAdvancedDiagnostics.SelectedNode = trvAdvancedDiagnostics.Nodes("tv1Laser").Nodes("tv1LaserLimits")
                End If
            End If
            If (byteShuttersEnabled And 16) = 0 Then 'reflects safety card four not enabled state
                If trvAdvancedDiagnostics.Nodes("tv1SafetyCard").Nodes.ContainsKey("tv1SafetyCard4") Then
                    removeTreeNode(trvAdvancedDiagnostics.Nodes("tv1SafetyCard").Nodes("tv1SafetyCard4"))
                    trvAdvancedDiagnostics.SelectedNode = trvAdvancedDiagnostics.Nodes("tv1Laser").Nodes("tv1LaserLimits")
                End If
            End If
            If (byteShuttersEnabled And 32) = 0 Then 'reflects safety card five not enabled state
                If trvAdvancedDiagnostics.Nodes("tv1SafetyCard").Nodes.ContainsKey("tv1SafetyCard5") Then
                    removeTreeNode(trvAdvancedDiagnostics.Nodes("tv1SafetyCard").Nodes("tv1SafetyCard5"))
                    trvAdvancedDiagnostics.SelectedNode = trvAdvancedDiagnostics.Nodes("tv1Laser").Nodes("tv1LaserLimits")
                End If
            End If
            If (byteShuttersEnabled And 64) = 0 Then 'reflects safety card six not enabled state
                If trvAdvancedDiagnostics.Nodes("tv1SafetyCard").Nodes.ContainsKey("tv1SafetyCard6") Then
                    removeTreeNode(trvAdvancedDiagnostics.Nodes("tv1SafetyCard").Nodes("tv1SafetyCard6"))
                    trvAdvancedDiagnostics.SelectedNode = trvAdvancedDiagnostics.Nodes("tv1Laser").Nodes("tv1LaserLimits")
                End If
            End If
            ' Exiting here keeps the style-1/3 path away from the HPFL pruning below.
            Exit Sub
        End If
        'In order to REMOVE nodes, you have to switch to the TreeNode level
        'TreeNode props include Nodes() array which contains single treenodes
        'TreeNodeCollection splits it all up into objects - one of which is the Node.List.

        If clsLaserSpec.byLaserStyle = modLaserDefs.LaserStyle.HPFL Then
            Dim byteShuttersEnabled As Byte = frmStart.LaserServerConnection.LaserData.byteShuttersEnabled
            Dim i As Integer
            ' HPFL handles cards 1 to 4 only, using the same bit-per-card layout as above (mask 2
            ' for card 1 up to mask 16 for card 4).
            For i = 1 To 4
                Dim strSafetyCardNodeName As String = "tv1SafetyCard" & i.ToString
                Dim strSafetyCardNodeText As String = My.Resources.FiberViewResource.rs_SafetyCard & " " & i.ToString
                ' An enabled card keeps its node but loses status leaves "tv1SafetyCardStatus1" to
                ' "tv1SafetyCardStatus3".
                If (byteShuttersEnabled And (1 << i)) <> 0 Then
                    Dim j As Integer
                    For j = 1 To 3
                        Dim strSafetyCardStatusNodeName As String = "tv1SafetyCardStatus" & j.ToString
                        removeTreeNode(trvAdvancedDiagnostics.Nodes("tv1SafetyCard").Nodes(strSafetyCardNodeName).Nodes(strSafetyCardStatusNodeName))
                    Next j
                    ' A mask of exactly 2 means card 1 is the only one enabled, and in that case
                    ' card 1's node is removed too. With 2, cards 2 to 4 fall to the Else branch,
                    ' so no card node is left.
                    If byteShuttersEnabled = 2 Then
                        removeTreeNode(trvAdvancedDiagnostics.Nodes("tv1SafetyCard").Nodes(strSafetyCardNodeName))
                    End If
                Else
                    ' A card whose enable bit is clear has its whole node removed.
                    If Not (i > 4) Then
                        removeTreeNode(trvAdvancedDiagnostics.Nodes("tv1SafetyCard").Nodes(strSafetyCardNodeName))
                    End If
                End If
            Next i
        End If

    End Sub

    ''' <summary>
    ''' Shows the Shutters branch with status and diagnostics leaves only when shutters are fitted,
    ''' and keeps the fitted flag in the form field booShuttersFitted.
    ''' </summary>
    Private Sub DisplayShutterControls()

        booShuttersFitted = shutterControl.booShutterFitted

        'First set the shutter node invisible
        If booShuttersFitted = False Then
            If trvAdvancedDiagnostics.Nodes.ContainsKey("tv1Shutters") Then
                removeTreeNode(trvAdvancedDiagnostics.Nodes("tv1Shutters"))
            End If
            Exit Sub
        End If

        ' The ContainsKey guard makes repeat calls harmless, so the branch is built only once
        ' while shutters stay fitted.
        If trvAdvancedDiagnostics.Nodes.ContainsKey("tv1Shutters") = False Then
            trvAdvancedDiagnostics.Nodes.Add("tv1Shutters", _
                            My.Resources.FiberViewResource.rs_Shutters)
            trvAdvancedDiagnostics.Nodes("tv1Shutters").Nodes.Add("tv1ShutterStatus", _
            My.Resources.FiberViewResource.rs_Shutter_Status)
            trvAdvancedDiagnostics.Nodes("tv1Shutters").Nodes.Add("tv1ShutterDiagnostics", _
                        My.Resources.FiberViewResource.rs_Shutter_Diagnostics)
            trvAdvancedDiagnostics.ExpandAll()
        End If
    End Sub

    ''' <summary>
    ''' Adds a top-level "tv1SerialToCan" node. There is no ContainsKey check, and
    ''' TreeNodeCollection accepts duplicate keys, so each call adds one more node.
    ''' </summary>
    Private Sub DisplaySerialToCan()

        'just for the FHF didoes
        'The nodes for this are "tv1SerialToCan"

        trvAdvancedDiagnostics.Nodes.Add("tv1SerialToCan", My.Resources.FiberViewResource.rs_SerialToCan)

    End Sub

    ''' <summary>
    ''' Advanced mode gives a borderless, centred window with no taskbar entry or window buttons.
    ''' Basic mode gives a normal fixed-size window whose title ends with the serial number label
    ''' and clsLaserSpec.strSerialNumber.
    ''' </summary>
    Private Sub SetUpDisplayBasedOnRunMode()
        Select Case eProgramDisplayMode
            Case Is = eProgramDisplayModes.Advanced
                Me.ShowInTaskbar = False
                Me.ShowIcon = True
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                Me.ControlBox = False
                Me.MaximizeBox = False
                Me.MinimizeBox = False
                Me.StartPosition = FormStartPosition.CenterScreen
                Me.Text = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_frmAdvancedDiagnostics_T_Advanced_Diagnostics
                ' The Top and Left recorded here are what the Move handler restores, so in
                ' Advanced mode the form is pinned at the position it had when this ran.
                intLockedTopPosition = Me.Top
                intLockedLeftPosition = Me.Left

            Case Is = eProgramDisplayModes.Basic
                Me.ShowInTaskbar = True
                Me.ShowIcon = True
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
                Me.ControlBox = True
                Me.MaximizeBox = False
                Me.MinimizeBox = True
                Me.StartPosition = FormStartPosition.Manual
                Me.Text = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_frmAdvancedDiagnostics_T_FiberView___Advanced_Diagnostics & " - " & My.Resources.FiberViewResource.rs_frmScratch_labLaserSerialNumber_T & " " & clsLaserSpec.strSerialNumber
        End Select
    End Sub

    ''' <summary>
    ''' The first call seeds the two 13-entry lists from the controls' current values. Later calls
    ''' copy the saved values back into the controls, so the ranges survive while the lists are
    ''' kept.
    ''' </summary>
    Private Sub SetMonitoredGraphRanges()

        ' A non-empty list must hold at least 13 entries, indexes 0 to 12 for channels 1 to 13.
        ' Setting NumericUpDown.Value outside its Minimum/Maximum throws
        ' ArgumentOutOfRangeException.
        If GraphMonitorRangesMax.Count > 0 Then
            nudMonitorChannel1Max.Value = GraphMonitorRangesMax(0)
            nudMonitorChannel2Max.Value = GraphMonitorRangesMax(1)
            nudMonitorChannel3Max.Value = GraphMonitorRangesMax(2)
            nudMonitorChannel4Max.Value = GraphMonitorRangesMax(3)
            nudMonitorChannel5Max.Value = GraphMonitorRangesMax(4)
            nudMonitorChannel6Max.Value = GraphMonitorRangesMax(5)
            nudMonitorChannel7Max.Value = GraphMonitorRangesMax(6)
            nudMonitorChannel8Max.Value = GraphMonitorRangesMax(7)
            nudMonitorChannel9Max.Value = GraphMonitorRangesMax(8)
            nudMonitorChannel10Max.Value = GraphMonitorRangesMax(9)
            nudMonitorChannel11Max.Value = GraphMonitorRangesMax(10)
            nudMonitorChannel12Max.Value = GraphMonitorRangesMax(11)
            nudMonitorChannel13Max.Value = GraphMonitorRangesMax(12)
        Else
            ' Convert.ToInt32 on a Decimal rounds to the nearest even integer, so a control value
            ' of 2.5 is stored as 2 and 3.5 as 4.
            GraphMonitorRangesMax.Add(System.Convert.ToInt32(nudMonitorChannel1Max.Value))
            GraphMonitorRangesMax.Add(System.Convert.ToInt32(nudMonitorChannel2Max.Value))
            GraphMonitorRangesMax.Add(System.Convert.ToInt32(nudMonitorChannel3Max.Value))
            GraphMonitorRangesMax.Add(System.Convert.ToInt32(nudMonitorChannel4Max.Value))
            GraphMonitorRangesMax.Add(System.Convert.ToInt32(nudMonitorChannel5Max.Value))
            GraphMonitorRangesMax.Add(System.Convert.ToInt32(nudMonitorChannel6Max.Value))
            GraphMonitorRangesMax.Add(System.Convert.ToInt32(nudMonitorChannel7Max.Value))
            GraphMonitorRangesMax.Add(System.Convert.ToInt32(nudMonitorChannel8Max.Value))
            GraphMonitorRangesMax.Add(System.Convert.ToInt32(nudMonitorChannel9Max.Value))
            GraphMonitorRangesMax.Add(System.Convert.ToInt32(nudMonitorChannel10Max.Value))
            GraphMonitorRangesMax.Add(System.Convert.ToInt32(nudMonitorChannel11Max.Value))
            GraphMonitorRangesMax.Add(System.Convert.ToInt32(nudMonitorChannel12Max.Value))
            GraphMonitorRangesMax.Add(System.Convert.ToInt32(nudMonitorChannel13Max.Value))
        End If

        ' The minimum list follows the same seed-or-restore rule as the maximum list, and the two
        ' lists are checked separately.
        If GraphMonitorRangesMin.Count > 0 Then
            nudMonitorChannel1Min.Value = GraphMonitorRangesMin(0)
            nudMonitorChannel2Min.Value = GraphMonitorRangesMin(1)
            nudMonitorChannel3Min.Value = GraphMonitorRangesMin(2)
            nudMonitorChannel4Min.Value = GraphMonitorRangesMin(3)
            nudMonitorChannel5Min.Value = GraphMonitorRangesMin(4)
            nudMonitorChannel6Min.Value = GraphMonitorRangesMin(5)
            nudMonitorChannel7Min.Value = GraphMonitorRangesMin(6)
            nudMonitorChannel8Min.Value = GraphMonitorRangesMin(7)
            nudMonitorChannel9Min.Value = GraphMonitorRangesMin(8)
            nudMonitorChannel10Min.Value = GraphMonitorRangesMin(9)
            nudMonitorChannel11Min.Value = GraphMonitorRangesMin(10)
            nudMonitorChannel12Min.Value = GraphMonitorRangesMin(11)
            nudMonitorChannel13Min.Value = GraphMonitorRangesMin(12)
        Else
            GraphMonitorRangesMin.Add(System.Convert.ToInt32(nudMonitorChannel1Min.Value))
            GraphMonitorRangesMin.Add(System.Convert.ToInt32(nudMonitorChannel2Min.Value))
            GraphMonitorRangesMin.Add(System.Convert.ToInt32(nudMonitorChannel3Min.Value))
            GraphMonitorRangesMin.Add(System.Convert.ToInt32(nudMonitorChannel4Min.Value))
            GraphMonitorRangesMin.Add(System.Convert.ToInt32(nudMonitorChannel5Min.Value))
            GraphMonitorRangesMin.Add(System.Convert.ToInt32(nudMonitorChannel6Min.Value))
            GraphMonitorRangesMin.Add(System.Convert.ToInt32(nudMonitorChannel7Min.Value))
            GraphMonitorRangesMin.Add(System.Convert.ToInt32(nudMonitorChannel8Min.Value))
            GraphMonitorRangesMin.Add(System.Convert.ToInt32(nudMonitorChannel9Min.Value))
            GraphMonitorRangesMin.Add(System.Convert.ToInt32(nudMonitorChannel10Min.Value))
            GraphMonitorRangesMin.Add(System.Convert.ToInt32(nudMonitorChannel11Min.Value))
            GraphMonitorRangesMin.Add(System.Convert.ToInt32(nudMonitorChannel12Min.Value))
            GraphMonitorRangesMin.Add(System.Convert.ToInt32(nudMonitorChannel13Min.Value))
        End If
    End Sub

    ''' <summary>
    ''' In Advanced mode each move snaps the form back to the stored position, so the borderless
    ''' window cannot be dragged. In Basic mode the form moves freely.
    ''' </summary>
    Private Sub frmAdvancedDiagnostics_Move(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Move
        If eProgramDisplayMode = eProgramDisplayModes.Advanced Then
            'move middle
            Me.Enabled = False
            Me.Left = intLockedLeftPosition
            Me.Top = intLockedTopPosition
            Me.Enabled = True
        End If
    End Sub


    ''' <summary>
    ''' The selected modulator is written to the server's demand on every tick, before any panel
    ''' reads per-modulator data.
    ''' </summary>
    Private Sub tmrUpdateDisplay_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrUpdateDisplay.Tick
        ' Because this write repeats on every tick, the demand set to 1 in
        ' DisplayLaserModuleControls is replaced by intSelectedModulator on the next tick.
        frmStart.LaserServerConnection.LaserData.ModulatorSelected.varDemand = intSelectedModulator
        updateModulatorStatusDisplay()
        updateModulatorDiagnosticsDisplay()
        updateLaserModuleAnalogueDisplay()
        updateLaserModuleDigitalDisplay()
        updateShutterDisplay()
        UpdateCoolingDisplay()
        updateAlarmLimitsDisplay()
        UpdateLaserLimitsDisplay()
        updateBurnBackDisplay()
        updateReflectionProtectionDisplay()
        updateCalibrationDisplay()
        updateTimerDataDisplay()
        updateMonitorDisplay()
    End Sub

    ''' <summary>
    ''' Fills the HPFL modulator panel and the modulator status labels for intSelectedModulator,
    ''' which must be a valid index into the LaserData modulator arrays and into clsModulatorStatus.
    ''' </summary>
    Private Sub updateModulatorStatusDisplay()


        ' The raw readings are copied only while the HPFL panel is visible; the status labels
        ' below are refreshed on every call.
        If panHPFLModulatorStatus.Visible Then
            labModRunTime.Text = frmStart.LaserServerConnection.LaserData.ModulatorDiodeRunTime(intSelectedModulator).ToString
            labModFaultCode.Text = frmStart.LaserServerConnection.LaserData.ModulatorFaultCode(intSelectedModulator).ToString
            labModPwMonA.Text = frmStart.LaserServerConnection.LaserData.ModulatorPowerMonitorA(intSelectedModulator).ToString
            labModPwMonB.Text = frmStart.LaserServerConnection.LaserData.ModulatorPowerMonitorB(intSelectedModulator).ToString
            labModCMSTemp.Text = frmStart.LaserServerConnection.LaserData.ModulatorCMSTemperature(intSelectedModulator).ToString
            labModLasTrayTemp.Text = frmStart.LaserServerConnection.LaserData.ModulatorLaserTrayTemperature(intSelectedModulator).ToString
            labModSpareTrayTemp.Text = frmStart.LaserServerConnection.LaserData.ModulatorSpareTemperature(intSelectedModulator).ToString
            labModCurrentDemTemp.Text = frmStart.LaserServerConnection.LaserData.ModulatorCurrentDemand(intSelectedModulator).ToString
            labModSupplyMon1Temp.Text = frmStart.LaserServerConnection.LaserData.ModulatorSupplyMonitor1(intSelectedModulator).ToString
            labModSupplyMon2Temp.Text = frmStart.LaserServerConnection.LaserData.ModulatorSupplyMonitor2(intSelectedModulator).ToString
            labModAddressSw.Text = frmStart.LaserServerConnection.LaserData.ModulatorAddressSwitch(intSelectedModulator).ToString
            ' Bit 6 (mask 64) of ModulatorAlarms3 picks the layout. With it set, for example a
            ' value of 72, since 72 And 64 = 64, the tray-temperature and FCMS rows show power
            ' monitor C and reference voltage, and the combined-current, MPC temperature,
            ' humidity, dew point and links rows appear. With it clear, for example 8, the
            ' diode-tray layout is used.
            If (frmStart.LaserServerConnection.LaserData.ModulatorAlarms3(intSelectedModulator) And 64) = 64 Then

                'Show power monitor VC on screen
                '========================================================
                diodeTrayTemp.Text = My.Resources.FiberViewResource.rs_Power_Monitor_C
                FCMSVoltLbl.Text = My.Resources.FiberViewResource.rs_Reference_Voltage
                ' combModCurrentLbl's visibility stands for the whole group of ten controls, so
                ' their visibility changes only on a layout switch and not on every tick.
                If Not combModCurrentLbl.Visible Then
                    combModCurrentLbl.Visible = True
                    labCombModCurrent.Visible = True
                    MPCTempLbl.Visible = True
                    labMPCTemp.Visible = True
                    HumidityLbl.Visible = True
                    labHumidity.Visible = True
                    DewPointLbl.Visible = True
                    LabDewPoint.Visible = True
                    LinksLbl.Visible = True
                    labLinks.Visible = True
                End If


                ' These reuse the diode-tray and FCMS value labels, whose captions were swapped
                ' just above.
                labModDiodeTrayTemp.Text = frmStart.LaserServerConnection.LaserData.ModulatorPowerMonitorC(intSelectedModulator).ToString
                labModFCMSVolt.Text = frmStart.LaserServerConnection.LaserData.ModulatorMPCRefVoltage(intSelectedModulator).ToString
                labCombModCurrent.Text = frmStart.LaserServerConnection.LaserData.ModulatorCombinedCurrent(intSelectedModulator).ToString
                labMPCTemp.Text = frmStart.LaserServerConnection.LaserData.ModulatorMPCTemperature(intSelectedModulator).ToString
                labHumidity.Text = frmStart.LaserServerConnection.LaserData.ModulatorHumidity(intSelectedModulator).ToString
                LabDewPoint.Text = frmStart.LaserServerConnection.LaserData.ModulatorDewPoint(intSelectedModulator).ToString
                labLinks.Text = frmStart.LaserServerConnection.LaserData.ModulatorMPCLinks(intSelectedModulator).ToString


            Else

                'Show diode tray temp on screen
                '========================================================
                diodeTrayTemp.Text = My.Resources.FiberViewResource.rs_Diode_Tray_Temperature
                ' The FCMS caption and values are rewritten on every tick in this layout.
                FCMSVoltLbl.Text = My.Resources.FiberViewResource.rs_FCMS_Voltage
                labModDiodeTrayTemp.Text = frmStart.LaserServerConnection.LaserData.ModulatorDiodeTrayTemperature(intSelectedModulator).ToString
                labModFCMSVolt.Text = frmStart.LaserServerConnection.LaserData.ModulatorFCMSVoltage(intSelectedModulator).ToString
                ' Hides the ten MPC-only controls when switching back, using the same visibility
                ' test as the show branch.
                If combModCurrentLbl.Visible Then
                    combModCurrentLbl.Visible = False
                    labCombModCurrent.Visible = False
                    MPCTempLbl.Visible = False
                    labMPCTemp.Visible = False
                    HumidityLbl.Visible = False
                    labHumidity.Visible = False
                    DewPointLbl.Visible = False
                    LabDewPoint.Visible = False
                    LinksLbl.Visible = False
                    labLinks.Visible = False
                End If

            End If
        End If

        'modulator status values
        If clsModulatorStatus(intSelectedModulator).booModulatorEnabledState Then
            ' Each status flag maps to one of two resource strings: Enabled or Disabled for the
            ' enabled state, and Tripped or OK for the trip flags below.
            labModulatorEnabledStateVal.Text = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_labModulatorEnabledStateVal_T_Enabled
        Else : labModulatorEnabledStateVal.Text = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_labModulatorEnabledStateVal_T_Disabled
        End If

        If clsModulatorStatus(intSelectedModulator).booModulatorMeanPowerTrip Then
            labModulatorMeanPowerTripVal.Text = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_labModulatorMeanPowerTripVal_T_Tripped
        Else : labModulatorMeanPowerTripVal.Text = My.Resources.FiberViewResource.rs_OK
        End If

        If clsModulatorStatus(intSelectedModulator).booModulatorEarthTrip Then
            labModulatorEarthTripVal.Text = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_labModulatorEarthTripVal_T_Tripped
        Else : labModulatorEarthTripVal.Text = My.Resources.FiberViewResource.rs_OK
        End If

        If clsModulatorStatus(intSelectedModulator).booModulatorOverTemperature Then
            labModulatorOverTemperatureVal.Text = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_labModulatorOverTemperatureVal_T_Tripped
        Else : labModulatorOverTemperatureVal.Text = My.Resources.FiberViewResource.rs_OK
        End If

        ' An address of -1 leaves the label blank; any other value is shown as a number.
        If clsModulatorStatus(intSelectedModulator).intModulatorAddress <> -1 Then
            labModulatorAddressVal.Text = CStr(clsModulatorStatus(intSelectedModulator).intModulatorAddress)
        Else
            labModulatorAddressVal.Text = ""
        End If


    End Sub


End Class
