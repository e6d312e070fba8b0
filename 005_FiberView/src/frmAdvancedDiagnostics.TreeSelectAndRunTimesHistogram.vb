' Drives the advanced diagnostics form's tree navigation, the drawing and tooltip hit-testing of
' the diode run-times bar chart, a manual fan speed test and the monitor channel range spinners.
' Selecting a tree node chooses a panel by the node's Name and sets intSelectedModulator or
' intSafetyCard from node text, so later panel code knows which unit to address. The Paint handler
' reads douDiodeOnTimes from index 1 and stores each drawn bar in DiodeBarRectArr from index 0.
' MouseMove reads those rectangles back, so tooltips depend on a paint having run first. Each
' range spinner writes the shared range list and redraws its channel graph.
Imports FiberView.My.Resources

Partial Public Class frmAdvancedDiagnostics
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Dispatches on the node's Name; the node Text is only used to pull a numeric index, either
    ''' from the node itself (numbered modulator nodes) or from its Parent (status, diag, analogue,
    ''' digital and enable children). A Name matching no case leaves the current panels as they are,
    ''' and focus goes back to the tree after every selection.
    ''' </summary>
    Private Sub trvAdvancedDiagnostics_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles trvAdvancedDiagnostics.AfterSelect
        ' Apart from the serial-to-CAN entry, each case hides every panel before showing its own.
        Select Case trvAdvancedDiagnostics.SelectedNode.Name
            Case "tv1LaserLimits"
                Call HideAllPanels()
                ' Laser style 130 gets the alarm limits panel in place of the laser limits panel;
                ' every other style gets the laser limits panel.
                If clsLaserSpec.byLaserStyle = 130 Then
                    panAlarmLimits.Visible = True
                Else
                    panLaserLimits.Visible = True
                End If
            Case "tv1CalibrationHistory"
                Call HideAllPanels()
                panCalibrationHistory.Visible = True
                ' A (2,1) array has indexes 0..2 by 0..1; only rows 1 and 2 are filled, each an
                ' (x, y) pair marking the ends of the straight line y = gradient * x + intercept.
                ' Example: gradient 2, intercept 5 and max current 10 give the points (0, 5) and
                ' (10, 25).
                Dim sinInitialDiodeGraphArra(2, 1) As Single
                sinInitialDiodeGraphArra(1, 0) = 0 'x value = 0
                sinInitialDiodeGraphArra(1, 1) = clsLaserSpec.sinInitialDiodeCalibrationGraphYAxisIntercept 'y value = constant, y axis intercept
                sinInitialDiodeGraphArra(2, 0) = clsLaserSpec.sinAbsoluteMaxDiodeCurrent 'x value is max diode current
                'y value is maximum value of diode for current date
                sinInitialDiodeGraphArra(2, 1) = clsLaserSpec.sinInitialDiodeCalibrationGraphGradient * clsLaserSpec.sinAbsoluteMaxDiodeCurrent + clsLaserSpec.sinInitialDiodeCalibrationGraphYAxisIntercept

                ' Same two-point line from the current calibration values, over the same x range
                ' as the initial line, so both can be drawn on one plot.
                Dim sinCurrentDiodeGraphArra(2, 1) As Single
                sinCurrentDiodeGraphArra(1, 0) = 0 'x value = 0
                sinCurrentDiodeGraphArra(1, 1) = clsLaserSpec.sinCurrentDiodeCalibrationGraphYAxisIntercept 'y value = constant, y axis intercept
                sinCurrentDiodeGraphArra(2, 0) = clsLaserSpec.sinAbsoluteMaxDiodeCurrent 'x value is max diode current
                'y value is maximum value of diode for current date
                sinCurrentDiodeGraphArra(2, 1) = clsLaserSpec.sinCurrentDiodeCalibrationGraphGradient * clsLaserSpec.sinAbsoluteMaxDiodeCurrent + clsLaserSpec.sinCurrentDiodeCalibrationGraphYAxisIntercept

                'draw graph
                Call PlotCalibrationHistory(Me, picOutputDisplay, clsLaserSpec.sinAbsoluteMaxDiodeCurrent, CSng(GetMaxPowerAndHeadroomAndOffset()), CInt(GetMaxPowerAndHeadroom()), sinInitialDiodeGraphArra, sinCurrentDiodeGraphArra)
            Case "tv1Timers"
                Call HideAllPanels()
                panTimers.Visible = True
            Case "tv1BurnBack", "tv1ProtectionSystems"
                Call HideAllPanels()
                panBurnBackProtection.Visible = True
            Case "tv1BackReflection"
                Call HideAllPanels()
                panBackReflection.Visible = True
            Case "tv1LaserCooling"
                Call HideAllPanels()
                panLaserCooling.Visible = True
            Case "tv1Monitors"
                Call HideAllPanels()
                panMonitors.Visible = True
            Case "tv1ShutterStatus", "tv1Shutters"
                Call HideAllPanels()
                ' With no shutter fitted, both shutter cases leave every panel hidden.
                If shutterControl.booShutterFitted = True Then
                    panShutterStatus.Visible = True
                End If
            Case "tv1ShutterDiagnostics"
                Call HideAllPanels()
                If shutterControl.booShutterFitted = True Then
                    panShutterDiagnostics.Visible = True
                    IntialiseShutterParam()
                    ' PerformClick runs the warnings button's Click handler as if the user had
                    ' pressed it, after the shutter parameters are initialised.
                    btnshutterPICWarnings.PerformClick()
                End If
            Case "tv1HPFLModStatus", "tv1HPFLMod", "tv1HPFLMod1", "tv1HPFLMod2", "tv1HPFLMod3", "tv1HPFLMod4", "tv1HPFLMod5", "tv1HPFLMod6"
                Call HideAllPanels()
                panHPFLModulatorStatus.Visible = True
                ' Status child nodes take the index from the parent's text, the top-level node
                ' defaults to modulator 1, and numbered nodes take it from their own text.
                If trvAdvancedDiagnostics.SelectedNode.Name = "tv1HPFLModStatus" Then
                    intSelectedModulator = getIndexFromString(trvAdvancedDiagnostics.SelectedNode.Parent.Text)
                ElseIf trvAdvancedDiagnostics.SelectedNode.Name = "tv1HPFLMod" Then
                    intSelectedModulator = 1
                Else : intSelectedModulator = getIndexFromString(trvAdvancedDiagnostics.SelectedNode.Text)
                End If
            Case "tv1HPFLModDiag"
                Call HideAllPanels()
                panHPFLModulatorDiagnostics.Visible = True
                intSelectedModulator = getIndexFromString(trvAdvancedDiagnostics.SelectedNode.Parent.Text)
                ' Captions are set without the modulator number that the laser module enable case
                ' appends.
                btnModulatorDisableState.Text = FiberViewResource.rs_Disable_Modulator
                btnModulatorEnableState.Text = FiberViewResource.rs_Enable_Modulator
            Case "tv1LaserMod", "tv1LaserMod1", "tv1LaserMod2", "tv1LaserMod3", "tv1LaserMod4", "tv1LaserMod5", "tv1LaserMod6"
                Call HideAllPanels()
                If clsLaserSpec.byLaserStyle = 128 Then
                    panLaserModuleAnalogue.Visible = True
                End If
                ' Assigning SelectedNode to tv1LaserMod1 raises AfterSelect again for that node,
                ' which takes the Else branch; when the outer call resumes, it sets the label for
                ' modulator 1.
                If trvAdvancedDiagnostics.SelectedNode.Name = "tv1LaserMod" Then
                    'the top level node has been selected change to the default node tev1LaserMod1
                    intSelectedModulator = 1
                    trvAdvancedDiagnostics.SelectedNode = trvAdvancedDiagnostics.Nodes("tv1Laser").Nodes("tv1LaserMod1")
                    LabLaserModuleAnalogue.Text = FiberViewResource.rs_Laser_Module & " " & FiberViewResource.rs_Analogue & " " & Convert.ToString(intSelectedModulator)
                Else
                    intSelectedModulator = getIndexFromString(trvAdvancedDiagnostics.SelectedNode.Text)
                    LabLaserModuleAnalogue.Text = FiberViewResource.rs_Laser_Module & " " & FiberViewResource.rs_Analogue & " " & Convert.ToString(intSelectedModulator)
                End If
            ' The index is read from the parent before the style check, so it changes even when
            ' the panel stays hidden for styles other than 128.
            Case "tv1LaserModAnalogue"
                Call HideAllPanels()
                intSelectedModulator = getIndexFromString(trvAdvancedDiagnostics.SelectedNode.Parent.Text)
                If clsLaserSpec.byLaserStyle = 128 Then
                    panLaserModuleAnalogue.Visible = True
                    LabLaserModuleAnalogue.Text = FiberViewResource.rs_Laser_Module & " " & FiberViewResource.rs_Analogue & " " & Convert.ToString(intSelectedModulator)
                End If
            Case "tv1LaserModDigital"
                Call HideAllPanels()
                intSelectedModulator = getIndexFromString(trvAdvancedDiagnostics.SelectedNode.Parent.Text)
                If clsLaserSpec.byLaserStyle = 128 Then
                    panLaserModuleDigital.Visible = True
                    LabLaserModuleDigital.Text = FiberViewResource.rs_Laser_Module & " " & FiberViewResource.rs_Digital & " " & Convert.ToString(intSelectedModulator)
                End If
            ' Unlike the analogue and digital cases, the index here is only updated when the style
            ' is 128.
            Case "tv1LaserModEnable"
                Call HideAllPanels()
                If clsLaserSpec.byLaserStyle = 128 Then
                    panLaserModuleEnable.Visible = True
                    intSelectedModulator = getIndexFromString(trvAdvancedDiagnostics.SelectedNode.Parent.Text)
                    labLaserModuleEnable.Text = FiberViewResource.rs_Laser_Module & " " & FiberViewResource.rs_Enable & " " & Convert.ToString(intSelectedModulator)
                    btnLaserModuleDisable.Text = FiberViewResource.rs_Disable_Modulator & " " & Convert.ToString(intSelectedModulator)
                    btnLaserModuleEnable.Text = FiberViewResource.rs_Enable_Modulator & " " & Convert.ToString(intSelectedModulator)
                End If
            Case "tv1SafetyCardStatus1", "tv1SafetyCardStatus2", "tv1SafetyCardStatus3", "tv1SafetyCardStatus4"
                Call HideAllPanels()
                panSafetyCardDiagnostics.Visible = True
                ' intSafetyCard comes from the parent's text, while the grid gets the number left
                ' after stripping the prefix from the node Name, e.g. "tv1SafetyCardStatus3" gives
                ' 3.
                intSafetyCard = CByte(getIndexFromString(trvAdvancedDiagnostics.SelectedNode.Parent.Text))
                Call PopulateSafetyCardGridView(Convert.ToByte(trvAdvancedDiagnostics.SelectedNode.Name.Replace("tv1SafetyCardStatus", "")), False)
            Case "tv1SafetyCard1", "tv1SafetyCard2", "tv1SafetyCard3", "tv1SafetyCard4"
                Call HideAllPanels()
                panSafetyCardDiagnostics.Visible = True
                ' Parses only the last character of the node text, so "Safety Card 2" gives 2; the
                ' grid is then populated with 1.
                intSafetyCard = Integer.Parse(trvAdvancedDiagnostics.SelectedNode.Text(trvAdvancedDiagnostics.SelectedNode.Text.Length - 1))
                labSafetyCardDiag.Text = FiberViewResource.rs_SafetyCard & " " & FiberViewResource.rs_ID & ": " & intSafetyCard.ToString()
                Call PopulateSafetyCardGridView(1, False)
            Case "tv1SafetyCard"
                ' Shown only for HPFL with build configuration 1 or 2; otherwise no panels are
                ' hidden either, so the previous panel stays visible.
                If (clsLaserSpec.byLaserStyle = modLaserDefs.LaserStyle.HPFL And (clsLaserSpec.intBuildConfiguration = 2 Or clsLaserSpec.intBuildConfiguration = 1)) Then
                    Call HideAllPanels()
                    panSafetyCardDiagnostics.Visible = True
                End If
            Case "tv1SerialToCan"
                displaySerialToCanPanel()
            Case "tv1RawAnalogue"
                Call HideAllPanels()
                PanRawAnalogues.Visible = True
        End Select
        Call trvAdvancedDiagnostics.Focus()
    End Sub

    ''' <summary>
    ''' The plot area is inset 45 px from the left, 10 px from the right, 18 px from the bottom
    ''' (cintXTopMargin is used as the bottom offset) and 7 px from the top. Example: a 300 x 200
    ''' picture box gives a plot 245 wide and 175 high.
    ''' </summary>
    Private Sub picDiodeRunTimesHistogram_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles picDiodeRunTimesHistogram.Paint
        Const cintYMargin As Integer = 45
        Const cintYRMargin As Integer = 10 'right margin for y axis of garph
        Const cintXTopMargin As Integer = 18
        Const cintXBottomMargin As Integer = 7
        Const cintNumYGridlines As Integer = 5
        Const cintMultClabStringToClab As Integer = 5 'constant used to multiply the size of the axis labels

        Dim intDiodeGraphHeight As Integer = Me.picDiodeRunTimesHistogram.Height - (cintXTopMargin + cintXBottomMargin)
        Dim intDiodeGraphWidth As Integer = Me.picDiodeRunTimesHistogram.Width - (cintYMargin + cintYRMargin)
        Dim pen As Pen = New Pen(Color.Black, 1)

        ' On any exception the drawing stops part way and the no-data label replaces the graph
        ' description.
        Try


            'first clear the picturebox
            e.Graphics.Clear(picDiodeRunTimesHistogram.BackColor)

            'draw bars
            Dim douMaxRunTimeSum As Double = douDiodeOnTimes(1)
            'get the max run time sum
            Dim intLoop As Integer
            ' The largest segment time sets the vertical scale, so the tallest bar fills the full
            ' plot height.
            For intLoop = 2 To intDiodeOnTimeSegmentCount
                If douDiodeOnTimes(intLoop) > douMaxRunTimeSum Then
                    douMaxRunTimeSum = douDiodeOnTimes(intLoop)
                End If
            Next
            ' Integer / Integer gives a Double in VB, so fractional widths are kept, e.g. 245 / 10
            ' = 24.5 px.
            Dim sinDiodeBarWidth As Single = intDiodeGraphWidth / intDiodeOnTimeSegmentCount 'width of each bar 
            Dim sinDiodeBarHPerSecond As Single
            ' When every time is zero, the scale is set to the full height, but every bar is 0 *
            ' scale = 0 high, so nothing divides by zero.
            If douMaxRunTimeSum = 0 Then
                sinDiodeBarHPerSecond = intDiodeGraphHeight
            Else : sinDiodeBarHPerSecond = CType(intDiodeGraphHeight / douMaxRunTimeSum, Single) 'pixels/s
            End If
            For intLoop = 0 To intDiodeOnTimeSegmentCount - 1 'draw the bar graph
                ' The top edge is the axis line minus the bar height, so bars grow upward.
                ' Example: with 24.5 px bars, the third bar (intLoop 2) starts at x = 45 + 49 =
                ' 94, and the largest time gets the full 175 px height.
                Dim diodeBarRect As Rectangle = New Rectangle(CInt(cintYMargin + (intLoop * sinDiodeBarWidth)), CInt(picDiodeRunTimesHistogram.Height() - cintXTopMargin - (douDiodeOnTimes(CByte(intLoop + 1))) * sinDiodeBarHPerSecond), CInt(sinDiodeBarWidth), CInt((douDiodeOnTimes(CByte(intLoop + 1))) * sinDiodeBarHPerSecond))
                Dim SB As SolidBrush = New SolidBrush(RunTimesBarColour)
                Dim P As Pen = New Pen(Color.Black, 0)
                e.Graphics.FillRectangle(SB, diodeBarRect)
                e.Graphics.DrawRectangle(P, diodeBarRect)
                ' Kept so MouseMove can find which bar the cursor is over.
                DiodeBarRectArr(intLoop) = diodeBarRect
                SB.Dispose()
                P.Dispose()
            Next

            ' The Y axis runs from the bottom of the plot up to the top margin.
            Dim yAxisStart As New Point(cintYMargin, picDiodeRunTimesHistogram.Height - cintXTopMargin)
            Dim yAxisEnd As New Point(cintYMargin, cintXBottomMargin)

            'Y Axis Tick Loop
            Dim tickGapY As Integer = CInt(intDiodeGraphHeight / cintNumYGridlines)
            ' The gap is height / 5, e.g. 175 / 5 = 35 px; the first tick sits one gap above the
            ' axis and runs from 5 px left of the axis to the axis.
            Dim yLabPointStart1 As New Point(cintYMargin - cintMultClabStringToClab, yAxisStart.Y - tickGapY)
            Dim yAxisTickStart As New Point(cintYMargin, yAxisStart.Y - tickGapY)
            Dim yFontUsed As Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Regular)

            e.Graphics.DrawLine(pen, yAxisStart, yAxisEnd)
            For intLoop = 1 To cintNumYGridlines
                e.Graphics.DrawLine(pen, yLabPointStart1, yAxisTickStart)
                Dim labText As String
                ' Each label is that tick's fraction of the maximum, so the top tick reads the
                ' maximum. HPFL and style 130 show whole seconds with "(s)"; other styles use
                ' scientific notation, e.g. a maximum of 1200 at tick 2 gives "480(s)" or
                ' "4.8e+2".
                If clsLaserSpec.byLaserStyle = modLaserDefs.LaserStyle.HPFL Or clsLaserSpec.byLaserStyle = 130 Then
                    labText = Format(douMaxRunTimeSum * (intLoop / cintNumYGridlines), "0") & "(s)"
                Else : labText = Format(douMaxRunTimeSum * (intLoop / cintNumYGridlines), "0.#e+0")
                End If


                'get measurement of the labels
                Dim g As Graphics = Me.CreateGraphics
                ' The measured width right-aligns the label against the tick's left end, and the
                ' text is raised 5 px to sit level with the tick.
                Dim labPixelMeasurement As Integer = CInt(g.MeasureString(labText, yFontUsed).Width)
                g.Dispose()
                e.Graphics.DrawString(labText, yFontUsed, Brushes.Black, CType(yLabPointStart1.X - labPixelMeasurement, Single), CType(yLabPointStart1.Y - cintMultClabStringToClab, Single))

                ' Label point and tick move up together by one gap per gridline.
                yLabPointStart1.Y -= tickGapY
                yAxisTickStart.Y -= tickGapY
            Next

            Dim xFontUsed As Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Regular)
            Dim xAxisStart As New Point(cintYMargin, picDiodeRunTimesHistogram.Height - cintXTopMargin) 'this is stored as a variable for drawing the x label so that the interval  
            Dim xAxisEnd As New Point(cintYMargin + intDiodeGraphWidth, picDiodeRunTimesHistogram.Height - cintXTopMargin)

            'X Axis Label loop
            Dim xLabelStart As Point
            Dim xTickStart As Point
            Dim barMultiple As Integer ' used as the multiple for the loop that prints the numbers on the labels
            ' For HPFL and style 130, ticks sit on each bar's right edge and read 10, 20, ...,
            ' with "% 0" placed so its 0 lands at the origin; other styles put ticks at bar
            ' centres numbered 1, 2, ....
            If clsLaserSpec.byLaserStyle = modLaserDefs.LaserStyle.HPFL Or clsLaserSpec.byLaserStyle = 130 Then
                xLabelStart = New Point(CInt(cintYMargin + sinDiodeBarWidth), xAxisStart.Y)
                xTickStart = New Point(CInt(cintYMargin + sinDiodeBarWidth), xAxisStart.Y + cintMultClabStringToClab)
                e.Graphics.DrawString("% 0", xFontUsed, Brushes.Black, CType(xAxisStart.X - MeasureString("% ", xFontUsed), Single), CType(xTickStart.Y, Single))
                barMultiple = 10
            Else
                xLabelStart = New Point(CInt(cintYMargin + sinDiodeBarWidth / 2), xAxisStart.Y)
                xTickStart = New Point(CInt(cintYMargin + sinDiodeBarWidth / 2), xAxisStart.Y + cintMultClabStringToClab)
                barMultiple = 1
            End If
            e.Graphics.DrawLine(pen, xAxisStart, xAxisEnd)
            For intLoop = 1 To intDiodeOnTimeSegmentCount
                e.Graphics.DrawLine(pen, xLabelStart, xTickStart)
                ' The number is centred on its tick by subtracting half its measured width.
                e.Graphics.DrawString((intLoop * barMultiple).ToString(), xFontUsed, Brushes.Black, CType(xLabelStart.X - (MeasureString((intLoop * barMultiple).ToString(), xFontUsed) / 2), Single), CType(xTickStart.Y, Single))
                ' Each step adds the fractional bar width and rounds back to whole pixels.
                xLabelStart.X = CInt(xLabelStart.X + sinDiodeBarWidth)
                xTickStart.X = CInt(xTickStart.X + sinDiodeBarWidth)
            Next

            'Label code
            labNoData.Visible = False
            labDiodeGraphDescription.Visible = True
            ' Pen and both fonts are disposed on success; the Catch path disposes only the pen.
            pen.Dispose()
            yFontUsed.Dispose()
            xFontUsed.Dispose()
        Catch ex As Exception
            ' Failure path: shows the no-data label and hides the description.
            labNoData.Visible = True
            labDiodeGraphDescription.Visible = False
            pen.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Measures the text width on a temporary Graphics created from the form and rounds it to whole
    ''' pixels; the Paint handler uses it to centre and align axis labels.
    ''' </summary>
    Private Function MeasureString(ByVal stringToMeasure As String, ByVal fontUsed As Font) As Integer
        Dim xstringSizeDown As Integer = 0
        Dim g As Graphics = Me.CreateGraphics
        xstringSizeDown = CType(g.MeasureString(stringToMeasure, fontUsed).Width, Integer)
        g.Dispose()
        MeasureString = xstringSizeDown
    End Function

    ''' <summary>
    ''' Tests the cursor against every stored bar rectangle; if more than one contains it (a shared
    ''' edge pixel), the last one wins. The bar number is 1-based, matching the douDiodeOnTimes
    ''' index, and any exception is ignored.
    ''' </summary>
    Private Sub PicDiodeRunTimesHistogram_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picDiodeRunTimesHistogram.MouseMove
        'code in this event handler to allow the tooltip to disappear once the mouse has left the bars
        Try
            Dim bOverBar As Boolean = False
            Dim intBarOver As Integer = 0
            Dim intLoop As Integer
            For intLoop = 0 To intDiodeOnTimeSegmentCount - 1
                If DiodeBarRectArr(intLoop).Contains(e.X, e.Y) = True Then
                    bOverBar = True
                    intBarOver = intLoop + 1
                End If
            Next
            If bOverBar = True Then
                ' The tooltip shows the segment number and its run time. When the cursor is over
                ' no bar, RemoveAll clears every tooltip held by ToolTip1, not just this picture
                ' box's.
                Me.ToolTip1.SetToolTip(Me.picDiodeRunTimesHistogram, FiberViewResource.rs_frmAdvancedDiagnostics_Segment___ & intBarOver.ToString & System.Environment.NewLine & System.Environment.NewLine & FiberViewResource.rs_frmAdvancedDiagnostics_Run_Time___ & douDiodeOnTimes(CByte(intBarOver)).ToString & FiberViewResource.rs_frmAdvancedDiagnostics__sec)
            Else : Me.ToolTip1.RemoveAll()
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Sends "TestFanSpeed," plus the spinner value through frmStart. In simulator mode the
    ''' demanded value is also written straight into the shared laser data, label and progress bar.
    ''' Style 130 also gets an rpm of 150 times the percentage, e.g. 40 gives 6000.
    ''' </summary>
    Private Sub btnManualFanSpeedSet_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnManualFanSpeedSet.Click
        Call frmStart.ExecuteSingleCommunicationsTask("TestFanSpeed," & Format(nudFanSpeedTest.Value))
        If booSimulatorOn = True Then
            frmStart.LaserServerConnection.LaserData.byFanSpeedActual = CType(nudFanSpeedTest.Value, Single)
            labFanSpeedDemandVal.Text = nudFanSpeedTest.Value.ToString() & FiberViewResource.rs_PercentageSymbol
            pgFanSpeedDemand.Value = CInt(nudFanSpeedTest.Value)
            If clsLaserSpec.byLaserStyle = 130 Then
                frmStart.LaserServerConnection.LaserData.byFanSpeedRpm = CSng(150 * CDbl(nudFanSpeedTest.Value))
                labFanSpeedVal.Text = CStr(150 * CDbl(nudFanSpeedTest.Value))
            End If
        End If
    End Sub

    ''' <summary>
    ''' The shared list is only written once it has entries and the form is visible, so value
    ''' changes made while the form is set up do not overwrite stored ranges. The graph is
    ''' re-initialised either way, and index 0 is channel 1.
    ''' </summary>
    Private Sub nudMonitorChannel1Max_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudMonitorChannel1Max.ValueChanged
        If GraphMonitorRangesMax.Count > 0 And Me.Visible = True Then
            GraphMonitorRangesMax(0) = CInt(nudMonitorChannel1Max.Value)
        End If
        Call InitialiseMonitorChannel1Graph()
    End Sub

    ''' <summary>
    ''' Same rule for the channel 1 minimum, stored at index 0 of the minimum list.
    ''' </summary>
    Private Sub nudMonitorChannel1Min_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudMonitorChannel1Min.ValueChanged
        If GraphMonitorRangesMin.Count > 0 And Me.Visible = True Then
            GraphMonitorRangesMin(0) = CInt(nudMonitorChannel1Min.Value)
        End If
        Call InitialiseMonitorChannel1Graph()
    End Sub

    ''' <summary>
    ''' Channel 2 uses index 1, but the guard only checks that the list is not empty.
    ''' </summary>
    Private Sub nudMonitorChannel2Max_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudMonitorChannel2Max.ValueChanged
        If GraphMonitorRangesMax.Count > 0 And Me.Visible = True Then
            GraphMonitorRangesMax(1) = CInt(nudMonitorChannel2Max.Value)
        End If
        Call InitialiseMonitorChannel2Graph()
    End Sub

    ''' <summary>
    ''' Same as the channel 2 maximum, writing index 1 of the minimum list before redrawing the
    ''' channel 2 graph.
    ''' </summary>
    Private Sub nudMonitorChannel2Min_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudMonitorChannel2Min.ValueChanged
        If GraphMonitorRangesMin.Count > 0 And Me.Visible = True Then
            GraphMonitorRangesMin(1) = CInt(nudMonitorChannel2Min.Value)
        End If
        Call InitialiseMonitorChannel2Graph()
    End Sub


End Class
