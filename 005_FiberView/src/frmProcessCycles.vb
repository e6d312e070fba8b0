Option Explicit On

Imports FLCONST2.LaserConstants
Imports FiberView.My.Resources.FiberViewResource
Imports FiberViewClassLib
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.IO
Imports Framework.Controls
''' <summary>
''' Form that shows the laser's active process cycle as a step list and lets the user run, step or
''' stop it, pick another cycle number, and load or save the cycle to a local .fpc file. Three
''' timers drive it: tmrDelayUpdate does one-time setup, tmrUpdateDisplay polls the shared state
''' flags, and tmrLoadActiveProcessCycle reads a cycle from the device over several ticks.
''' </summary>
Public Class frmProcessCycles

#Region " Locals "

    ''' <summary>
    ''' Screen position recorded at load in Advanced display mode; the Move handler snaps the form
    ''' back to it so the window cannot be dragged.
    ''' </summary>
    Private intLockedTopPosition As Integer
    Private intLockedLeftPosition As Integer

#End Region
#Region " Supporting Enumerations "

    Private Enum ProcessCycleControlStates
        StartProcessCycle
        StepProcessCycle
        StopProcessCycle
    End Enum

    ''' <summary>
    ''' Steps of the tmrLoadActiveProcessCycle state machine: send the read request, poll until
    ''' fresh data arrives, then fill the display.
    ''' </summary>
    Private Enum ProcessCycleLoadStates
        InitialState
        WaitState
        LastState
    End Enum

#End Region
#Region " Language Strings "

    ''' <summary>
    ''' Loads the resource strings into the captions and tooltips and shows a dash for the product
    ''' name and status until real values arrive.
    ''' </summary>
    Private Sub WriteLanguageStringsAuto()
        Me.Text = rs_frmProcessCycles_frmProcessCycles_T
        tsLocalToolStrip.Text = rs_frmProcessCycles_tsLocalToolStrip_T
        tslbtnOpenFromLocal.Text = rs_frmProcessCycles_tslbtnOpenFromLocal_T
        tslbtnOpenFromLocal.ToolTipText = rs_frmProcessCycles_tslbtnOpenFromLocal_TTT
        tslbtnSaveToLocal.Text = rs_frmProcessCycles_tslbtnSaveToLocal_T
        tslbtnSaveToLocal.ToolTipText = rs_frmProcessCycles_tslbtnSaveToLocal_TTT
        tslbtnRun.Text = rs_frmProcessCycles_tslbtnRun_T
        tslbtnRun.ToolTipText = rs_frmProcessCycles_tslbtnRun_TTT
        tslbtnStep.Text = rs_frmProcessCycles_tslbtnStep_T
        tslbtnStep.ToolTipText = rs_frmProcessCycles_tslbtnStep_TTT
        tslbtnStop.Text = rs_frmProcessCycles_tslbtnStop_T
        tslbtnStop.ToolTipText = rs_frmProcessCycles_tslbtnStop_TTT
        labProductNameVal.Text = rs_Dash
        labProductName.Text = rs_frmProcessCycles_labProductName_T
        labProcessCycleNumber.Text = rs_frmProcessCycles_labProcessCycleNumber_T
        labStatusVal.Text = rs_Dash
        labStatus.Text = rs_frmProcessCycles_labStatus_T
    End Sub

