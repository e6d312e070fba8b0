' Fills one laser module's column in two grids with its details and status. The module is selected
' by rtModId, and its column is found by the id's string used as the column name. UpdateDgDetails
' writes version, serial, access level, times and two enable flags. UpdateDgStatus decodes the two
' status bytes into alarm text and one row per bit. Rows are written in a fixed order, so the grid
' rows must already exist in that layout. The methods store the row indices of the enable,
' temperature compensation and bias rows in form fields for other code.
Imports FiberView.My.Resources.FiberViewResource

Partial Public Class frmLaserModules
    Inherits System.Windows.Forms.Form

#Region "Code used in Main frame to access carriage items"

    Private Sub UpdateDgDetails()
        Dim nRow As Integer = 0
        Dim nCpsByte As Byte
        Dim bSfp As Boolean

        Dim nCol As Integer = dgDetails.Columns(rtModId.ToString()).Index

        dgDetails.Item(nCol, nRow).Value = data.MELRADEX_SwVersion(rtModId)

        nRow = nRow + 1
        dgDetails.Item(nCol, nRow).Value = data.MELRADEX_SerialNum(rtModId)
        nRow = nRow + 1
        ' Mask 96 keeps bits 5 and 6, and the shift by 5 turns them into a level from 0 to 3; e.g.
        ' a status byte of 64 gives 64 And 96 = 64, then 64 >> 5 = 2.
        nCpsByte = CType(data.RedPower_StatusByte1(rtModId) And 96, Byte)
        dgDetails.Item(nCol, nRow).Value = modFunctions.GetUserAccessLevelById(nCpsByte >> 5)
        nRow = nRow + 1

        dgDetails.Item(nCol, nRow).Value = modFunctions.FormatSecondsToTimeString(data.RedPower_OnTime(rtModId))

        nRow = nRow + 1
        dgDetails.Item(nCol, nRow).Value = modFunctions.FormatSecondsToTimeString(data.RedPower_EmitTime(rtModId))

        nRow = nRow + 1

        dgDetails.Item(nCol, nRow).Value = If(data.RedPower_Enabled(rtModId) = 1, rs_Enabled, rs_Disabled)
        dgDetails.Item(nCol, nRow).Style.BackColor = If(data.RedPower_Enabled(rtModId) = 1, Color.Cyan, Color.LightGray)
        ' Stores the row of the enable flag so other code can find that cell without recounting
        ' rows.
        dgDetailsEnableRow = nRow
        nRow = nRow + 1

        bSfp = CBool(data.RedPower_StatusByte0(rtModId) And 64)

        ' Bit 6 (value 64) of status byte 0 sets the temperature compensation row.
        dgDetails.Item(nCol, nRow).Value = If(CBool(data.RedPower_StatusByte0(rtModId) And 64), rs_Enabled, rs_Disabled)
        dgDetails.Item(nCol, nRow).Style.BackColor = If(CBool(data.RedPower_StatusByte0(rtModId) And 64), Color.Cyan, Color.LightGray)
        dgDetailsTempCompRow = nRow

        ' SetTempCompConfig runs only while TempCompConfigChecked is False.
        If TempCompConfigChecked = False Then
            SetTempCompConfig(dgDetailsTempCompRow)
        End If

    End Sub

    Private Sub UpdateDgStatus()
        Dim nRow As Integer = 0
        Dim nStatusByte0 As Byte
        Dim nStatusByte1 As Byte
        Dim nStatus As Byte

        ' The column index comes from dgDetails but is used in dgStatus, so both grids need the
        ' same column order.
        Dim nCol As Integer = dgDetails.Columns(rtModId.ToString()).Index
        nStatusByte0 = data.RedPower_StatusByte0(rtModId)
        nStatusByte1 = data.RedPower_StatusByte1(rtModId)
        ' The low five bits of status byte 1 form the alarm code, 0 to 31; e.g. a byte of 133 And
        ' 31 = 5.
        nStatus = nStatusByte1 And 31

        ' Resetting to white first stops an earlier salmon alarm colour from staying once the
        ' status is normal again.
        dgStatus.Item(nCol, nRow).Style.BackColor = Color.White

        ' The returned text is compared with resource strings. The three normal states are
        ' replaced by longer descriptions, and any other code is shown as returned on a salmon
        ' background.
        Select Case modFunctions.GetAlarmStatusById(nStatus)
            Case rs_Emitting
                dgStatus.Item(nCol, nRow).Value = rs_ModulationEnabledDriverVoltagePresentNoAlarms
            Case rs_Idle
                dgStatus.Item(nCol, nRow).Value = rs_EnabledDriverVoltagePresentNoAlarms
            Case rs_NotArmed
                dgStatus.Item(nCol, nRow).Value = rs_NotEnabledNoAlarms
            Case Else
                dgStatus.Item(nCol, nRow).Style.BackColor = Color.LightSalmon
                dgStatus.Item(nCol, nRow).Value = modFunctions.GetAlarmStatusById(nStatus)
        End Select

        nRow = nRow + 1
        ' Bits 0 to 4 of status byte 0 each drive one row. The alarm and warning bits (4 and 8)
        ' highlight in salmon, the others in cyan.
        dgStatus.Item(nCol, nRow).Style.BackColor = IIf((nStatusByte0 And 1) <> 0, Color.Cyan, Color.White)
        dgStatus.Item(nCol, nRow).Value = IIf((nStatusByte0 And 1) <> 0, rs_Emitting, rs_NotEmitting)

        nRow = nRow + 1
        dgStatus.Item(nCol, nRow).Style.BackColor = IIf((nStatusByte0 And 2) <> 0, Color.Cyan, Color.White)
        dgStatus.Item(nCol, nRow).Value = IIf((nStatusByte0 And 2) <> 0, rs_ReadyToEmit, rs_NotReadyToEmit)

        nRow = nRow + 1
        dgStatus.Item(nCol, nRow).Style.BackColor = IIf((nStatusByte0 And 4) <> 0, Color.LightSalmon, Color.White)
        dgStatus.Item(nCol, nRow).Value = IIf((nStatusByte0 And 4) <> 0, rs_AlarmStatePresent, rs_NoAlarmStatePresent)

        nRow = nRow + 1
        dgStatus.Item(nCol, nRow).Style.BackColor = IIf((nStatusByte0 And 8) <> 0, Color.LightSalmon, Color.White)
        dgStatus.Item(nCol, nRow).Value = IIf((nStatusByte0 And 8) <> 0, rs_WarningStatePresent, rs_NoWarningStatePresent)
        nRow = nRow + 1
        dgStatus.Item(nCol, nRow).Style.BackColor = IIf((nStatusByte0 And 16) <> 0, Color.Cyan, Color.White)
        dgStatus.Item(nCol, nRow).Value = IIf((nStatusByte0 And 16) <> 0, rs_Active, rs_NotActive)
        nRow = nRow + 1
        ' Bits 5 and 7 of byte 0 and bit 7 of byte 1 change only the text, because the colour is
        ' white either way.
        dgStatus.Item(nCol, nRow).Style.BackColor = IIf((nStatusByte0 And 32) <> 0, Color.White, Color.White)
        dgStatus.Item(nCol, nRow).Value = IIf((nStatusByte0 And 32) <> 0, rs_external, rs_internal)
        nRow = nRow + 1
        dgStatus.Item(nCol, nRow).Style.BackColor = IIf((nStatusByte0 And 128) <> 0, Color.White, Color.White)
        dgStatus.Item(nCol, nRow).Value = IIf((nStatusByte0 And 128) <> 0, rs_Enabled, rs_Disabled)
        nRow = nRow + 1
        dgStatus.Item(nCol, nRow).Style.BackColor = IIf((nStatusByte1 And 128) <> 0, Color.White, Color.White)
        dgStatus.Item(nCol, nRow).Value = IIf((nStatusByte1 And 128) <> 0, rs_Enabled, rs_Disabled)

        nRow = nRow + 1

        dgStatus.Item(nCol, nRow).Style.BackColor = IIf(data.RedPower_DewPointEnabledStatus(rtModId) = 0, Color.White, Color.White)
        ' A dew point value of zero shows disabled, and any other value shows enabled.
        dgStatus.Item(nCol, nRow).Value = IIf(data.RedPower_DewPointEnabledStatus(rtModId) = 0, rs_Disabled, rs_Enabled)

        nRow = nRow + 1

        ' An empty format string gives the general number format, then the percentage symbol is
        ' appended.
        dgStatus.Item(nCol, nRow).Value = Format(data.RedPower_BiasSetting(rtModId), "") & rs_PercentageSymbol

        dgStatusBiasRow = nRow

    End Sub


#End Region

End Class
