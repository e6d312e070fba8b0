' Shows and edits the readings and settings of each configured laser module in a set of grids, and
' drives the polling that fills them. StartDataRead starts two timers. tmrGetLaserData walks
' lmConfiguredlist, sends the configuration reads for each module on the first pass, and stops
' once it reaches the last module. tmrReadDataStore walks the same list independently and redraws
' the grids for one module per tick. Edits to the configuration grid or the module map set a
' "changing" flag before the cell value changes, so the CellValueChanged handlers act only on user
' edits. Those handlers send the set command and then schedule a delayed read-back through the
' one-shot timers tmrConfigRead and tmrReadSingleModuleConfig.
Imports FiberView.LaserModuleClass
Imports FiberView.My.Resources.FiberViewResource
Imports FLCONST2
Imports PRIRIVIK
Imports Framework.Controls
Imports System.Threading
Imports Framework.DevicePackage.IDSXmlParser
Imports Framework.Infrastructure

Partial Public Class frmLaserModules
    Inherits System.Windows.Forms.Form


    Private Sub tmrGetLaserData_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrGetLaserData.Tick
        Try

            ' With an empty configured list a tick does nothing, and the timer keeps running.
            If lmConfiguredlist.Count > 0 Then
                ' Moving past the end wraps to the first entry. If ReadConfig is still set here,
                ' the full read pass has just finished, so it is cleared and the wait cursor is
                ' dropped. Example: with list {1,2,3} and lmCount 3, ticks 1 to 3 send reads for
                ' modules 1 to 3. Tick 4 wraps with ReadConfig now False. Ticks 4 and 5 pass
                ' modules 1 and 2, and tick 6 reaches module 3 and stops the timer.
                If stLmIndex > lmConfiguredlist.Count - 1 Then
                    stLmIndex = 0
                    stModId = CInt(lmConfiguredlist.Item(stLmIndex))


                    If ReadConfig Then
                        ReadConfig = False
                        Me.Cursor = Cursors.Default
                        rtModId = 1
                    End If
                End If

                stModId = CInt(lmConfiguredlist.Item(stLmIndex))

                ' This returns before stLmIndex is advanced, so the next tick retries the same
                ' list entry.
                If stModId > frmStart.LaserServerConnection.LaserData.lmCount Then
                    Exit Sub
                End If

                ' On the read pass each module gets four immediate requests and one scheduled
                ' zone-status request. modZone supplies the zone number.
                If ReadConfig Then
                    frmStart.ExecuteSingleCommunicationsTask("ReadZoneConfiguration" & "," & modZone & "," & Format(stModId))
                    frmStart.ExecuteSingleCommunicationsTask("ReadDiscreteZoneParameter,8," & Format(stModId) & ",1")
                    frmStart.ExecuteSingleCommunicationsTask("ReadTimers," & modZone & "," & Format(stModId))
                    frmStart.AddSchedulerTask("ReadZoneStatus," & modZone & "," & Format(stModId))
                    frmStart.ExecuteSingleCommunicationsTask("ReadVersionNumber," & modZone & "," & Format(stModId) & "," & Format(LaserConstants.LaserModuleZoneDevices.LaserModule))
                Else
                    ' After the read pass, reaching the module equal to data.lmCount ends the
                    ' polling and lets the user request another refresh.
                    If stModId = data.lmCount Then
                        tmrGetLaserData.Stop()
                        tsRefresh.Enabled = True
                    End If
                End If

                stLmIndex += 1
            End If

        Catch

            ' Any failure stops the polling and restores the refresh button and cursor, so the
            ' form is not left waiting.
            tmrGetLaserData.Stop()
            tsRefresh.Enabled = True
            Me.Cursor = Cursors.Default

        End Try

    End Sub

    ''' <summary>
    ''' Runs alongside tmrGetLaserData with its own index rtLmIndex. It wraps the same way, and sets
    ''' rtModId before UpdateGrids so that each tick redraws the next module.
    ''' </summary>
    Private Sub ReadTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrReadDataStore.Tick

        Try

            If lmConfiguredlist.Count > 0 Then

                If rtLmIndex > lmConfiguredlist.Count - 1 Then
                    rtLmIndex = 0
                    rtModId = CInt(lmConfiguredlist.Item(rtLmIndex))
                End If

                rtModId = CInt(lmConfiguredlist.Item(rtLmIndex))

                UpdateGrids()

                rtLmIndex += 1

            End If

        Catch ex As Exception
            ' The exception is caught and its message kept in a local, so a failed redraw does not
            ' stop the timer.
            Dim msg As String = ex.Message
        End Try


    End Sub

    ''' <summary>
    ''' Shared toggle for the six section buttons. Tag "UP" means the matching grid is hidden and
    ''' the click shows it; otherwise the click hides it. Tag and arrow image are swapped each time.
    ''' </summary>
    Private Sub btn_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnStatus.Click, btnLimits.Click, btnDigital.Click, btnAnalogue.Click, btnConfiguration.Click, btnDetails.Click

        Dim btn As Button = DirectCast(sender, Button)

        If btn IsNot Nothing Then

            Dim dg As DataGridView = FindDgFromButton(btn.Text)

            If dg IsNot Nothing Then

                If btn.Tag = "UP" Then

                    ' Opening the configuration section requires the engineering password. If the
                    ' check fails, nothing is shown and the tag stays "UP". On success the module
                    ' map and its buttons are shown as well.
                    If btn.Text = btnConfiguration.Text Then
                        If Not PasswordCheck("ENGINEERING_PASSWORD") Then
                            Return
                        Else
                            btnUpdateConfig.Visible = True
                            UpdateModuleConfigurationMap()

                            dgModuleMap.AutoResizeColumns()
                            dgModuleMap.AutoResizeRows()
                            dgModuleMap.Visible = True
                            dgModuleMap.ClearSelection()
                            btnSetModuleMap.Visible = True
                            SizeDGV(dgModuleMap)
                        End If
                    End If

                    dg.AutoResizeColumns()
                    SizeDGV(dg)
                    dg.Visible = True

                    btn.Image = imgUpArrow
                    btn.Tag = "DOWN"

                Else

                    ' A hidden grid is also set to size 0×0. ResizeAllVisibleGrids relies on a
                    ' height of 0 to skip grids that are closed.
                    dg.Visible = False
                    dg.Size = New Size(0, 0)

                    btn.Image = imgDownArrow
                    btn.Tag = "UP"

                    ' Closing the configuration section also hides the module map and asks for the
                    ' module count again.
                    If btn.Text = btnConfiguration.Text Then
                        btnUpdateConfig.Visible = False
                        frmStart.ExecuteSingleCommunicationsTask("HPFLNumberOfModulators")
                        dgModuleMap.Visible = False
                        dgModuleMap.Size = New Size(0, 0)
                        btnSetModuleMap.Visible = False
                    End If

                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' The argument is a comma-separated list, and the typed text must equal one of its pieces
    ''' exactly. For example, "SERVICE_PASSWORD,ENGINEERING_PASSWORD" gives two accepted strings. A
    ''' cancelled dialog leaves result at its default of False.
    ''' </summary>
    Private Function PasswordCheck(ByVal password As String) As Boolean

        Dim result As Boolean
        Using fPass As New frmPassword
        fPass.ShowDialog(Me)

        If (fPass.DialogResult = DialogResult.OK) Then
            If Array.IndexOf(password.Split(","c), fPass.txtPassword.Text) >= 0 Then
                fPass.txtPassword.Text = ""
                result = True
            Else
                MessageBox.Show(rs_frmSysTray_Password_is_not_correct)
                result = False
            End If
        Else

        End If

        End Using

        Return result

    End Function

    ''' <summary>
    ''' Matches the button caption against the resource strings, so captions and resources must stay
    ''' identical. An unknown caption returns Nothing, and btn_Click then does nothing.
    ''' </summary>
    Private Function FindDgFromButton(ByVal btnName As String) As DataGridView

        Select Case btnName
            Case rs_LaserModuleDetails
                Return dgDetails
            Case rs_Status
                Return dgStatus
            Case rs_Analogue
                Return dgAnalogue
            Case rs_Digital
                Return dgDigital
            Case rs_Limits
                Return dgLimits
            Case rs_Configuration
                Return dgConfiguration
            Case Else
                Return Nothing
        End Select

    End Function

    Private Sub SizeDGV(ByVal dg As DataGridView)

        ' Height covers every visible row, the column header, scrHeight and 6 pixels of margin.
        ' Width follows the form. Example: 5 rows of 22 px with a 23 px header and scrHeight 17
        ' give 110+23+17+6 = 156.
        Dim dgvHeight As Object = dg.Rows.GetRowsHeight(DataGridViewElementStates.Visible) + dg.ColumnHeadersHeight + scrHeight + 6
        Dim dgvWidth As Object = Me.Width + 6

        dg.Size = New Size(dgvWidth, dgvHeight)
        dg.ClientSize = New Size(dgvWidth, dgvHeight)

    End Sub

    ''' <summary>
    ''' Iterates a snapshot of moduleDictionary's keys, so every grid registered there is resized,
    ''' hidden or not.
    ''' </summary>
    Private Sub ResizeAllGrids()

        For Each kvp As KeyValuePair(Of DataGridView, String) In moduleDictionary.ToList()

            Dim dg As DataGridView = kvp.Key
            SizeDGV(dg)

        Next

    End Sub

    ''' <summary>
    ''' Same as ResizeAllGrids, but grids collapsed to height 0 by btn_Click stay collapsed.
    ''' </summary>
    Private Sub ResizeAllVisibleGrids()

        For Each kvp As KeyValuePair(Of DataGridView, String) In moduleDictionary.ToList()

            Dim dg As DataGridView = kvp.Key

            If dg.Height > 0 Then
                SizeDGV(dg)
            End If

        Next


    End Sub

    Private Sub dgModuleMap_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgModuleMap.CellDoubleClick

        Try

            ' Clicks on the column header row are ignored.
            If e.RowIndex = -1 Then
                Return
            End If

            ' Only cells holding "True" or "False" toggle. The flag is set before the assignment
            ' so that dgModuleMap_CellValueChanged treats the change as a user edit.
            If dgModuleMap.Item(e.ColumnIndex, e.RowIndex).Value = "True" Then

                dgModuleConfigChanging = True
                dgModuleMap.Item(e.ColumnIndex, e.RowIndex).Value = "False"

            ElseIf dgModuleMap.Item(e.ColumnIndex, e.RowIndex).Value = "False" Then

                dgModuleConfigChanging = True
                dgModuleMap.Item(e.ColumnIndex, e.RowIndex).Value = "True"

            End If

        Catch


        End Try

    End Sub

    ''' <summary>
    ''' Changes made while the flag is clear, such as those from UpdateModuleConfigurationMap, pass
    ''' through without recolouring or moving the current cell.
    ''' </summary>
    Private Sub dgModuleMap_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles dgModuleMap.CellValueChanged

        If dgModuleConfigChanging Then

            ' Only row 0 is recoloured: cyan for "True", light grey otherwise.
            If e.RowIndex = 0 And e.ColumnIndex <> -1 Then
                dgModuleMap.Item(e.ColumnIndex, e.RowIndex).Style.BackColor = If(dgModuleMap.Item(e.ColumnIndex, e.RowIndex).Value = "True", Color.Cyan, Color.LightGray)
                dgModuleMap.ClearSelection()
                dgModuleMap.EndEdit()
            End If

            ' Moves the current cell to the next column if it is visible. From the last column it
            ' wraps to column 1 of row 0, which skips column 0.
            If e.ColumnIndex < dgModuleMap.Columns.Count - 1 Then
                If dgModuleMap.Columns(e.ColumnIndex + 1).Visible = True Then
                    dgModuleMap.CurrentCell = dgModuleMap.Item(e.ColumnIndex + 1, e.RowIndex)
                End If
            Else
                dgModuleMap.CurrentCell = dgModuleMap.Item(1, 0)
            End If

        End If

        ' Cleared on every call, so each flag set by a double-click covers exactly one value
        ' change.
        dgModuleConfigChanging = False

    End Sub

    ''' <summary>
    ''' Starts two one-shot timers. tmrConfigRead sends the tag command later, and
    ''' tmrReadSingleModuleConfig then redraws the details rows for modId. This gives the device
    ''' time to apply a set command before it is read back.
    ''' </summary>
    Private Sub SendReadCommand(ByVal tag As String, ByVal modId As String)

        tmrConfigRead.Tag = tag
        tmrConfigRead.Start()

        tmrReadSingleModuleConfig.Tag = modId
        tmrReadSingleModuleConfig.Start()

    End Sub

    Private Sub SendEngAlarmResetCommand()

        ' The fields are concatenated in order into one comma-separated argument list for
        ' SetGeneralPurpose. Each piece after swData brings its own leading comma.
        Dim swData As String = "&H00,&H00,&H00,&H28"
        Dim resetFIFOOverflow As String = ",&H00"           ' reset FIFO overflow. N/A
        Dim resetWarmupTimeout As String = ",&H04"         ' Reset Warmup timeout
        Dim samplerVals As String = ",&HFF,&HFF,&HFF,&HFE"
        Dim spare As String = ",&H00,&H00,&H00,&H00"

        frmStart.ExecuteSingleCommunicationsTask("SetGeneralPurpose,2," & swData & resetFIFOOverflow & resetWarmupTimeout & samplerVals & spare)
        MessageBox.Show(rs_ResetEngineeringAlarms & " " & rs_MessageSent)

    End Sub

    Private Sub ResetEngineeringAlarmsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles tsResetEngineeringAlarms.Click

        ' Either of the two listed strings is accepted.
        If PasswordCheck("SERVICE_PASSWORD,ENGINEERING_PASSWORD") Then
            SendEngAlarmResetCommand()
        End If

    End Sub

    ''' <summary>
    ''' One-shot check started by btnModuleMap_Click. It compares the server's module bit array with
    ''' the one the grids were built from.
    ''' </summary>
    Private Sub tmrModuleConfig_Tick(sender As Object, e As EventArgs) Handles tmrModuleConfig.Tick

        tmrModuleConfig.Stop()

        If frmStart.LaserServerConnection.LaserData.lmCount > 0 Then

            Dim numDifferences As Boolean = False
            Dim modBitArray As BitArray = frmStart.LaserServerConnection.LaserData.lmBitArray
            Dim modList As String = ""

            ' The loop length comes from the server's array, so lmConfiguredBitArray must have at
            ' least as many entries.
            For i As Integer = 0 To modBitArray.Count - 1
                If modBitArray.Item(i) = lmConfiguredBitArray.Item(i) Then
                    Continue For
                End If

                numDifferences = True
                modList += i.ToString & ","
            Next

            ' Any difference rebuilds the grid columns and headings and then restarts the full
            ' read. With no difference nothing happens, and the timer stays stopped.
            If numDifferences Then
                If frmStart.LaserServerConnection.LaserData.lmConfigured IsNot Nothing Then
                    Me.Cursor = Cursors.WaitCursor

                    lmConfiguredlist.Clear()

                    ClearDgColumns()
                    PopulateDatagridsHeadings()
                    InitialiseDgColumns()
                    SpecialConfiguration()

                    lmConfiguredBitArray = frmStart.LaserServerConnection.LaserData.lmBitArray

                    UpdateModuleConfigurationMap()
                    StartDataRead()
                End If
            End If


        End If

    End Sub

    ''' <summary>
    ''' Resets both list indices and sets ReadConfig, so that the next tmrGetLaserData pass sends
    ''' the full set of configuration reads.
    ''' </summary>
    Private Sub StartDataRead()
        stModId = 1
        rtLmIndex = 0
        stLmIndex = 0
        ReadConfig = True
        tmrGetLaserData.Start()
        tmrReadDataStore.Start()
    End Sub

    Private Sub btnModuleMap_Click(sender As Object, e As EventArgs) Handles btnSetModuleMap.Click

        ' Polling is stopped before the map is written. If validation fails, the timers stay
        ' stopped until Refresh is clicked.
        tmrGetLaserData.Stop()
        tmrReadDataStore.Stop()

        Dim modZoneRemoved As Boolean = False
        ' The map starts with a fixed "0;" entry, followed by one entry per module column from
        ' column 1.
        Dim mapString As String = "0;"

        For modId As Integer = 1 To dgModuleMap.Columns.Count - 1

            Dim mapVal As String = If(dgModuleMap.Item(modId, 0).Value = "True", "1", "0")

            ' Modules must be contiguous: once a cleared column is seen, any later set column
            ' aborts. Example: True,True,False gives "0;1;1;0;" and is sent, while True,False,True
            ' is rejected.
            If mapVal = "1" Then
                If modZoneRemoved Then
                    MessageBox.Show("The laser modules must be configured consecutively." & Environment.NewLine & Environment.NewLine & "Please make sure there are no modules missing.")
                    Return
                End If
            Else
                modZoneRemoved = True
            End If

            mapString &= mapVal & ";"

        Next

        ' After sending, the module count is read again after a delay, and tmrModuleConfig
        ' compares the result to rebuild the grids if needed.
        frmStart.ExecuteSingleCommunicationsTask("SetLaserModulesConfigured," & mapString)
        tmrConfigRead.Tag = "HPFLNumberOfModulators"
        tmrConfigRead.Start()
        tmrModuleConfig.Start()

    End Sub

    Private Sub btnUpdateConfig_Click(sender As Object, e As EventArgs) Handles btnUpdateConfig.Click

        frmStart.ExecuteSingleCommunicationsTask("HPFLNumberOfModulators")
        UpdateModuleConfigurationMap()

    End Sub

    Private Sub tsRefresh_Click(sender As Object, e As EventArgs) Handles tsRefresh.Click

        ' The button stays disabled until tmrGetLaserData finishes or fails.
        tsRefresh.Enabled = False
        StartDataRead()

    End Sub

    Private Sub tmrUpdateSingleModuleConfig_Tick(sender As Object, e As EventArgs) Handles tmrReadSingleModuleConfig.Tick

        tmrReadSingleModuleConfig.Stop()

        ' The tag holds the module id, which is also used as the grid column index.
        Dim modId As Integer = Convert.ToInt32(tmrReadSingleModuleConfig.Tag)

        ' The enable row shows Enabled only when RedPower_Enabled is exactly 1.
        dgDetails.Item(modId, dgDetailsEnableRow).Value = If(data.RedPower_Enabled(modId) = 1, rs_Enabled, rs_Disabled)
        dgDetails.Item(modId, dgDetailsEnableRow).Style.BackColor = If(data.RedPower_Enabled(modId) = 1, Color.Cyan, Color.LightGray)

        Dim enableBitSet As Boolean = CBool(data.RedPower_StatusByte0(modId) And 64S)
        ' Temperature compensation is shown from bit 6 (mask 64) of status byte 0.
        dgDetails.Item(modId, dgDetailsTempCompRow).Value = If(CBool(data.RedPower_StatusByte0(modId) And 64S), rs_Enabled, rs_Disabled)
        dgDetails.Item(modId, dgDetailsTempCompRow).Style.BackColor = If(CBool(data.RedPower_StatusByte0(modId) And 64S), Color.Cyan, Color.LightGray)

        dgStatus.Item(modId, dgStatusBiasRow).Value = Format(data.RedPower_BiasSetting(modId)) & rs_PercentageSymbol

    End Sub

#Region "Configuration Datagrid"

    Private Sub tmrConfigRead_Tick(sender As Object, e As EventArgs) Handles tmrConfigRead.Tick

        tmrConfigRead.Stop()

        ' An empty tag sends nothing, so the timer can be started with no command.
        If tmrConfigRead.Tag <> "" Then
            frmStart.ExecuteSingleCommunicationsTask(tmrConfigRead.Tag)
        End If

    End Sub

    Private Sub dgConfiguration_EditingControlShowing(ByVal sender As Object, ByVal e As DataGridViewEditingControlShowingEventArgs) Handles dgConfiguration.EditingControlShowing

        ' The editing control is reused between cells, so the handler is removed before it is
        ' added again. This keeps one KeyDown subscription per control.
        RemoveHandler e.Control.KeyDown, AddressOf dgConfiguration_KeyDown
        AddHandler e.Control.KeyDown, AddressOf dgConfiguration_KeyDown

    End Sub

    Private Sub dgConfiguration_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dgConfiguration.CellEnter

        If dgConfiguration.CurrentCell.EditType = GetType(DataGridViewTextBoxEditingControl) Then
            ' Text cells in row 2 go straight into edit mode with their text selected, so typing
            ' replaces the value.
            If dgConfiguration.CurrentCell.RowIndex = 2 Then
                dgConfiguration.BeginEdit(False)
                Dim txtBox As Object = CType(dgConfiguration.EditingControl, TextBox)
                If Not IsNothing(txtBox) Then
                    txtBox.SelectionStart = 0
                    txtBox.SelectionLength = txtBox.ToString().Length
                End If
            End If
        End If

    End Sub

    Private Sub dgConfiguration_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgConfiguration.CellDoubleClick

        Try

            ' Only Enabled/Disabled cells toggle, and the flag marks the change as a user edit for
            ' dgConfiguration_CellValueChanged.
            If dgConfiguration.Item(e.ColumnIndex, e.RowIndex).Value = rs_Enabled Then
                dgConfigurationChanging = True
                dgConfiguration.Item(e.ColumnIndex, e.RowIndex).Value = rs_Disabled
            ElseIf dgConfiguration.Item(e.ColumnIndex, e.RowIndex).Value = rs_Disabled Then
                dgConfigurationChanging = True
                dgConfiguration.Item(e.ColumnIndex, e.RowIndex).Value = rs_Enabled
            End If

        Catch


        End Try

    End Sub

    Private Sub dgConfiguration_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgConfiguration.CellValueChanged

        ' Any user edit stops both polling timers, so the set command and its read-back are not
        ' interleaved with polling. Refresh then restarts the polling.
        If dgConfigurationChanging Then
            If e.ColumnIndex <> -1 Then
                tmrGetLaserData.Stop()
                tmrReadDataStore.Stop()
                tsRefresh.Enabled = True
                ' The module id sent to the device comes from the column header text.
                Dim modId As String = dgConfiguration.Columns(e.ColumnIndex).HeaderText
                ' Row 0 writes 255 for Enabled and 0 for Disabled as discrete parameter 8 and
                ' reads it back.
                If e.RowIndex = 0 Then
                    Dim zoneVal As String = If(dgConfiguration.Item(e.ColumnIndex, e.RowIndex).Value = rs_Enabled, "255", "0")
                    frmStart.ExecuteSingleCommunicationsTask("SetDiscreteZoneParameter,8," & modId & ",1," & zoneVal)
                    SendReadCommand("ReadDiscreteZoneParameter,8," & modId & ",1", modId)
                    dgConfiguration.Item(e.ColumnIndex, e.RowIndex).Style.BackColor = If(zoneVal = "255", Color.Cyan, Color.LightGray)
                ElseIf e.RowIndex = 1 And e.ColumnIndex <> -1 Then
                    Dim enable As Boolean = If(dgConfiguration.Item(e.ColumnIndex, e.RowIndex).Value = rs_Enabled, True, False)
                    LaserModuleTemperatureCompensationEnable(dgConfiguration.Columns(modId).HeaderText, enable)
                    SendReadCommand("ReadZoneStatus,8," & modId, modId)
                    dgConfiguration.Item(e.ColumnIndex, e.RowIndex).Style.BackColor = If(enable = "255", Color.Cyan, Color.LightGray)
                ElseIf e.RowIndex = 2 And e.ColumnIndex <> -1 Then
                    Try
                        If IsNumeric(dgConfiguration.Item(e.ColumnIndex, e.RowIndex).Value) Then
                            Dim value As Integer = Convert.ToInt32(dgConfiguration.Item(e.ColumnIndex, e.RowIndex).Value)
                            If value >= 0 And value <= 100 Then
                                frmStart.ExecuteSingleCommunicationsTask("SetVariableZoneParameter,8," & modId & ",1," & Format(value))
                                SendReadCommand("ReadZoneConfiguration,8," & modId, modId)
                                dgConfiguration.Item(e.ColumnIndex, e.RowIndex).ErrorText = ""
                            Else
                                dgConfiguration.Item(e.ColumnIndex, e.RowIndex).ErrorText = rs_TheValueIsNotValid & " 0 - 100"
                            End If
                        End If
                    Catch
                        dgConfiguration.Item(e.ColumnIndex, e.RowIndex).ErrorText = rs_TheValueIsNotValid
                    End Try
                End If

                ' After a handled edit, focus moves on so that the next cell can be toggled or
                ' typed straight away.
                SelectNextCurrentCell(e.ColumnIndex, e.RowIndex)
            End If

        End If

        ' Commits the edit and clears the flag on every change, including ones made by code.
        dgConfiguration.EndEdit()
        dgConfigurationChanging = False

    End Sub

    ''' <summary>
    ''' Moves to the next visible column in the same row. After the last column it moves to column 1
    ''' of the next visible row, and after the last cell it wraps to column 1 of row 0. If the next
    ''' column or row is hidden, the current cell stays put.
    ''' </summary>
    Private Sub SelectNextCurrentCell(col As Integer, row As Integer)

        If col < dgConfiguration.Columns.Count - 1 Then
            If dgConfiguration.Columns(col + 1).Visible = True Then
                dgConfiguration.CurrentCell = dgConfiguration.Item(col + 1, row)
            End If
        ElseIf row < dgConfiguration.Rows.Count - 1 Then
            If dgConfiguration.Rows(row + 1).Visible = True Then
                dgConfiguration.CurrentCell = dgConfiguration.Item(1, row + 1)
            End If
        Else
            dgConfiguration.CurrentCell = dgConfiguration.Item(1, 0)
        End If

    End Sub

    Private Sub dgConfiguration_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgConfiguration.KeyDown

        ' numKeys and othKeys together define the allowed keys. Anything else is swallowed before
        ' the grid or the editing control sees it.
        Dim isNumKey As Boolean = numKeys.Contains(e.KeyData)
        Dim othValidKey As Boolean = othKeys.Contains(e.KeyData)

        'If entered key is not a number or a valid keyboard value, suppress the key press
        If Not isNumKey And Not othValidKey Then
            e.SuppressKeyPress = True
            Return
        End If

        If dgConfiguration.CurrentCell IsNot Nothing Then
            ' On Enabled/Disabled cells, Up and Down toggle the value in place and digits are
            ' blocked. Left and Right pass through for navigation.
            If dgConfiguration.CurrentCell.Value = rs_Enabled Or dgConfiguration.CurrentCell.Value = rs_Disabled Then
                If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Up Then
                    dgConfigurationChanging = True
                    dgConfiguration.Item(dgConfiguration.CurrentCell.ColumnIndex, dgConfiguration.CurrentCell.RowIndex).Value = If(dgConfiguration.CurrentCell.Value = rs_Enabled, rs_Disabled, rs_Enabled)
                    e.SuppressKeyPress = True
                ElseIf isNumKey Then
                    e.SuppressKeyPress = True
                ElseIf e.KeyCode = Keys.Left Or e.KeyCode = Keys.Right Then
                    'do nothing
                End If
            Else
                ' For typed values, the flag is set so that the committed text is handled in
                ' dgConfiguration_CellValueChanged.
                dgConfigurationChanging = True
            End If
        End If

    End Sub

#End Region

End Class
