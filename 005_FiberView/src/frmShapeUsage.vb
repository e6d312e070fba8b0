' Shows which library shapes are defined and which parameter sets use them, and loads the
' user-defined shapes one by one into stacked display panels. On load the form asks frmStart for
' the shape associations and library status, and a one-shot timer then fills the two summary list
' views from the LaserServerConnection data. Switching to the detail view starts a second timer
' that runs a per-shape state machine for shapes 10 through 59: request the shape, poll until its
' last-updated time advances, add a panel, then move on. Start, pause, resume and stop share the
' load step, the current shape number and the panel array, and each sets the menu and toolstrip
' buttons to matching enabled states.
Imports LibraryShapeDisplayPanel
Public Class frmShapeUsage

#Region "Class Declarations"

    'Enumerate possible windows display modes
    Private Enum DisplayMode

        Overview = 0
        Detail = 1

    End Enum

    ''' <summary>
    ''' Steps of loading one shape in tmrDisplayShapeData_Tick: request it, wait for new data, then
    ''' add its panel and move to the next shape.
    ''' </summary>
    Private Enum LibraryShapeLoadStates

        InitialState = 0
        WaitState = 1
        LastState = 2

    End Enum

    ''' <summary>
    ''' Whether the detail load is running, paused or stopped; the load buttons use Paused to choose
    ''' between resuming and restarting.
    ''' </summary>
    Private Enum LibraryShapeActivityState

        Stopped = 0
        Paused = 1
        Running = 2

    End Enum

#End Region

