Imports System.Text
Imports System.IO
Imports System.Data.OleDb
Imports System.runtime.InteropServices
Imports LaserData
Imports FLCONST2
Imports LaserControlInterface
Imports FiberView.My.Resources.FiberViewResource
Imports System.Diagnostics           'StopWatch

Partial Public Class FrmSoakAndCycle
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' This holds the modulator numbers (1 to 6) found in the bit mask, in ascending order.
    ''' </summary>
    Dim modulatorNum As New List(Of Byte)
#Region "Declarations"
    Dim cycleTimerCounter As Int64 = 0
    Dim cycleIndex As Byte = 0
    Dim cycleStatus As CycleState = CycleState.StopCycle       'Initialize the cycle to stopped
    Dim soakStatus As SoakState = SoakState.StopSoak           'Initialize the soak to stopped
    Dim currentCycleStep As Byte = 0             'Keep up with the steps
    Dim cycleCount As Integer = 0                'Keep up with the number of cycles
    Dim soakItemsToSave As New DataGridView
    Dim soakSampleCount As Int64 = 0
    Dim soakSampleTime As Integer = 0
    Dim soakSampleCountDemand As Int64 = 0
    Dim oneCycleStepComplete As Boolean = False
    Private laserDataWriter As New LaserData.LogController
    Private dataBuilder As New StringBuilder
    Private soakCountAfterAlarm As Int32 = 0
    Private strReturn As String = String.Empty    'The QRLaser serial command return packet
    Private soakFileFilter As String = "Fiber Laser Soak Test (*.fst)|*.fst"
    Private cycleFileFilter As String = "Fiber Laser Cycle Test (*.fct)|*.fct"
    Private modulatorStartIndex As Byte = 0 ' Need to keep track of the the 1st modulator when we are collecting modulator data.
    Private oneSecondStopWatch As New Stopwatch
    Private sampleTimeStopWatch As New Stopwatch

#End Region

    Private Sub WriteLanguageStringsAuto()
        soakLbl.Text = rs_frmSoakTest_tslbtnSoakTest_T      ' "Soak Test"
        soakPlay.Text = rs_frmSoakTest_mslAction_StartTest_T    ' "Start Soak Test" toolstrip
        soakPause.Text = rs_frmSoakTest_mslAction_PauseTest_T   '"Pause Soak Test" toolstrip
        soakStop.Text = rs_frmSoakTest_mslAction_StopTest_T     ' "Stop Soak Test" toolstrip
        cycleLbl.Text = rs_frmSoakTest_mslView_CycleTest_T      ' "Cycle Test"
        ' The cycle buttons reuse the soak test pause and stop strings.
        cyclePause.Text = rs_frmSoakTest_mslAction_PauseTest_T  '"Pause Soak Test" toolstrip
        cycleStop.Text = rs_frmSoakTest_mslAction_StopTest_T    ' "Stop Soak Test" toolstrip
        mainMenuFile.Text = rs_File     '"File"
        SaveSoakTestToolStripMenuItem.Text = rs_frmSoakTest_mslFile_Save_T + " " + rs_SoakLog     '"Save Soak Test"
        OpenSoakToolStripMenuItem.Text = rs_frmCycleTest_mslFile_Open_T + " " + rs_SoakLog     '"Open Soak Test"
        OpenCycleToolStripMenuItem.Text = rs_frmCycleTest_mslFile_Open_T + " " + rs_frmSoakTest_tslbtnCycleTest_TTT   ' "Open Cycle Test"
        SaveCycleTestToolStripMenuItem.Text = rs_frmSoakTest_mslFile_Save_T + " " + rs_frmSoakTest_tslbtnCycleTest_TTT     '"Save Cycle Test"
        ExitToolStripMenuItem.Text = rs_Exit    '"Exit"
        lblSoakAndCycle.Text = rs_StartCycleAndSoak

        soakElapsedTimeLbl.Text = rs_Soak_Elapsed_Time + ":"    ' "Elapsed Time:"
        soakSampleCountLbl.Text = rs_Soak_Count + ":"   ' "Count:"
        cycleStatusLbl.Text = rs_Cycle_Status + ":"     ' "Status:"
        cycleCountLbl.Text = rs_Cycle_Count + ":"    '"Count:"

        'Soak TEst Settings
        soakStpAfterLocDateTimeChkbx.Text = rs_frmSoakTest_chkStopAfterTime_T   '"Stop after "
        ' The default sample stop count is 10. It is set on every call, so calling this again
        ' overwrites what the user typed.
        soakStopAfterSamplesMaskBx.Text = "10"
        soakStopAfterSamplesChBx.Text = rs_frmSoakTest_chkStopAfterSamples_T    ' "Stop after "
        Label2.Text = rs_frmSoakTest_labSampleRate_T    '"Sample Rate:"
        soakLblSettings.Text = rs_frmSoakTest_tslbtnSoakTest_T + " " + rs_Settings   '"Soak Test Settings"
        ' The folder is reset to the default here, whatever the stored setting holds.
        soakDirectory = strApplicationFileFolder + "\SoakTests"     '<exepath>\SoakTests
        soakPath = soakDirectory & soakFile
        foldertxtBx.Text = soakPath

        chSamplesAfterAlarm.Text = rs_SamplesAfterAlarm '"Samples after Alarm"

        tsSoakLog.Text = rs_SoakLog + " " + rs_Settings     '"Soak Log Settings..."
        tsSelectDirectory.Text = rs_Select_Soak_log_Folder     ' "Select Soak log Folder..."
        tsOpenFile.Text = rs_Open + " " + rs_SoakLog    '"Open Soak Log file(.xls)..."
        tsBrowseToLog.Text = rs_Open & " " & rs_SoakLog & " .xls"   'Open .xls soak log
        tsCurrentLog.Visible = False

        Text = rs_Soak_And_Cycle_Tests    '"Cycle and Soak Tests"
        lblMins.Text = rs_Mins
        lblSecs.Text = rs_Secs
        chBxStopOnAlarm.Text = rs_StopOnAlarm

        Description.HeaderText = rs_Information  '"Information"
        SoakItemEnabled.HeaderText = rs_Enabled     '"Enabled"
        CurrentValue.HeaderText = rs_Value      ' "Value"
        Phase.HeaderText = rs_frmCycleTest_labPhase_T   ' "Laser Phase"
        ParameterSet.HeaderText = rs_frmCycleTest_labParameterSet_T     '"Parameter Set"
        LaserAction.HeaderText = rs_frmCycleTest_labLaserState_T        '"Laser State"
        Hours.HeaderText = rs_Hours     '"Hours"
        Minutes.HeaderText = rs_Minutes     '"Minutes"
        Seconds.HeaderText = rs_Seconds     '"Seconds"
        Enable.HeaderText = rs_Enable       ' "Enable"
    End Sub

    Public Sub New()

        InitializeComponent()
        PopulateDataGrids()
        ' Here soakFile has not been assigned yet, so the path is just the folder. The same join
        ' is repeated in WriteLanguageStringsAuto and again when a stored folder is used.
        soakPath = strApplicationFileFolder & "\SoakTests" & soakFile
        ' The default folder is created even when settings later point elsewhere, so it is always
        ' there to save into.
        If Not Directory.Exists(strApplicationFileFolder + "\SoakTests") Then
            Directory.CreateDirectory(strApplicationFileFolder + "\SoakTests")   'This will be used just in case the user wants to save a file
        End If

        ' These columns are inserted by index in text, check box, text order, so code that reads
        ' them by position relies on that order.
        soakItemsToSave.Columns.Insert(0, New DataGridViewTextBoxColumn)
        soakItemsToSave.Columns.Insert(1, New DataGridViewCheckBoxColumn)
        soakItemsToSave.Columns.Insert(2, New DataGridViewTextBoxColumn)
        ' Index 10 needs at least 11 items in the combo box, or setting it throws.
        samplesNumberAfterAlarmComboBx.SelectedIndex = 10   ' so always we have the default as 10

        ' Modulators are only detected for laser styles 1 and 3. For any other style, modulatorNum
        ' stays empty.
        If clsLaserSpec.byLaserStyle = 1 Or clsLaserSpec.byLaserStyle = 3 Then
            For index As Integer = 1 To 6
                Dim availableModulatorsByte As Byte = frmStart.LaserServerConnection.LaserData.HPFLNumberOfModulators
                ' HPFLNumberOfModulators is read as a bit mask, where bit n set means modulator n
                ' is present. Only bits 1 to 6 are tested, so bits 0 and 7 are ignored. For
                ' example, a value of 6 (bits 1 and 2) adds modulators 1 and 2.
                If (availableModulatorsByte And (1 << index)) <> 0 Then
                    modulatorNum.Add(CByte(index))
                End If
            Next index
        End If
        ' Stop on alarm is checked on every start and is not taken from settings.
        chBxStopOnAlarm.Checked = True

        ' This must run before the settings check below, because it resets soakDirectory and
        ' foldertxtBx to the default folder. Moved after it, it would overwrite a stored folder.
        WriteLanguageStringsAuto()

        ' An empty stored folder is replaced by the default. A stored folder that differs from the
        ' default wins and is shown in the folder box.
        If My.Settings("soakDirectory") = "" Then
            My.Settings("soakDirectory") = soakDirectory
        ElseIf My.Settings("soakDirectory") <> soakDirectory Then
            If (Not (My.Settings("soakDirectory") = soakDirectory)) And _
            (Not (My.Settings("soakDirectory") = "")) Then
                soakDirectory = My.Settings("soakDirectory")
                soakPath = soakDirectory & soakFile
                foldertxtBx.Text = soakPath
            End If
        End If
        ' The sample rate is restored from settings, not from the designer value.
        txtSecs.Text = My.Settings("SoakSampleRate")
        ' Saving here keeps the default folder written above, so the setting is not empty on the
        ' next start.
        My.Settings.Save()

    End Sub
End Class
