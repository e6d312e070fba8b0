Option Strict Off
Option Explicit On

Imports FLCONST2.LaserConstants

Public Class frmPowerTest_New
#Region "Constant Declarations"
    ''' <summary>
    ''' Running is the first member and therefore the default value of eTestState until Load sets
    ''' Stopped.
    ''' </summary>
    Private Enum TestState
        Running
        Paused
        Stopped
    End Enum
    ''' <summary>
    ''' Sizes the reading array to rows 0 to 100. Readings use rows 1 upward.
    ''' </summary>
    Const cMaxPossibleDiodeCalibrationReadings As Integer = 100
    ''' <summary>
    ''' Amps added at each scan step. It is also the amount by which Case 12 raises the maximum
    ''' diode current.
    ''' </summary>
    Const cDiodeCurrentIncrement As Double = 0.5
    ''' <summary>
    ''' In watts. Output below this at or above the expected current ends the scan as a failure.
    ''' </summary>
    Const cMinimumOutputPower As Integer = 1
    ''' <summary>
    ''' Currents in amps at which Case 14 evaluates the fitted line. Their difference, 1 A, is the
    ''' divisor for the gradient, so the two must differ.
    ''' </summary>
    Const cMinCurrentValueToUseForSlopeCalculation As Integer = 2
    Const cMaxCurrentValueToUseForSlopeCalculation As Integer = 3
    ''' <summary>
    ''' The parameter set selected for the test. Case 1 aborts if a different set is active.
    ''' </summary>
    Const cParameterSetToBeUsed As Integer = 1
    ''' <summary>
    ''' The number of failed STANDBY checks in Case 5 before the test aborts; it is a count, not
    ''' seconds.
    ''' </summary>
    Const cLaserStartTime As Integer = 5

#End Region

#Region "Member Variable Declarations"
    Dim BrandString As New FiberViewClassLib.clsBrandingStrings
    Dim eTestState As TestState
    ''' <summary>
    ''' Shared by the power test timer, the manual calibration timer and the save button.
    ''' </summary>
    Dim intScheduler As Int32                                                       ' Test step scheduler number
    Dim clsParameterSetRecord As New FiberViewClassLib.clsParameterSet              ' Parameter set data from the client program
    Dim fntBoldFont As New Font("Microsoft Sans Serif", 8, FontStyle.Bold)          ' Used for bold text font
    Dim fntRegularFont As New Font("Microsoft Sans Serif", 8, FontStyle.Regular)    ' Used for regular text font
    ''' <summary>
    ''' Row n is reading n, from 1 to intNumReadingsTaken. Column 0 is demand in amps and column 1
    ''' is power in watts. The ReDim calls in Load, Case 0 and Reset clear it.
    ''' </summary>
    Dim sfDiodeCalibrationData(,) As Single                                         ' Diode calibration data (Demand vs Average output power)
    Dim sfOldDiodeCalibrationData(2, 1) As Single                                   	' Old Diode calibration data [point#,dataType (0=demand,1=power)]
    ''' <summary>
    ''' Shared by the automatic scan and manual plotting. Both add 1 before writing a row at this
    ''' index.
    ''' </summary>
    Dim intNumReadingsTaken As Integer                                              ' Number of measured data points
    Dim douTargetMaximumOutputPower As Double                                      	' Maximum output power in Watts
    Dim douMeasuredLaserPower As Double                                           	' measured laser output power
    Dim sfDemandCurrent As Single                                               	' Current demand on server
    Dim sfGradient As Single                                                    	' Gradient of best fit line (laser power)
    Dim sfYIntercept As Single                                                  	' Y Axis intercept of best fit line (laser power)
    Dim sfCurrentRequiredToMeetSpec As Single                                       ' Current that is needed to meet output power requirements
    ''' <summary>
    ''' Set only by a successful save in Case 17.
    ''' </summary>
    Dim booRestartRequired As Boolean                                               ' If true then RESTART is required
    Dim booShowBestFitCalibrationLine As Boolean = True                            	' If true then show best fit line on plots
    Dim sfMinCurrentDemandForWhichOutputPowerIsExpected As Single                  	' Min current demand for which output power is expected
    Dim intLockedLeftPosition As Integer                                   	        ' Window left position
    Dim intLockedTopPosition As Integer                                            	' Window top postion
    ''' <summary>
    ''' These colours must match the legend labels in the designer. Load copies the first three to
    ''' the legend, but labBestFitColour keeps its designer colour.
    ''' </summary>
    Dim colTargetOutputPower As Color = Color.Red              ' Colour used to show the target output power
    Dim colNewCalibrationData As Color = Color.Green           ' Colour used to show new calibration results
    Dim colOldCalibrationData As Color = Color.Blue            ' Colour used to show old calibration results
    Dim colBestFit As Color = Color.Yellow                     ' Colour used to show the best fit line
    Dim intLaserStartDelayCounter As Int32                                          ' Laser start delay counter
#End Region

#Region "Auto-Generated Procedure for Multi-Language Support"

    Private Sub WriteLanguageStringsAuto()

        ' ***************************************************
        ' All of the string definitions required by the form
        ' are stored in an external resource file, which is
        ' modified using the Visual Studio resx editor.
        ' ***************************************************

        Me.Text = My.Resources.FiberViewResource.rs_frmPowerTest_frmPowerTest_T

        Me.tslbtnStartTest.ToolTipText = My.Resources.FiberViewResource.rs_frmPowerTest_tslbtnStartTest_TTT
        Me.tslbtnPauseTest.ToolTipText = My.Resources.FiberViewResource.rs_frmPowerTest_tslbtnPauseTest_TTT
        Me.tslbtnStopTest.ToolTipText = My.Resources.FiberViewResource.rs_frmPowerTest_tslbtnStopTest_TTT
        Me.tslbtnPowerTest.Text = My.Resources.FiberViewResource.rs_frmPowerTest_tslbtnPowerTest_T
        Me.tslbtnPowerTest.ToolTipText = My.Resources.FiberViewResource.rs_frmPowerTest_tslbtnPowerTest_TTT
        Me.tslbtnInterlockStatus.Text = My.Resources.FiberViewResource.rs_frmPowerTest_tslbtnInterlockStatus_T
        Me.tslbtnInterlockStatus.ToolTipText = My.Resources.FiberViewResource.rs_frmPowerTest_tslbtnInterlockStatus_TTT
        Me.tslbtnSoftwareVersions.Text = My.Resources.FiberViewResource.rs_frmPowerTest_tslbtnSoftwareVersions_T
        Me.tslbtnSoftwareVersions.ToolTipText = My.Resources.FiberViewResource.rs_frmPowerTest_tslbtnSoftwareVersions_TTT
        Me.tslbtnCommunicationsMonitor.Text = My.Resources.FiberViewResource.rs_frmPowerTest_tslbtnCommunicationsMonitor_T
        Me.tslbtnCommunicationsMonitor.ToolTipText = My.Resources.FiberViewResource.rs_frmPowerTest_tslbtnCommunicationsMonitor_TTT
        Me.tslbtnMachineInterface.Text = My.Resources.FiberViewResource.rs_frmPowerTest_tslbtnMachineInterface_T
        Me.tslbtnMachineInterface.ToolTipText = My.Resources.FiberViewResource.rs_frmPowerTest_tslbtnMachineInterface_TTT
        Me.tslbtnAdvancedDiagnostics.Text = My.Resources.FiberViewResource.rs_frmPowerTest_tslbtnAdvancedDiagnostics_T
        Me.tslbtnAdvancedDiagnostics.ToolTipText = My.Resources.FiberViewResource.rs_frmPowerTest_tslbtnAdvancedDiagnostics_TTT
        Me.ssMain.Text = My.Resources.FiberViewResource.rs_frmPowerTest_ssMain_T
        Me.labThisCalibration.Text = My.Resources.FiberViewResource.rs_frmPowerTest_labThisCalibration_T
        Me.labInitialCalibration.Text = My.Resources.FiberViewResource.rs_frmPowerTest_labInitialCalibration_T
        Me.labTargetPower.Text = My.Resources.FiberViewResource.rs_frmPowerTest_labTargetPower_T
        Me.tabTestType_AutoCalibration.Text = My.Resources.FiberViewResource.rs_frmPowerTest_tabTestType_Auto_T
        Me.labLastCalibrated.Text = My.Resources.FiberViewResource.rs_frmPowerTest_labLastCalibrated_T
        Me.labNew.Text = My.Resources.FiberViewResource.rs_frmPowerTest_labNew_T
        Me.labOld.Text = My.Resources.FiberViewResource.rs_frmPowerTest_labOld_T
        Me.labNewMaxDiodeCurrentVal.Text = My.Resources.FiberViewResource.rs_Dash
        Me.labNewGradientVal.Text = My.Resources.FiberViewResource.rs_Dash
        Me.labNewYInterceptVal.Text = My.Resources.FiberViewResource.rs_Dash
        Me.labOldMaxDiodeCurrentVal.Text = My.Resources.FiberViewResource.rs_Dash
        Me.labMaxDiodeCurrent.Text = My.Resources.FiberViewResource.rs_frmPowerTest_labMaxDiodeCurrent_T
        Me.labOldGradientVal.Text = My.Resources.FiberViewResource.rs_Dash
        Me.labGradient.Text = My.Resources.FiberViewResource.rs_frmPowerTest_labGradient_T
        Me.labOldYInterceptVal.Text = My.Resources.FiberViewResource.rs_Dash
        Me.labYAxisIntercept.Text = My.Resources.FiberViewResource.rs_frmPowerTest_labYAxisIntercept_T
        Me.btnSaveCalibrationResults.Text = My.Resources.FiberViewResource.rs_frmPowerTest_btnSaveCalibrationResults_T
        Me.tabTestType_ManualTest.Text = My.Resources.FiberViewResource.rs_frmPowerTest_tabTestType_Manual_T
        Me.labMeanDemand.Text = My.Resources.FiberViewResource.rs_frmPowerTest_labMeanDemand_T
        Me.btnResetManualPlot.Text = My.Resources.FiberViewResource.rs_frmPowerTest_btnResetManualPlot_T
        Me.btnPlotManualDataPoint.Text = My.Resources.FiberViewResource.rs_frmPowerTest_btnPlotManualDataPoint_T
        Me.btnSetManualDemand.Text = My.Resources.FiberViewResource.rs_frmPowerTest_btnSetManualDemand_T
        Me.labBestFit.Text = My.Resources.FiberViewResource.rs_frmPowerTest_labBestFit_T

    End Sub
#End Region

#Region "Close Form Event Handler"
    ''' <summary>
    ''' Closing while a test is running or paused asks first. No cancels the close and leaves the
    ''' test as it is; Yes stops the test and requests laser OFF before the form goes. Starting from
    ''' e.Cancel keeps a cancel already set by another handler.
    ''' </summary>
    Private Sub frmPowerTest_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing


        Dim Cancel As Boolean = e.Cancel
        Dim CloseReason As System.Windows.Forms.CloseReason = e.CloseReason
        If eTestState <> TestState.Stopped Then
            If Not ConfirmOkToStopTest() Then
                Cancel = True
            Else
                StopPowerTest()
            End If
        End If
        e.Cancel = Cancel

    End Sub
#End Region