#Region "Local Data Declarations"

    ''' <summary>
    ''' Detail panels, one per loaded shape, kept at indexes 1 to intLibraryShapeDisplayPanelCount;
    ''' index 0 stays unused because each add resizes the array to count + 1.
    ''' </summary>
    Private arrLibraryShapeDisplayPanelArray(0) As LibraryShapeDisplayPanel1
    Private intLibraryShapeDisplayPanelCount As Integer = 0
    ''' <summary>
    ''' Library shape currently being loaded, from 10 to 59; shape n is shown as number n - 9, so
    ''' shape 10 is 1 and shape 59 is 50.
    ''' </summary>
    Private bytLoadingLibraryShapeNumber As Byte = 10
    ''' <summary>
    ''' Kept across pause and resume, so a resumed load continues the same step for the same shape.
    ''' </summary>
    Private eLibraryShapeLoadState As LibraryShapeLoadStates = LibraryShapeLoadStates.InitialState
    Private eLibraryShapeActivityState As LibraryShapeActivityState = LibraryShapeActivityState.Stopped

#End Region

    ''' <summary>
    ''' Sets every control caption from the localized resource strings; the form title set here is
    ''' replaced later in frmShapeUsage_Load.
    ''' </summary>
    Private Sub WriteLanguageStringsAuto()
        Me.Text = My.Resources.FiberViewResource.rs_frmShapeUsage_frmShapeUsage_T
        Me.tsLocalToolStrip.Text = My.Resources.FiberViewResource.rs_frmShapeUsage_tsLocalToolStrip_T
        Me.tslbtnOverview.Text = My.Resources.FiberViewResource.rs_frmShapeUsage_tslbtnOverview_T
        Me.tslbtnOverview.ToolTipText = My.Resources.FiberViewResource.rs_frmShapeUsage_tslbtnOverview_TTT
        Me.tslbtnDetail.Text = My.Resources.FiberViewResource.rs_frmShapeUsage_tslbtnDetail_T
        Me.tslbtnDetail.ToolTipText = My.Resources.FiberViewResource.rs_frmShapeUsage_tslbtnDetail_TTT
        Me.tslbtnLoadShapeData.Text = My.Resources.FiberViewResource.rs_frmShapeUsage_tslbtnLoadShapeData_T
        Me.tslbtnLoadShapeData.ToolTipText = My.Resources.FiberViewResource.rs_frmShapeUsage_tslbtnLoadShapeData_TTT
        Me.tslbtnPauseLoadingShapeData.Text = My.Resources.FiberViewResource.rs_frmShapeUsage_tslbtnPauseLoadingShapeData_T
        Me.tslbtnPauseLoadingShapeData.ToolTipText = My.Resources.FiberViewResource.rs_frmShapeUsage_tslbtnPauseLoadingShapeData_TTT
        Me.tslbtnStopLoadingShapeData.Text = My.Resources.FiberViewResource.rs_frmShapeUsage_tslbtnStopLoadingShapeData_T
        Me.tslbtnStopLoadingShapeData.ToolTipText = My.Resources.FiberViewResource.rs_frmShapeUsage_tslbtnStopLoadingShapeData_TTT
        Me.msLocalMenuStrip.Text = My.Resources.FiberViewResource.rs_frmShapeUsage_msLocalMenuStrip_T
        Me.mslFile.Text = My.Resources.FiberViewResource.rs_frmShapeUsage_mslFile_T
        Me.mslFile_Exit.Text = My.Resources.FiberViewResource.rs_frmShapeUsage_mslFile_Exit_T
        Me.mslView.Text = My.Resources.FiberViewResource.rs_frmShapeUsage_mslView_T
        Me.mslView_Overview.Text = My.Resources.FiberViewResource.rs_frmShapeUsage_mslView_Overview_T
        Me.mslView_Detail.Text = My.Resources.FiberViewResource.rs_frmShapeUsage_mslView_Detail_T
        Me.mslAction.Text = My.Resources.FiberViewResource.rs_frmShapeUsage_mslAction_T
        Me.mslAction_LoadShapeData.Text = My.Resources.FiberViewResource.rs_frmShapeUsage_mslAction_LoadShapeData_T
        Me.mslAction_PauseLoadingShapeData.Text = My.Resources.FiberViewResource.rs_frmShapeUsage_mslAction_PauseLoadingShapeData_T
        Me.mslAction_StopLoadingShapeData.Text = My.Resources.FiberViewResource.rs_frmShapeUsage_mslAction_StopLoadingShapeData_T
        Me.labOverview.Text = My.Resources.FiberViewResource.rs_frmShapeUsage_labOverview_T
        Me.labOverviewSeparator.Text = My.Resources.FiberViewResource.rs_frmShapeUsage_labOverviewSeparator_T
        Me.labParameterSetSummary.Text = My.Resources.FiberViewResource.rs_frmShapeUsage_labParameterSetSummary_T
        Me.labLibraryShapeSummary.Text = My.Resources.FiberViewResource.rs_frmShapeUsage_labLibraryShapeSummary_T
        Me.labDetail.Text = My.Resources.FiberViewResource.rs_frmShapeUsage_labDetail_T
        Me.labDetailSeparator.Text = My.Resources.FiberViewResource.rs_frmShapeUsage_labDetailSeparator_T
        Me.btnExit.Text = My.Resources.FiberViewResource.rs_OK
    End Sub

    ''' <summary>
    ''' Builds the overview with all load actions disabled, since loading only runs in the detail
    ''' view, then issues the association and library status reads and starts the one-shot timer
    ''' that fills the summaries.
    ''' </summary>
    Private Sub frmShapeUsage_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load

        WriteLanguageStringsAuto()
        Me.ShowInTaskbar = True
        Me.ShowIcon = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.ControlBox = True
        Me.MaximizeBox = False
        Me.MinimizeBox = True
        Me.StartPosition = FormStartPosition.CenterParent
        Me.Text = My.Resources.FiberViewResource.rs_frmShapeUsage_frmShapeUsage_T_FiberView___Shape_Usage
        ' In Basic display mode the laser serial number is appended to the title.
        If modAppDefs.eProgramDisplayMode = modAppDefs.eProgramDisplayModes.Basic Then
            Me.Text = Me.Text & _
                      " - " & _
                      My.Resources.FiberViewResource.rs_frmScratch_labLaserSerialNumber_T & _
                      " " & _
                      modLaserDefs.clsLaserSpec.strSerialNumber
        End If
        Me.panDetail.Visible = False
        Me.panOverview.Visible = True
        tslbtnOverview.Enabled = False
        mslView_Overview.Enabled = False
        tslbtnDetail.Enabled = True
        mslView_Detail.Enabled = True
        mslAction_LoadShapeData.Enabled = False
        mslAction_PauseLoadingShapeData.Enabled = False
        mslAction_StopLoadingShapeData.Enabled = False
        tslbtnLoadShapeData.Enabled = False
        tslbtnPauseLoadingShapeData.Enabled = False
        tslbtnStopLoadingShapeData.Enabled = False

        'Populate shape usage data
        frmStart.ExecuteSingleCommunicationsTask("ReadLibraryShapeAssociation")
        frmStart.ExecuteSingleCommunicationsTask("ReadShapeLibraryStatus")
        ' The summaries are not filled here; tmrWaitForCommunications fills them on its first tick
        ' from whatever LaserData holds at that time.
        tmrWaitForCommunications.Enabled = True

        'Populate display for library shape summary
        lvLibraryShapeSummary.View = View.Details
        lvLibraryShapeSummary.GridLines = True
        lvLibraryShapeSummary.Columns.Add( _
            My.Resources.FiberViewResource.rs_frmShapeUsage_Shape, _
            110, _
            HorizontalAlignment.Left)
        lvLibraryShapeSummary.Columns.Add( _
            My.Resources.FiberViewResource.rs_frmShapeUsage_Defined, _
            70, _
            HorizontalAlignment.Left)
        ' One row per distinct OutputMode value, in the order GetValues returns them; Distinct
        ' drops values repeated by aliased enum names. DisplayLibraryShapeSummaryData addresses
        ' these rows by index, putting N/A in the first four and shape n in row n - 6, so at least
        ' 54 rows must exist.
        For Each eOutputMode As modLaserDefs.OutputMode In [Enum].GetValues(GetType(modLaserDefs.OutputMode)).Cast(Of modLaserDefs.OutputMode).Distinct()
            lvLibraryShapeSummary.Items.Add( _
                modLaserDefs.GetDisplayTextFromOutputMode(eOutputMode))
        Next


        'Populate display form for parameter set summary
        Me.lvParameterSetSummary.View = View.Details
        Me.lvParameterSetSummary.GridLines = True
        Me.lvParameterSetSummary.Columns.Add( _
            My.Resources.FiberViewResource.rs_frmShapeUsage_Set_Number, _
            70, _
            HorizontalAlignment.Left)
        Me.lvParameterSetSummary.Columns.Add( _
            My.Resources.FiberViewResource.rs_frmShapeUsage_Using_Shape, _
            110, _
            HorizontalAlignment.Left)
        ' Rows for parameter sets 1 to 50; set k sits at row index k - 1.
        For bytIndex As Integer = 1 To 50
            Me.lvParameterSetSummary.Items.Add((bytIndex).ToString)
        Next

        ' Gives 51 empty slots; StartLoadingShapeData disposes any non-Nothing panels and shrinks
        ' the array to zero length before each load.
        ReDim arrLibraryShapeDisplayPanelArray(50)

    End Sub

    ''' <summary>
    ''' Fills both summaries once and then switches itself off, so the sub-items are added only one
    ''' time per form load.
    ''' </summary>
    Private Sub tmrWaitForCommunications_Tick(sender As System.Object, e As System.EventArgs) _
        Handles tmrWaitForCommunications.Tick

        DisplayLibraryShapeSummaryData()
        DisplayParameterSetSummaryData()
        tmrWaitForCommunications.Enabled = False

    End Sub

    ''' <summary>
    ''' Runs one step per tick for the shape in bytLoadingLibraryShapeNumber. The static tick
    ''' counter is reset whenever a shape is in InitialState, so the 30-tick limit applies to each
    ''' shape separately, and it keeps its count across a pause.
    ''' </summary>
    Private Sub tmrDisplayShapeData_Tick(sender As System.Object, e As System.EventArgs) _
        Handles tmrDisplayShapeData.Tick

        Static extime As Integer
        Static datLastUpdated As DateTime
        Dim extimeoutlimit As Integer = 30

        'Error checking
        'Determine if maximum wait is reached
        If eLibraryShapeLoadState = LibraryShapeLoadStates.InitialState Then extime = 0
        ' LastState ticks are not counted. Example: the InitialState tick makes extime 1, wait
        ' ticks raise it to 30, and the 31st tick without new data stops loading and reports the
        ' timeout.
        If eLibraryShapeLoadState <> LibraryShapeLoadStates.LastState Then
            extime += 1
            If extime > extimeoutlimit Then
                pbLoad.Position = pbLoad.PositionMax
                extime = 0
                ' Only the step is reset; the shape number stays, but a new load through
                ' StartLoadingShapeData restarts from shape 10 anyway.
                eLibraryShapeLoadState = LibraryShapeLoadStates.InitialState
                tmrDisplayShapeData.Enabled = False
                pbLoad.Visible = False
                StopLoadingShapeData()
                MessageBox.Show(My.Resources.FiberViewResource.rs_frmShapeUsage_Failed_to_read_library_shape_data_before_timeout_, _
                                My.Resources.FiberViewResource.rs_frmShapeUsage_Failed_to_Read_Data, _
                                MessageBoxButtons.OK, _
                                MessageBoxIcon.Information)
                Exit Sub
            Else
                pbLoad.Position = extime
            End If
        End If


        Select Case eLibraryShapeLoadState
            Case LibraryShapeLoadStates.InitialState

                pbLoad.Visible = True
                ' The bar tracks ticks used against the timeout, not shapes loaded; the text shows
                ' the shape position, e.g. shape 12 reads as 3 of 50.
                pbLoad.PositionMax = extimeoutlimit
                pbLoad.Text = My.Resources.FiberViewResource.rs_frmShapeUsage_Loading_ _
                                        & (bytLoadingLibraryShapeNumber - 10 + 1).ToString _
                                        & My.Resources.FiberViewResource.rs_frmShapeUsage__of_ _
                                        & (59 - 10 + 1).ToString


                'Request the data be updated
                datLastUpdated = frmStart.LaserServerConnection.LaserData.clsLibraryShape(bytLoadingLibraryShapeNumber).datLastUpdated

                ' The timestamp taken just before this request is the baseline; WaitState treats
                ' any later timestamp as proof that fresh data has arrived.
                frmStart.ExecuteSingleCommunicationsTask(("ReadLibraryShape," & _
                                                          bytLoadingLibraryShapeNumber.ToString))
                eLibraryShapeLoadState = LibraryShapeLoadStates.WaitState


            Case LibraryShapeLoadStates.WaitState

                'Check the data status
                frmStart.ReadLibraryShapeStatus(bytLoadingLibraryShapeNumber)
                ' ReadLibraryShapeStatus is called first so the stored timestamp can change before
                ' it is compared.
                Dim extimenew As DateTime = frmStart.LaserServerConnection.LaserData.clsLibraryShape(bytLoadingLibraryShapeNumber).datLastUpdated
                ' Strictly later only; an equal timestamp means nothing new yet, and the read
                ' request is sent again on this tick.
                If (extimenew.Subtract(datLastUpdated)).Ticks > 0 Then
                    Me.pbLoad.Position = Me.pbLoad.PositionMax
                    eLibraryShapeLoadState = LibraryShapeLoadStates.LastState
                Else
                    frmStart.ExecuteSingleCommunicationsTask(("ReadLibraryShape," & _
                                                              bytLoadingLibraryShapeNumber.ToString))
                End If


            ' Reached on the tick after the data arrived, so the panel is built from the updated
            ' data.
            Case LibraryShapeLoadStates.LastState
                extime = 0
                eLibraryShapeLoadState = LibraryShapeLoadStates.InitialState

                AddLibraryShapeDisplayPanel(bytLoadingLibraryShapeNumber)
                bytLoadingLibraryShapeNumber += 1

                ' Fifty shapes in all; after shape 59 the load stops and the number stays at 60
                ' until the next start resets it.
                If bytLoadingLibraryShapeNumber > 59 Then
                    StopLoadingShapeData()
                End If

            Case Else


        End Select

    End Sub

    Private Sub mslFile_Exit_Click(sender As System.Object, e As System.EventArgs) _
        Handles mslFile_Exit.Click

        Me.Close()

    End Sub

    Private Sub mslView_Overview_Click(sender As System.Object, e As System.EventArgs) _
        Handles mslView_Overview.Click

        SwitchView(DisplayMode.Overview)

    End Sub

    Private Sub mslView_Detail_Click(sender As System.Object, e As System.EventArgs) _
        Handles mslView_Detail.Click

        SwitchView(DisplayMode.Detail)

    End Sub

    ''' <summary>
    ''' Paused resumes from the current shape and step; Stopped, including after a finish or
    ''' timeout, restarts from shape 10 and discards the shown panels.
    ''' </summary>
    Private Sub mslAction_LoadShapeData_Click(sender As System.Object, e As System.EventArgs) _
        Handles mslAction_LoadShapeData.Click

        If eLibraryShapeActivityState = LibraryShapeActivityState.Paused Then
            ResumeLoadingShapeData()
        Else
            StartLoadingShapeData()
        End If

    End Sub

    Private Sub mslAction_PauseLoadingShapeData_Click(sender As System.Object, e As System.EventArgs) _
        Handles mslAction_PauseLoadingShapeData.Click

        PauseLoadingShapeData()

    End Sub

    Private Sub mslAction_StopLoadingShapeData_Click(sender As System.Object, e As System.EventArgs) _
        Handles mslAction_StopLoadingShapeData.Click

        StopLoadingShapeData()

    End Sub

    Private Sub tslbtnOverview_Click(sender As System.Object, e As System.EventArgs) Handles tslbtnOverview.Click

        SwitchView(DisplayMode.Overview)

    End Sub

    Private Sub tslbtnDetail_Click(sender As System.Object, e As System.EventArgs) Handles tslbtnDetail.Click

        SwitchView(DisplayMode.Detail)

    End Sub

    ''' <summary>
    ''' Same choice as the menu item: resume when paused, otherwise start over.
    ''' </summary>
    Private Sub tslbtnLoadShapeData_Click(sender As System.Object, e As System.EventArgs) Handles tslbtnLoadShapeData.Click

        If eLibraryShapeActivityState = LibraryShapeActivityState.Paused Then
            ResumeLoadingShapeData()
        Else
            StartLoadingShapeData()
        End If

    End Sub

    Private Sub tslbtnPauseLoadingShapeData_Click(sender As System.Object, e As System.EventArgs) Handles tslbtnPauseLoadingShapeData.Click

        PauseLoadingShapeData()

    End Sub

    Private Sub tslbtnStopLoadingShapeData_Click(sender As System.Object, e As System.EventArgs) Handles tslbtnStopLoadingShapeData.Click

        StopLoadingShapeData()

    End Sub

    Private Sub btnExit_Click(sender As System.Object, e As System.EventArgs) Handles btnExit.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' Expects the rows added in frmShapeUsage_Load. Rows 0 to 3 get N/A; shape n maps to row n -
    ''' 6, so shape 10 fills row 4 and shape 59 fills row 53, with Yes or No taken from the InUse
    ''' actual value.
    ''' </summary>
    Private Sub DisplayLibraryShapeSummaryData()

        'Populate library shape summary with data from LibraryShapeSummary
        For bytIndex As Byte = 0 To 3
            lvLibraryShapeSummary.Items(bytIndex).SubItems.Add(My.Resources.FiberViewResource.rs_frmShapeUsage_N_A)
        Next
        For bytIndex As Byte = 10 To 59
            If frmStart.LaserServerConnection.LaserData.clsLibraryShape(bytIndex).InUse.varActual = True Then
                lvLibraryShapeSummary.Items(bytIndex - 6).SubItems.Add(My.Resources.FiberViewResource.rs_frmShapeUsage_Yes)
            Else
                lvLibraryShapeSummary.Items(bytIndex - 6).SubItems.Add(My.Resources.FiberViewResource.rs_frmShapeUsage_No)
            End If
        Next

    End Sub

    ''' <summary>
    ''' Copies each set's shape association into modLaserDefs.intLibraryShapeAssociation as well as
    ''' showing it; set k goes to row k - 1 with the output mode text for its associated value.
    ''' </summary>
    Private Sub DisplayParameterSetSummaryData()

        'Populate parameter set summary with data from LibraryShapeAssociation
        For bytIndex As Integer = 1 To 50
            modLaserDefs.intLibraryShapeAssociation(bytIndex) = _
                frmStart.LaserServerConnection.LaserData.intLibraryShapeAssociation(bytIndex)
            lvParameterSetSummary.Items(bytIndex - 1).SubItems.Add( _
                modLaserDefs.GetDisplayTextFromOutputMode( _
                    frmStart.LaserServerConnection.LaserData.intLibraryShapeAssociation(bytIndex)))
        Next

    End Sub

    ''' <summary>
    ''' Keeps the two views and their buttons mutually exclusive: the button for the view being
    ''' shown is disabled.
    ''' </summary>
    Private Sub SwitchView(ByVal eRequestedView As DisplayMode)

        Select Case eRequestedView

            Case DisplayMode.Overview
                Me.panOverview.Visible = True
                Me.panDetail.Visible = False
                tslbtnOverview.Enabled = False
                mslView_Overview.Enabled = False
                tslbtnDetail.Enabled = True
                mslView_Detail.Enabled = True
                ' Must come before the lines below: StopLoadingShapeData enables the load buttons,
                ' and the overview then disables all of them again.
                StopLoadingShapeData()
                mslAction_LoadShapeData.Enabled = False
                mslAction_PauseLoadingShapeData.Enabled = False
                mslAction_StopLoadingShapeData.Enabled = False
                tslbtnLoadShapeData.Enabled = False
                tslbtnPauseLoadingShapeData.Enabled = False
                tslbtnStopLoadingShapeData.Enabled = False

            Case DisplayMode.Detail
                Me.panOverview.Visible = False
                Me.panDetail.Visible = True
                tslbtnOverview.Enabled = True
                mslView_Overview.Enabled = True
                tslbtnDetail.Enabled = False
                mslView_Detail.Enabled = False
                ' Entering the detail view always starts a fresh load from shape 10, even if a
                ' load was paused.
                StartLoadingShapeData()

            Case Else 'do nothing

        End Select

    End Sub

    ''' <summary>
    ''' Appends a panel for the given shape below the previous ones: panel k gets Top = (k - 1)
    ''' times its height, so with a height of 100 the third panel sits at 200. Tag holds its index
    ''' k.
    ''' </summary>
    Private Sub AddLibraryShapeDisplayPanel(ByVal bytShapeNumber As Byte)

        ' Any exception inside is caught and discarded with no message; the panel count has
        ' already been raised by then.
        Try
            'Add a new library shape display panel, if it does not exist
            intLibraryShapeDisplayPanelCount += 1
            ' Grows to count + 1 so the new panel lands at index count; after
            ' StartLoadingShapeData empties the array, the first add makes it two long.
            Array.Resize(arrLibraryShapeDisplayPanelArray, intLibraryShapeDisplayPanelCount + 1)
            arrLibraryShapeDisplayPanelArray(intLibraryShapeDisplayPanelCount) = New LibraryShapeDisplayPanel1
            arrLibraryShapeDisplayPanelArray(intLibraryShapeDisplayPanelCount).Top = (intLibraryShapeDisplayPanelCount - 1) * arrLibraryShapeDisplayPanelArray(intLibraryShapeDisplayPanelCount).Height
            arrLibraryShapeDisplayPanelArray(intLibraryShapeDisplayPanelCount).Tag = intLibraryShapeDisplayPanelCount
            arrLibraryShapeDisplayPanelArray(intLibraryShapeDisplayPanelCount).Left = 0
            Me.panLibraryShapeDisplay.Controls.Add(arrLibraryShapeDisplayPanelArray(intLibraryShapeDisplayPanelCount))

            'Populate the library shape display panel
            arrLibraryShapeDisplayPanelArray(intLibraryShapeDisplayPanelCount).ShapeID = _
                My.Resources.FiberViewResource.rs_frmShapeUsage_User_Defined_ & (bytShapeNumber - 10 + 1).ToString
            ' Shape data comes from modLaserDefs.clsUserDefinedShapeData for the same shape
            ' number.
            arrLibraryShapeDisplayPanelArray(intLibraryShapeDisplayPanelCount).ShapeData = _
                modLaserDefs.clsUserDefinedShapeData(bytShapeNumber)
            arrLibraryShapeDisplayPanelArray(intLibraryShapeDisplayPanelCount).WhereUsed = _
                CreateStringArrayOfWhereShapeIsUsed(bytShapeNumber)

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Discards existing panels before reloading: disposes each, clears the container and empties
    ''' the array, then resets the shape number and step. AutoScroll is off while panels are being
    ''' added and is turned back on by pause and stop.
    ''' </summary>
    Private Sub StartLoadingShapeData()

        'Setup for loading shape data
        For Each pnlOld As LibraryShapeDisplayPanel1 In arrLibraryShapeDisplayPanelArray
            If pnlOld IsNot Nothing Then pnlOld.Dispose()
        Next
        panLibraryShapeDisplay.Controls.Clear()
        intLibraryShapeDisplayPanelCount = 0
        Array.Resize(arrLibraryShapeDisplayPanelArray, intLibraryShapeDisplayPanelCount)
        bytLoadingLibraryShapeNumber = 10
        eLibraryShapeLoadState = LibraryShapeLoadStates.InitialState
        eLibraryShapeActivityState = LibraryShapeActivityState.Running
        mslAction_LoadShapeData.Enabled = False
        mslAction_PauseLoadingShapeData.Enabled = True
        mslAction_StopLoadingShapeData.Enabled = True
        tslbtnLoadShapeData.Enabled = False
        tslbtnPauseLoadingShapeData.Enabled = True
        tslbtnStopLoadingShapeData.Enabled = True
        panLibraryShapeDisplay.AutoScroll = False

        'Start loading shape data
        tmrDisplayShapeData.Enabled = True

    End Sub

    ''' <summary>
    ''' Keeps the shape number, step and tick count, so ResumeLoadingShapeData continues where
    ''' loading stopped.
    ''' </summary>
    Private Sub PauseLoadingShapeData()

        panLibraryShapeDisplay.AutoScroll = True
        tmrDisplayShapeData.Enabled = False
        eLibraryShapeActivityState = LibraryShapeActivityState.Paused
        mslAction_LoadShapeData.Enabled = True
        mslAction_PauseLoadingShapeData.Enabled = False
        mslAction_StopLoadingShapeData.Enabled = True
        tslbtnLoadShapeData.Enabled = True
        tslbtnPauseLoadingShapeData.Enabled = False
        tslbtnStopLoadingShapeData.Enabled = True

    End Sub

    Private Sub ResumeLoadingShapeData()

        panLibraryShapeDisplay.AutoScroll = False
        tmrDisplayShapeData.Enabled = True
        eLibraryShapeActivityState = LibraryShapeActivityState.Running
        mslAction_LoadShapeData.Enabled = False
        mslAction_PauseLoadingShapeData.Enabled = True
        mslAction_StopLoadingShapeData.Enabled = True
        tslbtnLoadShapeData.Enabled = False
        tslbtnPauseLoadingShapeData.Enabled = True
        tslbtnStopLoadingShapeData.Enabled = True

    End Sub

    ''' <summary>
    ''' Leaves the panels and the shape number as they are; the next start clears them. Also called
    ''' on timeout and after shape 59.
    ''' </summary>
    Private Sub StopLoadingShapeData()

        tmrDisplayShapeData.Enabled = False
        pbLoad.Visible = False
        eLibraryShapeActivityState = LibraryShapeActivityState.Stopped
        mslAction_LoadShapeData.Enabled = True
        mslAction_PauseLoadingShapeData.Enabled = False
        mslAction_StopLoadingShapeData.Enabled = False
        tslbtnLoadShapeData.Enabled = True
        tslbtnPauseLoadingShapeData.Enabled = False
        tslbtnStopLoadingShapeData.Enabled = False
        panLibraryShapeDisplay.AutoScroll = True

    End Sub

    ''' <summary>
    ''' Lists the parameter sets, 1 to 50, whose association equals the shape number. The array is
    ''' built by filling its last slot and then growing by one, so it always ends with one Nothing
    ''' entry: if sets 3 and 7 use shape 12 the result is {Param Set 3, Param Set 7, Nothing}, and
    ''' with no match it is a single Nothing.
    ''' </summary>
    Private Function CreateStringArrayOfWhereShapeIsUsed(ByVal bytShapeNumber As Byte) As String()

        Dim strWhere(0) As String
        Dim bytAssociatedShapeNumber As Byte

        'Narrow search to parameter sets using shape number
        For bytIndex As Integer = 1 To 50
            bytAssociatedShapeNumber = frmStart.LaserServerConnection.LaserData.intLibraryShapeAssociation(bytIndex)
            If bytAssociatedShapeNumber = bytShapeNumber Then
                strWhere(strWhere.Length - 1) = My.Resources.FiberViewResource.rs_frmShapeUsage_Param_Set_ & bytIndex.ToString
                Array.Resize(strWhere, strWhere.Length + 1)
            End If
        Next

        Return strWhere

    End Function

End Class
