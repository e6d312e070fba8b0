' Fills the limits, configuration and module-map grids from the data arrays, builds a lookup of
' CAN addresses, and sends a temperature-compensation command through frmStart. It also saves each
' grid's hidden-row choices in application settings and handles the dock, feature-selection and
' reset menu items and visibility changes. The modAdd array is shared state: CreateCanAddLookup
' must fill it before GetCanAddressForModID, and therefore
' LaserModuleTemperatureCompensationEnable, can resolve a module. The moduleDictionary maps each
' grid to the settings name that holds its hidden row indexes.
Imports System.Management
Imports System.Drawing.Color
Imports System.Drawing


Partial Public Class frmLaserModules
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes sixteen limit values for the module in rtModId into one column of dgLimits, each
    ''' followed by the degrees-C symbol. Rows are filled by position (Therm1, Therm2 and Therm4
    ''' high alarm/warning; Therm5 and Therm6 high and low; then dew point), so adding a limit means
    ''' inserting a statement at the row matching its header.
    ''' </summary>
    Private Sub UpdateDgLimits()
        Dim index As String = rtModId.ToString()
        ' The column index is looked up by name in dgDetails but used on dgLimits, so both grids
        ' must keep the same column order.
        Dim col As Integer = dgDetails.Columns(index).Index
        Dim row As Integer = 0
        dgLimits.Item(col, row).Value = Format(data.RedPower_Therm1HighAlarmLimit(rtModId), "") & My.Resources.FiberViewResource.rs_DegreesCSymbol
        row += 1
        dgLimits.Item(col, row).Value = Format(data.RedPower_Therm1HighWarningLimit(rtModId), "") & My.Resources.FiberViewResource.rs_DegreesCSymbol
        row += 1
        dgLimits.Item(col, row).Value = Format(data.RedPower_Therm2HighAlarmLimit(rtModId), "") & My.Resources.FiberViewResource.rs_DegreesCSymbol
        row += 1
        dgLimits.Item(col, row).Value = Format(data.RedPower_Therm2HighWarningLimit(rtModId), "") & My.Resources.FiberViewResource.rs_DegreesCSymbol
        row += 1
        dgLimits.Item(col, row).Value = Format(data.RedPower_Therm4HighAlarmLimit(rtModId), "") & My.Resources.FiberViewResource.rs_DegreesCSymbol
        row += 1
        dgLimits.Item(col, row).Value = Format(data.RedPower_Therm4HighWarningLimit(rtModId), "") & My.Resources.FiberViewResource.rs_DegreesCSymbol
        row += 1
        dgLimits.Item(col, row).Value = Format(data.RedPower_Therm5HighAlarmLimit(rtModId), "") & My.Resources.FiberViewResource.rs_DegreesCSymbol
        row += 1
        dgLimits.Item(col, row).Value = Format(data.RedPower_Therm5HighWarningLimit(rtModId), "") & My.Resources.FiberViewResource.rs_DegreesCSymbol
        row += 1
        dgLimits.Item(col, row).Value = Format(data.RedPower_Therm5LowAlarmLimit(rtModId), "") & My.Resources.FiberViewResource.rs_DegreesCSymbol
        row += 1
        dgLimits.Item(col, row).Value = Format(data.RedPower_Therm5LowWarningLimit(rtModId), "") & My.Resources.FiberViewResource.rs_DegreesCSymbol
        row += 1
        dgLimits.Item(col, row).Value = Format(data.RedPower_Therm6HighAlarmLimit(rtModId), "") & My.Resources.FiberViewResource.rs_DegreesCSymbol
        row += 1
        dgLimits.Item(col, row).Value = Format(data.RedPower_Therm6HighWarningLimit(rtModId), "") & My.Resources.FiberViewResource.rs_DegreesCSymbol
        row += 1
        dgLimits.Item(col, row).Value = Format(data.RedPower_Therm6LowAlarmLimit(rtModId), "") & My.Resources.FiberViewResource.rs_DegreesCSymbol
        row += 1
        dgLimits.Item(col, row).Value = Format(data.RedPower_Therm6LowWarningLimit(rtModId), "") & My.Resources.FiberViewResource.rs_DegreesCSymbol
        row += 1
        dgLimits.Item(col, row).Value = Format(data.RedPower_DewPointAlarmLimit(rtModId), "") & My.Resources.FiberViewResource.rs_DegreesCSymbol
        row += 1
        dgLimits.Item(col, row).Value = Format(data.RedPower_DewPointWarningLimit(rtModId), "") & My.Resources.FiberViewResource.rs_DegreesCSymbol
    End Sub

    ''' <summary>
    ''' Copies the enable and temperature-compensation text from dgDetails into rows 0 and 1,
    ''' highlights cells reading rs_Enabled in cyan, and writes the bias setting into row 2. Column
    ''' 0 is skipped, and the column number doubles as the module index into RedPower_BiasSetting.
    ''' </summary>
    Private Sub UpdateDgConfiguration()
        If dgConfiguration.Rows.Count > 0 Then
            dgConfiguration.SelectionMode = DataGridViewSelectionMode.CellSelect
            ' Row 1's header copies the dgDetails temperature-compensation header so both grids
            ' label it alike.
            dgConfiguration.Rows(1).HeaderCell.Value = dgDetails.Rows(dgDetailsTempCompRow).HeaderCell.Value
            For col As Integer = 1 To dgConfiguration.Columns.Count - 1
                Dim row As Integer = 0
                dgConfiguration.Item(col, row).Value = dgDetails.Item(col, dgDetailsEnableRow).Value
                dgConfiguration.Item(col, row).Style.BackColor = If(dgDetails.Item(col, dgDetailsEnableRow).Value = My.Resources.FiberViewResource.rs_Enabled, Color.Cyan, SystemColors.Control)
                row += 1
                dgConfiguration.Item(col, row).Value = dgDetails.Item(col, dgDetailsTempCompRow).Value
                dgConfiguration.Item(col, row).Style.BackColor = If(dgDetails.Item(col, dgDetailsTempCompRow).Value = My.Resources.FiberViewResource.rs_Enabled, Color.Cyan, SystemColors.Control)
                ' Recorded at form level so other code can find the temperature-compensation row;
                ' every pass sets it to 1.
                dgConfigTempCompRow = row
                row += 1
                dgConfiguration.Item(col, row).Value = Format(data.RedPower_BiasSetting(col), "")
            Next
            dgConfiguration.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Shows each module's configured bit, from index 1 on, as "True" or "False" in row 0, in cyan
    ''' when set. The grid needs at least as many columns as lmConfiguredBitArray has bits.
    ''' </summary>
    Private Sub UpdateModuleConfigurationMap()
        If dgModuleMap.Rows.Count > 0 Then
            dgModuleMap.SelectionMode = DataGridViewSelectionMode.CellSelect
            For col As Integer = 1 To lmConfiguredBitArray.Count - 1
                Dim row As Integer = 0
                dgModuleMap.Item(col, row).Value = lmConfiguredBitArray(col).ToString()
                dgModuleMap.Item(col, row).Style.BackColor = If(lmConfiguredBitArray(col), Color.Cyan, SystemColors.Control)
            Next
            dgModuleMap.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Builds the 14 comma-separated values for data[10] through data[23] and sends them as
    ''' "SetGeneralPurpose,2,…". Only data[13] (the module's CAN address) and data[16] (the enable
    ''' flag) vary. For example, module "3" with vhpConfiguration 0 and enable True gives
    ''' "0,0,1,35,0,1,1,0,0,0,0,0,0,0".
    ''' </summary>
    Private Sub LaserModuleTemperatureCompensationEnable(ByVal moduleId As String, ByVal enable As Boolean)
        Dim messagestring As String = ""
        messagestring &= "0," '--byte data[10]	= 5-level address (0-9)
        messagestring &= "0," '--byte data[11]	= 4-level address (0-9)
        messagestring &= "1," '--byte data[12]	= 3-level address (0-9)
        ' Depends on modAdd having been built by CreateCanAddLookup.
        messagestring &= GetCanAddressForModID(moduleId) & ","  'byte data[13] = moduleId specific address;
        messagestring &= "0," '--byte data[14]	= 1-level address 1;
        messagestring &= "1," '--byte data[15]	= Length of data in response (1-54);
        messagestring &= If(enable, "1", "0") & ","  '--byte data[16]	= 0 Disable  &'1 Enable';
        messagestring &= "0," '--byte data[17]	= Not used. A value of 0 should always be used;
        messagestring &= "0," '--byte data[18]	= Not used. A value of 0 should always be used;
        messagestring &= "0," '--byte data[19]	= Not used. A value of 0 should always be used;
        messagestring &= "0," '--byte data[20]	= Not used. A value of 0 should always be used;
        messagestring &= "0," '--byte data[21]	= Not used. A value of 0 should always be used;
        messagestring &= "0," '--byte data[22]	= Not used. A value of 0 should always be used;
        messagestring &= "0"  '--byte data[23]	= Not used. A value of 0 should always be used


        frmStart.ExecuteSingleCommunicationsTask("SetGeneralPurpose,2," & _
                                                    messagestring)
    End Sub

    ''' <summary>
    ''' A modId that cannot convert to an integer falls back to index 0, which CreateCanAddLookup
    ''' leaves unassigned. The Try wraps only the conversion, so a number beyond modAdd's upper
    ''' bound raises IndexOutOfRangeException at the Return.
    ''' </summary>
    Private Function GetCanAddressForModID(modId As String) As String
        Dim modIdIndex As Integer = 0

        Try
            modIdIndex = Convert.ToInt32(modId)
        Catch ex As Exception
            modIdIndex = 0
        End Try

        Return modAdd(modIdIndex)
    End Function

    ''' <summary>
    ''' Builds modAdd so that module n maps to mainOffset + n - 1 - &amp;H100, stored as decimal
    ''' text. With vhpConfiguration 0 that gives 15 entries, 33 through 47; otherwise 31 entries, 65
    ''' through 95.
    ''' </summary>
    Private Sub CreateCanAddLookup()
        Dim mainOffset As Integer = &H141
        Dim canAddIndex As Integer = &H1F

        If (clsLaserSpec.vhpConfiguration = 0) Then
            mainOffset = &H121
            canAddIndex = &HF
        Else
            mainOffset = &H141
            canAddIndex = &H1F
        End If

        Dim canAddStart As Integer = mainOffset
        ' ReDim discards any earlier table and creates indexes 0 to canAddIndex; the loop below
        ' starts at 1.
        ReDim modAdd(canAddIndex)
        For index As Integer = 1 To canAddIndex
            ' Module 1 gives "33" (&H121 - &H100) or "65" (&H141 - &H100).
            modAdd(index) = (canAddStart - &H100).ToString()
            canAddStart += 1
        Next

    End Sub

    ''' <summary>
    ''' The setting holds row indexes as ",i,j," with commas on both ends, so Contains(",3,")
    ''' matches index 3 but not 13. From an empty value, 3 gives ",3,", and then 5 gives ",3,5,". An
    ''' index already listed is not added again, and the value is saved immediately.
    ''' </summary>
    Private Sub saveLmConfigurationSetting(prop As String, index As String)
        'Retrieves the settings value for the specified property.
        Dim settingsString As String = CType(My.MySettings.Default.Item(prop), String)
        If Not settingsString.Contains("," & index & ",") Then
            If settingsString = "" Then
                settingsString = settingsString & "," & index & ","
            Else
                settingsString = settingsString & index & ","
            End If
        End If
        My.MySettings.Default.Item(prop) = settingsString
        My.MySettings.Default.Save()
    End Sub

    ''' <summary>
    ''' Replacing ",i," with "," keeps the delimiters intact: removing 3 from ",3,5," leaves ",5,",
    ''' and removing the last index leaves ",", to which saveLmConfigurationSetting can still
    ''' append.
    ''' </summary>
    Private Sub removeLmConfigurationSetting(prop As String, index As String)
        'Retrieves the settings value for the specified property.
        Dim settingsString As String = CType(My.MySettings.Default.Item(prop), String)
        If settingsString.Contains("," & index & ",") Then
            settingsString = settingsString.Replace("," & index & ",", ",")
        End If
        My.MySettings.Default.Item(prop) = settingsString
        My.MySettings.Default.Save()
    End Sub

    ''' <summary>
    ''' Returns True when the index is listed in the delimited form or when the whole value is
    ''' "ALL".
    ''' </summary>
    Private Function findConfigurationSetting(prop As String, lm As String) As Boolean
        findConfigurationSetting = False
        'Retrieves the settings value for the specified property.
        Dim settingsString As String = CType(My.MySettings.Default.Item(prop), String)
        If settingsString.Contains("," & lm & ",") Or _
            settingsString = "ALL" Then
            findConfigurationSetting = True
        End If
    End Function

    ''' <summary>
    ''' Toggles between docked and floating. When docking, the form becomes borderless and hidden
    ''' before FormModulesDocked is raised for the listener. When undocking, the border is restored,
    ''' the parent is cleared before TopLevel is set, and the form is maximized and shown.
    ''' </summary>
    Private Sub tsDock_Click(sender As System.Object, e As System.EventArgs) Handles tsDock.Click
        If Me.FormBorderStyle = Windows.Forms.FormBorderStyle.Sizable Then
            tsDock.Text = My.Resources.FiberViewResource.rs_Undock
            tsDock.Image = My.Resources.Fullscreen_Icon_715x715
            Me.WindowState = FormWindowState.Normal
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None
            Me.Hide()
            RaiseEvent FormModulesDocked(Me, New EventArgs)
        Else
            tsDock.Text = My.Resources.FiberViewResource.rs_DockWindow
            tsDock.Image = My.Resources.Dockedscreen_Icon_715x715
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.Sizable
            Me.Parent = Nothing
            Me.TopLevel = True
            ' A new handle makes it a window of its own on every platform (Mono keeps the old
            ' child window, unmapped).
            Me.RecreateHandle()
            Me.WindowState = FormWindowState.Maximized
            Me.BringToFront()
            Me.Show()
            ' Runs after Show and maximizing so the grids are sized to the final window.
            Me.ResizeAllVisibleGrids()
            Me.Select()
        End If
    End Sub

    ''' <summary>
    ''' Toggles the checkbox column 0 of every grid in moduleDictionary. Showing the column reveals
    ''' all rows so the user can tick them. Hiding it applies the ticks: ticked rows are hidden and
    ''' their indexes saved, and unticked rows are shown and their indexes removed.
    ''' </summary>
    Private Sub tsSelectFeatures_Click(sender As System.Object, e As System.EventArgs) Handles tsSelectFeatures.Click
        For Each kvp As KeyValuePair(Of DataGridView, String) In moduleDictionary.ToList()
            Dim dg As DataGridView = kvp.Key
            'When a checkbox column is hidden, selecting it will display all hidden rows.
            If Not dg.Columns(0).Visible Then
                dg.Columns(0).Visible = True
                For Each row As DataGridViewRow In dg.Rows
                    row.Visible = True
                Next
            Else
                'When a checkbox column is visible, selecting it will select specific rows to show in the group.
                dg.Columns(0).Visible = False
                For i As Integer = 0 To dg.Rows.Count - 1
                    ' EditedFormattedValue is read instead of Value so a tick not yet committed by
                    ' the grid still counts.
                    If dg.Rows(i).Cells(0).EditedFormattedValue = True Then
                        dg.Rows(i).Visible = False 'Hide if checked.
                        ' The row index is stored by position, so reordering a grid's rows would
                        ' point saved settings at different rows.
                        saveLmConfigurationSetting(moduleDictionary(dg), i) 'Save setting.
                    Else
                        dg.Rows(i).Visible = True 'Show if unchecked.
                        removeLmConfigurationSetting(moduleDictionary(dg), i) 'Remove dont show setting.
                    End If
                Next
            End If
        Next

        ResizeAllGrids()
    End Sub

    ''' <summary>
    ''' Unticks and shows every row and empties each grid's settings entry, undoing all saved hidden
    ''' rows.
    ''' </summary>
    Private Sub tsSetToDefault_Click(sender As System.Object, e As System.EventArgs) Handles tsSetToDefault.Click
        For Each kvp As KeyValuePair(Of DataGridView, String) In moduleDictionary.ToList()
            Dim dg As DataGridView = kvp.Key
            'Reset each row in the group to visible and unchecked.
            For i As Integer = 0 To dg.Rows.Count - 1
                dg.Rows(i).Cells(0).Value = False
                dg.Rows(i).Visible = True
            Next
            My.MySettings.Default(moduleDictionary(dg)) = ""
        Next

        ResizeAllGrids()
    End Sub

    ''' <summary>
    ''' When the form becomes visible with at least one module, it requests the modulator count and
    ''' starts reading data. Otherwise, including when it is visible with no modules, it stops the
    ''' timers and clears ReadConfig, unless the call stack shows frmMain_FormClosing is running.
    ''' </summary>
    Private Sub frmLaserModules_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        Dim OnePack As String = Format(1, "")
        If Me.Visible And data.lmCount > 0 Then
            frmStart.ExecuteSingleCommunicationsTask( _
                                        "HPFLNumberOfModulators")
            StartDataRead()
            Me.Refresh()
        Else
            If Not Environment.StackTrace.Contains("frmMain_FormClosing") Then
                StopAllTimers()
                ReadConfig = False
                Me.Cursor = Cursors.Default
            End If
        End If
    End Sub

End Class