#Region "Load Form Event Handler"
    Private Sub frmPowerTest_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Runs before the mode settings below, so the titles set for Advanced and Basic mode
        ' replace the resource title.
        WriteLanguageStringsAuto()

        ' Lock the size and position of the form if in advanced mode
        Select Case modAppDefs.eProgramDisplayMode

            ' In Advanced mode the window has no border and is centred. The Move handler holds it
            ' at the position recorded here.
            Case modAppDefs.eProgramDisplayModes.Advanced
                ' In Advanced mode, this form must be locked in full screen mode
                Me.ShowInTaskbar = False
                Me.ShowIcon = True
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                Me.ControlBox = False
                Me.MaximizeBox = False
                Me.MinimizeBox = False
                Me.StartPosition = FormStartPosition.CenterScreen
                Me.Text = My.Resources.FiberViewResource.rs_frmPowerTest_frmPowerTest_T_Maintenance___Power_Test
                intLockedTopPosition = Me.Top                               ' Lock the window position
                intLockedLeftPosition = Me.Left                             ' Lock the window position

            Case modAppDefs.eProgramDisplayModes.Basic
                ' In Basic mode, this form will be a window with a set size that can be re-sized and moved elsewhere if required
                Me.ShowInTaskbar = True
                Me.ShowIcon = True
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
                Me.ControlBox = True
                Me.MaximizeBox = False
                Me.MinimizeBox = True
                Me.StartPosition = FormStartPosition.Manual
                Me.Text = My.Resources.FiberViewResource.rs_frmPowerTest_frmPowerTest_T_FiberView___Maintenance___Power_Test & " - " & My.Resources.FiberViewResource.rs_frmScratch_labLaserSerialNumber_T & " " & clsLaserSpec.strSerialNumber

        End Select

        ' Set up the listview control
        lvPowerTestResults.View = View.Details
        ' Column widths of 60 + 95 + 95 = 250 px fit inside the 270 px list.
        lvPowerTestResults.Columns.Add(My.Resources.FiberViewResource.rs_frmPowerTest_Reading, 60, HorizontalAlignment.Left)
        lvPowerTestResults.Columns.Add(My.Resources.FiberViewResource.rs_frmPowerTest_Diode_Current__A_, 95, HorizontalAlignment.Left)
        lvPowerTestResults.Columns.Add(My.Resources.FiberViewResource.rs_frmPowerTest_Output_Power__W_, 95, HorizontalAlignment.Left)

        ' Get plotting data from current parameter set
        sfOldDiodeCalibrationData(1, 0) = 0
        ' The old calibration is drawn as a line between rows 1 and 2, and row 0 is unused. Row 1
        ' is (0 A, intercept) and row 2 is (absolute maximum current, gradient * maximum +
        ' intercept). For example, 20 W/A, -5 W and 6 A give (0, -5) and (6, 115).
        sfOldDiodeCalibrationData(1, 1) = clsLaserSpec.sinCurrentDiodeCalibrationGraphYAxisIntercept
        sfOldDiodeCalibrationData(2, 0) = clsLaserSpec.sinAbsoluteMaxDiodeCurrent
        sfOldDiodeCalibrationData(2, 1) = clsLaserSpec.sinCurrentDiodeCalibrationGraphGradient * clsLaserSpec.sinAbsoluteMaxDiodeCurrent + clsLaserSpec.sinCurrentDiodeCalibrationGraphYAxisIntercept

        ' Draw the diode calibration graph
        DrawDiodeCalibrationGraph(Me, picOutputDisplay, clsLaserSpec.sinAbsoluteMaxDiodeCurrent, GetMaxPowerAndHeadroomAndOffset(), GetMaxPowerAndHeadroom(), sfOldDiodeCalibrationData, intNumReadingsTaken, sfDiodeCalibrationData, False)

        ' Disable the save results button
        btnSaveCalibrationResults.Enabled = False

        ' Set up existing parameter set information
        labOldMaxDiodeCurrentVal.Text = Format(clsLaserSpec.sinMaxDiodeCurrent / clsParameterLimits.clsMeanCurrentDemand.lonScaleFactor, "0.00")
        ' Gradient and intercept are kept in W/A and W and are shown as stored. Only the maximum
        ' current on the line above needs dividing by lonScaleFactor; with a factor of 100, for
        ' example, 525 shows as 5.25.
        labOldGradientVal.Text = Format(clsLaserSpec.sinCurrentDiodeCalibrationGraphGradient, "0.00")
        labOldYInterceptVal.Text = Format(clsLaserSpec.sinCurrentDiodeCalibrationGraphYAxisIntercept, "0.00")

        ' Set up the graph colours
        labTargetPowerColour.BackColor = Me.colTargetOutputPower
        labInitialCalibrationColour.BackColor = Me.colOldCalibrationData
        labThisCalibrationColour.BackColor = Me.colNewCalibrationData

        ' Set up manual test control settings
        Me.nudMeanDemand.Maximum = clsLaserSpec.sinMaxDiodeCurrent / clsParameterLimits.clsMeanCurrentDemand.lonScaleFactor
        Me.nudMeanDemand.Minimum = 0
        Me.nudMeanDemand.DecimalPlaces = 2
        Me.nudMeanDemand.Increment = 0.01
        ' The Manual Test spinner runs from 0 up to the stored maximum diode current in amps, in
        ' 0.01 A steps. The manual calibration timer later raises its Maximum to the absolute
        ' maximum.
        Me.nudMeanDemand.Value = Me.nudMeanDemand.Minimum

        ' Re Dimension the diode calibration data array
        ReDim sfDiodeCalibrationData(cMaxPossibleDiodeCalibrationReadings, 1)

        Me.sslabStatus.Text = My.Resources.FiberViewResource.rs_frmPowerTest_sslabStatus_T_Idle
        ' Until this line eTestState holds its default value, the first member, Running.
        eTestState = TestState.Stopped

        ' Set initial state of menu items, form controls and toolbar buttons
        SetInitialStateOfMenuAndToolbarControls()

        ' Start the update timer
        tmrUpdateDisplay.Enabled = True

        ' Enable the toolstrip
        Me.tsLocalToolStrip.Enabled = True

    End Sub
#End Region