#End Region
#Region " Event Handlers "

    ''' <summary>
    ''' Sets the window style for the current display mode, then starts tmrDelayUpdate so the first
    ''' device sync runs after the form has finished loading rather than inside Load.
    ''' </summary>
    Private Sub frmProcessCycles_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        WriteLanguageStringsAuto()

        Select Case eProgramDisplayMode
            Case eProgramDisplayModes.Advanced
                Me.ShowInTaskbar = False
                Me.ShowIcon = True
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                Me.ControlBox = False
                Me.MaximizeBox = False
                Me.MinimizeBox = False
                Me.StartPosition = FormStartPosition.CenterScreen
                Me.Text = rs_frmProcessCycles_frmProcessCycles_T_Active_Process_Cycle
                ' Captured here so frmProcessCycles_Move has a fixed position to restore in
                ' Advanced mode.
                intLockedTopPosition = Me.Top
                intLockedLeftPosition = Me.Left
            Case eProgramDisplayModes.Basic
                Me.ShowInTaskbar = True
                Me.ShowIcon = True
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
                Me.ControlBox = True
                Me.MaximizeBox = False
                Me.MinimizeBox = True
                Me.StartPosition = FormStartPosition.Manual
                Me.Text = rs_frmProcessCycles_frmProcessCycles_T_FiberView___Active_Process_Cycle + " - " + rs_frmScratch_labLaserSerialNumber_T + " " + clsLaserSpec.strSerialNumber
        End Select

        ' Cleared so the first display tick does not start a second load on top of the one
        ' tmrDelayUpdate starts.
        booActiveProcessCycleHasChanged = False
        tmrDelayUpdate.Enabled = True

    End Sub

    Private Sub frmProcessCycles_Move(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Move

        ' Only Advanced mode pins the form; in Basic mode it can be moved freely.
        If eProgramDisplayMode = modAppDefs.eProgramDisplayModes.Advanced Then
            Me.Enabled = False
            Me.Left = intLockedLeftPosition
            Me.Top = intLockedTopPosition
            Me.Enabled = True
        End If

    End Sub

    Private Sub tslbtnRun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tslbtnRun.Click
        RunProcessCycle()
    End Sub

    Private Sub tslbtnStep_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tslbtnStep.Click
        StepProcessCycle()
    End Sub

    Private Sub tslbtnStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tslbtnStop.Click
        StopProcessCycle()
    End Sub

    Private Sub tslbtnOpenFromLocal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tslbtnOpenFromLocal.Click
        OpenFromLocalStorage()
    End Sub

    Private Sub tslbtnSaveToLocal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tslbtnSaveToLocal.Click
        SaveToLocalStorage()
    End Sub

    Private Sub mslFile_OpenFromLocal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        OpenFromLocalStorage()
    End Sub

    Private Sub mslFile_SaveToLocal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SaveToLocalStorage()
    End Sub

    Private Sub mslAction_Run_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        RunProcessCycle()
    End Sub

    Private Sub mslAction_Step_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        StepProcessCycle()
    End Sub

    Private Sub mslAction_Stop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        StopProcessCycle()
    End Sub

    ''' <summary>
    ''' Polling loop that turns the shared cycle flags into button states and status text, starts a
    ''' reload when the cycle changed or differs from the device, highlights the running step and
    ''' applies access-level rules to the cycle selector.
    ''' </summary>
    Private Sub tmrUpdateDisplay_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrUpdateDisplay.Tick

        ' Static, so it keeps the last highlighted step between ticks; the list is repainted only
        ' when the active step changes, not on every tick.
        Static intPreviousstep As Integer
        Dim intListViewIndex As Integer

        'Update the control buttons with the current process cycle state
        If (booProcessCycleActiveState = True And booProcessCycleWaitState = False) Then
            tslbtnRun.Enabled = False
            tslbtnStep.Enabled = False
            tslbtnStop.Enabled = True
            labStatusVal.Text = rs_frmProcessCycles_labStatusVal_T_Running
        End If

        If (booProcessCycleActiveState = True And booProcessCycleWaitState = True) Then
            tslbtnRun.Enabled = False
            tslbtnStep.Enabled = True
            tslbtnStop.Enabled = True
            labStatusVal.Text = rs_frmProcessCycles_labStatusVal_T_Waiting_for_step
        End If

        ' When idle, Run is allowed only if the laser is on and the active cycle has at least one
        ' step; with zero steps there is nothing to run.
        If booProcessCycleActiveState = False Then
            tslbtnStep.Enabled = False
            tslbtnStop.Enabled = False
            If booLaserOFF = True Then
                tslbtnRun.Enabled = False
                labStatusVal.Text = rs_frmProcessCycles_labStatusVal_T_Laser_is_off
            Else
                If clsProcessCycleData(CInt(clsActiveProcessCycle.objActual)).NumberOfSteps.objActual = 0 Then
                    tslbtnRun.Enabled = False
                    labStatusVal.Text = rs_frmProcessCycles_labStatusVal_T_No_steps_in_cycle
                Else
                    tslbtnRun.Enabled = True
                    labStatusVal.Text = rs_frmProcessCycles_labStatusVal_T_Stopped
                End If
            End If
        End If

        'Do an update to the displayed process cycle based on the changed flag
        If booActiveProcessCycleHasChanged = True Then
            tmrLoadActiveProcessCycle.Enabled = True
            booActiveProcessCycleHasChanged = False
            booForcedLoadOfActiveProcessCycleInProgress = True
        End If

        'Make sure displayed process cycle is what's set on the device
        If ((clsActiveProcessCycle.objActual <> nudProcessCycleNumber.Value) And _
            (booProcessCycleActiveState = False) And _
            (clsActiveProcessCycle.objActual <> 0) And _
            (tmrLoadActiveProcessCycle.Enabled = False)) Then
            tmrLoadActiveProcessCycle.Enabled = True
            booForcedLoadOfActiveProcessCycleInProgress = True
            ' Setting Value also raises nudProcessCycleNumber_ValueChanged, which sends the number
            ' back as the demand and keeps the load timer enabled.
            nudProcessCycleNumber.Value = CDec(clsActiveProcessCycle.objActual)
        End If

        'Manage color highlighting of current running step
        Try
            ' The highlight is skipped while a load is in progress, because the list may be
            ' cleared or only partly filled then.
            If tmrLoadActiveProcessCycle.Enabled = False Then
                If booProcessCycleActiveState = True Then
                    If intPreviousstep <> intProcessCycleActiveStepNumber Then
                        ' Clears every row's first cell back to the window colour before marking
                        ' the new step; UseItemStyleForSubItems must be False for a per-cell
                        ' BackColor to show.
                        For intListViewIndex = 0 To (lvProcessCycleData.Items.Count - 1)
                            lvProcessCycleData.Items(intListViewIndex).UseItemStyleForSubItems = False
                            If lvProcessCycleData.Items(intListViewIndex).SubItems.Count > 1 Then
                                lvProcessCycleData.Items(intListViewIndex).SubItems(0).BackColor = SystemColors.Window
                            End If
                        Next
                        ' Steps are 1-based and rows 0-based, so step 3 colours row index 2. Step
                        ' 0 means no step is active and leaves all rows plain.
                        If intProcessCycleActiveStepNumber > 0 Then
                            lvProcessCycleData.Items(intProcessCycleActiveStepNumber - 1).SubItems(0).BackColor = Color.Green
                        End If
                        intPreviousstep = intProcessCycleActiveStepNumber
                    End If
                Else
                    ' Once the cycle stops, the previous highlight is wiped a single time and the
                    ' tracker is reset to 0 so this does not repeat on every tick.
                    If intPreviousstep <> 0 Then
                        For intListViewIndex = 0 To (lvProcessCycleData.Items.Count - 1)
                            lvProcessCycleData.Items(intListViewIndex).UseItemStyleForSubItems = False
                            If lvProcessCycleData.Items(intListViewIndex).SubItems.Count > 1 Then
                                lvProcessCycleData.Items(intListViewIndex).SubItems(0).BackColor = SystemColors.Window
                            End If
                        Next
                        intPreviousstep = 0
                    End If
                End If
            End If
        Catch
        End Try

        'Ensure controls are correct for current access level and cycle running state
        Select Case shoCurrentAccessLevel
            ' Levels 0 and 1 can never change the cycle number. Levels 2 and 3 can, but only while
            ' no cycle is running and no load is in progress; any other level leaves the selector
            ' as it is.
            Case 0
                Me.nudProcessCycleNumber.Enabled = False
            Case 1
                Me.nudProcessCycleNumber.Enabled = False
            Case 2
                If booProcessCycleActiveState = True Then
                    Me.nudProcessCycleNumber.Enabled = False
                Else
                    If tmrLoadActiveProcessCycle.Enabled = False Then
                        Me.nudProcessCycleNumber.Enabled = True
                    End If
                End If
            Case 3
                If booProcessCycleActiveState = True Then
                    Me.nudProcessCycleNumber.Enabled = False
                Else
                    If tmrLoadActiveProcessCycle.Enabled = False Then
                        Me.nudProcessCycleNumber.Enabled = True
                    End If
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Reads the active cycle from the device across several ticks: InitialState sends the read
    ''' request, WaitState polls until the cycle's last-updated time moves forward, and LastState
    ''' fills the list and stops the timer.
    ''' </summary>
    Private Sub tmrLoadActiveProcessCycle_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrLoadActiveProcessCycle.Tick

        ' Static values carry the progress count, the state and the timestamp taken before the
        ' request from one tick to the next.
        Static shoPositionValue As Integer
        Static enmState As ProcessCycleLoadStates
        Static datPreviousUpdate As Date
        Dim datLastUpdated As Date
        Dim shoPositionMax As Integer = 30

        'Timeout error watchdog
        If enmState <> ProcessCycleLoadStates.LastState Then
            shoPositionValue += 1
            If shoPositionValue > shoPositionMax Then
                pbLoad.Position = pbLoad.PositionMax
                shoPositionValue = 0
                enmState = ProcessCycleLoadStates.InitialState
                tmrLoadActiveProcessCycle.Enabled = False
                pbLoad.Visible = False
                nudProcessCycleNumber.Enabled = True
                booForcedLoadOfActiveProcessCycleInProgress = False
                MessageBox.Show(rs_frmProcessCycles_Failed_to_read_process_cycle_data_before_timeout_, rs_frmProcessCycles_Failed_to_Read_Data, _
                                MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            Else
                pbLoad.Position = shoPositionValue
            End If
        End If

        'Do the process cycle read of the device
        Select Case enmState
            Case ProcessCycleLoadStates.InitialState
                '------------------------------------
                lvProcessCycleData.Clear()
                labProductNameVal.Text = ""
                ConfigureListViewDisplay()
                pbLoad.Visible = True
                pbLoad.PositionMax = shoPositionMax
                pbLoad.Text = rs_frmProcessCycles_pbLoad_T_Loading_Data
                nudProcessCycleNumber.Enabled = False
                ' Timestamp taken before the request; WaitState treats a later timestamp as proof
                ' that new data has arrived.
                datPreviousUpdate = frmStart.LaserServerConnection.LaserData.clsProcessCycleData(CByte(clsActiveProcessCycle.objActual)).datLastUpdated
                frmStart.ExecuteSingleCommunicationsTask("ReadProcessCycle," + clsActiveProcessCycle.objActual.ToString)
                enmState = ProcessCycleLoadStates.WaitState
                '-------------------------------------
            Case ProcessCycleLoadStates.WaitState
                '----------------------------------------------
                frmStart.ReadProcessCycleStatus(CByte(clsActiveProcessCycle.objActual))
                datLastUpdated = frmStart.LaserServerConnection.LaserData.clsProcessCycleData(CByte(clsActiveProcessCycle.objActual)).datLastUpdated
                ' Any positive difference counts as fresh data. Otherwise the read request is sent
                ' again and the next tick checks once more, until the watchdog gives up.
                If datLastUpdated.Subtract(datPreviousUpdate).TotalSeconds > 0 Then
                    pbLoad.Position = pbLoad.PositionMax
                    enmState = ProcessCycleLoadStates.LastState
                Else
                    frmStart.ExecuteSingleCommunicationsTask("ReadProcessCycle," + clsActiveProcessCycle.objActual.ToString)
                End If
                '----------------------------------------------
            Case ProcessCycleLoadStates.LastState
                '---------------------------------------------
                shoPositionValue = 0
                enmState = ProcessCycleLoadStates.InitialState
                DisplayActiveProcessCycleData()
                labProductNameVal.Text = CStr(clsProcessCycleData(CInt(clsActiveProcessCycle.objActual)).clsSaveName.objActual)
                tmrLoadActiveProcessCycle.Enabled = False
                pbLoad.Visible = False
                nudProcessCycleNumber.Enabled = True
                booForcedLoadOfActiveProcessCycleInProgress = False
                '----------------------------------------------
        End Select

    End Sub

    ''' <summary>
    ''' If the user blanks the text box and leaves it, the text is refilled from the current Value
    ''' so the box never stays empty.
    ''' </summary>
    Private Sub nudProcessCycleNumber_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudProcessCycleNumber.Leave

        If String.IsNullOrEmpty(nudProcessCycleNumber.Text) Then
            nudProcessCycleNumber.Text = nudProcessCycleNumber.Value.ToString
        End If

    End Sub

    ''' <summary>
    ''' Any change to the selector, whether from the user or from code, becomes the demanded active
    ''' cycle on the server and starts a reload. The selector stays disabled until the load finishes
    ''' or times out.
    ''' </summary>
    Private Sub nudProcessCycleNumber_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudProcessCycleNumber.ValueChanged

        clsActiveProcessCycle.objDemand = nudProcessCycleNumber.Value
        frmStart.LaserServerConnection.LaserData.intActiveProcessCycleNumber.varDemand = clsActiveProcessCycle.objDemand
        tmrLoadActiveProcessCycle.Enabled = True
        nudProcessCycleNumber.Enabled = False

    End Sub

#End Region
#Region " Subroutines "

    ''' <summary>
    ''' Rebuilds the five columns with widths in proportion to the list width less 30. A width of
    ''' 430 gives 400, so Step and Set get 60 each, Auto and Data 80 each, and Mode 110.
    ''' </summary>
    Private Sub ConfigureListViewDisplay()
        Dim intColumn1Width As Integer
        Dim intColumn2Width As Integer
        Dim intColumn3Width As Integer
        Dim intListViewWidth As Integer

        lvProcessCycleData.View = View.Details
        lvProcessCycleData.GridLines = True
        intListViewWidth = lvProcessCycleData.Width - 30

        intColumn1Width = CInt(intListViewWidth / 100 * 15)
        intColumn2Width = CInt(intListViewWidth / 100 * 27.5)
        intColumn3Width = CInt(intListViewWidth / 100 * 20)

        lvProcessCycleData.Columns.Add(rs_frmProcessCycles_Step, intColumn1Width, HorizontalAlignment.Left)
        ' Set uses the first column's width, so Step and Set are the same width.
        lvProcessCycleData.Columns.Add(rs_frmProcessCycles_Set_, intColumn1Width, HorizontalAlignment.Left)
        lvProcessCycleData.Columns.Add(rs_frmProcessCycles_Auto, intColumn3Width, HorizontalAlignment.Left)
        lvProcessCycleData.Columns.Add(rs_frmProcessCycles_Mode, intColumn2Width, HorizontalAlignment.Left)
        lvProcessCycleData.Columns.Add(rs_frmProcessCycles_Data, intColumn3Width, HorizontalAlignment.Left)

    End Sub

    ''' <summary>
    ''' Adds one row per step of the active cycle, with cells in column order: step number,
    ''' parameter set, auto-step yes/no, mode and output data. Rows are addressed by index, so the
    ''' list must be empty before this runs; a cycle with zero steps adds no rows.
    ''' </summary>
    Private Sub DisplayActiveProcessCycleData()
        Dim intStepIndex As Integer

        labProductNameVal.Text = CStr(clsProcessCycleData(CInt(clsActiveProcessCycle.objActual)).clsSaveName.objActual)
        For intStepIndex = 0 To CInt(clsProcessCycleData(CInt(clsActiveProcessCycle.objActual)).NumberOfSteps.objActual - 1)
            lvProcessCycleData.Items.Add((intStepIndex + 1).ToString)
            ' Step records are 1-based, so row index n holds step n+1.
            lvProcessCycleData.Items(intStepIndex).SubItems.Add(clsProcessCycleData(CInt(clsActiveProcessCycle.objActual)).clsProcessCycleStep(intStepIndex + 1).ParameterSetNumber.objActual.ToString)
            If clsProcessCycleData(CInt(clsActiveProcessCycle.objActual)).clsProcessCycleStep(intStepIndex + 1).AutoStep.objActual = OnOffStates.On Then
                lvProcessCycleData.Items(intStepIndex).SubItems.Add(rs_frmProcessCycles_Yes)
            Else
                lvProcessCycleData.Items(intStepIndex).SubItems.Add(rs_frmProcessCycles_No)
            End If
            If clsProcessCycleData(CInt(clsActiveProcessCycle.objActual)).clsProcessCycleStep(intStepIndex + 1).OutputMode.objActual = ProcessCycleMode.Duration Then
                lvProcessCycleData.Items(intStepIndex).SubItems.Add(rs_frmProcessCycles_Duration)
            Else
                lvProcessCycleData.Items(intStepIndex).SubItems.Add(rs_frmProcessCycles_Shots)
            End If
            lvProcessCycleData.Items(intStepIndex).SubItems.Add(clsProcessCycleData(CInt(clsActiveProcessCycle.objActual)).clsProcessCycleStep(intStepIndex + 1).OutputData.objActual.ToString)
        Next

    End Sub

    ''' <summary>
    ''' Run, Step and Stop only set demand values on the server connection; the resulting state
    ''' comes back through the flags that tmrUpdateDisplay polls.
    ''' </summary>
    Private Sub RunProcessCycle()

        frmStart.LaserServerConnection.LaserData.booProcessCycleActiveState.varDemand = OnOffStates.On

    End Sub

    Private Sub StepProcessCycle()

        ' Clearing the wait state lets a cycle that is paused for a manual step move on.
        frmStart.LaserServerConnection.LaserData.booProcessCycleWaitState.varDemand = OnOffStates.Off

    End Sub

    Private Sub StopProcessCycle()

        frmStart.LaserServerConnection.LaserData.booProcessCycleActiveState.varDemand = OnOffStates.Off

    End Sub

    ''' <summary>
    ''' Replaces the active cycle with one read from a .fpc file, then shows it and sends it to the
    ''' device. It needs access level 2 and an idle cycle, creates the ProcessCycles folder if
    ''' needed, and asks for confirmation before overwriting.
    ''' </summary>
    Private Sub OpenFromLocalStorage()
        Dim fsoFSO As Scripting.FileSystemObject
        Dim udtDialogResult As DialogResult
        Dim binBinaryFormatter As BinaryFormatter
        Dim fstFileStream As FileStream

        If NoPermisionAtThisAccessLevel(2, Me) Then Exit Sub

        'Exit if a process cycle is running
        If CantDoThatBecauseProcessCycleRunning() = True Then Exit Sub

        'Check for existence of ProcessCycles folder
        fsoFSO = New Scripting.FileSystemObjectClass
        If fsoFSO.FolderExists(strApplicationFileFolder + "\ProcessCycles") = False Then
            MkDir(strApplicationFileFolder + "\ProcessCycles")
        End If
        fsoFSO = Nothing

        'Display open options
        OpenFileDialog1.Title = rs_frmProcessCycles_Open_Process_Cycle_Data_File
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.AddExtension = True
        OpenFileDialog1.InitialDirectory = strApplicationFileFolder + "\ProcessCycles"
        OpenFileDialog1.Filter = "Fiber Laser Process Cycles (*.fpc)|*.fpc"
        udtDialogResult = OpenFileDialog1.ShowDialog()

        'Get out if they cancelled
        If udtDialogResult = windows.forms.DialogResult.Cancel Then Exit Sub
        ' Declining here leaves the active cycle untouched even though a file was chosen.
        If MessageBox.Show( _
            rs_frmProcessCycles_Do_you_want_to_overwrite_the_active_process_cycle__ + clsActiveProcessCycle.objActual.ToString + ")" + System.Environment.NewLine + _
            rs_frmProcessCycles_with_ + OpenFileDialog1.FileName + rs_frmProcessCycles___, _
            rs_frmProcessCycles_Confirm_Action, MessageBoxButtons.YesNo, _
            MessageBoxIcon.Question) <> DialogResult.Yes Then Exit Sub

        'If we get here they want to open the selected file
        fstFileStream = New FileStream(OpenFileDialog1.FileName, FileMode.Open)
        ' A custom serialization binder is attached for the read; clsProcessCycleBinder controls
        ' how types named in the file are mapped.
        binBinaryFormatter = New BinaryFormatter With {.Binder = New clsProcessCycleBinder}
        Try
            ' If reading fails, the Finally block still closes the file and the exception leaves
            ' this method before the slot is replaced.
            clsProcessCycleData(CInt(clsActiveProcessCycle.objActual)) = CType(binBinaryFormatter.Deserialize(fstFileStream), clsProcessCycle)
        Finally
            fstFileStream.close()
        End Try
        lvProcessCycleData.Clear()
        ConfigureListViewDisplay()
        DisplayActiveProcessCycleData()
        'Display the save name
        labProductNameVal.Text = CStr(clsProcessCycleData(CInt(clsActiveProcessCycle.objActual)).clsSaveName.objActual)
        ' The whole cycle is written to the server first, then SetProcessCycle applies it to the
        ' device.
        frmStart.WriteEntireProcessCycleStatusToServer(CByte(clsActiveProcessCycle.objActual))
        frmStart.ExecuteSingleCommunicationsTask("SetProcessCycle," + clsActiveProcessCycle.objActual.ToString)

    End Sub

    ''' <summary>
    ''' Saves the active cycle to a .fpc file in the ProcessCycles folder, with the same
    ''' access-level and running checks as opening.
    ''' </summary>
    Private Sub SaveToLocalStorage()
        Dim fsoFSO As Scripting.FileSystemObject
        Dim enmDialogResult As DialogResult
        Dim fstFileStream As FileStream
        Dim binBinaryFormatter As BinaryFormatter

        'Checking ACL for the appropriate permissions
        If NoPermisionAtThisAccessLevel(2, Me) Then Exit Sub

        'Exit if a process cycle is running
        If CantDoThatBecauseProcessCycleRunning() = True Then Exit Sub

        'Check for existence of ProcessCycles folder
        fsoFSO = New Scripting.FileSystemObjectClass
        If fsoFSO.FolderExists(strApplicationFileFolder + "\ProcessCycles") = False Then
            MkDir(strApplicationFileFolder + "\ProcessCycles")
        End If
        fsoFSO = Nothing

        'Display save options
        SaveFileDialog1.Title = rs_frmProcessCycles_Save_Process_Cycle
        SaveFileDialog1.FileName = ""
        SaveFileDialog1.AddExtension = True
        SaveFileDialog1.InitialDirectory = strApplicationFileFolder + "\ProcessCycles"
        SaveFileDialog1.Filter = "Fiber Laser Process Cycles (*.fpc)|*.fpc"
        SaveFileDialog1.OverwritePrompt = True
        enmDialogResult = SaveFileDialog1.ShowDialog()

        'Get out if they cancelled
        If enmDialogResult = windows.forms.DialogResult.Cancel Then Exit Sub
        'If we get here they want to save to the selected file

        fstFileStream = New FileStream(SaveFileDialog1.FileName, FileMode.Create)
        binBinaryFormatter = New BinaryFormatter
        Try
            binBinaryFormatter.Serialize(fstFileStream, clsProcessCycleData(CInt(clsActiveProcessCycle.objActual)))
        Finally
            fstFileStream.close()
        End Try
    End Sub

    ''' <summary>
    ''' Returns True and shows an error when a cycle is running, so load and save exit before
    ''' touching the active cycle's data.
    ''' </summary>
    Private Function CantDoThatBecauseProcessCycleRunning() As Boolean

        CantDoThatBecauseProcessCycleRunning = False
        If booProcessCycleActiveState = True Then
            CantDoThatBecauseProcessCycleRunning = True
            MessageBox.Show(rs_frmProcessCycles_Unable_to_perform_this_action_because_the_Process_Cycle_is_running_, _
                rs_frmProcessCycles_Can_t_Do_That, MessageBoxButtons.OK, _
                MessageBoxIcon.Error)
        End If

    End Function
#End Region

    ''' <summary>
    ''' One-shot setup, because the timer disables itself on its first tick. If the device has an
    ''' active cycle, the selector shows it. If the device reports cycle 0, a default cycle is built
    ''' and made active: one step with parameter set 1, Shots mode, output 1 and auto-step on.
    ''' </summary>
    Private Sub tmrDelayUpdate_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrDelayUpdate.Tick
        Dim clsNewProcessCycle As clsProcessCycle

        tmrDelayUpdate.Enabled = False

        If clsActiveProcessCycle.objActual <> 0 Then
            ' The range is set before Value because a value outside Minimum to Maximum would be
            ' rejected.
            nudProcessCycleNumber.Maximum = 50
            nudProcessCycleNumber.Minimum = 1
            nudProcessCycleNumber.Value = CDec(clsActiveProcessCycle.objActual)
        Else
            clsNewProcessCycle = New clsProcessCycle
            clsNewProcessCycle.NumberOfSteps.objActual = 1
            clsNewProcessCycle.clsProcessCycleStep(1).ParameterSetNumber.objActual = 1
            clsNewProcessCycle.clsProcessCycleStep(1).OutputMode.objActual = ProcessCycleMode.Shots
            clsNewProcessCycle.clsProcessCycleStep(1).OutputData.objActual = 1
            clsNewProcessCycle.clsProcessCycleStep(1).AutoStep.objActual = OnOffStates.On
            ' The default is placed in slot 1 and pushed to the server before it is demanded as
            ' the active cycle, so the device already holds valid data when it switches.
            clsProcessCycleData(1) = clsNewProcessCycle
            frmStart.WriteEntireProcessCycleStatusToServer(1)
            frmStart.ExecuteSingleCommunicationsTask("SetProcessCycle," + (1).ToString)
            clsActiveProcessCycle.objDemand = 1
            frmStart.LaserServerConnection.LaserData.intActiveProcessCycleNumber.varDemand = clsActiveProcessCycle.objDemand

        End If
        ' Both timers start only after the active cycle number is settled, so the first load and
        ' the first polling tick use it.
        tmrLoadActiveProcessCycle.Enabled = True
        tmrUpdateDisplay.Enabled = True
    End Sub
End Class
