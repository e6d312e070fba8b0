' Fills the advanced diagnostics form's grids and tree, and runs the entry grid that sends a raw
' CAN frame. The modulator grid uses one of two layouts: six rows when bit &H40 of the selected
' modulator's third alarm byte is set, twelve rows otherwise. The serial-to-CAN grid has eleven
' rows. EditingControlShowing stores the cell's edit box in TxtNumeric, and KeyPress on that box
' limits input to hex digits. SelectionChanged opens editing in column 1, and btnSend_Click turns
' the grid into one comma-separated byte list that it queues on the scheduler. Row indices 0, 2
' and 3 to 10 mean the same fields in the populate, key-filter and send code.
#Region "Option Statements"

Option Explicit On

#End Region

#Region "Imports Statements"

Imports FiberView.modLaserDefs
Imports FiberView.My.Resources

#End Region

Partial Public Class frmAdvancedDiagnostics
    Inherits System.Windows.Forms.Form

#Region "Variable Declarations"

#End Region

#Region "Methods"

#Region "Public methods"


#End Region

#Region "Private Methods"

    ''' <summary>
    ''' Put text in the datagridview cells 
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub PopulateModulatorDataGridView()

        ' Counts columns from 1, so positions 1, 3 and 5 (indices 0, 2, 4) become 140 pixels wide
        ' and positions 2, 4 and 6 (indices 1, 3, 5) become 26 pixels wide.
        Dim intColCount As Integer

        'Only add in the first time
        If dataGridVwModulatorAdvDiag.RowCount = 0 Then
            ' The six columns and their widths are set only while the grid has no rows, so later
            ' calls keep the layout and only reshape the rows.
            dataGridVwModulatorAdvDiag.ColumnCount = 6


            ' Auto-sizing is turned off so that the fixed widths below are not recalculated from
            ' cell contents.
            dataGridVwModulatorAdvDiag.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
            intColCount = 1
            ' Example: the column at index 0 is seen with intColCount 1, which is odd, so it gets
            ' 140; index 1 is seen with 2 and gets 26.
            For Each col As DataGridViewColumn In dataGridVwModulatorAdvDiag.Columns
                If intColCount Mod 2 = 0 Then
                    col.Width = 26
                Else
                    col.Width = 140
                End If
                intColCount = intColCount + 1
                
            Next
        End If

        Dim cell As DataGridViewCell
        ' Bit &H40 of ModulatorAlarms3 for the selected modulator picks the layout. CByte throws
        ' an OverflowException if intSelectedModulator is outside 0 to 255.
        If (frmStart.LaserServerConnection.LaserData.ModulatorAlarms3(CByte(intSelectedModulator)) And &H40) = &H40 Then

            'Check the number of rows and add rows until there are 6. Remove rows if too many
            If (dataGridVwModulatorAdvDiag.RowCount <> 6) Then

                ' A grid left with twelve rows by the other layout is trimmed by repeatedly
                ' removing its last row.
                If dataGridVwModulatorAdvDiag.RowCount > 6 Then

                    Do Until dataGridVwModulatorAdvDiag.RowCount = 6
                        dataGridVwModulatorAdvDiag.Rows.Remove(dataGridVwModulatorAdvDiag.Rows(dataGridVwModulatorAdvDiag.RowCount - 1))
                    Loop
                Else
                    Do Until dataGridVwModulatorAdvDiag.RowCount >= 6
                        ' Only the first cell of a new row receives the empty string; the other
                        ' cells start with no value until the label writes below.
                        dataGridVwModulatorAdvDiag.Rows.Add(New Object() {""})
                        For Each cell In dataGridVwModulatorAdvDiag.Rows(dataGridVwModulatorAdvDiag.RowCount - 1).Cells
                            ' New rows get white backgrounds and black text so that they match the
                            ' rows already present.
                            cell.Style.BackColor = Color.White
                            cell.Style.ForeColor = Color.Black
                        Next
                    Loop
                End If
            End If

            'Size the grid height to the number of rows
            dataGridVwModulatorAdvDiag.Height = (6 * (dataGridVwModulatorAdvDiag.Rows(0).Height)) + 3

            'Set the modulator cms grid col headings
            dataGridVwModulatorAdvDiag.Item(0, 0).Value = FiberViewResource.rs_HPFL_Modulator_Number
            ' Item takes (column, row), so this block labels column 0 down rows 0 to 5.
            dataGridVwModulatorAdvDiag.Item(0, 1).Value = FiberViewResource.rs_Enable_State
            dataGridVwModulatorAdvDiag.Item(0, 2).Value = FiberViewResource.rs_Enable_Input_State
            dataGridVwModulatorAdvDiag.Item(0, 3).Value = FiberViewResource.rs_Allow_Enable_State
            dataGridVwModulatorAdvDiag.Item(0, 4).Value = FiberViewResource.rs_SW_Enable_State
            dataGridVwModulatorAdvDiag.Item(0, 5).Value = FiberViewResource.rs_Burn_Back_Protection
            ' Column 1 is blanked in all six rows, which removes any text the twelve-row layout
            ' left behind.
            dataGridVwModulatorAdvDiag.Item(1, 0).Value = ""
            dataGridVwModulatorAdvDiag.Item(1, 1).Value = ""
            dataGridVwModulatorAdvDiag.Item(1, 2).Value = ""
            dataGridVwModulatorAdvDiag.Item(1, 3).Value = ""
            dataGridVwModulatorAdvDiag.Item(1, 4).Value = ""
            dataGridVwModulatorAdvDiag.Item(1, 5).Value = ""


            ' Column 2 carries four labels, and rows 4 and 5 are cleared because the twelve-row
            ' layout fills them.
            dataGridVwModulatorAdvDiag.Item(2, 0).Value = FiberViewResource.rs_Fault_Output
            dataGridVwModulatorAdvDiag.Item(2, 1).Value = FiberViewResource.rs_Modulator_Fault_State
            dataGridVwModulatorAdvDiag.Item(2, 2).Value = FiberViewResource.rs_Cooling_Request_State
            dataGridVwModulatorAdvDiag.Item(2, 3).Value = FiberViewResource.rs_Dew_Point_Warning
            dataGridVwModulatorAdvDiag.Item(2, 4).Value = ""
            dataGridVwModulatorAdvDiag.Item(2, 5).Value = ""

            ' Column 3 gets no labels in this layout and is cleared row by row.
            dataGridVwModulatorAdvDiag.Item(3, 0).Value = ""
            dataGridVwModulatorAdvDiag.Item(3, 1).Value = ""
            dataGridVwModulatorAdvDiag.Item(3, 2).Value = ""
            dataGridVwModulatorAdvDiag.Item(3, 3).Value = ""
            dataGridVwModulatorAdvDiag.Item(3, 4).Value = ""
            dataGridVwModulatorAdvDiag.Item(3, 5).Value = ""

            ' Column 4 lists six temperature limits; the twelve-row layout reuses the first four
            ' labels and adds T3, T5, T7 and B-sensor warnings in their place.
            dataGridVwModulatorAdvDiag.Item(4, 0).Value = FiberViewResource.rs_CMS_High_Temperature
            dataGridVwModulatorAdvDiag.Item(4, 1).Value = FiberViewResource.rs_CMS_Low_Temperature
            dataGridVwModulatorAdvDiag.Item(4, 2).Value = FiberViewResource.rs_Base_High_Temperature
            dataGridVwModulatorAdvDiag.Item(4, 3).Value = FiberViewResource.rs_Base_Low_Temperature
            dataGridVwModulatorAdvDiag.Item(4, 4).Value = FiberViewResource.rs_Spare_High_Temperature
            dataGridVwModulatorAdvDiag.Item(4, 5).Value = FiberViewResource.rs_Spare_Low_Temperature

        Else
            ' When bit &H40 is clear, the grid is reshaped to twelve rows with the same
            ' trim-or-append logic as the six-row case.
            If (dataGridVwModulatorAdvDiag.RowCount <> 12) Then

                If (dataGridVwModulatorAdvDiag.RowCount > 12) Then
                    Do Until dataGridVwModulatorAdvDiag.RowCount = 12
                        dataGridVwModulatorAdvDiag.Rows.Remove(dataGridVwModulatorAdvDiag.Rows(dataGridVwModulatorAdvDiag.RowCount - 1))
                    Loop
                Else
                    Do Until dataGridVwModulatorAdvDiag.RowCount >= 12
                        dataGridVwModulatorAdvDiag.Rows.Add(New Object() {""})
                        For Each cell In dataGridVwModulatorAdvDiag.Rows(dataGridVwModulatorAdvDiag.RowCount - 1).Cells
                            cell.Style.BackColor = Color.White
                            cell.Style.ForeColor = Color.Black
                        Next
                    Loop
                End If
            End If
            ' The height is twelve times the first row's height plus 3, e.g. 12 × 22 + 3 = 267
            ' pixels; this is exact only while every row has the same height.
            dataGridVwModulatorAdvDiag.Height = (12 * (dataGridVwModulatorAdvDiag.Rows(0).Height)) + 3

            'Set the modulator cms grid col headings
            dataGridVwModulatorAdvDiag.Item(0, 0).Value = FiberViewResource.rs_HPFL_Modulator_Number
            ' Column 0 is labelled in rows 0 to 6 here; rows 10 and 11 are blanked below.
            dataGridVwModulatorAdvDiag.Item(0, 1).Value = FiberViewResource.rs_Modulator
            dataGridVwModulatorAdvDiag.Item(0, 2).Value = FiberViewResource.rs_Back_Reflection_Fault
            dataGridVwModulatorAdvDiag.Item(0, 3).Value = FiberViewResource.rs_Burn_Back_Fault
            dataGridVwModulatorAdvDiag.Item(0, 4).Value = FiberViewResource.rs_Process_Tool_Over_Temperature
            dataGridVwModulatorAdvDiag.Item(0, 5).Value = FiberViewResource.rs_AlignmentLaser
            dataGridVwModulatorAdvDiag.Item(0, 6).Value = FiberViewResource.rs_Burn_Back_Protection

            ' Rows 0 to 4 and rows 5 to 9 of column 2 hold the same five labels, suffixed 1 and 2
            ' respectively.
            dataGridVwModulatorAdvDiag.Item(2, 0).Value = FiberViewResource.rs_Diode_Over_Temp_1
            dataGridVwModulatorAdvDiag.Item(2, 1).Value = FiberViewResource.rs_Diode_Fault_1
            dataGridVwModulatorAdvDiag.Item(2, 2).Value = FiberViewResource.rs_Power_Switch_A1
            dataGridVwModulatorAdvDiag.Item(2, 3).Value = FiberViewResource.rs_Power_Switch_B1
            dataGridVwModulatorAdvDiag.Item(2, 4).Value = FiberViewResource.rs_Power_Switch_State_1
            dataGridVwModulatorAdvDiag.Item(2, 5).Value = FiberViewResource.rs_Diode_Over_Temp_2
            dataGridVwModulatorAdvDiag.Item(2, 6).Value = FiberViewResource.rs_Diode_Fault_2
            dataGridVwModulatorAdvDiag.Item(2, 7).Value = FiberViewResource.rs_Power_Switch_A2
            dataGridVwModulatorAdvDiag.Item(2, 8).Value = FiberViewResource.rs_Power_Switch_B2
            dataGridVwModulatorAdvDiag.Item(2, 9).Value = FiberViewResource.rs_Power_Switch_State_2

            ' Column 4 fills all twelve rows: four CMS and base limits, then high/low warnings for
            ' T3, T5 and T7, then high warnings for B1 and B2.
            dataGridVwModulatorAdvDiag.Item(4, 0).Value = FiberViewResource.rs_CMS_High_Temperature
            dataGridVwModulatorAdvDiag.Item(4, 1).Value = FiberViewResource.rs_CMS_Low_Temperature
            dataGridVwModulatorAdvDiag.Item(4, 2).Value = FiberViewResource.rs_Base_High_Temperature
            dataGridVwModulatorAdvDiag.Item(4, 3).Value = FiberViewResource.rs_Base_Low_Temperature
            dataGridVwModulatorAdvDiag.Item(4, 4).Value = FiberViewResource.rs_Warning_T3_High
            dataGridVwModulatorAdvDiag.Item(4, 5).Value = FiberViewResource.rs_Warning_T3_Low
            dataGridVwModulatorAdvDiag.Item(4, 6).Value = FiberViewResource.rs_Warning_T5_High
            dataGridVwModulatorAdvDiag.Item(4, 7).Value = FiberViewResource.rs_Warning_T5_Low
            dataGridVwModulatorAdvDiag.Item(4, 8).Value = FiberViewResource.rs_Warning_T7_High
            dataGridVwModulatorAdvDiag.Item(4, 9).Value = FiberViewResource.rs_Warning_T7_Low
            dataGridVwModulatorAdvDiag.Item(4, 10).Value = FiberViewResource.rs_Warning_B1_High
            dataGridVwModulatorAdvDiag.Item(4, 11).Value = FiberViewResource.rs_Warning_B2_High

            ' Row 10 is cleared in columns 0 to 2 and row 11 in column 0, which removes leftover
            ' text from those positions.
            dataGridVwModulatorAdvDiag.Item(0, 10).Value = ""
            dataGridVwModulatorAdvDiag.Item(1, 10).Value = ""
            dataGridVwModulatorAdvDiag.Item(2, 10).Value = ""

            dataGridVwModulatorAdvDiag.Item(0, 11).Value = ""
        End If
    End Sub

    ''' <summary>
    ''' Appends eleven rows on each call. Row 0 is the CAN identifier, row 1 the control bits, row 2
    ''' the data length, and rows 3 to 10 the eight data bytes. Column 0 is the label, column 1 the
    ''' user's entry and column 2 the input hint.
    ''' </summary>
    Private Sub PopulateSerialToCanDataGridView()
        Dim i As Integer
        For i = 0 To 10

            Me.dgSerialToCan.Rows.Add(New Object() {""})
        Next
        ' The indexer takes (column, row), so these calls fill column 0 from row 0 down.
        dgSerialToCan(0, 0).Value = "CAN ID MSB to LSB"
        dgSerialToCan(0, 1).Value = "Control bits"
        dgSerialToCan(0, 2).Value = "Data length"
        dgSerialToCan(0, 3).Value = "CAN data 1"
        dgSerialToCan(0, 4).Value = "CAN data 2"
        dgSerialToCan(0, 5).Value = "CAN data 3"
        dgSerialToCan(0, 6).Value = "CAN data 4"
        dgSerialToCan(0, 7).Value = "CAN data 5"
        dgSerialToCan(0, 8).Value = "CAN data 6"
        dgSerialToCan(0, 9).Value = "CAN data 7"
        dgSerialToCan(0, 10).Value = "CAN data 8"

        dgSerialToCan(1, 0).Value = ""
        ' 1FFFFFFF is the largest 29-bit value, and the KeyPress handler caps row 0 at eight hex
        ' digits to match this hint.
        dgSerialToCan(2, 0).Value = "Enter a hex value 00000000 to 1FFFFFFF"

        ' Every row from 1 to 10 gets an empty entry and the 00 to FF hint; row 2 is then
        ' overwritten below.
        For i = 1 To 10

            dgSerialToCan(1, i).Value = ""
            dgSerialToCan(2, i).Value = "Enter a hex value 00 to FF"
        Next

        ' The data length row gets its own hint because btnSend_Click checks that value against 8.
        dgSerialToCan(2, 2).Value = "Enter a hex value 00 to 08"
    End Sub

    ''' <summary>
    ''' The rows added depend on the laser specification. An HPFL with build configuration 2 gets 8
    ''' rows if water cooled and 2 if not. An HPFL with any other configuration gets 6 rows, and any
    ''' other laser style gets 4. Rows are appended, because nothing here removes existing rows.
    ''' </summary>
    Private Sub PopulateLaserLimitGrid()
        If clsLaserSpec.byLaserStyle = modLaserDefs.LaserStyle.HPFL Then
            If clsLaserSpec.intBuildConfiguration = 2 Then
                If clsLaserSpec.booWaterCooled Then
                    ' Each label is one or more resource strings joined with spaces and followed
                    ' by an alarm or warning suffix. The second cell starts empty.
                    dgLaserLimits.Rows.Add(New Object() {FiberViewResource.rs_Dew_Point_Temperature + " " + FiberViewResource.rs_Alarm, ""})
                    dgLaserLimits.Rows.Add(New Object() {FiberViewResource.rs_Dew_Point_Temperature + " " + FiberViewResource.rs_Warning, ""})
                    dgLaserLimits.Rows.Add(New Object() {FiberViewResource.rs_InletWaterTemperature + " " + FiberViewResource.rs_High + " " + FiberViewResource.rs_Alarm, ""})
                    dgLaserLimits.Rows.Add(New Object() {FiberViewResource.rs_InletWaterTemperature + " " + FiberViewResource.rs_High + " " + FiberViewResource.rs_Warning, ""})
                    dgLaserLimits.Rows.Add(New Object() {FiberViewResource.rs_InletWaterTemperature + " " + FiberViewResource.rs_Low + " " + FiberViewResource.rs_Alarm, ""})
                    dgLaserLimits.Rows.Add(New Object() {FiberViewResource.rs_InletWaterTemperature + " " + FiberViewResource.rs_Low + " " + FiberViewResource.rs_Warning, ""})
                End If

                ' These pump temperature rows are added for every build-configuration-2 HPFL,
                ' whether or not the water rows above were added.
                dgLaserLimits.Rows.Add(New Object() {FiberViewResource.rs_PumpsTemperature + " " + FiberViewResource.rs_Alarm, ""})
                dgLaserLimits.Rows.Add(New Object() {FiberViewResource.rs_PumpsTemperature + " " + FiberViewResource.rs_Warning, ""})
            Else
                dgLaserLimits.Rows.Add(New Object() {FiberViewResource.rs_frmSystemStatus_labSpareTemperatureRedPower_T + " " + FiberViewResource.rs_Alarm, ""})
                dgLaserLimits.Rows.Add(New Object() {FiberViewResource.rs_frmSystemStatus_labSpareTemperatureRedPower_T + " " + FiberViewResource.rs_Warning, ""})
                dgLaserLimits.Rows.Add(New Object() {FiberViewResource.rs_frmSystemStatus_labCaseTemperature_T + " " + FiberViewResource.rs_Alarm, ""})
                dgLaserLimits.Rows.Add(New Object() {FiberViewResource.rs_frmSystemStatus_labCaseTemperature_T + " " + FiberViewResource.rs_Warning, ""})
                dgLaserLimits.Rows.Add(New Object() {FiberViewResource.rs_frmSystemStatus_labCMSTemperatureRedPower_T + " " + FiberViewResource.rs_Alarm, ""})
                dgLaserLimits.Rows.Add(New Object() {FiberViewResource.rs_frmSystemStatus_labCMSTemperatureRedPower_T + " " + FiberViewResource.rs_Warning, ""})
            End If
        Else
            dgLaserLimits.Rows.Add(New Object() {FiberViewResource.rs_frmAdvancedDiagnostics_labHiSpareTempAlarm_T, ""})
            dgLaserLimits.Rows.Add(New Object() {FiberViewResource.rs_frmAdvancedDiagnostics_labHiSpareTempWarning_T, ""})
            dgLaserLimits.Rows.Add(New Object() {FiberViewResource.rs_frmAdvancedDiagnostics_labHiCaseTempAlarm_T, ""})
            dgLaserLimits.Rows.Add(New Object() {FiberViewResource.rs_frmAdvancedDiagnostics_labHiCaseTempWarning_T, ""})
        End If
        ' Clearing the selection leaves no cell highlighted after the rows are added.
        dgLaserLimits.ClearSelection()
    End Sub

    ''' <summary>
    ''' Adds headers to the grid and adds rows to the grid
    ''' </summary>
    Private Sub PopulateAlarmLimitsDataGridView()

        ' The six header assignments need the grid to have at least six columns already;
        ' Columns(5) throws ArgumentOutOfRangeException otherwise.
        labAlarmLimits.Text = FiberViewResource.rs_AlarmLimits
        dgAlarmLimits.Columns(0).HeaderText = FiberViewResource.rs_AlarmDescription
        dgAlarmLimits.Columns(1).HeaderText = FiberViewResource.rs_HighAlarm
        dgAlarmLimits.Columns(2).HeaderText = FiberViewResource.rs_HighWarning
        dgAlarmLimits.Columns(3).HeaderText = FiberViewResource.rs_ActualValue
        dgAlarmLimits.Columns(4).HeaderText = FiberViewResource.rs_LowWarning
        dgAlarmLimits.Columns(5).HeaderText = FiberViewResource.rs_LowAlarm

        Dim i As Integer
        ' Adds four rows (0 to 3) on each call, one for each temperature labelled below.
        For i = 0 To 3

            dgAlarmLimits.Rows.Add(New Object() {""})

        Next

        ' Only column 0 is written; the limit and actual-value columns start empty.
        dgAlarmLimits(0, 0).Value = FiberViewResource.rs_Optics1Temperature
        dgAlarmLimits(0, 1).Value = FiberViewResource.rs_Optics2Temperature
        dgAlarmLimits(0, 2).Value = FiberViewResource.rs_PumpsTemperature
        dgAlarmLimits(0, 3).Value = FiberViewResource.rs_AmbientTemperature

        dgAlarmLimits.ClearSelection()
    End Sub

    ''' <summary>
    ''' Because the field is WithEvents, assigning a new edit box moves the KeyPress handler to it
    ''' and detaches the handler from the previous box.
    ''' </summary>
    Private WithEvents TxtNumeric As DataGridViewTextBoxEditingControl


    ''' <summary>
    ''' Runs each time a cell of dgSerialToCan enters edit mode. CType throws an
    ''' InvalidCastException if the editing control is not a text box editing control.
    ''' </summary>
    Private Sub DataGridView1_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles dgSerialToCan.EditingControlShowing
        'Hook up the editing textbox when a cell enters edit mode
        Me.TxtNumeric = CType(dgSerialToCan.EditingControl, DataGridViewTextBoxEditingControl)

    End Sub

    ''' <summary>
    ''' Limit input to hexadecimal characters
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub txtNumeric_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtNumeric.KeyPress
        'Only restrict input in column 1
        If dgSerialToCan.CurrentCell.ColumnIndex = 1 Then
            'If character is backspace accept it
            If (Asc(e.KeyChar) = 8) Then
                'Otherwise only accept 0 to f
            ElseIf ((Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Or (Asc(e.KeyChar) >= 97 And Asc(e.KeyChar) <= 102) Or (Asc(e.KeyChar) >= 65 And Asc(e.KeyChar) <= 70)) Then
                'Restrict row 0 entries to 8 characters, other rows 2 characters
                If dgSerialToCan.CurrentCell.RowIndex = 0 Then
                    ' The length check counts characters left in the box once any selected text
                    ' is replaced. Row 0 stops at 8 hex digits, every other row at 2. Backspace
                    ' (code 8) is always accepted, and every other non-hex key is rejected.
                    If Me.TxtNumeric.Text.Length - Me.TxtNumeric.SelectionLength = 8 Then
                        ' Example: with eight digits present and three selected, 8 − 3 = 5, so the
                        ' key is accepted and replaces the selection.
                        e.Handled = True
                    End If
                Else
                    ' Example: "F" with nothing selected gives 1, so a second digit is accepted;
                    ' "FF" gives 2 and the key is refused, unless both digits are selected (2 − 2
                    ' = 0).
                    If Me.TxtNumeric.Text.Length - Me.TxtNumeric.SelectionLength = 2 Then
                        e.Handled = True
                    End If
                End If
            Else
                ' Setting Handled stops the character from reaching the edit box; cells outside
                ' column 1 receive no filtering.
                e.Handled = True
            End If
        End If

    End Sub


    ''' <summary>
    ''' Show that an entry box is being edited
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub dgSerialToCan_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgSerialToCan.SelectionChanged
        'When a cell is selected then an edit box is shown to enter data
        If dgSerialToCan.CurrentCell.ColumnIndex = 1 Then
            ' BeginEdit(True) selects the cell's whole text, so the first key typed replaces it,
            ' and the selection length is what the KeyPress length check subtracts.
            dgSerialToCan.BeginEdit(True)
        End If
    End Sub

    ''' <summary>
    ''' Fills defaults, pads and checks each entry in rows 0 to 10. It then builds the "&amp;H" byte
    ''' list in row order and queues it only if no check failed or was declined.
    ''' </summary>
    Private Sub btnSend_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSend.Click
        ' Starts as True and becomes False only when the data length fails to parse or the user
        ' declines to clamp it to 8.
        Dim booSend As Boolean
        Dim sBuildCommand As String
        ' TryParse sets this to 0 when it fails, so the greater-than-8 prompt is skipped after the
        ' parse-error message.
        Dim intLengthEnteredAs00 As Integer

        ' Moving the current cell to (0, 0) ends any edit in column 1 so its typed text is in
        ' Value before the loop reads it. Column 0 also does not restart editing in
        ' SelectionChanged.
        dgSerialToCan.CurrentCell = dgSerialToCan(0, 0)
        'set default value to send

        booSend = True

        ' Cleared before the loop; the row 0 step below assigns it again rather than appending.
        sBuildCommand = ""
        For intCounter As Integer = 0 To 10
            ' An empty entry takes a zero default: eight zeros for the identifier and "00" for
            ' every other row. An untouched grid therefore sends fourteen zero bytes.
            If dgSerialToCan(1, intCounter).Value = Nothing Or dgSerialToCan(1, intCounter).Value = "" Then
                'map defaults
                If intCounter = 0 Then
                    dgSerialToCan(1, intCounter).Value = "00000000"
                Else
                    dgSerialToCan(1, intCounter).Value = "00"
                End If
            End If


            'Force 0 padding
            If intCounter = 0 Then
                ' Short identifiers are left-padded to eight digits, e.g. "1A3" becomes
                ' "000001A3", so the four two-character slices below always exist.
                If dgSerialToCan(1, intCounter).Value.ToString.Length < 8 Then
                    dgSerialToCan(1, intCounter).Value = dgSerialToCan(1, intCounter).Value.PadLeft(8, "0")
                End If
            Else
                If intCounter = 2 Then
                    ' The data length is read as hex, e.g. "0A" parses to 10 and triggers the
                    ' prompt below. This row is not zero-padded, so "8" is sent as "&H8".
                    If Not Integer.TryParse(dgSerialToCan(1, intCounter).Value.ToString, System.Globalization.NumberStyles.HexNumber, Nothing, intLengthEnteredAs00) Then
                        MessageBox.Show("Data length must be a hex value 00 to 08.", "Incorrect value", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        booSend = False
                    End If
                    ' Answering Yes replaces the entry with "08" and sending continues; answering
                    ' No keeps the entry but blocks the send.
                    If intLengthEnteredAs00 > 8 Then

                        Dim result As DialogResult = MessageBox.Show("8 is the maximum value for data length. Do you wish to change the value to 8 and continue to send?", "Incorrect value", MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
                        If result = Windows.Forms.DialogResult.Yes Then
                            dgSerialToCan(1, intCounter).Value = "08"
                        Else
                            'If user clicked no, then do not send
                            booSend = False
                        End If
                    End If
                Else
                    ' A single digit is padded to two, e.g. "A" becomes "0A"; two-digit entries
                    ' pass through unchanged.
                    If dgSerialToCan(1, intCounter).Value.ToString.Length = 1 Then
                        dgSerialToCan(1, intCounter).Value = dgSerialToCan(1, intCounter).Value.PadLeft(2, "0")
                    End If
                End If
            End If

            ' The identifier is split into four bytes, most significant first, e.g. "1234ABCD"
            ' gives "&H12,&H34,&HAB,&HCD,". Unlike the other rows, it is not upper-cased.
            If intCounter = 0 Then
                If intCounter = 0 Then
                    sBuildCommand = "&H" + dgSerialToCan(1, intCounter).Value.ToString.Substring(0, 2) + ",&H" _
                       + dgSerialToCan(1, intCounter).Value.ToString.Substring(2, 2) + ",&H" _
                       + dgSerialToCan(1, intCounter).Value.ToString.Substring(4, 2) + ",&H" _
                       + dgSerialToCan(1, intCounter).Value.ToString.Substring(6, 2) + ","
                End If
            Else
                ' Every other row adds one upper-cased byte and a trailing comma, in row order:
                ' control bits, data length, then data 1 to 8.
                sBuildCommand = sBuildCommand + "&H" + dgSerialToCan(1, intCounter).Value.ToUpper + ","
            End If
        Next intCounter

        'remove last comma
        sBuildCommand = sBuildCommand.Substring(0, sBuildCommand.Length - 1)

        ' The command is still built when a check fails; booSend alone decides whether it is
        ' queued.
        If booSend Then
            ' The queued text is "SetGeneralPurpose,2," followed by the fourteen comma-separated
            ' byte values. The confirmation appears once AddSchedulerTask returns.
            frmStart.AddSchedulerTask("SetGeneralPurpose,2," + sBuildCommand)

            MessageBox.Show("Command sent")
        End If

  
    End Sub

    ''' <summary>
    ''' Sets the cooling labels' text and shows water or air cooling from booWaterCooled. It then
    ''' enables the fan controls in two tiers: the fan label and value need fan cooling support, and
    ''' the rest also need a fitted fan.
    ''' </summary>
    Private Sub DisplayCoolingControls()
        labFan.Text = FiberViewResource.rs_frmAdvancedDiagnostics_labFan_T
        labMaxFanSpeedTemp.Text = FiberViewResource.rs_frmAdvancedDiagnostics_labMaxFanSpeedTemp_T
        labMinFanSpeedTemp.Text = FiberViewResource.rs_frmAdvancedDiagnostics_labMinFanSpeedTemp_T
        labFanRunOnTime.Text = FiberViewResource.rs_frmAdvancedDiagnostics_labFanRunOnTime_T

        labCoolingType.Text = FiberViewResource.rs_frmAdvancedDiagnostics_labCoolingType_T
        labLaserCooling.Text = FiberViewResource.rs_frmAdvancedDiagnostics_labLaserCooling_T
        labLaserCoolingSeparator.Text = FiberViewResource.rs_frmAdvancedDiagnostics_labLaserCoolingSeparator_T

        ' Both fan speed labels receive the same resource text.
        labFanSpeedDemand.Text = FiberViewResource.rs_FanSpeed
        labFanSpeed.Text = FiberViewResource.rs_FanSpeed

        labCoolingTypeVal.Text = If(clsLaserSpec.booWaterCooled, GetDisplayTextFromCoolingType(CoolingType.Water), GetDisplayTextFromCoolingType(CoolingType.Air))
        ' All fan controls are disabled first, so a repeated call leaves only the controls that
        ' the current specification allows enabled.
        labFan.Enabled = False
        labFanVal.Enabled = False
        labMaxFanSpeedTemp.Enabled = False
        labMaxFanSpeedTempVal.Enabled = False
        labMinFanSpeedTemp.Enabled = False
        labMinFanSpeedTempVal.Enabled = False
        labFanRunOnTime.Enabled = False
        labFanRunOnTimeVal.Enabled = False

        labFanSpeedTest.Enabled = False
        nudFanSpeedTest.Enabled = False
        btnManualFanSpeedSet.Enabled = False
        ' The fan label and value need only fan cooling support; the speed limits, run-on time and
        ' manual speed test also need booFanFitted.
        If clsLaserSpec.booFanCoolingSupported Then
            labFan.Enabled = True
            labFanVal.Enabled = True
            If clsLaserSpec.booFanFitted Then
                labMaxFanSpeedTemp.Enabled = True
                labMaxFanSpeedTempVal.Enabled = True
                labMinFanSpeedTemp.Enabled = True
                labMinFanSpeedTempVal.Enabled = True
                labFanRunOnTime.Enabled = True
                labFanRunOnTimeVal.Enabled = True

                labFanSpeedTest.Enabled = True
                nudFanSpeedTest.Enabled = True
                btnManualFanSpeedSet.Enabled = True

                ' A fitted fan on a non-HPFL laser also triggers a ReadCoolingConfiguration
                ' request through frmStart.
                If clsLaserSpec.byLaserStyle <> modLaserDefs.LaserStyle.HPFL Then
                    ' FiberView update
                    frmStart.ExecuteSingleCommunicationsTask("ReadCoolingConfiguration,1,1")
                End If


            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds or removes the modulator branch of the tree based on whether an external modulator is
    ''' fitted. It trims the branch to the modulators reported present, then selects the first one's
    ''' status node.
    ''' </summary>
    Private Sub DisplayModulatorControls()



        'No modulator exit
        If Not frmStart.LaserServerConnection.LaserData.ExternalModulatorFitted Then
            ' With no external modulator, the whole modulator branch is removed if it exists and
            ' the method returns before touching modulator data.
            If trvAdvancedDiagnostics.Nodes.ContainsKey("tv1HPFLMod") = True Then
                removeTreeNode(trvAdvancedDiagnostics.Nodes("tv1HPFLMod"))
            End If
            Exit Sub
            'Add node if not already there
        Else
            ' The branch is built only when its parent key is missing. It has six modulator nodes
            ' keyed "tv1HPFLMod1" to "tv1HPFLMod6", each with Status and diagnostics children.
            If (trvAdvancedDiagnostics.Nodes.ContainsKey("tv1HPFLMod") = False) Then
                trvAdvancedDiagnostics.BeginUpdate()
                trvAdvancedDiagnostics.Nodes.Add("tv1HPFLMod", FiberViewResource.rs_HPFL_Modulators)
                trvAdvancedDiagnostics.EndUpdate()
                For counter = 1 To 6
                    Dim subnode As New Windows.Forms.TreeNode
                    trvAdvancedDiagnostics.BeginUpdate()
                    ' The child keys "tv1HPFLModStatus" and "tv1HPFLModDiag" repeat under every
                    ' modulator and are unique only within their own parent.
                    trvAdvancedDiagnostics.Nodes("tv1HPFLMod").Nodes.Add("tv1HPFLMod" + counter.ToString, FiberViewResource.rs_Modulator + " " + counter.ToString)
                    trvAdvancedDiagnostics.Nodes("tv1HPFLMod").Nodes("tv1HPFLMod" + counter.ToString).Nodes.Add("tv1HPFLModStatus", FiberViewResource.rs_Status)
                    trvAdvancedDiagnostics.Nodes("tv1HPFLMod").Nodes("tv1HPFLMod" + counter.ToString).Nodes.Add("tv1HPFLModDiag", FiberViewResource.rs_diagnostics)
                    trvAdvancedDiagnostics.ExpandAll()
                    trvAdvancedDiagnostics.EndUpdate()
                Next
            End If

            'remove modulator nodes
            For modcount = 1 To 6
                Dim b As Byte
                ' HPFLNumberOfModulators is read as a bit mask: modulator n stays when bit n is
                ' set, and bit 0 is not tested.
                b = frmStart.LaserServerConnection.LaserData.HPFLNumberOfModulators
                ' Example: a mask of &H06 has bits 1 and 2 set, so modulators 1 and 2 stay and 3
                ' to 6 are removed. Removed nodes come back only if the whole branch is rebuilt
                ' above.
                If Not ((b And (1 << modcount)) <> 0) Then
                    removeTreeNode(trvAdvancedDiagnostics.Nodes("tv1HPFLMod").Nodes("tv1HPFLMod" + Convert.ToString(modcount)))
                End If
            Next

            'make sure if only one modulator then it is selected
            If frmStart.LaserServerConnection.LaserData.HPFLNumberOfModulators <> 0 Then
                ' Any nonzero mask sets the selected-modulator demand to 1, whichever modulators
                ' are present.
                frmStart.LaserServerConnection.LaserData.ModulatorSelected.varDemand = 1
            End If

            'Only one modulator so expand out enable
            'now each mod is shown there is a different control for each one.

            If (trvAdvancedDiagnostics.Nodes("tv1HPFLMod").Nodes.Count > 0) Then
                ' Selects the first child (Status) of the first remaining modulator before
                ' CheckModulatorEnabledState runs; if every modulator was removed, neither step
                ' runs.
                trvAdvancedDiagnostics.SelectedNode = trvAdvancedDiagnostics.Nodes("tv1HPFLMod").Nodes(0).Nodes(0)
                CheckModulatorEnabledState()
            End If
        End If

    End Sub

#End Region

#End Region

End Class