#Region "Move Form Event Handler"
    Private Sub frmPowerTest_Move(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Move

        ' Only implement is running in Advanced mode
        If modAppDefs.eProgramDisplayMode = modAppDefs.eProgramDisplayModes.Advanced Then
            ' Do not allow the window to be moved
            Me.Enabled = False                                          ' Disable user input, whilst the position is reset
            ' Setting Left and Top raises Move again. The second pass writes the same values,
            ' which does not move the window, so the handling ends there.
            Me.Left = intLockedLeftPosition                             ' Reset the Left position
            Me.Top = intLockedTopPosition                               ' Reset the Top position
            Me.Enabled = True                                           ' Re-enable user input
        End If

    End Sub
#End Region

#Region "Toolbar Button Event Handlers"

    Private Sub tslbtnStartTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tslbtnStartTest.Click
        StartPowerTest()

    End Sub

    Private Sub tslbtnPauseTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tslbtnPauseTest.Click
        PausePowerTest()
    End Sub

    Private Sub tslbtnStopTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tslbtnStopTest.Click

        StopPowerTest()

    End Sub
#Region "Toolbar Button Click Handlers"

    ''' <summary>
    ''' Every toolbar button here follows the same rule. A running or paused test must be stopped,
    ''' with the operator's consent, before a switch is requested; No leaves both the test and this
    ''' form as they are. The handler only sets eRequiredForm and booSwitchFormRequest and does not
    ''' open a form itself.
    ''' </summary>
    Private Sub tslbtnPowerTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tslbtnPowerTest.Click
        ' Point of exit from this form

        ' Check if a test is running or paused
        If eTestState <> TestState.Stopped Then
            If Not ConfirmOkToStopTest() Then
                Exit Sub
            Else
                StopPowerTest()                                     ' Stop test
            End If
        End If

        ' Select form to move to by setting variable and then calling generalised routine
        eRequiredForm = modAppDefs.eDisplayForms.PowerTest              ' Set next form
        modAppDefs.booSwitchFormRequest = True                          ' Request generalised form change

    End Sub

    Private Sub tslbtnInterlockStatus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tslbtnInterlockStatus.Click
        ' Point of exit from this form

        ' Check if a test is running or paused
        If eTestState <> TestState.Stopped Then
            If Not ConfirmOkToStopTest() Then
                Exit Sub
            Else
                StopPowerTest()                                     ' Stop test
            End If
        End If

        ' Select form to move to by setting variable and then calling generalised routine
        eRequiredForm = modAppDefs.eDisplayForms.InterlockStatus        ' Set next form
        modAppDefs.booSwitchFormRequest = True                          ' Request generalised form change

    End Sub

    Private Sub tslbtnSoftwareVersions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tslbtnSoftwareVersions.Click
        ' Point of exit from this form
        ' Check if a test is running or paused
        If eTestState <> TestState.Stopped Then
            If Not ConfirmOkToStopTest() Then
                Exit Sub
            Else
                StopPowerTest()                                     ' Stop test
            End If
        End If

        ' Select form to move to by setting variable and then calling generalised routine
        eRequiredForm = modAppDefs.eDisplayForms.SoftwareVersions       ' Set next form
        modAppDefs.booSwitchFormRequest = True                          ' Request generalised form change

    End Sub

    Private Sub tslbtnCommunicationsMonitor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tslbtnCommunicationsMonitor.Click
        ' Point of exit from this form
        ' Check if a test is running or paused
        If eTestState <> TestState.Stopped Then
            If Not ConfirmOkToStopTest() Then
                Exit Sub
            Else
                StopPowerTest()                                     ' Stop test
            End If
        End If

        ' Select form to move to by setting variable and then calling generalised routine
        eRequiredForm = modAppDefs.eDisplayForms.CommunicationsMonitor       ' Set next form
        modAppDefs.booSwitchFormRequest = True                          ' Request generalised form change

    End Sub

    Private Sub tslbtnMachineInterface_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tslbtnMachineInterface.Click
        ' Point of exit from this form
        ' Check if a test is running or paused
        If eTestState <> TestState.Stopped Then
            If Not ConfirmOkToStopTest() Then
                Exit Sub
            Else
                StopPowerTest()                                     ' Stop test
            End If
        End If

        ' Select form to move to by setting variable and then calling generalised routine
        eRequiredForm = modAppDefs.eDisplayForms.MachineInterface             ' Set next form
        modAppDefs.booSwitchFormRequest = True                          ' Request generalised form change

    End Sub

    Private Sub tslbtnAdvancedDiagnostics_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tslbtnAdvancedDiagnostics.Click
        ' Point of exit from this form
        ' Check if a test is running or paused
        If eTestState <> TestState.Stopped Then
            If Not ConfirmOkToStopTest() Then
                Exit Sub
            Else
                StopPowerTest()                                     ' Stop test
            End If
        End If

        ' Select form to move to by setting variable and then calling generalised routine
        eRequiredForm = modAppDefs.eDisplayForms.AdvancedDiagnostics         ' Set next form
        modAppDefs.booSwitchFormRequest = True                          ' Request generalised form change

    End Sub

#End Region
#End Region

#Region "Save Calibration Results Button Click Handler"
    ''' <summary>
    ''' This is the only way from Case 16 to Case 17. The button is disabled first because a second
    ''' increment before the next tick would carry the state past Case 17 to Case 18, and nothing
    ''' would be written to the laser.
    ''' </summary>
    Private Sub btnSaveCalibrationResults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveCalibrationResults.Click

        ' Disable the button to prevent double saving
        btnSaveCalibrationResults.Enabled = False

        ' Increment the scheduler
        intScheduler += 1

    End Sub
#End Region

#Region "Manual Test Screen Buttons"
    ''' <summary>
    ''' Clears only the new readings; the old calibration line is drawn again.
    ''' </summary>
    Private Sub btnResetManualPlot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnResetManualPlot.Click

        ' Reset the plotting parameters
        intNumReadingsTaken = 0

        ' Re Dimension the diode calibration data array
        ReDim sfDiodeCalibrationData(cMaxPossibleDiodeCalibrationReadings, 1)

        ' Draw the diode calibration graph
        DrawDiodeCalibrationGraph(Me, picOutputDisplay, clsLaserSpec.sinAbsoluteMaxDiodeCurrent, GetMaxPowerAndHeadroomAndOffset(), GetMaxPowerAndHeadroom(), sfOldDiodeCalibrationData, intNumReadingsTaken, sfDiodeCalibrationData, False)

    End Sub

    ''' <summary>
    ''' The stored demand is the spinner value at the moment of the click, which need not be the
    ''' demand last sent with Set Demand. The power is clsLaserPower.objActual at that same moment.
    ''' </summary>
    Private Sub btnPlotManualDataPoint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPlotManualDataPoint.Click
        ' Add and draw the data point for the current demand current and measured power (held in LaserPower.ActualOutputPower)

        ' Increment the reading counter
        intNumReadingsTaken += 1

        ' Add in the demand and measured (average) power to the data array
        sfDiodeCalibrationData(intNumReadingsTaken, 0) = Me.nudMeanDemand.Value
        sfDiodeCalibrationData(intNumReadingsTaken, 1) = clsLaserPower.objActual

        ' Draw the diode calibration graph
        DrawDiodeCalibrationGraph(Me, picOutputDisplay, clsLaserSpec.sinAbsoluteMaxDiodeCurrent, GetMaxPowerAndHeadroomAndOffset(), GetMaxPowerAndHeadroom(), sfOldDiodeCalibrationData, intNumReadingsTaken, sfDiodeCalibrationData, booShowBestFitCalibrationLine)

    End Sub

    ''' <summary>
    ''' The spinner value in amps is scaled by lonScaleFactor and written to the local set and then
    ''' to the server. The laser state is not changed here.
    ''' </summary>
    Private Sub btnSetManualDemand_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetManualDemand.Click
        'Post the demand to the server as well as the image parameter set used by FiberView here too.
        clsParameterSetData(clsActiveSet.objActual).clsMeanCurrentDemand.objDemand = Me.nudMeanDemand.Value * clsParameterLimits.clsMeanCurrentDemand.lonScaleFactor
        FiberView.frmStart.LaserServerConnection.LaserData.clsParameterSetData(clsActiveSet.objActual).clsMeanCurrentDemand.varDemand = clsParameterSetData(clsActiveSet.objActual).clsMeanCurrentDemand.objDemand
    End Sub
#End Region

#Region "Timer1 Event Handler - Power Test State Machine"

    ' *****************************************************************************************
    ' The Power Test State Machine allows the laser power output to be calibrated to a target
    ' value by varying the demand current. Initially the minimum diode current is assumed to
    ' be OK, the structure of this state machine will therefore first adjust the diode current
    ' so that there is no light output, standby level of current.
    ' From this point the diode current is then increased, scanned, in set amounts
    ' so that the light output at each current level can be recorded.
    ' *****************************************************************************************

    Private Sub tmrPowerTest_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrPowerTest.Tick

        Dim intDiodeCalibrationDataPointer As Integer               ' Diode calibration data point pointer
        Dim sfCurrentCalibrationGraphYAxisIntercept As Single       ' Fitted output power at the minimum slope current (using latest test data)
        Dim sfCurrentCalibrationGraphGradient As Single             ' Fitted output power at the maximum slope current (using latest test data)
        Static booSaveButtonBoldFont As Boolean                     ' Flash state of the save button font
        Static booLaserInOnStateAlready As Boolean                  ' Set whilst the operator is being asked to turn the laser ON

        ' Check that scheduler number never decreases, for display purposes it should index upwards.
        If intScheduler > sspbProgress.Value Then sspbProgress.Value = intScheduler

        ' The bar only moves up. Looping from Case 12 back to Case 8 therefore leaves it at 12,
        ' and Case 0 and StopPowerTest are the only places that set it back to 0.
        Select Case intScheduler

            Case 0
                ' Set up procedure
                '    - select parameter set 1
                '    - copy data from parameter set 1 into a record
                '    - set the demand current to zero
                '    - turn the laser to STANDBY state
                ' *************************************************************************************************************************************
                ' *************************************************************************************************************************************
                ' *************************************************************************************************************************************

                ' Get ready to start the Power Test
                '    - current diode calibration data point number is zero
                '    - default current is zero
                '    - get the maximum peak power demand
                '    - set the minimum current demand for which output power is expected
                '    - get "live" parameter set data into a record
                '    - clear the test results
                '    - set the default titles for "existing parameter set information"


                ' Re Dimension the diode calibration data array
                ReDim sfDiodeCalibrationData(cMaxPossibleDiodeCalibrationReadings, 1)


                sfDemandCurrent = 0                                                                                ' default current is zero
                intNumReadingsTaken = 0                                                                            ' initialise the Number of readings data store accumulator
                douTargetMaximumOutputPower = GetMaxPowerAndHeadroom()                                             ' get the maximum permissible peak power demand
                sfMinCurrentDemandForWhichOutputPowerIsExpected = clsLaserSpec.sinMaxDiodeCurrent / clsParameterLimits.clsMeanCurrentDemand.lonScaleFactor ' set the Minimum current demand for which output power is expected
                ' This copies the set that is active before parameter set 1 is selected. Case 1
                ' replaces the copy once set 1 is live. Taking it here means a stop before Case 1
                ' finishes still has a record to write back.
                clsParameterSetRecord = ObjectCopy(clsParameterSetData(clsActiveSet.objActual))                    ' get "live" parameter set data into this record
                lvPowerTestResults.Items.Clear()                                                                   ' clear the test results
                labOldMaxDiodeCurrentVal.Text = Format(clsLaserSpec.sinMaxDiodeCurrent / clsParameterLimits.clsMeanCurrentDemand.lonScaleFactor, "0.00")      ' set the default titles for "existing parameter set information"
                labOldGradientVal.Text = Format(clsLaserSpec.sinCurrentDiodeCalibrationGraphGradient, "0.00")
                labOldYInterceptVal.Text = Format(clsLaserSpec.sinCurrentDiodeCalibrationGraphYAxisIntercept, "0.00")
                labNewYInterceptVal.Text = My.Resources.FiberViewResource.rs_Dash
                labNewGradientVal.Text = My.Resources.FiberViewResource.rs_Dash
                labNewMaxDiodeCurrentVal.Text = My.Resources.FiberViewResource.rs_Dash
                btnSaveCalibrationResults.Enabled = False                                                          ' disable the save results (ALL) function

                booLaserInOnStateAlready = False                                                                   ' Initially, assume laser is not in ON state
                sspbProgress.Value = 0
                ' 20 is the highest state number. Setting Value above Maximum throws, so the
                ' Maximum must stay at least as high as any state the scheduler can reach.
                sspbProgress.Maximum = 20
                ' Draw the diode calibration graph
                DrawDiodeCalibrationGraph(Me, picOutputDisplay, clsLaserSpec.sinAbsoluteMaxDiodeCurrent, ((douTargetMaximumOutputPower) * 1.1), CInt(douTargetMaximumOutputPower), sfOldDiodeCalibrationData, intNumReadingsTaken, sfDiodeCalibrationData, False)

                ' Initialise status message and demand the required parameter set number
                Me.sslabStatus.Text = My.Resources.FiberViewResource.rs_frmPowerTest_sslabStatus_T_Initialising_
                clsActiveSet.objDemand = cParameterSetToBeUsed                       ' Load parameter set (shape record) 
                frmStart.LaserServerConnection.LaserData.intActiveParameterSetNumber.varDemand = clsActiveSet.objDemand                                            ' Make sure that the server also loads the parameter set

                ' Order the active parameter set to be changed and wait for this to happen
                frmStart.LoadingNewParameterSet(True)
                Me.sslabStatus.Text = My.Resources.FiberViewResource.rs_frmPowerTest_Selecting_parameter_set_ & cParameterSetToBeUsed.ToString & "."  ' Show next parameter set number
                ' Case 1 checks the result on the next tick, 1.5 s later, and aborts if parameter
                ' set 1 is not yet active; it does not retry.
                intScheduler += 1

            Case 1
                ' If parameter set data has now been loaded into "live" register then copy data into record
                If clsActiveSet.objActual = cParameterSetToBeUsed Then

                    ' Copy data from parameter set into record
                    ' *************************************************************************************************************************************
                    ' *************************************************************************************************************************************
                    ' *************************************************************************************************************************************
                    clsParameterSetRecord = ObjectCopy(clsParameterSetData(clsActiveSet.objActual))
                    Me.sslabStatus.Text = My.Resources.FiberViewResource.rs_frmPowerTest_Making_a_copy_of_parameter_set_ & cParameterSetToBeUsed.ToString & "."
                    intScheduler += 1

                Else
                    ' Ensure that the scheduler is set to exit and request that the program stops this test now
                    intScheduler = 20
                    ' The state is set to 20 before the message is shown. Ticks that arrive while
                    ' the box is open therefore already run Case 20 and StopPowerTest, so the
                    ' laser may have been asked to go OFF while the box is still on screen. Every
                    ' abort in this handler uses the same order.
                    MessageBox.Show(My.Resources.FiberViewResource.rs_frmPowerTest_Failed_to_select_parameter_set_ & cParameterSetToBeUsed.ToString & My.Resources.FiberViewResource.rs_frmPowerTest___Power_Test_aborted_, My.Resources.FiberViewResource.rs_frmPowerTest_Fatal_Error, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If

            Case 2
                ' Set up the parameter set parameters required to run a calibration test
                ' *************************************************************************************************************************************
                ' *************************************************************************************************************************************
                ' *************************************************************************************************************************************

                'set the saving name to "Power Test"
                clsParameterSetData(clsActiveSet.objActual).clsSaveName.objDemand = "Power Test"
                ' After this block, the mean current demand written by Case 8 is the only demand
                ' given a non-zero value during the scan. The values from before the test survive
                ' only in clsParameterSetRecord, so that copy must be taken before this Case runs.
                clsParameterSetData(clsActiveSet.objActual).clsShapeLibraryID.objDemand = 0                 ' set the Shape LibID to zero
                clsParameterSetData(clsActiveSet.objActual).clsMeanPowerTarget.objDemand = 0                ' set the Mean power to Zero
                clsParameterSetData(clsActiveSet.objActual).clsPeakPowerTarget.objDemand = 0                ' set the Peak power to Zero
                clsParameterSetData(clsActiveSet.objActual).clsEnergyTarget.objDemand = 0                   ' set the Energy to Zero
                clsParameterSetData(clsActiveSet.objActual).clsMeanCurrentDemand.objDemand = 0              ' set the default current as zero
                clsParameterSetData(clsActiveSet.objActual).clsPeakCurrentDemand.objDemand = 0              ' set the Peak current to Zero
                clsParameterSetData(clsActiveSet.objActual).clsModulationWidth.objDemand = 0                ' set the modulation width to Zero
                clsParameterSetData(clsActiveSet.objActual).clsModulationFrequency.objDemand = 0            ' set the modulation frequency to Zero
                clsParameterSetData(clsActiveSet.objActual).clsRampUpTime.objDemand = 0                     ' set the Laser Turn On Time to Zero
                clsParameterSetData(clsActiveSet.objActual).clsRampDownTime.objDemand = 0                   ' set the Laser Turn Off Time to Zero
                clsParameterSetData(clsActiveSet.objActual).clsPeakPropGain.objDemand = 0                   ' set the Peak Pulse Proportional gain to Zero
                clsParameterSetData(clsActiveSet.objActual).clsPeakIntegGain.objDemand = 0                  ' set the Peak Pulse Integral gain to Zero
                clsParameterSetData(clsActiveSet.objActual).clsPeakDerivGain.objDemand = 0                  ' set the Peak Pulse Differential gain to Zero
                clsParameterSetData(clsActiveSet.objActual).clsMeanPropGain.objDemand = 0                   ' set the Mean Proportional gain to Zero
                clsParameterSetData(clsActiveSet.objActual).clsMeanIntegGain.objDemand = 0                  ' set the Mean Integral gain to Zero
                clsParameterSetData(clsActiveSet.objActual).clsMeanDerivGain.objDemand = 0                  ' set the Mean Differential gain to Zero
                clsParameterSetData(clsActiveSet.objActual).clsHighPowerTrip.objDemand = 0                  ' set the High Power Trip to zero
                clsParameterSetData(clsActiveSet.objActual).clsLowPowerTrip.objDemand = 0                   ' set the Low Power Trip to Zero
                clsParameterSetData(clsActiveSet.objActual).clsExternalVariMode.objDemand = FeatureStatus.Disabled              ' set the Vari to zero
                clsParameterSetData(clsActiveSet.objActual).clsExternalPowerControlEnabled.objDemand = FeatureStatus.Disabled   ' Disable External Power control
                clsParameterSetData(clsActiveSet.objActual).clsExternalTriggerEnabled.objDemand = FeatureStatus.Disabled        ' set the External Trig Enable to zero
                clsParameterSetData(clsActiveSet.objActual).clsVariMode.objDemand = FeatureStatus.Disabled                      ' set the Vari mode to Zero
                clsParameterSetData(clsActiveSet.objActual).clsExternalPowerControlMode.objDemand = FeatureStatus.Disabled      ' set the external power control mode to Zero
                clsParameterSetData(clsActiveSet.objActual).clsExternalTriggerMode.objDemand = FeatureStatus.Disabled           ' set the external trigger mode to Zero
                clsParameterSetData(clsActiveSet.objActual).clsFibrePierceEnabled.objDemand = FeatureStatus.Disabled            ' set the fibre pierce enabled to Zero
                clsParameterSetData(clsActiveSet.objActual).clsParameterSetChangeRampTime.objDemand = 0     ' set the Change Ramp Time to zero

                ' Send all of the parameter set demands to the client program, and the server (via the client)
                frmStart.WriteEntireParameterSetStatusToServer(clsActiveSet.objActual)

                Me.sslabStatus.Text = My.Resources.FiberViewResource.rs_frmPowerTest_sslabStatus_T_Setting_initial_parameter_set_values_
                intScheduler += 1

            Case 3      ' Seek permission to take the laser to the ON state, via the STANDBY state
                ' *************************************************************************************************************************************
                ' *************************************************************************************************************************************
                ' *************************************************************************************************************************************

                ' Only ask once, even if the timer ticks again whilst the question is being shown

                If booLaserInOnStateAlready = False Then
                    ' MessageBox.Show keeps the message loop running, so this timer goes on
                    ' ticking while the question is open. The flag makes those ticks pass over
                    ' Case 3 instead of opening a second question. It is cleared on OK so the next
                    ' run can ask again; on Cancel it stays set until Case 0 clears it.
                    booLaserInOnStateAlready = True     ' Only need to go through once. Break re-entry to this point

                    '    - OK to go to the ON state?
                    '        - NO: abort the test
                    '        - YES: request the STANDBY state
                    If MessageBox.Show(My.Resources.FiberViewResource.rs_frmPowerTest_The_Laser_will_now_be_automatically_taken_to_the_ON_state_ & Environment.NewLine & My.Resources.FiberViewResource.rs_frmPowerTest_Ensure_that_appropriate_Laser_safety_precautions_are_observed_, My.Resources.FiberViewResource.rs_frmPowerTest_Laser_Turning_ON_, MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation) = DialogResult.OK Then
                        booLaserInOnStateAlready = False        ' Re-Enable this code again
                        ' OFF, STANDBY and ON demands are always written together, with exactly
                        ' one of them True; here it is STANDBY.
                        frmStart.LaserServerConnection.LaserData.booLaserOff.varDemand = False                       ' Request server take the laser to STANDBY 
                        frmStart.LaserServerConnection.LaserData.booLaserInStandby.varDemand = True                  ' Request the laser be taken to standby state
                        frmStart.LaserServerConnection.LaserData.booLaserOn.varDemand = False                        ' Do not request the ON state yet
                        Me.sslabStatus.Text = My.Resources.FiberViewResource.rs_frmPowerTest_sslabStatus_T_Taking_Laser_to_STANDBY_state_
                        ' Restarts the failed-check count used by Case 5.
                        intLaserStartDelayCounter = 0
                        intScheduler += 1
                    Else
                        ' Setting 20 is enough to abort, because the next tick runs Case 20 and
                        ' StopPowerTest.
                        intScheduler = 20                 ' Abort the test if the operator does not want to proceed.
                    End If

                End If

            ' This empty step gives one tick, 1.5 s, between the STANDBY request and each check in
            ' Case 5.
            Case 4      ' Continue to remain in Standby
                intScheduler += 1

            Case 5      ' Move the laser from standby state to ON state
                ' Check if the laser has reached STANDBY
                '    - is the laser in standby?
                '        - YES: request laser be taken to ON state
                '        - NO:  delay counter is incremented
                '    - if the delay has timed out then abort the test
                '    - otherwise reset the scheduler to the preceding state

                ' *************************************************************************************************************************************
                ' *************************************************************************************************************************************
                ' *************************************************************************************************************************************
                If frmStart.LaserServerConnection.LaserData.booLaserInStandby.varActual = True Then
                    frmStart.LaserServerConnection.LaserData.booLaserOff.varDemand = False                ' Change laser current to ON state 
                    frmStart.LaserServerConnection.LaserData.booLaserInStandby.varDemand = False          ' Leave the standby state
                    frmStart.LaserServerConnection.LaserData.booLaserOn.varDemand = True                  ' Change laser current to ON state 
                    Me.sslabStatus.Text = My.Resources.FiberViewResource.rs_frmPowerTest_sslabStatus_T_Taking_Laser_to_ON_state_
                    intScheduler += 1
                Else
                    ' Each failed check returns to Case 4, so checks are two ticks (3 s) apart.
                    ' After cLaserStartTime failed checks (5) the test aborts, about 12 s after
                    ' the first check.
                    intLaserStartDelayCounter += 1
                    If intLaserStartDelayCounter >= cLaserStartTime Then
                        intLaserStartDelayCounter = 0
                        intScheduler = 20
                        MessageBox.Show(My.Resources.FiberViewResource.rs_frmPowerTest_Laser_failed_to_reach_STANDBY_state__Power_Test_aborted_, My.Resources.FiberViewResource.rs_frmPowerTest_Fatal_Error, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Else
                        intScheduler = 4
                    End If
                End If

            ' One tick, 1.5 s, is allowed for the laser to ramp up. Case 7 then checks the ON
            ' state once and does not retry.
            Case 6      ' Allow a delay for the Laser to ramp up.
                intScheduler += 1

            Case 7      ' Check to see if laser is ON
                ' *************************************************************************************************************************************
                ' *************************************************************************************************************************************
                ' *************************************************************************************************************************************
                If frmStart.LaserServerConnection.LaserData.booLaserOn.varActual = True Then
                    intScheduler += 1
                Else
                    ' Abort the test if the laser does not get to the ON state
                    intScheduler = 20
                    MessageBox.Show(My.Resources.FiberViewResource.rs_frmPowerTest_Laser_failed_to_reach_ON_state__Power_Test_aborted_, My.Resources.FiberViewResource.rs_frmPowerTest_Fatal_Error, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If

            Case 8      ' Increase demand by one scan step
                '    - increment number of readings data store accumulator ready for next reading
                '    - increment diode demand current for this reading
                '    - add values to test results
                '    - update saving parameter set ready for next test
                '    - transfer parameter set to server
                ' *************************************************************************************************************************************
                ' *************************************************************************************************************************************
                ' *************************************************************************************************************************************
                intNumReadingsTaken += 1                                                    ' Increment the Number of readings data store accumulator ready for next reading
                ' The demand for reading n is n * 0.5 A: reading 1 is 0.5 A and reading 7 is 3.5
                ' A. Multiples of 0.5 are exact in Single, so the >= comparisons in Case 12 are
                ' not upset by rounding. The step is worked out from the reading count, so a
                ' resumed or looped run continues at the next 0.5 A step.
                sfDemandCurrent = CSng(intNumReadingsTaken * cDiodeCurrentIncrement)                   ' Increment the DEMAND Current for this reading


                ' Add values to the test results
                lvPowerTestResults.Items.Add(intNumReadingsTaken.ToString())
                lvPowerTestResults.Items(lvPowerTestResults.Items.Count - 1).SubItems.Add(sfDemandCurrent.ToString())
                lvPowerTestResults.Items(lvPowerTestResults.Items.Count - 1).EnsureVisible()

                ' Update the parameter set ready for next test
                clsParameterSetData(clsActiveSet.objActual).clsMeanCurrentDemand.objDemand = sfDemandCurrent * clsParameterLimits.clsMeanCurrentDemand.lonScaleFactor

                ' Transfer parameter set to server
                frmStart.LaserServerConnection.LaserData.clsParameterSetData(clsActiveSet.objActual).clsMeanCurrentDemand.varDemand = clsParameterSetData(clsActiveSet.objActual).clsMeanCurrentDemand.objDemand
                ' The demand is held in scaled units, amps times lonScaleFactor. It is written to
                ' the local parameter set first, and that same value is then sent to the server
                ' copy.
                sslabStatus.Text = My.Resources.FiberViewResource.rs_frmPowerTest_Setting_current_demand_to_ & sfDemandCurrent.ToString() & My.Resources.FiberViewResource.rs_frmPowerTest__Amps

                intScheduler += 1

            Case 9      ' Check if the current is settling
                '    - update status, waiting for settle
                ' *************************************************************************************************************************************
                ' *************************************************************************************************************************************
                ' *************************************************************************************************************************************
                Me.sslabStatus.Text = My.Resources.FiberViewResource.rs_frmPowerTest_sslabStatus_T_Waiting_for_Laser_output_to_settle_
                intScheduler += 1

            Case 10      ' wait for current to settle
                intScheduler += 1

            Case 11      ' Read the output power
                '    - get the actual output power
                '    - update status
                ' *************************************************************************************************************************************
                ' *************************************************************************************************************************************
                ' *************************************************************************************************************************************

                douMeasuredLaserPower = clsLaserPower.objActual   ' Get the actual laser output power
                ' At the 1500 ms interval the power is read three ticks after Case 8 sent the
                ' demand, about 4.5 s later. Cases 9 and 10 exist only to give this delay. One
                ' full step from Case 8 back to Case 8 takes five ticks, 7.5 s.
                Me.sslabStatus.Text = My.Resources.FiberViewResource.rs_frmPowerTest_Laser_output_power_measured_at_ & douMeasuredLaserPower.ToString() & My.Resources.FiberViewResource.rs_frmPowerTest__Watts_
                intScheduler += 1

            Case 12     ' Process the power reading into the data arrays and draw the graph
                '    - store the data in the array of points to plot
                '    - draw the diode calibration graph
                '    - add the output power to the test results list
                '    - check if the output power is sufficient to proceed
                '    - check if the current demand has reached the end of the allowed range
                ' *************************************************************************************************************************************
                ' *************************************************************************************************************************************
                ' *************************************************************************************************************************************
                sfDiodeCalibrationData(intNumReadingsTaken, 0) = sfDemandCurrent             ' The LASER CURRENT in Amps 
                ' Row n holds reading n, and row 0 is never written here. The array has rows 0 to
                ' 100, which at 0.5 A steps covers demands up to 50 A.
                sfDiodeCalibrationData(intNumReadingsTaken, 1) = CSng(douMeasuredLaserPower)                     ' The OUTPUT POWER in Watts

                ' Draw the diode calibration graph
                DrawDiodeCalibrationGraph(Me, picOutputDisplay, clsLaserSpec.sinAbsoluteMaxDiodeCurrent, ((douTargetMaximumOutputPower) * 1.1), CInt(douTargetMaximumOutputPower), sfOldDiodeCalibrationData, intNumReadingsTaken, sfDiodeCalibrationData, booShowBestFitCalibrationLine)

                ' The power goes on the last list row, which Case 8 added with the reading number
                ' and current. No row may be added between Case 8 and this line, or the power
                ' lands on the wrong reading.
                lvPowerTestResults.Items((lvPowerTestResults.Items.Count - 1)).SubItems.Add(douMeasuredLaserPower.ToString())

                ' The checks run in this order. First, too little light at or above the expected
                ' current fails the run. Next, reaching the target ends the scan. Last, hitting
                ' the absolute maximum current fails the run. The expected current is the stored
                ' maximum diode current in amps, taken in Case 0; once the demand reaches it with
                ' less than 1 W out, the test ends.
                If (sfDemandCurrent >= sfMinCurrentDemandForWhichOutputPowerIsExpected) And (douMeasuredLaserPower < cMinimumOutputPower) Then
                    strMaintText = My.Resources.FiberViewResource.rs_frmPowerTest_Failed_Calibration__Power_not_increasing__P___ & douMeasuredLaserPower.ToString() & ", I = " & sfDemandCurrent.ToString()
                    LogMaint()
                    intScheduler = 20
                    MessageBox.Show(My.Resources.FiberViewResource.rs_frmPowerTest_Laser_output_power_is_not_increasing__Power_Test_aborted_, My.Resources.FiberViewResource.rs_frmPowerTest_Fatal_Error, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

                ElseIf douMeasuredLaserPower >= douTargetMaximumOutputPower Then
                    sslabStatus.Text = My.Resources.FiberViewResource.rs_frmPowerTest_sslabStatus_T_Target_Laser_output_power_has_been_reached_
                    intScheduler += 1
                ElseIf (sfDemandCurrent >= clsLaserSpec.sinAbsoluteMaxDiodeCurrent) Then
                    strMaintText = My.Resources.FiberViewResource.rs_frmPowerTest_Failed_Calibration__Failed_to_reach_target_power__P___ & douMeasuredLaserPower.ToString() & ", I = " & sfDemandCurrent.ToString()
                    LogMaint()
                    intScheduler = 20
                    MessageBox.Show(My.Resources.FiberViewResource.rs_frmPowerTest_Unable_to_achieve_target_power_at_maximum_current_demand__Power_Test_aborted_, My.Resources.FiberViewResource.rs_frmPowerTest_Fatal_Error, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Else
                    'Increase the current demand by 0.5 amps if we still require more information 
                    'before we can fit a slope to the information.
                    If (sfDemandCurrent + cDiodeCurrentIncrement) >= CSng(clsLaserSpec.sinMaxDiodeCurrent / clsParameterLimits.clsMeanCurrentDemand.lonScaleFactor) Then
                        ' Check if the next step is still within the absolute maximum diode current
                        If (sfDemandCurrent + cDiodeCurrentIncrement) <= clsLaserSpec.sinAbsoluteMaxDiodeCurrent Then
                            ' When the next step would reach the stored maximum diode current,
                            ' that limit is raised to exactly the next step and sent as zone
                            ' parameter 4 before the demand goes up. For example, with a 3.5 A
                            ' limit and a 3.0 A demand, the next step of 3.5 A meets the limit, so
                            ' the limit becomes 3.5 A times lonScaleFactor. Each later step raises
                            ' it again by 0.5 A. StopPowerTest restores only the parameter set, so
                            ' a limit raised here stays in clsLaserSpec after a stop.
                            clsLaserSpec.sinMaxDiodeCurrent = CSng((sfDemandCurrent + cDiodeCurrentIncrement) * clsParameterLimits.clsMeanCurrentDemand.lonScaleFactor)
                            frmStart.ExecuteSingleCommunicationsTask("SetProtectedVariableZoneParameter,1,2,3,4," & Format(LaserControlZones.ADCDACCalibration, "") & ",1," & Format(CStr(4) & ",0,0,0," & Format(clsLaserSpec.sinMaxDiodeCurrent, ""), ""))
                            sslabStatus.Text = My.Resources.FiberViewResource.rs_frmPowerTest_sslabStatus_T_Increasing_maximum_demand_current_
                            intScheduler = 8
                        Else
                            strMaintText = My.Resources.FiberViewResource.rs_frmPowerTest_Failed_Calibration__Failed_to_reach_target_power__P___ & douMeasuredLaserPower.ToString() & ", I = " & sfDemandCurrent.ToString()
                            LogMaint()
                            intScheduler = 20
                            MessageBox.Show(My.Resources.FiberViewResource.rs_frmPowerTest_Unable_to_achieve_target_power_at_maximum_current_demand__Power_Test_aborted_, My.Resources.FiberViewResource.rs_frmPowerTest_Fatal_Error, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        End If
                    Else
                        ' The next step is still below the stored limit, so only the demand
                        ' changes.
                        intScheduler = 8
                    End If
                End If

            Case 13     ' Scheduled action to be performed after all data points have been obtained
                '    - request the laser switches to OFF state
                ' *************************************************************************************************************************************
                ' *************************************************************************************************************************************
                ' *************************************************************************************************************************************
                frmStart.LaserServerConnection.LaserData.booLaserOff.varDemand = True                                        ' Reset laser current to OFF state 
                ' The laser is sent to OFF before the fit is calculated, so it is already off
                ' while the operator is asked to save.
                frmStart.LaserServerConnection.LaserData.booLaserInStandby.varDemand = False                      ' Cancel any standby request
                frmStart.LaserServerConnection.LaserData.booLaserOn.varDemand = False                        ' Reset laser current to OFF state 
                Me.sslabStatus.Text = My.Resources.FiberViewResource.rs_frmPowerTest_sslabStatus_T_Taking_Laser_to_OFF_state_
                intScheduler += 1

            Case 14
                ' Declare Regression Shape Class object
                Dim RegObj As New clsRegressionObject

                'Initialise the current demand to slope fitting data arrays.
                RegObj.Degree = 1

                'Fit a straight line to the current versus power data, then evaluate it
                'between 2 amps and 3 amps, where the laser should not have reached its
                'maximum output power and the data should be very linear.
                For intDiodeCalibrationDataPointer = 0 To (intNumReadingsTaken - 1)                            ' Define data array with diode calibration data
                    RegObj.XYAdd(sfDiodeCalibrationData(intDiodeCalibrationDataPointer + 1, 0), sfDiodeCalibrationData(intDiodeCalibrationDataPointer + 1, 1))    ' Add points
                Next intDiodeCalibrationDataPointer

                ' RegVal gives the fitted power at a current, so despite their names these two
                ' locals hold the fitted power at 2 A and at 3 A. The fit uses every reading from
                ' row 1 to intNumReadingsTaken.
                sfCurrentCalibrationGraphYAxisIntercept = CSng(RegObj.RegVal(cMinCurrentValueToUseForSlopeCalculation))                ' and get output at minimum
                sfCurrentCalibrationGraphGradient = CSng(RegObj.RegVal(cMaxCurrentValueToUseForSlopeCalculation))                      ' and get output at maximum

                ' Check that the gradient of the graph is POSITIVE
                If sfCurrentCalibrationGraphGradient < sfCurrentCalibrationGraphYAxisIntercept Then
                    ' A fitted power at 3 A lower than at 2 A means the slope is negative, and the
                    ' test ends here without a result.
                    strMaintText = My.Resources.FiberViewResource.rs_frmPowerTest_Failed_Calibration__Power_not_increasing__P___ & douMeasuredLaserPower.ToString() & ", I = " & sfDemandCurrent.ToString()
                    LogMaint()
                    intScheduler = 20
                    MessageBox.Show(My.Resources.FiberViewResource.rs_frmPowerTest_Laser_output_power_is_not_increasing__Power_Test_aborted_, My.Resources.FiberViewResource.rs_frmPowerTest_Fatal_Error, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Else
                    ' Continue with the calculation
                    sfGradient = (sfCurrentCalibrationGraphGradient - sfCurrentCalibrationGraphYAxisIntercept) / (cMaxCurrentValueToUseForSlopeCalculation - cMinCurrentValueToUseForSlopeCalculation)
                    ' The fit is a straight line, so the slope between the 2 A and 3 A points is
                    ' the line's own slope. Stepping back 3 A from the 3 A point gives its value
                    ' at 0 A. For example, fitted values of 35 W at 2 A and 55 W at 3 A give a
                    ' gradient of (55 - 35) / (3 - 2) = 20 W/A and an intercept of 55 - 20 * 3 =
                    ' -5 W.
                    sfYIntercept = sfCurrentCalibrationGraphGradient - (sfGradient * cMaxCurrentValueToUseForSlopeCalculation)
                    ' This is the current at which the line reaches the target power. With a 100 W
                    ' target and the line above, (100 - (-5)) / 20 = 5.25 A. The value is in amps;
                    ' Case 17 scales it before writing it as the maximum diode current.
                    sfCurrentRequiredToMeetSpec = CSng((douTargetMaximumOutputPower - sfYIntercept) / sfGradient)
                    labNewYInterceptVal.Text = Format(sfYIntercept, "0.00")
                    labNewGradientVal.Text = Format(sfGradient, "0.00")
                    labNewMaxDiodeCurrentVal.Text = Format(sfCurrentRequiredToMeetSpec, "0.00")
                    sslabStatus.Text = My.Resources.FiberViewResource.rs_frmPowerTest_sslabStatus_T_Calculating_
                    intScheduler += 1
                End If

            Case 15     ' Messages after power limit reached 
                ' *************************************************************************************************************************************
                ' *************************************************************************************************************************************
                ' *************************************************************************************************************************************

                btnSaveCalibrationResults.Enabled = True
                sslabStatus.Text = My.Resources.FiberViewResource.rs_frmPowerTest_Press__Save_Cal__if_you_wish_to_apply_the_calibration_results_
                intScheduler += 1
                ' The state was moved on before this box is shown. Ticks that arrive while it is
                ' open run Case 16 and start flashing the save button instead of showing this box
                ' again.
                MessageBox.Show(My.Resources.FiberViewResource.rs_frmPowerTest_Laser_output_power_test_is_complete_ & Environment.NewLine & My.Resources.FiberViewResource.rs_frmPowerTest_Press__Save_Cal__to_apply_the_new_maximum_diode_current_limit & Environment.NewLine & My.Resources.FiberViewResource.rs_frmPowerTest_or_stop_the_test_to_proceed_without_applying_changes, My.Resources.FiberViewResource.rs_frmPowerTest_Power_Test_Complete, MessageBoxButtons.OK, MessageBoxIcon.Information)

            ' Waits here, one font swap per tick (every 1.5 s), until
            ' btnSaveCalibrationResults_Click moves the state to 17. Stopping instead ends the
            ' test with nothing saved.
            Case 16     ' Flash the save button font into bold face on each scan iteration to draw operator attention to the save function on screen.
                booSaveButtonBoldFont = Not (booSaveButtonBoldFont)         ' Change flash state for save button
                If booSaveButtonBoldFont = True Then
                    btnSaveCalibrationResults.Font = fntBoldFont            ' Set font bold
                Else
                    btnSaveCalibrationResults.Font = fntRegularFont         ' Set font regular
                End If

                ' The scheduler only moves on when the operator presses the save button

            Case 17     ' Save the calibration results when instructed
                '    - update max diode current
                '    - update PowerSlope
                '    - update PowerOffset
                '    - record when this test has been carried out
                '    - log what was set
                ' *************************************************************************************************************************************
                ' *************************************************************************************************************************************
                ' *************************************************************************************************************************************
                clsLaserSpec.sinMaxDiodeCurrent = sfCurrentRequiredToMeetSpec * clsParameterLimits.clsMeanCurrentDemand.lonScaleFactor ' Calculate current required to meet specification
                ' Zone parameter 4 receives the new maximum diode current in scaled units.
                ' Parameters 6 and 5 receive the intercept and the gradient times 100, so an
                ' intercept of -5 W goes out as -500 and a gradient of 20.5 W/A as 2050. The log
                ' entry below records the same values in A, W/A and W.
                frmStart.ExecuteSingleCommunicationsTask("SetProtectedVariableZoneParameter,1,2,3,4," & Format(LaserControlZones.ADCDACCalibration, "") & ",1," & Format(CStr(4) & ",0,0,0," & Format(clsLaserSpec.sinMaxDiodeCurrent, ""), ""))

                ' Store current power output calibration in laser head
                ' Offset for calibration.
                frmStart.ExecuteSingleCommunicationsTask("SetProtectedVariableZoneParameter,1,2,3,4," & Format(LaserControlZones.ADCDACCalibration, "") & ",1," & Format(CStr(6) & ",0,0,0," & Format(sfYIntercept * 100, ""), ""))

                ' Store current power output calibration in laser head
                ' Gradient for calibration.
                frmStart.ExecuteSingleCommunicationsTask("SetProtectedVariableZoneParameter,1,2,3,4," & Format(LaserControlZones.ADCDACCalibration, "") & ",1," & Format(CStr(5) & ",0,0,0," & Format(sfGradient * 100, ""), ""))

                datLastDiodeCalibrationDate = Date.Today
                ' The date and the flag go under BaseCurrentUserKey, the laser serial number and
                ' \Config, so each laser keeps its own record. The display timer shows the date
                ' from datLastDiodeCalibrationDate.
                My.Computer.Registry.SetValue(BrandString.BaseCurrentUserKey & clsLaserSpec.strSerialNumber & "\Config", "LastDiodeCalibrationDate", datLastDiodeCalibrationDate)

                booDiodesHaveBeenCalibrated = True
                My.Computer.Registry.SetValue(BrandString.BaseCurrentUserKey & clsLaserSpec.strSerialNumber & "\Config", "DiodesHaveBeenCalibrated", booDiodesHaveBeenCalibrated)
                strMaintText = My.Resources.FiberViewResource.rs_frmPowerTest_Successful_Calibration__I___ & Format(sfCurrentRequiredToMeetSpec, "0.00") & ", M = " & Format(sfGradient, "0.00") & ", C = " & Format(sfYIntercept, "0.00")
                LogMaint()

                shoEventNum = 200
                TrapEvents()

                Me.sslabStatus.Text = My.Resources.FiberViewResource.rs_frmPowerTest_sslabStatus_T_Setting_maximum_diode_current_
                ' StopPowerTest offers a restart whenever this flag is set. Nothing in this form
                ' clears it, so every later stop asks again.
                booRestartRequired = True
                intScheduler += 1

            Case 18
                'Test has successfully completed, so update screen accordingly.
                sspbProgress.Value = sspbProgress.Maximum
                sslabStatus.Text = My.Resources.FiberViewResource.rs_frmPowerTest_sslabStatus_T_Success__Power_Test_complete_
                ' Ending through Case 20 keeps intScheduler at 20 while StopPowerTest runs, so the
                ' completed run is not logged as aborted.
                intScheduler = 20

            Case 20         ' Exit state following stop command
                '    - stop the power test
                ' *************************************************************************************************************************************
                ' *************************************************************************************************************************************
                ' *************************************************************************************************************************************
                StopPowerTest()

        End Select

    End Sub
#End Region

#Region "Manual Diode Calibration Timer"

    ''' <summary>
    ''' Shares intScheduler, sspbProgress and the reading array with the automatic test. Only states
    ''' 0 to 2 exist here; after Case 2 the state is 3 and later ticks do nothing.
    ''' </summary>
    Private Sub tmrManualDiodeCalibration_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrManualDiodeCalibration.Tick

        ' ************************************************************************************************************************************************************************************************************
        ' The set-up phases follow the automatic laser power-current calibration procedure. The difference is that the laser diode is
        ' driven at an appropriately low level where light should not be produced. The user then drives the laser manually, reads the
        ' power level on the screen and then uses this information as the basis for calibration up to the point where a best fit line is found.
        ' ************************************************************************************************************************************************************************************************************

        Static booLaserInOnStateAlready As Boolean                  ' Set whilst the operator is being asked to turn the laser ON

        ' Check that scheduler number never decreases, for display purposes it should index upwards.
        If intScheduler > sspbProgress.Value Then sspbProgress.Value = intScheduler

        Select Case intScheduler

            Case 0
                ' Set up procedure
                '    - select parameter set 1
                '    - copy data from parameter set 1 into a record
                '    - set the demand current to zero
                ' *************************************************************************************************************************************
                ' *************************************************************************************************************************************
                ' *************************************************************************************************************************************

                ' Get ready to start the Power Test
                '    - current diode calibration data point number is zero
                '    - default current is zero
                '    - get the maximum peak power demand
                '    - set the minimum current demand for which output power is expected
                '    - get "live" parameter set data into a record
                '    - clear the test results
                '    - set the default titles for "existing parameter set information"


                ' Re Dimension the diode calibration data array
                ReDim sfDiodeCalibrationData(cMaxPossibleDiodeCalibrationReadings, 1)


                sfDemandCurrent = 0                                                                                ' default current is zero
                intNumReadingsTaken = 0                                                                            ' initialise the Number of readings data store accumulator
                douTargetMaximumOutputPower = GetMaxPowerAndHeadroom()                                             ' get the maximum permissible peak power demand
                sfMinCurrentDemandForWhichOutputPowerIsExpected = clsLaserSpec.sinMaxDiodeCurrent / clsParameterLimits.clsMeanCurrentDemand.lonScaleFactor ' set the Minimum current demand for which output power is expected
                clsParameterSetRecord = ObjectCopy(clsParameterSetData(clsActiveSet.objActual))                    ' get "live" parameter set data into this record
                lvManualPowerTestResults.Items.Clear()                                                                   ' clear the test results
                labManOldMaxDiodeCurrent.Text = Format(clsLaserSpec.sinMaxDiodeCurrent / clsParameterLimits.clsMeanCurrentDemand.lonScaleFactor, "0.00")      ' set the default titles for "existing parameter set information"
                labManOldGradient.Text = Format(clsLaserSpec.sinCurrentDiodeCalibrationGraphGradient, "0.00")
                labManOldYAxisIntercept.Text = Format(clsLaserSpec.sinCurrentDiodeCalibrationGraphYAxisIntercept, "0.00")
                labManNewYAxisIntercept.Text = My.Resources.FiberViewResource.rs_Dash
                labManNewGradient.Text = My.Resources.FiberViewResource.rs_Dash
                labManNewMaxDiodeCurrent.Text = My.Resources.FiberViewResource.rs_Dash
                btnManSaveCalibrationResults.Enabled = False                                                          ' disable the save results (ALL) function
                cboManPowerMeterType.Enabled = False                                                                '  Set the power meter type to external
                booLaserInOnStateAlready = False                                                                   ' Initially, assume laser is not in ON state

                ' The Manual Test spinner may now reach the absolute maximum current, above the
                ' stored maximum that Load allowed.
                nudMeanDemand.Maximum = clsLaserSpec.sinAbsoluteMaxDiodeCurrent
                nudMeanDemand.Minimum = 0
                nudMeanDemand.DecimalPlaces = 2
                nudMeanDemand.Increment = 0.01
                nudMeanDemand.Value = nudMeanDemand.Minimum
                sspbProgress.Value = 0

                ' Draw the diode calibration graph
                DrawDiodeCalibrationGraph(Me, picOutputDisplay, clsLaserSpec.sinAbsoluteMaxDiodeCurrent, ((douTargetMaximumOutputPower) * 1.1), CInt(douTargetMaximumOutputPower), sfOldDiodeCalibrationData, intNumReadingsTaken, sfDiodeCalibrationData, False)

                ' Initialise status message and demand the required parameter set number
                Me.sslabStatus.Text = My.Resources.FiberViewResource.rs_frmPowerTest_sslabStatus_T_Initialising_
                clsActiveSet.objDemand = cParameterSetToBeUsed                       ' Load parameter set (shape record) 
                frmStart.LaserServerConnection.LaserData.intActiveParameterSetNumber.varDemand = clsActiveSet.objDemand                                            ' Make sure that the server also loads the parameter set

                ' Order the active parameter set to be changed and wait for this to happen
                frmStart.LoadingNewParameterSet(True)
                Me.sslabStatus.Text = My.Resources.FiberViewResource.rs_frmPowerTest_Selecting_parameter_set_ & cParameterSetToBeUsed.ToString & "."  ' Show next parameter set number
                tmrManualDiodeCalibration.Interval = 1000                                    ' Set timer to tick every second
                intScheduler += 1

            Case 1
                ' If parameter set data has now been loaded into "live" register then copy data into record
                If clsActiveSet.objActual = cParameterSetToBeUsed Then

                    ' Copy data from parameter set into record
                    ' *************************************************************************************************************************************
                    ' *************************************************************************************************************************************
                    ' *************************************************************************************************************************************
                    clsParameterSetRecord = ObjectCopy(clsParameterSetData(clsActiveSet.objActual))
                    Me.sslabStatus.Text = My.Resources.FiberViewResource.rs_frmPowerTest_Making_a_copy_of_parameter_set_ & cParameterSetToBeUsed.ToString & "."
                    intScheduler += 1

                Else
                    ' Ensure that the scheduler is set to exit and request that the program stops this test now
                    intScheduler = 20
                    MessageBox.Show(My.Resources.FiberViewResource.rs_frmPowerTest_Failed_to_select_parameter_set_ & cParameterSetToBeUsed.ToString & My.Resources.FiberViewResource.rs_frmPowerTest___Power_Test_aborted_, My.Resources.FiberViewResource.rs_frmPowerTest_Fatal_Error, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If

            Case 2
                ' Set up the parameter set parameters required to run a calibration test
                ' *************************************************************************************************************************************
                ' *************************************************************************************************************************************
                ' *************************************************************************************************************************************

                'set the saving name to "Power Test"
                clsParameterSetData(clsActiveSet.objActual).clsSaveName.objDemand = "Power Test"
                clsParameterSetData(clsActiveSet.objActual).clsShapeLibraryID.objDemand = 0                 ' set the Shape LibID to zero
                clsParameterSetData(clsActiveSet.objActual).clsMeanPowerTarget.objDemand = 0                ' set the Mean power to Zero
                clsParameterSetData(clsActiveSet.objActual).clsPeakPowerTarget.objDemand = 0                ' set the Peak power to Zero
                clsParameterSetData(clsActiveSet.objActual).clsEnergyTarget.objDemand = 0                   ' set the Energy to Zero
                clsParameterSetData(clsActiveSet.objActual).clsMeanCurrentDemand.objDemand = 0              ' set the default current as zero
                clsParameterSetData(clsActiveSet.objActual).clsPeakCurrentDemand.objDemand = 0              ' set the Peak current to Zero
                clsParameterSetData(clsActiveSet.objActual).clsModulationWidth.objDemand = 0                ' set the modulation width to Zero
                clsParameterSetData(clsActiveSet.objActual).clsModulationFrequency.objDemand = 0            ' set the modulation frequency to Zero
                clsParameterSetData(clsActiveSet.objActual).clsRampUpTime.objDemand = 0                     ' set the Laser Turn On Time to Zero
                clsParameterSetData(clsActiveSet.objActual).clsRampDownTime.objDemand = 0                   ' set the Laser Turn Off Time to Zero
                clsParameterSetData(clsActiveSet.objActual).clsPeakPropGain.objDemand = 0                   ' set the Peak Pulse Proportional gain to Zero
                clsParameterSetData(clsActiveSet.objActual).clsPeakIntegGain.objDemand = 0                  ' set the Peak Pulse Integral gain to Zero
                clsParameterSetData(clsActiveSet.objActual).clsPeakDerivGain.objDemand = 0                  ' set the Peak Pulse Differential gain to Zero
                clsParameterSetData(clsActiveSet.objActual).clsMeanPropGain.objDemand = 0                   ' set the Mean Proportional gain to Zero
                clsParameterSetData(clsActiveSet.objActual).clsMeanIntegGain.objDemand = 0                  ' set the Mean Integral gain to Zero
                clsParameterSetData(clsActiveSet.objActual).clsMeanDerivGain.objDemand = 0                  ' set the Mean Differential gain to Zero
                clsParameterSetData(clsActiveSet.objActual).clsHighPowerTrip.objDemand = 0                  ' set the High Power Trip to zero
                clsParameterSetData(clsActiveSet.objActual).clsLowPowerTrip.objDemand = 0                   ' set the Low Power Trip to Zero
                clsParameterSetData(clsActiveSet.objActual).clsExternalVariMode.objDemand = FeatureStatus.Disabled              ' set the Vari to zero
                clsParameterSetData(clsActiveSet.objActual).clsExternalPowerControlEnabled.objDemand = FeatureStatus.Disabled   ' Disable External Power control
                clsParameterSetData(clsActiveSet.objActual).clsExternalTriggerEnabled.objDemand = FeatureStatus.Disabled        ' set the External Trig Enable to zero
                clsParameterSetData(clsActiveSet.objActual).clsVariMode.objDemand = FeatureStatus.Disabled                      ' set the Vari mode to Zero
                clsParameterSetData(clsActiveSet.objActual).clsExternalPowerControlMode.objDemand = FeatureStatus.Disabled      ' set the external power control mode to Zero
                clsParameterSetData(clsActiveSet.objActual).clsExternalTriggerMode.objDemand = FeatureStatus.Disabled           ' set the external trigger mode to Zero
                clsParameterSetData(clsActiveSet.objActual).clsFibrePierceEnabled.objDemand = FeatureStatus.Disabled            ' set the fibre pierce enabled to Zero
                clsParameterSetData(clsActiveSet.objActual).clsParameterSetChangeRampTime.objDemand = 0     ' set the Change Ramp Time to zero

                ' Send all of the parameter set demands to the client program, and the server (via the client)
                frmStart.WriteEntireParameterSetStatusToServer(clsActiveSet.objActual)

                Me.sslabStatus.Text = My.Resources.FiberViewResource.rs_frmPowerTest_sslabStatus_T_Setting_initial_parameter_set_values_
                intScheduler += 1


        End Select

    End Sub
#End Region

#Region "Timer2 Event Handler - Display Update Timer"
    ' Purpose:      Update the toolbar buttons and the last calibration date on the screen.

    Private Sub tmrUpdateDisplay_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrUpdateDisplay.Tick

        ' ************************************************************************************************************************************************************************************************************
        If tabTestType.SelectedIndex = 0 Then
            ' Runs every 250 ms. Start, Pause and Stop follow the test state only on the Auto Cal
            ' tab, index 0. On the other tabs Start is disabled and Pause and Stop keep whatever
            ' state they last had.
            Select Case eTestState
                Case TestState.Stopped
                    tslbtnStartTest.Enabled = True
                    tslbtnPauseTest.Enabled = False
                    tslbtnStopTest.Enabled = False
                Case TestState.Paused
                    tslbtnStartTest.Enabled = True
                    tslbtnPauseTest.Enabled = False
                    tslbtnStopTest.Enabled = True
                Case TestState.Running
                    tslbtnStartTest.Enabled = False
                    tslbtnPauseTest.Enabled = True
                    tslbtnStopTest.Enabled = True
            End Select

        Else
            tslbtnStartTest.Enabled = False

        End If

        If booDiodesHaveBeenCalibrated = False Then
            labLastCalibrated.Text = My.Resources.FiberViewResource.rs_frmPowerTest_Last_Calibrated___Never
        Else
            labLastCalibrated.Text = My.Resources.FiberViewResource.rs_frmPowerTest_Last_Calibrated___ & CStr(datLastDiodeCalibrationDate)
        End If

    End Sub
#End Region

#Region "Form Support Procedures"

#Region "Set Initial State of Menu and Toolbar Controls"
    ''' <summary>
    ''' The form opens on the Manual Test tab. The display timer therefore keeps Start disabled
    ''' until the Auto Cal tab is chosen.
    ''' </summary>
    Private Sub SetInitialStateOfMenuAndToolbarControls()
        ' *************************************************************************************************************************************
        ' Set the initial state of all screen objects
        ' ************************************************************************************************************************************        

        ' Default Form display
        Me.tabTestType.SelectedTab = tabTestType_ManualTest

        ' Toolbar
        tslbtnStartTest.Enabled = False
        tslbtnPauseTest.Enabled = False
        tslbtnStopTest.Enabled = False
        ' This button leads to this screen, so it is kept disabled here.
        tslbtnPowerTest.Enabled = False

    End Sub
#End Region

#Region "Draw Diode Calibration Graph"
    ''' <summary>
    ''' Draws on a fresh bitmap on every call and replaces the picture box image, so nothing from an
    ''' earlier plot remains.
    ''' </summary>
    Private Sub DrawDiodeCalibrationGraph(ByVal frmCallingForm As System.Windows.Forms.Form, ByVal picOutputDisplay As System.Windows.Forms.PictureBox, ByVal sfMaxXAxisValue As Single, ByVal sfMaxYAxisValue As Single, ByVal intTargetLevel As Integer, ByVal sinOldData(,) As Single, ByVal intNumberOfDataPoints As Integer, ByVal sinNewData(,) As Single, ByVal booShowBestFitLine As Boolean)
        ' Parameters
        ' 	sfMaxXAxisValue         • Maximum x axis value (A)
        ' 	sfMaxYAxisValue         • Maximum y axis value (W)
        ' 	intTargetLevel          • Target level to be marked on the y axis
        ' 	sinOldData              • Array of OLD data points
        ' 	intNumberOfDataPoints   • Number of NEW data points
        ' 	sinNewData              • Array of NEW data points
        ' 	booShowBestFitLine      • Flag to show best fit line

        Dim intBorderLeft As Integer = 35                               ' Border, left side of picturebox (space for axis labels)
        Dim intBorderRight As Integer = 20                              ' Border, right side of picturebox
        Dim intBorderBottom As Integer = 16                             ' Border, bottom of picturebox (space for axis labels)
        Dim intBorderTop As Integer = 7                                 ' Border, top of picturebox
        Dim intNumGridRowsY As Integer = 5                              ' Number of grid rows (y, power axis)
        Dim intNumGridColumnsX As Integer = 5                           ' Number of grid columns (x, current axis)
        Dim intAxisTickLength As Integer = 5                            ' Length of the axis division marks
        Dim intTargetHeight As Integer = picOutputDisplay.Height - (intBorderBottom + intBorderTop)    ' Height of the plotting area
        ' With the designer size of 396 x 255 px, the plotting area is 341 x 232 px.
        Dim intTargetWidth As Integer = picOutputDisplay.Width - (intBorderLeft + intBorderRight)      ' Width of the plotting area

        ' Draw onto a new bitmap, which clears any previous drawing
        Dim Bmp As New Bitmap(picOutputDisplay.Width, picOutputDisplay.Height)  ' Using specified size, set bmp size
        Dim gaGraph As Graphics = Graphics.FromImage(Bmp)                       ' Use bmp as graphics source of gaGraph

        ' Set-up pens ready for drawing
        Dim gbGrid As New Pen(colNewCalibrationData, 2)                 ' New calibration data pen
        gbGrid.LineJoin = Drawing2D.LineJoin.Miter
        Dim gaAxis As New Pen(Color.Black, 1)                           ' Axis pen
        Dim gpSoftGrid As New Pen(Color.WhiteSmoke, 1)                  ' Soft grid pen
        gpSoftGrid.DashStyle = Drawing2D.DashStyle.Dash                 ' Make a softer grid
        Dim gpTargetLevel As New Pen(colTargetOutputPower, 1)           ' Target level pen
        gpTargetLevel.DashStyle = Drawing2D.DashStyle.Dash              ' Make a dashed line
        Dim gpOldData As New Pen(colOldCalibrationData, 1)              ' Old calibration data pen
        gpOldData.DashStyle = Drawing2D.DashStyle.Dash                  ' Make a dashed line
        Dim gpBestFitLine As New Pen(colBestFit, 1)                     ' Best fit line pen
        gpBestFitLine.DashStyle = Drawing2D.DashStyle.Dash              ' Make a dashed line
        gpBestFitLine.LineJoin = Drawing2D.LineJoin.Miter

        ' Calculate scaling factors
        Dim sfAxisScaleX As Single = intTargetWidth / sfMaxXAxisValue      ' Pixels per Amp
        ' For example, 6 A on the x axis gives 341 / 6 ≈ 56.8 px/A, and 110 W on the y axis gives
        ' 232 / 110 ≈ 2.1 px/W. The test passes the target times 1.1 as the y maximum, so a 100 W
        ' target line sits at about 91% of the height.
        Dim sfAxisScaleY As Single = intTargetHeight / sfMaxYAxisValue     ' Pixels per Watt

        ' Drawing graph (origin bottom left corner)
        Dim ptXAxisStart As New Point(intBorderLeft, picOutputDisplay.Height - intBorderBottom)                    ' Origin, bottom of the y axis
        Dim ptYAxisStart As New Point(intBorderLeft, intBorderTop)                                                 ' Top of the y axis
        ' 232 / 5 = 46.4, which rounds to 46 px. Five steps of 46 px end 2 px below the top of the
        ' axis.
        Dim intXAxisYStep As Integer = CInt(intTargetHeight / intNumGridRowsY)                                     ' Calculate the y distance between cells
        Dim ptXAxisYDivision As New Point(intBorderLeft - intAxisTickLength, ptXAxisStart.Y - intXAxisYStep)       ' Start of the y axis division mark
        Dim ptYAxisYDivision As New Point(intBorderLeft, ptXAxisStart.Y - intXAxisYStep)                           ' End of the y axis division mark
        Dim fntAxisLabels As New Font("Arial", 8, FontStyle.Regular)                                               ' Y axis label font

        ' Draw the y axis
        gaGraph.DrawLine(gaAxis, ptXAxisStart, ptYAxisStart)

        ' Draw the y axis divisions, labels and gridlines
        Dim intX As Integer                                                                                         ' Y axis counter index
        Dim strLabel As String                                                                                      ' Y axis label
        For intX = 1 To intNumGridRowsY
            gaGraph.DrawLine(gaAxis, ptXAxisYDivision, ptYAxisYDivision)                                            ' Draw division
            ' Labels run at sfMaxYAxisValue * i / 5; for 110 W they read 22.0, 44.0, 66.0, 88.0
            ' and 110.0.
            strLabel = Format(sfMaxYAxisValue * (intX / intNumGridRowsY), "0.0")
            gaGraph.DrawString(strLabel, fntAxisLabels, Brushes.Black, 0, ptXAxisYDivision.Y - intAxisTickLength)   ' Position the axis value

            ' Draw gridline
            gaGraph.DrawLine(gpSoftGrid, ptYAxisYDivision.X, ptYAxisYDivision.Y, intBorderLeft + intTargetWidth, ptYAxisYDivision.Y)

            ptXAxisYDivision.Y -= intXAxisYStep                                                                     ' Select increment (y)
            ptYAxisYDivision.Y -= intXAxisYStep                                                                     ' Select increment (y)
        Next intX

        ' Set up the x axis
        Dim ptXAxisXStart As New Point(intBorderLeft, picOutputDisplay.Height - intBorderBottom)                   ' Start of the x axis
        Dim ptXAxisEnd As New Point(intBorderLeft + intTargetWidth, picOutputDisplay.Height - intBorderBottom)     ' End of the x axis
        ' The x spacing divides by intNumGridRowsY while the loop below counts intNumGridColumnsX.
        ' The last division lands on the axis end only while both counts are equal. Here 341 / 5 =
        ' 68.2 rounds to 68 px.
        Dim intYAxisXStep As Integer = CInt(intTargetWidth / intNumGridRowsY)                                      ' Distance between cells on the x axis
        Dim ptXAxisXDivision As New Point(intBorderLeft + intYAxisXStep, ptXAxisXStart.Y)                          ' Start of the x axis division mark
        Dim ptYAxisXDivision As New Point(intBorderLeft + intYAxisXStep, ptXAxisXStart.Y + intAxisTickLength)      ' End of the x axis division mark
        Dim fntXAxisLabels As New Font("Arial", 8, FontStyle.Regular)                                              ' X axis label font

        ' Draw the x axis
        gaGraph.DrawLine(gaAxis, ptXAxisXStart, ptXAxisEnd)

        ' Draw the x axis divisions, labels and gridlines
        For intY As Integer = 1 To intNumGridColumnsX
            gaGraph.DrawLine(gaAxis, ptXAxisXDivision, ptYAxisXDivision)
            Dim strYLabel As String = Format(sfMaxXAxisValue * (intY / intNumGridColumnsX), "0.0")
            ' The label width is measured with a Graphics from the calling form, so the label can
            ' be centred under its mark. The measuring Graphics is released on each pass.
            Dim gMeasure As Graphics = frmCallingForm.CreateGraphics()
            Dim intCurrentLabelWidth As Integer = CInt(gMeasure.MeasureString(strYLabel, fntXAxisLabels).Width)     ' Width of the label
            gMeasure.Dispose()
            gaGraph.DrawString(strYLabel, fntXAxisLabels, Brushes.Black, CSng(ptXAxisXDivision.X - (intCurrentLabelWidth / 2)), ptYAxisXDivision.Y)   ' Position the axis value

            ' Draw gridline
            gaGraph.DrawLine(gpSoftGrid, ptXAxisXDivision.X, ptXAxisXDivision.Y, ptXAxisXDivision.X, intBorderTop)
            ptXAxisXDivision.X += intYAxisXStep                                                                     ' Select increment (x)
            ptYAxisXDivision.X += intYAxisXStep                                                                     ' Select increment (x)
        Next intY

        ' Draw the target output power line
        gaGraph.DrawLine(gpTargetLevel, intBorderLeft, picOutputDisplay.Height - intBorderBottom - (intTargetLevel * sfAxisScaleY), intBorderLeft + intTargetWidth, picOutputDisplay.Height - intBorderBottom - (intTargetLevel * sfAxisScaleY))

        ' Draw the original calibration line
        Dim sfX1 As Single                                                                                                      ' X1 value
        Dim sfY1 As Single                                                                                                      ' Y1 value
        Dim sfX2 As Single                                                                                                      ' X2 value
        Dim sfY2 As Single                                                                                                      ' Y2 value

        ' intTargetLevel is whole watts, because the callers pass the target through CInt.
        sfX1 = intBorderLeft + (sinOldData(1, 0) * sfAxisScaleX)                                                                ' Calculate X1 value
        sfY1 = (picOutputDisplay.Height - intBorderBottom) - (sinOldData(1, 1) * sfAxisScaleY)                                  ' Calculate Y1 value
        sfX2 = intBorderLeft + (sinOldData(2, 0) * sfAxisScaleX)                                                                ' Calculate X2 value
        sfY2 = (picOutputDisplay.Height - intBorderBottom) - (sinOldData(2, 1) * sfAxisScaleY)                                  ' Calculate Y2 value
        ' Only the far end of each segment is clamped, to the right edge and to the x axis.
        If sfX2 > (picOutputDisplay.Width - intBorderRight) Then sfX2 = (picOutputDisplay.Width - intBorderRight)               ' Bound X value
        If sfY2 > (picOutputDisplay.Height - intBorderBottom) Then sfY2 = (picOutputDisplay.Height - intBorderBottom)           ' Bound Y value
        gaGraph.DrawLine(gpOldData, sfX1, sfY1, sfX2, sfY2)
        ' Segments join consecutive readings, so a single reading draws nothing.
        If intNumberOfDataPoints > 1 Then

            ' Draw the calibration points as straight lines 
            For dCount As Integer = 1 To intNumberOfDataPoints - 1
                sfX1 = intBorderLeft + (sinNewData(dCount, 0) * sfAxisScaleX)
                sfY1 = (picOutputDisplay.Height - intBorderBottom) - (sinNewData(dCount, 1) * sfAxisScaleY)
                sfX2 = intBorderLeft + (sinNewData(dCount + 1, 0) * sfAxisScaleX)
                sfY2 = picOutputDisplay.Height - intBorderBottom - (sinNewData(dCount + 1, 1) * sfAxisScaleY)
                If sfX2 > (picOutputDisplay.Width - intBorderRight) Then sfX2 = (picOutputDisplay.Width - intBorderRight)       ' Bound X value
                If sfY2 > (picOutputDisplay.Height - intBorderBottom) Then sfY2 = (picOutputDisplay.Height - intBorderBottom)   ' Bound Y value

                ' Draw the data point on the axis
                gaGraph.DrawLine(gbGrid, sfX1, sfY1, sfX2, sfY2)
            Next dCount
        End If

        ' The best fit is worked out again from all readings on each draw. It is drawn only across
        ' the span of measured currents, not out to the axis ends.
        If booShowBestFitLine Then
            ' Do we have a best fit line to plot ?
            If intNumberOfDataPoints > 1 Then
                ' Declare Regression Shape Class object
                Dim RegObj As New clsRegressionObject

                ' Establish best fit
                RegObj.Degree = 1
                ' Define data array with diode calibration data
                Dim dCount As Integer                                                                                               ' Data points count
                For dCount = 0 To intNumberOfDataPoints - 1
                    ' Add each point
                    RegObj.XYAdd(sinNewData(dCount + 1, 0), sinNewData(dCount + 1, 1))
                Next dCount

                ' Display the best fit line
                For intFitCount As Integer = 1 To intNumberOfDataPoints - 1
                    sfX1 = intBorderLeft + (sinNewData(intFitCount, 0) * sfAxisScaleX)
                    ' The fitted power is evaluated at each measured current in turn.
                    sfY1 = (picOutputDisplay.Height - intBorderBottom) - (RegObj.RegVal(sinNewData(intFitCount, 0)) * sfAxisScaleY)
                    sfX2 = intBorderLeft + (sinNewData(intFitCount + 1, 0) * sfAxisScaleX)
                    sfY2 = picOutputDisplay.Height - intBorderBottom - (RegObj.RegVal(sinNewData(intFitCount + 1, 0)) * sfAxisScaleY)
                    ' Limit screen operation
                    If sfX2 > (picOutputDisplay.Width - intBorderRight) Then sfX2 = (picOutputDisplay.Width - intBorderRight)
                    If sfY2 > (picOutputDisplay.Height - intBorderBottom) Then sfY2 = (picOutputDisplay.Height - intBorderBottom)
                    ' Draw best fit to those data points on the axis
                    gaGraph.DrawLine(gpBestFitLine, sfX1, sfY1, sfX2, sfY2)
                Next intFitCount
            End If
        End If

        ' Display the drawn plot
        Dim imgPrevious As Image = picOutputDisplay.Image
        picOutputDisplay.Image = Bmp
        If imgPrevious IsNot Nothing Then imgPrevious.Dispose()

        ' Free used resources
        gbGrid.Dispose()
        gaAxis.Dispose()
        gpSoftGrid.Dispose()
        gpTargetLevel.Dispose()
        gpOldData.Dispose()
        gpBestFitLine.Dispose()
        fntAxisLabels.Dispose()
        fntXAxisLabels.Dispose()
        gaGraph.Dispose()

    End Sub
#End Region

#Region "Start, Stop and Pause Power Test Procedures"

    Private Sub StartPowerTest()
        ' ************************************************************************************************************************************
        '               Set up for the next test, taking into account whether the test is starting for the 
        '               first time (paused state = false) or continuing from an intermediate pause
        ' ************************************************************************************************************************************
        Dim blnOkToProceed As Boolean = True

        'Provide a warning to the user of the damage arbitrary raising of the power demand may have on their laser
        If clsLaserSpec.byLaserStyle <> 0 AndAlso clsLaserSpec.byLaserStyle <> 2 AndAlso clsLaserSpec.byLaserStyle <> 128 Then

            ' On No nothing is changed and the state machine timer is not started.
            If MessageBox.Show("You have a high powered laser. Running Auto Calibration could seriously damage your laser!" & Environment.NewLine & "Do you wish to continue?", "WARNING!", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                'Let the user make this decision
                blnOkToProceed = True
            Else
                ' Don't let the user proceed
                blnOkToProceed = False
            End If
        End If

        If (blnOkToProceed = True) Then
            If booSimulatorOn = True Then
                ' Set up the shutters when running with the simulator
                If frmStart.LaserServerConnection.LaserData.boolShuttersFitted Then
                    If frmStart.LaserServerConnection.LaserData.intEnableShutters.varActual = 0 Then
                        ' With the simulator running and shutters fitted, shutters that report 0
                        ' are asked to enable. The activation demand copies the enable value as
                        ' read on this pass.
                        frmStart.LaserServerConnection.LaserData.intEnableShutters.varDemand = 2
                    End If
                    frmStart.LaserServerConnection.LaserData.intActivateShutters.varDemand = frmStart.LaserServerConnection.LaserData.intEnableShutters.varActual
                    frmStart.LaserServerConnection.LaserData.intShuttersToRemote.varDemand = 0
                End If
            End If
            ' Enable the timer running the state machine and sequence through the diode calibration process
            tmrPowerTest.Enabled = True
            ' If not resuming test after pause then start at beginning of sequence
            If eTestState <> TestState.Paused Then
                ' Resuming after a pause keeps intScheduler, so the run continues at the state
                ' where it paused, with the laser demands as they were left.
                intScheduler = 0
            End If

            ' Set-up the state of the test
            eTestState = TestState.Running
            sslabStatus.Text = My.Resources.FiberViewResource.rs_frmPowerTest_sslabStatus_T_Running
        End If
    End Sub


    Private Sub StopPowerTest()
        ' ************************************************************************************************************************************
        '               Stop the running the test, reset the scheduler and ensure everything is put
        '               back in its original state
        ' ************************************************************************************************************************************

        ' Report final Laser Power
        If intScheduler <> 20 Then
            ' A stop that does not come through Case 20 is logged as aborted, with the last
            ' measured power and demand. Stops through Case 20 are not logged here; the failures
            ' that do log write their entry before setting 20.
            strMaintText = My.Resources.FiberViewResource.rs_frmPowerTest_Aborted_Calibration__P___ & douMeasuredLaserPower.ToString() & ", I = " & sfDemandCurrent.ToString()
            LogMaint()
        End If

        ' Take the laser to OFF state
        frmStart.LaserServerConnection.LaserData.booLaserOff.varDemand = True              ' Reset laser current to OFF state 
        ' The laser is sent to OFF before the saved set is written back, so the restored demands
        ' reach the server with OFF already requested.
        frmStart.LaserServerConnection.LaserData.booLaserInStandby.varDemand = False       ' Cancel any standby request
        frmStart.LaserServerConnection.LaserData.booLaserOn.varDemand = False              ' Cancel any ON request

        ' Copy parameter set data variables from record back into pc/live parameter set
        ' *************************************************************************************************************************************
        ' *************************************************************************************************************************************
        ' *************************************************************************************************************************************
        clsParameterSetData(clsActiveSet.objActual) = ObjectCopy(clsParameterSetRecord)

        ' Initialise the demands to the same values as the actual states
        MakeDemandEqualActualForParameterSet(clsActiveSet.objActual)

        ' Send all of the copied parameter set back into server
        frmStart.WriteEntireParameterSetStatusToServer(clsActiveSet.objActual)

        ' Disable the timer running the state machine and reset the startup state
        tmrPowerTest.Enabled = False
        sslabStatus.Text = My.Resources.FiberViewResource.rs_frmPowerTest_Idle
        sspbProgress.Value = 0
        ' eTestState becomes Stopped below, so the next Start also begins at Case 0.
        intScheduler = 0

        ' Disable save results
        btnSaveCalibrationResults.Enabled = False

        ' Set-up the state of the test
        eTestState = TestState.Stopped

        If booRestartRequired = True Then
            If MessageBox.Show(My.Resources.FiberViewResource.rs_frmPowerTest_New_calibration_settings_will_be_applied_when_FiberView_is_restarted_ & Environment.NewLine & My.Resources.FiberViewResource.rs_frmPowerTest_Do_you_want_to_restart_now_, My.Resources.FiberViewResource.rs_frmPowerTest_Settings_Changed, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                'Close FiberView
                booExitMainBackToSearch = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' Only the timer stops. Laser demands, readings and the scheduler are kept, and StartPowerTest
    ''' resumes from the same state.
    ''' </summary>
    Private Sub PausePowerTest()

        'Pauses, preserving the scheduler state; restart is by RUN (go)

        ' Disable the timer running the state machine
        tmrPowerTest.Enabled = False

        ' Set-up the state of the test
        eTestState = TestState.Paused
        sslabStatus.Text = My.Resources.FiberViewResource.rs_frmPowerTest_sslabStatus_T_Paused
    End Sub

    ''' <summary>
    ''' Any answer other than Yes returns the default, False.
    ''' </summary>
    Private Function ConfirmOkToStopTest() As Boolean
        ' ************************************************************************************************************************************
        '               Ask the operator whether the current test should be stopped
        ' ************************************************************************************************************************************
        If MessageBox.Show(My.Resources.FiberViewResource.rs_frmPowerTest_The_Power_Test_is_running_ & Environment.NewLine & My.Resources.FiberViewResource.rs_frmPowerTest_Are_you_sure_you_want_to_abort_the_test_and_exit_, My.Resources.FiberViewResource.rs_frmPowerTest_Abort_Test, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            Return True
        End If
    End Function

#End Region

#End Region

End Class
