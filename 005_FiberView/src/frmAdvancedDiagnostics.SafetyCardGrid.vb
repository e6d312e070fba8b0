' Builds the safety-card diagnostics grid as three pairs of columns: a wide label column (0, 2 and
' 4) next to a narrow value column (1, 3 and 5). The layout depends on the shared laser style in
' modLaserDefs.clsLaserSpec.byLaserStyle: HPFL gets a taller, wider grid with PIC, CPLD A and CPLD
' B sections, and every other style gets one of three label sets chosen by statusNumber. The first
' call must pass initialise = True, because only that call creates the columns and rows that every
' later step indexes into. Each call then clears all cells, writes the labels, recolours the cells
' and restyles the headers with the form's CellStyle and CellFont fields.
Partial Public Class frmAdvancedDiagnostics
    Inherits System.Windows.Forms.Form

#Region " -= DELCARATIONS =- "
#End Region

#Region " LOAD AND UNLOAD "

#End Region

#Region " POPULATE GRID VIEWS "

    ''' <summary>
    ''' Rebuilds the labels and styling of dataGridVwSafetyCardAdvDiag. statusNumber picks the label
    ''' set for non-HPFL styles (1, 2 or anything else) and is ignored for HPFL. initialise = True
    ''' adds the columns and rows, so repeat calls should pass False or the rows are added again. No
    ''' value cells are written here: columns 1, 3 and 5 are left empty for other code to fill after
    ''' this call.
    ''' </summary>
    Private Sub PopulateSafetyCardGridView(ByVal statusNumber As Byte, ByVal initialise As Boolean)

        ' Any exception, for example an index into a row that was never created because initialise
        ' was False on the first call, ends the method silently at the empty Catch. The grid is
        ' then left partly cleared or partly labelled.
        Try
            ' few variables 
            Const columnCount As Integer = 6
            ' The row loop below runs 0 To rowCount, so it adds rowCount + 1 rows. The default of
            ' 15 gives 16 rows (indices 0 to 15), which matches the highest label row used by the
            ' non-HPFL layouts.
            Dim rowCount As Integer = 15
            Dim columnWidth As Integer = 26
            Dim columnWidthValue As Integer = 140
            ' HPFL needs 22 rows (0 To 21), because the PIC section labels rows 0 to 20. Its value
            ' columns also widen from 26 to 50 and its label columns from 140 to 145. That makes
            ' the total width 3*145 + 3*50 = 585 instead of 3*140 + 3*26 = 498.
            If modLaserDefs.clsLaserSpec.byLaserStyle = modLaserDefs.LaserStyle.HPFL Then
                rowCount = 21
                columnWidth = 50
                columnWidthValue = 145
            End If

            ' Structure is created only when initialise is True. Later calls reuse the existing
            ' columns and rows, so a laser-style change after the first call keeps the old row
            ' count and widths.
            If initialise Then
                'add the columns.
                dataGridVwSafetyCardAdvDiag.ColumnCount = columnCount
                'set autosize mode
                dataGridVwSafetyCardAdvDiag.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
                ' With column autosizing off, the fixed widths set below are kept, and the scroll
                ' bars let the user reach cells beyond the visible area.
                dataGridVwSafetyCardAdvDiag.ScrollBars = ScrollBars.Both

                'add rows while initialising.
                For i As Integer = 0 To rowCount
                    'add the number of rows
                    dataGridVwSafetyCardAdvDiag.Rows.Add("")
                Next

                ' cIndex is one-based while column indices are zero-based. An even cIndex
                ' therefore means an odd column index: columns 1, 3 and 5 take the narrow
                ' columnWidth, and columns 0, 2 and 4 take columnWidthValue.
                Dim cIndex As Integer = 1
                For Each column As DataGridViewColumn In dataGridVwSafetyCardAdvDiag.Columns
                    'Set the column widths  and selection background - (appropriately- values for cells and not userinput column)
                    If cIndex Mod 2 = 0 Then
                        ' Odd-indexed columns are the value columns. They are narrow, centred, and
                        ' keep black text when selected, so a selected value stays readable.
                        column.Width = columnWidth
                        column.DefaultCellStyle.SelectionForeColor = Color.Black
                        column.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                    Else
                        ' Even-indexed columns hold the label text and get the wider width, 140 by
                        ' default or 145 for HPFL.
                        column.Width = columnWidthValue
                    End If
                    cIndex += 1
                Next
            End If

            ' Every cell in all six columns is blanked before labels are written, including the
            ' value columns. Any values shown before this call are wiped, and rows a layout does
            ' not label (such as HPFL row 21) end up empty.
            For Each dataGridVwSafetCardsRow As DataGridViewRow In dataGridVwSafetyCardAdvDiag.Rows
                'initialise the cells to empty
                For dataGridVwSafetCardsCell As Integer = 0 To (columnCount - 1)
                    ' Setting an empty string rather than Nothing keeps every cell holding a
                    ' string value.
                    dataGridVwSafetCardsRow.Cells(dataGridVwSafetCardsCell).Value = ""
                Next
            Next

            ' Non-HPFL styles use three label sets, one per status word. Each set fills rows 0 to
            ' 15 of the label columns, except the final fallback set, which fills only eight rows.
            If modLaserDefs.clsLaserSpec.byLaserStyle <> modLaserDefs.LaserStyle.HPFL Then
                ' Status word 1 labels all 48 slots (16 rows times 3 label columns). The bits are
                ' read down column 0, then down column 2, then down column 4.
                If statusNumber = 1 Then

                    'add headers
                    dataGridVwSafetyCardAdvDiag.Item(0, 0).Value = My.Resources.FiberViewResource.rs_ID & ", " & My.Resources.FiberViewResource.rs_Fault & ": "
                    ' Row 0 of column 0 always starts with the combined "ID, Fault:" label in
                    ' every non-HPFL set. Rows 1 to 15 of column 0 hold this word's enable,
                    ' remote, gate, relay and supply-active flags.
                    dataGridVwSafetyCardAdvDiag.Item(0, 1).Value = My.Resources.FiberViewResource.rs_Enable_State
                    dataGridVwSafetyCardAdvDiag.Item(0, 2).Value = My.Resources.FiberViewResource.rs_RemoteState
                    dataGridVwSafetyCardAdvDiag.Item(0, 3).Value = My.Resources.FiberViewResource.rs_RemoteInputState
                    dataGridVwSafetyCardAdvDiag.Item(0, 4).Value = My.Resources.FiberViewResource.rs_GateStatus
                    dataGridVwSafetyCardAdvDiag.Item(0, 5).Value = My.Resources.FiberViewResource.rs_AddressSwitch
                    dataGridVwSafetyCardAdvDiag.Item(0, 6).Value = My.Resources.FiberViewResource.rs_RelayClosed
                    dataGridVwSafetyCardAdvDiag.Item(0, 7).Value = My.Resources.FiberViewResource.rs_OtherChannelSafe
                    dataGridVwSafetyCardAdvDiag.Item(0, 8).Value = My.Resources.FiberViewResource.rs_PicSupplyEnable
                    dataGridVwSafetyCardAdvDiag.Item(0, 9).Value = My.Resources.FiberViewResource.rs_ExtSupplyEnable
                    dataGridVwSafetyCardAdvDiag.Item(0, 10).Value = My.Resources.FiberViewResource.rs_SupplyActive1
                    dataGridVwSafetyCardAdvDiag.Item(0, 11).Value = My.Resources.FiberViewResource.rs_SupplyActive2
                    dataGridVwSafetyCardAdvDiag.Item(0, 12).Value = My.Resources.FiberViewResource.rs_SupplyActive3
                    dataGridVwSafetyCardAdvDiag.Item(0, 13).Value = My.Resources.FiberViewResource.rs_SupplyActive4
                    dataGridVwSafetyCardAdvDiag.Item(0, 14).Value = My.Resources.FiberViewResource.rs_SupplyActive5
                    dataGridVwSafetyCardAdvDiag.Item(0, 15).Value = My.Resources.FiberViewResource.rs_SupplyActive6

                    ' The second label column continues the word with the external switch,
                    ' temperature and relay states, followed by the supply and external switch
                    ' alarm flags.
                    dataGridVwSafetyCardAdvDiag.Item(2, 0).Value = My.Resources.FiberViewResource.rs_ExtSwitch1State
                    dataGridVwSafetyCardAdvDiag.Item(2, 1).Value = My.Resources.FiberViewResource.rs_ExtSwitch2State
                    dataGridVwSafetyCardAdvDiag.Item(2, 2).Value = My.Resources.FiberViewResource.rs_FCMSState
                    dataGridVwSafetyCardAdvDiag.Item(2, 3).Value = My.Resources.FiberViewResource.rs_FibreTempState
                    dataGridVwSafetyCardAdvDiag.Item(2, 4).Value = My.Resources.FiberViewResource.rs_DumpTempState
                    dataGridVwSafetyCardAdvDiag.Item(2, 5).Value = My.Resources.FiberViewResource.rs_TurnBlockTempState
                    dataGridVwSafetyCardAdvDiag.Item(2, 6).Value = My.Resources.FiberViewResource.rs_RelayClosedAlarm
                    dataGridVwSafetyCardAdvDiag.Item(2, 7).Value = My.Resources.FiberViewResource.rs_RelayopenAlarm
                    dataGridVwSafetyCardAdvDiag.Item(2, 8).Value = My.Resources.FiberViewResource.rs_Supply1FeedbackAlarm
                    dataGridVwSafetyCardAdvDiag.Item(2, 9).Value = My.Resources.FiberViewResource.rs_Supply1HighAlarm
                    dataGridVwSafetyCardAdvDiag.Item(2, 10).Value = My.Resources.FiberViewResource.rs_Supply2FeedbackAlarm
                    dataGridVwSafetyCardAdvDiag.Item(2, 11).Value = My.Resources.FiberViewResource.rs_Supply2HighAlarm
                    dataGridVwSafetyCardAdvDiag.Item(2, 12).Value = My.Resources.FiberViewResource.rs_Supply3FeedbackAlarm
                    dataGridVwSafetyCardAdvDiag.Item(2, 13).Value = My.Resources.FiberViewResource.rs_Supply3HighAlarm
                    dataGridVwSafetyCardAdvDiag.Item(2, 14).Value = My.Resources.FiberViewResource.rs_ExtSwitchSupplyAlarm
                    dataGridVwSafetyCardAdvDiag.Item(2, 15).Value = My.Resources.FiberViewResource.rs_ExtSwitchAlarm

                    ' The third label column completes status word 1. Rows 3 to 5 are spare slots,
                    ' and the rest are relay, channel, rack enable, PSU disable and dump outputs.
                    dataGridVwSafetyCardAdvDiag.Item(4, 0).Value = My.Resources.FiberViewResource.rs_FCMSAlarm
                    dataGridVwSafetyCardAdvDiag.Item(4, 1).Value = My.Resources.FiberViewResource.rs_DumpTempAlarm
                    dataGridVwSafetyCardAdvDiag.Item(4, 2).Value = My.Resources.FiberViewResource.rs_TurnBlockTempAlarm
                    dataGridVwSafetyCardAdvDiag.Item(4, 3).Value = My.Resources.FiberViewResource.rs_Spare
                    dataGridVwSafetyCardAdvDiag.Item(4, 4).Value = My.Resources.FiberViewResource.rs_Spare
                    dataGridVwSafetyCardAdvDiag.Item(4, 5).Value = My.Resources.FiberViewResource.rs_Spare
                    dataGridVwSafetyCardAdvDiag.Item(4, 6).Value = My.Resources.FiberViewResource.rs_Closerelay
                    dataGridVwSafetyCardAdvDiag.Item(4, 7).Value = My.Resources.FiberViewResource.rs_ChannelSafe
                    dataGridVwSafetyCardAdvDiag.Item(4, 8).Value = My.Resources.FiberViewResource.rs_SecondarySupplyEnable
                    dataGridVwSafetyCardAdvDiag.Item(4, 9).Value = My.Resources.FiberViewResource.rs_EnableRack1
                    dataGridVwSafetyCardAdvDiag.Item(4, 10).Value = My.Resources.FiberViewResource.rs_EnableRack2
                    dataGridVwSafetyCardAdvDiag.Item(4, 11).Value = My.Resources.FiberViewResource.rs_EnableRack3
                    dataGridVwSafetyCardAdvDiag.Item(4, 12).Value = My.Resources.FiberViewResource.rs_DisablePSUs
                    dataGridVwSafetyCardAdvDiag.Item(4, 13).Value = My.Resources.FiberViewResource.rs_Dump1
                    dataGridVwSafetyCardAdvDiag.Item(4, 14).Value = My.Resources.FiberViewResource.rs_Dump2
                    dataGridVwSafetyCardAdvDiag.Item(4, 15).Value = My.Resources.FiberViewResource.rs_Dump3

                ElseIf statusNumber = 2 Then

                    'add headers
                    dataGridVwSafetyCardAdvDiag.Item(0, 0).Value = My.Resources.FiberViewResource.rs_ID & ", " & My.Resources.FiberViewResource.rs_Fault & ": "
                    ' Status word 2 also starts at "ID, Fault:" and then reads down column 0
                    ' through supply and laser states and the warning flags. Rows 6 and 14 are
                    ' spare.
                    dataGridVwSafetyCardAdvDiag.Item(0, 1).Value = My.Resources.FiberViewResource.rs_FCMSState
                    dataGridVwSafetyCardAdvDiag.Item(0, 2).Value = My.Resources.FiberViewResource.rs_SupplyActive
                    dataGridVwSafetyCardAdvDiag.Item(0, 3).Value = My.Resources.FiberViewResource.rs_SupplyInactive
                    dataGridVwSafetyCardAdvDiag.Item(0, 4).Value = My.Resources.FiberViewResource.rs_LaserEnable
                    dataGridVwSafetyCardAdvDiag.Item(0, 5).Value = My.Resources.FiberViewResource.rs_StandByStatus
                    dataGridVwSafetyCardAdvDiag.Item(0, 6).Value = My.Resources.FiberViewResource.rs_Spare
                    dataGridVwSafetyCardAdvDiag.Item(0, 7).Value = My.Resources.FiberViewResource.rs_Supply1LowWarning
                    dataGridVwSafetyCardAdvDiag.Item(0, 8).Value = My.Resources.FiberViewResource.rs_Supply2LowWarning
                    dataGridVwSafetyCardAdvDiag.Item(0, 9).Value = My.Resources.FiberViewResource.rs_Supply3LowWarning
                    dataGridVwSafetyCardAdvDiag.Item(0, 10).Value = My.Resources.FiberViewResource.rs_ExtSwitchWarning
                    dataGridVwSafetyCardAdvDiag.Item(0, 11).Value = My.Resources.FiberViewResource.rs_ExtSwitchSequenceWarning
                    dataGridVwSafetyCardAdvDiag.Item(0, 12).Value = My.Resources.FiberViewResource.rs_FCMSWarning
                    dataGridVwSafetyCardAdvDiag.Item(0, 13).Value = My.Resources.FiberViewResource.rs_FibreTempWarning
                    dataGridVwSafetyCardAdvDiag.Item(0, 14).Value = My.Resources.FiberViewResource.rs_Spare
                    dataGridVwSafetyCardAdvDiag.Item(0, 15).Value = My.Resources.FiberViewResource.rs_AC1State
                    ' From row 15 of column 0 onward, status word 2 lists AC, DC, Temp and Fan
                    ' states in repeating groups of four. The sequence wraps from the bottom of
                    ' one label column to the top of the next.
                    dataGridVwSafetyCardAdvDiag.Item(2, 0).Value = My.Resources.FiberViewResource.rs_DC1State
                    dataGridVwSafetyCardAdvDiag.Item(2, 1).Value = My.Resources.FiberViewResource.rs_Temp1State
                    dataGridVwSafetyCardAdvDiag.Item(2, 2).Value = My.Resources.FiberViewResource.rs_Fan1State
                    dataGridVwSafetyCardAdvDiag.Item(2, 3).Value = My.Resources.FiberViewResource.rs_AC2State
                    dataGridVwSafetyCardAdvDiag.Item(2, 4).Value = My.Resources.FiberViewResource.rs_DC2State
                    dataGridVwSafetyCardAdvDiag.Item(2, 5).Value = My.Resources.FiberViewResource.rs_Temp2State
                    dataGridVwSafetyCardAdvDiag.Item(2, 6).Value = My.Resources.FiberViewResource.rs_Fan2State
                    dataGridVwSafetyCardAdvDiag.Item(2, 7).Value = My.Resources.FiberViewResource.rs_AC3State
                    dataGridVwSafetyCardAdvDiag.Item(2, 8).Value = My.Resources.FiberViewResource.rs_DC3State
                    dataGridVwSafetyCardAdvDiag.Item(2, 9).Value = My.Resources.FiberViewResource.rs_Temp3State
                    dataGridVwSafetyCardAdvDiag.Item(2, 10).Value = My.Resources.FiberViewResource.rs_Fan3State
                    dataGridVwSafetyCardAdvDiag.Item(2, 11).Value = My.Resources.FiberViewResource.rs_AC4State
                    dataGridVwSafetyCardAdvDiag.Item(2, 12).Value = My.Resources.FiberViewResource.rs_DC4State
                    dataGridVwSafetyCardAdvDiag.Item(2, 13).Value = My.Resources.FiberViewResource.rs_Temp4State
                    dataGridVwSafetyCardAdvDiag.Item(2, 14).Value = My.Resources.FiberViewResource.rs_Fan4State
                    dataGridVwSafetyCardAdvDiag.Item(2, 15).Value = My.Resources.FiberViewResource.rs_AC5State
                    ' The sequence continues in column 4, running from DC5 at row 0 to AC9 at row
                    ' 15. The rest of group 9 carries on in the fallback set below.
                    dataGridVwSafetyCardAdvDiag.Item(4, 0).Value = My.Resources.FiberViewResource.rs_DC5State
                    dataGridVwSafetyCardAdvDiag.Item(4, 1).Value = My.Resources.FiberViewResource.rs_Temp5State
                    dataGridVwSafetyCardAdvDiag.Item(4, 2).Value = My.Resources.FiberViewResource.rs_Fan5State
                    dataGridVwSafetyCardAdvDiag.Item(4, 3).Value = My.Resources.FiberViewResource.rs_AC6State
                    dataGridVwSafetyCardAdvDiag.Item(4, 4).Value = My.Resources.FiberViewResource.rs_DC6State
                    dataGridVwSafetyCardAdvDiag.Item(4, 5).Value = My.Resources.FiberViewResource.rs_Temp6State
                    dataGridVwSafetyCardAdvDiag.Item(4, 6).Value = My.Resources.FiberViewResource.rs_Fan6State
                    dataGridVwSafetyCardAdvDiag.Item(4, 7).Value = My.Resources.FiberViewResource.rs_AC7State
                    dataGridVwSafetyCardAdvDiag.Item(4, 8).Value = My.Resources.FiberViewResource.rs_DC7State
                    dataGridVwSafetyCardAdvDiag.Item(4, 9).Value = My.Resources.FiberViewResource.rs_Temp7State
                    dataGridVwSafetyCardAdvDiag.Item(4, 10).Value = My.Resources.FiberViewResource.rs_Fan7State
                    dataGridVwSafetyCardAdvDiag.Item(4, 11).Value = My.Resources.FiberViewResource.rs_AC8State
                    dataGridVwSafetyCardAdvDiag.Item(4, 12).Value = My.Resources.FiberViewResource.rs_DC8State
                    dataGridVwSafetyCardAdvDiag.Item(4, 13).Value = My.Resources.FiberViewResource.rs_Temp8State
                    dataGridVwSafetyCardAdvDiag.Item(4, 14).Value = My.Resources.FiberViewResource.rs_Fan8State
                    dataGridVwSafetyCardAdvDiag.Item(4, 15).Value = My.Resources.FiberViewResource.rs_AC9State

                Else
                    'add headers
                    dataGridVwSafetyCardAdvDiag.Item(0, 0).Value = My.Resources.FiberViewResource.rs_ID & ", " & My.Resources.FiberViewResource.rs_Fault & ": "
                    ' The fallback branch runs for any statusNumber other than 1 or 2, including
                    ' 0. It labels only rows 0 to 7 of column 0, so columns 2 and 4 and rows 8 to
                    ' 15 stay blank from the clearing pass.
                    dataGridVwSafetyCardAdvDiag.Item(0, 1).Value = My.Resources.FiberViewResource.rs_DC9State
                    dataGridVwSafetyCardAdvDiag.Item(0, 2).Value = My.Resources.FiberViewResource.rs_Temp9State
                    dataGridVwSafetyCardAdvDiag.Item(0, 3).Value = My.Resources.FiberViewResource.rs_Fan9State
                    dataGridVwSafetyCardAdvDiag.Item(0, 4).Value = My.Resources.FiberViewResource.rs_Psu1State
                    dataGridVwSafetyCardAdvDiag.Item(0, 5).Value = My.Resources.FiberViewResource.rs_Psu2State
                    dataGridVwSafetyCardAdvDiag.Item(0, 6).Value = My.Resources.FiberViewResource.rs_Spare
                    dataGridVwSafetyCardAdvDiag.Item(0, 7).Value = My.Resources.FiberViewResource.rs_Spare
                End If
            Else
                'this is for the G072 style CBSC
                dataGridVwSafetyCardAdvDiag.ColumnHeadersVisible = True

                ' HPFL names the three label columns after their sections, PIC, CPLD A and CPLD B,
                ' each combined with the localised "Status" text. The value columns 1, 3 and 5
                ' keep whatever name they already had.
                dataGridVwSafetyCardAdvDiag.Columns(0).Name = "PIC " & My.Resources.FiberViewResource.rs_Status
                dataGridVwSafetyCardAdvDiag.Columns(2).Name = "CPLD A " & My.Resources.FiberViewResource.rs_Status
                dataGridVwSafetyCardAdvDiag.Columns(4).Name = "CPLD B " & My.Resources.FiberViewResource.rs_Status

                'PIC
                dataGridVwSafetyCardAdvDiag.Item(0, 0).Value = My.Resources.FiberViewResource.rs_Fault & ": "
                ' The PIC section uses column 0 rows 0 to 20. Unlike the non-HPFL sets, row 0 here
                ' is just "Fault:" with no ID prefix.
                dataGridVwSafetyCardAdvDiag.Item(0, 1).Value = My.Resources.FiberViewResource.rs_AddressSwitch
                dataGridVwSafetyCardAdvDiag.Item(0, 2).Value = My.Resources.FiberViewResource.rs_Links
                dataGridVwSafetyCardAdvDiag.Item(0, 3).Value = My.Resources.FiberViewResource.rs_RSP1PowerOk
                dataGridVwSafetyCardAdvDiag.Item(0, 4).Value = My.Resources.FiberViewResource.rs_RSP2PowerOk
                dataGridVwSafetyCardAdvDiag.Item(0, 5).Value = My.Resources.FiberViewResource.rs_RSP3PowerOk
                dataGridVwSafetyCardAdvDiag.Item(0, 6).Value = My.Resources.FiberViewResource.rs_PSUReadyThreshold
                dataGridVwSafetyCardAdvDiag.Item(0, 7).Value = My.Resources.FiberViewResource.rs_HeatsinkTempWarning
                dataGridVwSafetyCardAdvDiag.Item(0, 8).Value = My.Resources.FiberViewResource.rs_HeatsinkTempAlarm
                dataGridVwSafetyCardAdvDiag.Item(0, 9).Value = My.Resources.FiberViewResource.rs_PicPsuRequest
                dataGridVwSafetyCardAdvDiag.Item(0, 10).Value = My.Resources.FiberViewResource.rs_PicLocalRemoteRequest
                dataGridVwSafetyCardAdvDiag.Item(0, 11).Value = My.Resources.FiberViewResource.rs_BDICardEnabled
                dataGridVwSafetyCardAdvDiag.Item(0, 12).Value = My.Resources.FiberViewResource.rs_PicLedEnabled
                dataGridVwSafetyCardAdvDiag.Item(0, 13).Value = My.Resources.FiberViewResource.rs_PicLedRunning
                dataGridVwSafetyCardAdvDiag.Item(0, 14).Value = My.Resources.FiberViewResource.rs_PicLedLocal
                dataGridVwSafetyCardAdvDiag.Item(0, 15).Value = My.Resources.FiberViewResource.rs_PicLedPsuOnRequest
                ' Rows 16 to 20 of the PIC column hold measurements (supply voltage and four
                ' heatsink temperatures) rather than single flags. This is why the HPFL value
                ' columns are wider, at 50.
                dataGridVwSafetyCardAdvDiag.Item(0, 16).Value = My.Resources.FiberViewResource.rs_PowerSupplyVoltage
                dataGridVwSafetyCardAdvDiag.Item(0, 17).Value = My.Resources.FiberViewResource.rs_HeatsinkTemp1
                dataGridVwSafetyCardAdvDiag.Item(0, 18).Value = My.Resources.FiberViewResource.rs_HeatsinkTemp2
                dataGridVwSafetyCardAdvDiag.Item(0, 19).Value = My.Resources.FiberViewResource.rs_HeatsinkTemp3
                dataGridVwSafetyCardAdvDiag.Item(0, 20).Value = My.Resources.FiberViewResource.rs_HeatsinkTemp4

                'CPLDA
                dataGridVwSafetyCardAdvDiag.Item(2, 0).Value = My.Resources.FiberViewResource.rs_PsuSafeThreshold2
                ' The CPLD A section uses column 2 rows 0 to 19. Threshold 2 is listed before
                ' threshold 1, and door switch 2 before door switch 1, so the row order follows
                ' the code here rather than the numbering.
                dataGridVwSafetyCardAdvDiag.Item(2, 1).Value = My.Resources.FiberViewResource.rs_PsuSafeThreshold1
                dataGridVwSafetyCardAdvDiag.Item(2, 2).Value = My.Resources.FiberViewResource.rs_Spare
                dataGridVwSafetyCardAdvDiag.Item(2, 3).Value = My.Resources.FiberViewResource.rs_ExtOnRequest
                dataGridVwSafetyCardAdvDiag.Item(2, 4).Value = My.Resources.FiberViewResource.rs_IntOnRequest
                dataGridVwSafetyCardAdvDiag.Item(2, 5).Value = My.Resources.FiberViewResource.rs_RelayNcContactStatus
                dataGridVwSafetyCardAdvDiag.Item(2, 6).Value = My.Resources.FiberViewResource.rs_DoorSwitch2
                dataGridVwSafetyCardAdvDiag.Item(2, 7).Value = My.Resources.FiberViewResource.rs_DoorSwitch1
                dataGridVwSafetyCardAdvDiag.Item(2, 8).Value = My.Resources.FiberViewResource.rs_PsuOffFaultStatus
                dataGridVwSafetyCardAdvDiag.Item(2, 9).Value = My.Resources.FiberViewResource.rs_DoorSwitchWarningStatus
                dataGridVwSafetyCardAdvDiag.Item(2, 10).Value = My.Resources.FiberViewResource.rs_RelayFaultStatus
                dataGridVwSafetyCardAdvDiag.Item(2, 11).Value = My.Resources.FiberViewResource.rs_RelayEnableRequest
                dataGridVwSafetyCardAdvDiag.Item(2, 12).Value = My.Resources.FiberViewResource.rs_DumpEnableRequest
                dataGridVwSafetyCardAdvDiag.Item(2, 13).Value = My.Resources.FiberViewResource.rs_PsuSafe
                dataGridVwSafetyCardAdvDiag.Item(2, 14).Value = My.Resources.FiberViewResource.rs_PsuEnableRequest
                dataGridVwSafetyCardAdvDiag.Item(2, 15).Value = My.Resources.FiberViewResource.rs_Fault
                ' Row 16 of each CPLD column labels the CPLD version. It is built from a literal
                ' "CPLD " prefix and the localised "Version" text.
                dataGridVwSafetyCardAdvDiag.Item(2, 16).Value = "CPLD " & My.Resources.FiberViewResource.rs_Version
                dataGridVwSafetyCardAdvDiag.Item(2, 17).Value = My.Resources.FiberViewResource.rs_DoorClosed
                dataGridVwSafetyCardAdvDiag.Item(2, 18).Value = My.Resources.FiberViewResource.rs_DoorPsuFault
                dataGridVwSafetyCardAdvDiag.Item(2, 19).Value = My.Resources.FiberViewResource.rs_PsuOnFault

                'CPLDB
                dataGridVwSafetyCardAdvDiag.Item(4, 0).Value = My.Resources.FiberViewResource.rs_PsuSafeThreshold2
                ' CPLD B repeats the CPLD A label list row for row in column 4. That way the two
                ' CPLDs' values sit side by side on the same rows, and a change to one list must
                ' be mirrored in the other to keep them aligned.
                dataGridVwSafetyCardAdvDiag.Item(4, 1).Value = My.Resources.FiberViewResource.rs_PsuSafeThreshold1
                dataGridVwSafetyCardAdvDiag.Item(4, 2).Value = My.Resources.FiberViewResource.rs_Spare
                dataGridVwSafetyCardAdvDiag.Item(4, 3).Value = My.Resources.FiberViewResource.rs_ExtOnRequest
                dataGridVwSafetyCardAdvDiag.Item(4, 4).Value = My.Resources.FiberViewResource.rs_IntOnRequest
                dataGridVwSafetyCardAdvDiag.Item(4, 5).Value = My.Resources.FiberViewResource.rs_RelayNcContactStatus
                dataGridVwSafetyCardAdvDiag.Item(4, 6).Value = My.Resources.FiberViewResource.rs_DoorSwitch2
                dataGridVwSafetyCardAdvDiag.Item(4, 7).Value = My.Resources.FiberViewResource.rs_DoorSwitch1
                dataGridVwSafetyCardAdvDiag.Item(4, 8).Value = My.Resources.FiberViewResource.rs_PsuOffFaultStatus
                dataGridVwSafetyCardAdvDiag.Item(4, 9).Value = My.Resources.FiberViewResource.rs_DoorSwitchWarningStatus
                dataGridVwSafetyCardAdvDiag.Item(4, 10).Value = My.Resources.FiberViewResource.rs_RelayFaultStatus
                dataGridVwSafetyCardAdvDiag.Item(4, 11).Value = My.Resources.FiberViewResource.rs_RelayEnableRequest
                dataGridVwSafetyCardAdvDiag.Item(4, 12).Value = My.Resources.FiberViewResource.rs_DumpEnableRequest
                dataGridVwSafetyCardAdvDiag.Item(4, 13).Value = My.Resources.FiberViewResource.rs_PsuSafe
                dataGridVwSafetyCardAdvDiag.Item(4, 14).Value = My.Resources.FiberViewResource.rs_PsuEnableRequest
                dataGridVwSafetyCardAdvDiag.Item(4, 15).Value = My.Resources.FiberViewResource.rs_Fault
                dataGridVwSafetyCardAdvDiag.Item(4, 16).Value = "CPLD " & My.Resources.FiberViewResource.rs_Version
                dataGridVwSafetyCardAdvDiag.Item(4, 17).Value = My.Resources.FiberViewResource.rs_DoorClosed
                dataGridVwSafetyCardAdvDiag.Item(4, 18).Value = My.Resources.FiberViewResource.rs_DoorPsuFault
                dataGridVwSafetyCardAdvDiag.Item(4, 19).Value = My.Resources.FiberViewResource.rs_PsuOnFault
            End If

            ' The colouring pass runs after labelling and covers every cell, including blank ones
            ' and any rows beyond the labelled range. Because of that, the colours do not depend
            ' on which layout was written.
            For Each dataGridVwSafetCardsRow As DataGridViewRow In dataGridVwSafetyCardAdvDiag.Rows
                For Each dataGridVwSafetCardsCell As DataGridViewCell In dataGridVwSafetCardsRow.Cells
                    'Set back color and fore color
                    If ((dataGridVwSafetCardsCell.ColumnIndex Mod 2 = 0) Or (dataGridVwSafetCardsCell.ColumnIndex = 0)) Then
                        'for alternate columns - use grey on white
                        dataGridVwSafetCardsCell.Style.BackColor = SystemColors.Control
                        ' Label columns (0, 2 and 4) get the control background with steel-blue
                        ' text. The separate ColumnIndex = 0 test adds nothing, since 0 Mod 2 is
                        ' already 0.
                        dataGridVwSafetCardsCell.Style.ForeColor = Color.SteelBlue
                    Else
                        ' Value columns (1, 3 and 5) get the window background with grey text.
                        ' These per-cell styles take precedence over the column defaults set
                        ' during initialisation, except for the selection colour and alignment,
                        ' which are not set here.
                        dataGridVwSafetCardsCell.Style.BackColor = SystemColors.Window
                        dataGridVwSafetCardsCell.Style.ForeColor = Color.Gray
                    End If
                Next
            Next

            'Now that the columns and rows are added, change the style of the lefgtmost data column as it will be the 'ID' column
            CellStyle.Font = CellFont
            ' CellStyle and CellFont are form-level fields shared with any other code that uses
            ' them. These lines change that shared style object on every call before it is
            ' assigned to the headers.
            CellStyle.ForeColor = SystemColors.Highlight
            CellStyle.SelectionForeColor = SystemColors.Highlight
            ' The modified style becomes the grid's default column-header style. This affects the
            ' header row that is turned on for HPFL, not the ID label cells themselves.
            dataGridVwSafetyCardAdvDiag.ColumnHeadersDefaultCellStyle = CellStyle


        Catch ex As Exception
            'No need to update anything
        End Try

    End Sub

#End Region

#Region " POPULATE GRID VIEWS (ADVANCED) "

#End Region

#Region " WARNING DATA GRID VIEW "



#End Region

#Region " -= SUBROUTINES AND FUNCTIONS =- "


#End Region

End Class
