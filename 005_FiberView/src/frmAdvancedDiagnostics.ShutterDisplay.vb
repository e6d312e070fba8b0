' Refreshes the advanced-diagnostics grids from the laser server. When no shutter is fitted, it
' reads one safety card and paints its packed status bytes into dataGridVwSafetyCardAdvDiag. When
' a shutter is fitted and selected, it reads that shutter and fills dataGridViewShuttStatus and
' dataGridVwShutterAdvDiagnostics from clsShutterParameters. Every read goes through
' frmStart.ExecuteSingleCommunicationsTask with a "ReadShutterDiagnostics,<number>" command, and
' the safety-card path then takes its reply from LaserData.SmartCardParameters. The safety-card
' layout depends on clsLaserSpec.byLaserStyle: styles 1 and 3 decode a 20-byte reply and pick a
' page from the selected tree node, while HPFL decodes a 24-byte reply into one fixed layout. Bits
' are mapped to cells mostly one per row, so the grids must already hold every row and column
' these indices reach, or the row lookups throw.
Partial Public Class frmAdvancedDiagnostics
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes no arguments and works from form and shared state: intSafetyCard,
    ''' intshutterNumbSelected, intshutterDiagnosticsSelection, the selected tree node and the panel
    ''' visibility. Each call issues fresh read commands, so calling it again repaints the grids
    ''' with the latest hardware data.
    ''' </summary>
    Private Sub updateShutterDisplay()

        ' Single-bit mask reused by every bit loop below. 1 << (n - 1) gives 1, 2, 4 … 128 for n =
        ' 1 to 8, so loop counter n tests bit n - 1.
        Dim byteDisplayByte As Byte

        ' Runs DisplayShutterControls whenever the form's cached booShuttersFitted disagrees with
        ' shutterControl.booShutterFitted, and does so before any grid cell below is written.
        If booShuttersFitted <> shutterControl.booShutterFitted Then
            DisplayShutterControls()
        End If
        ' With the simulator on, DisplayShutterControls runs on every refresh. If the mismatch
        ' test above also fired, it runs twice in one call.
        If booSimulatorOn = True Then DisplayShutterControls()

        ' Safety-card branch for laser styles 1 and 3, taken only when no shutter is fitted and
        ' byteShuttersEnabled is non-zero. VB's And evaluates all operands, so every part of this
        ' condition is read even when the first test already fails.
        If Not shutterControl.booShutterFitted And frmStart.LaserServerConnection.LaserData.byteShuttersEnabled <> 0 And (clsLaserSpec.byLaserStyle = 3 Or clsLaserSpec.byLaserStyle = 1) Then
            ' Points LaserData.intSelectedShutter at the chosen safety card before the read
            ' command is issued; the HPFL branch repeats the same two steps in the same order.
            frmStart.LaserServerConnection.LaserData.intSelectedShutter = intSafetyCard
            ' The command is the literal text plus a comma and the card number, e.g. card 2 gives
            ' "ReadShutterDiagnostics,2".
            frmStart.ExecuteSingleCommunicationsTask("ReadShutterDiagnostics," & Convert.ToString(intSafetyCard))
            ' The reply is taken from SmartCardParameters after the task call returns. If it is
            ' Nothing or has the wrong length, no cell is written and the grid keeps its previous
            ' values.
            safetyCardData = frmStart.LaserServerConnection.LaserData.SmartCardParameters
            If Not safetyCardData Is Nothing Then
                ' Only a 20-byte reply is decoded in this branch. Indices 6 to 19 are read below,
                ' so this check keeps every index inside the array.
                If safetyCardData.Length = 20 Then

                    ' The DataGridView indexer takes (column, row), so this writes column 1 of row
                    ' 0 as "card,fault". For example, card 2 with fault byte 5 shows "2,5".
                    dataGridVwSafetyCardAdvDiag(1, 0).Value = Convert.ToString(intSafetyCard) & "," & Convert.ToString(safetyCardData(6))   'First line: Fault value from the selected Safety Card
                    ' The label cell in column 0 is coloured, not the value cell: green for fault
                    ' byte 0, red for any other value.
                    If safetyCardData(6) = 0 Then   'Safety card Fault code
                        dataGridVwSafetyCardAdvDiag.Rows(0).Cells(0).Style.BackColor = Color.Green
                    Else
                        dataGridVwSafetyCardAdvDiag.Rows(0).Cells(0).Style.BackColor = Color.Red
                    End If

                    ' Page 1 shows bytes 7 to 13 as green-when-set cells. Columns 1, 3 and 5 each
                    ' hold rows 0 to 15 and fill in that order, so a byte that reaches the bottom
                    ' of one column continues at the top of the next.
                    If trvAdvancedDiagnostics.SelectedNode.Name = "tv1SafetyCardStatus1" Then
                        ' The For plus Select Case visits bytes 7 to 13 once each in order. The
                        ' intByteNo tests inside Case 8 To 13 choose which byte the current pass
                        ' decodes.
                        For intByteNo As Byte = 7 To 13
                            Select Case intByteNo
                                Case 7
                                    'set status for CPU health failures

                                    For intcount As Byte = 1 To 4
                                        ' Bits 0 to 3 of byte 7 go to rows 1 to 4 of column 1. For
                                        ' example, byte 7 = &HA5 has low nibble 5 (bits 0 and 2),
                                        ' so rows 1 and 3 turn green and rows 2 and 4 white.
                                        byteDisplayByte = 1 << (intcount - 1)
                                        ' A set bit gives green and a clear bit white, so each
                                        ' refresh overwrites the colour left by the previous one.
                                        If (byteDisplayByte And safetyCardData(7)) > 0 Then
                                            dataGridVwSafetyCardAdvDiag.Rows(intcount).Cells(1).Style.BackColor = Color.Green
                                        Else
                                            dataGridVwSafetyCardAdvDiag.Rows(intcount).Cells(1).Style.BackColor = Color.White
                                        End If
                                    Next
                                    ' Row 5 shows the high nibble as a number rather than a
                                    ' colour. For &HA5, &HA5 \ 16 = 10 and And &HF keeps 10, so
                                    ' the cell reads "10".
                                    dataGridVwSafetyCardAdvDiag(1, 5).Value = Convert.ToString((safetyCardData(7) \ 16) And &HF)
                                    dataGridVwSafetyCardAdvDiag(1, 5).Style.BackColor = Color.White
                                ' Bytes 8 to 13 share one eight-bit loop. Each If below handles a
                                ' single byte, so on a given pass only the block matching
                                ' intByteNo does anything.
                                Case 8 To 13
                                    For intcount As Byte = 1 To 8
                                        byteDisplayByte = 1 << (intcount - 1)
                                        ' Byte 8 fills rows 6 to 13 of column 1, with bit 0 on row
                                        ' 6 and bit 7 on row 13.
                                        If intByteNo = 8 Then
                                            If (byteDisplayByte And safetyCardData(8)) > 0 Then
                                                dataGridVwSafetyCardAdvDiag.Rows(5 + intcount).Cells(1).Style.BackColor = Color.Green
                                            Else
                                                dataGridVwSafetyCardAdvDiag.Rows(5 + intcount).Cells(1).Style.BackColor = Color.White
                                            End If
                                        End If
                                        ' Byte 9 is split across columns. Bits 0 and 1 finish
                                        ' column 1 at rows 14 and 15, and bits 2 to 7 start column
                                        ' 3 at rows 0 to 5.
                                        If intByteNo = 9 Then
                                            If (byteDisplayByte And safetyCardData(9)) > 0 Then
                                                If intcount <= 2 Then
                                                    dataGridVwSafetyCardAdvDiag.Rows(13 + intcount).Cells(1).Style.BackColor = Color.Green
                                                Else
                                                    ' intcount - 3 maps bit 2 (intcount 3) to row 0 and
                                                    ' bit 7 (intcount 8) to row 5 of column 3.
                                                    dataGridVwSafetyCardAdvDiag.Rows(intcount - 3).Cells(3).Style.BackColor = Color.Green
                                                End If
                                            Else
                                                If intcount <= 2 Then
                                                    dataGridVwSafetyCardAdvDiag.Rows(13 + intcount).Cells(1).Style.BackColor = Color.White
                                                Else
                                                    dataGridVwSafetyCardAdvDiag.Rows(intcount - 3).Cells(3).Style.BackColor = Color.White
                                                End If
                                            End If
                                        End If

                                        ' Byte 10 fills rows 6 to 13 of column 3, the same row
                                        ' range byte 8 used in column 1.
                                        If intByteNo = 10 Then
                                            'Shutter reported driver cycle
                                            If (byteDisplayByte And safetyCardData(10)) > 0 Then
                                                dataGridVwSafetyCardAdvDiag.Rows(5 + intcount).Cells(3).Style.BackColor = Color.Green
                                            Else
                                                dataGridVwSafetyCardAdvDiag.Rows(5 + intcount).Cells(3).Style.BackColor = Color.White
                                            End If
                                        End If
                                        ' Byte 11 repeats byte 9's split one column further right.
                                        ' Bits 0 and 1 go to rows 14 and 15 of column 3, and bits
                                        ' 2 to 7 go to rows 0 to 5 of column 5.
                                        If intByteNo = 11 Then
                                            'Shutter Reported Short or overcurrent
                                            If (byteDisplayByte And safetyCardData(11)) > 0 Then
                                                If intcount <= 2 Then
                                                    dataGridVwSafetyCardAdvDiag.Rows(13 + intcount).Cells(3).Style.BackColor = Color.Green
                                                Else
                                                    dataGridVwSafetyCardAdvDiag.Rows(intcount - 3).Cells(5).Style.BackColor = Color.Green
                                                End If
                                            Else
                                                If intcount <= 2 Then
                                                    dataGridVwSafetyCardAdvDiag.Rows(13 + intcount).Cells(3).Style.BackColor = Color.White
                                                Else
                                                    dataGridVwSafetyCardAdvDiag.Rows(intcount - 3).Cells(5).Style.BackColor = Color.White
                                                End If
                                            End If
                                        End If
                                        ' Byte 12 fills rows 6 to 13 of column 5.
                                        If intByteNo = 12 Then
                                            'Shutter Reported close cycle warning
                                            If (byteDisplayByte And safetyCardData(12)) > 0 Then
                                                dataGridVwSafetyCardAdvDiag.Rows(5 + intcount).Cells(5).Style.BackColor = Color.Green
                                            Else
                                                dataGridVwSafetyCardAdvDiag.Rows(5 + intcount).Cells(5).Style.BackColor = Color.White
                                            End If
                                        End If
                                        ' Only bits 0 and 1 of byte 13 belong to this page, on
                                        ' rows 14 and 15 of column 5. Bits 2 to 7 of the same byte
                                        ' are shown on page 2.
                                        If intByteNo = 13 Then
                                            If intcount <= 2 Then
                                                'CPLD error based on first 2 bytes
                                                If (byteDisplayByte And safetyCardData(13)) > 0 Then
                                                    dataGridVwSafetyCardAdvDiag.Rows(13 + intcount).Cells(5).Style.BackColor = Color.Green
                                                Else
                                                    dataGridVwSafetyCardAdvDiag.Rows(13 + intcount).Cells(5).Style.BackColor = Color.White
                                                End If

                                            End If
                                        End If

                                    Next
                            End Select
                        Next
                    End If
                    ' Page 2 shows bytes 13 to 19, with orange for a set bit. Its layout sits one
                    ' row lower than page 1's: each whole byte covers rows 7 to 14, and the single
                    ' leftover bit of a split byte lands on row 15.
                    If trvAdvancedDiagnostics.SelectedNode.Name = "tv1SafetyCardStatus2" Then
                        ' Byte 13 is decoded on both pages. Changing which of its bits a page
                        ' shows therefore means editing both loops.
                        For intByteNo As Byte = 13 To 19
                            Select Case intByteNo
                                Case 13
                                    'Start with bit 2 and check all the warnings
                                    'set status for CPU health failures

                                    For intcount As Byte = 3 To 8
                                        ' The loop starts at 3, so the mask begins at bit 2 (value
                                        ' 4). Bit 2 lands on row 1 and bit 7 on row 6 of column 1.
                                        byteDisplayByte = 1 << (intcount - 1)
                                        If (byteDisplayByte And safetyCardData(13)) > 0 Then
                                            ' Orange marks a set bit on pages 2 and 3, where page
                                            ' 1 used green.
                                            dataGridVwSafetyCardAdvDiag.Rows(intcount - 2).Cells(1).Style.BackColor = Color.Orange
                                        Else
                                            dataGridVwSafetyCardAdvDiag.Rows(intcount - 2).Cells(1).Style.BackColor = Color.White
                                        End If
                                    Next
                                ' As on page 1, each If below decodes one byte per pass of the
                                ' shared eight-bit loop.
                                Case 14 To 19
                                    For intcount As Byte = 1 To 8
                                        byteDisplayByte = 1 << (intcount - 1)
                                        ' Byte 14 fills rows 7 to 14 of column 1.
                                        If intByteNo = 14 Then
                                            If (byteDisplayByte And safetyCardData(14)) > 0 Then
                                                dataGridVwSafetyCardAdvDiag.Rows(6 + intcount).Cells(1).Style.BackColor = Color.Orange
                                            Else
                                                dataGridVwSafetyCardAdvDiag.Rows(6 + intcount).Cells(1).Style.BackColor = Color.White
                                            End If
                                        End If
                                        ' Bit 0 of byte 15 ends column 1 at row 15. Bits 1 to 7
                                        ' open column 3 at rows 0 to 6, since intcount 2 maps to
                                        ' row 0.
                                        If intByteNo = 15 Then
                                            'Next byte has to be read
                                            If (byteDisplayByte And safetyCardData(15)) > 0 Then
                                                If intcount > 1 Then
                                                    dataGridVwSafetyCardAdvDiag.Rows(intcount - 2).Cells(3).Style.BackColor = Color.Orange
                                                Else
                                                    dataGridVwSafetyCardAdvDiag.Rows(14 + intcount).Cells(1).Style.BackColor = Color.Orange
                                                End If
                                            Else
                                                If intcount > 1 Then
                                                    dataGridVwSafetyCardAdvDiag.Rows(intcount - 2).Cells(3).Style.BackColor = Color.White
                                                Else
                                                    dataGridVwSafetyCardAdvDiag.Rows(14 + intcount).Cells(1).Style.BackColor = Color.White
                                                End If
                                            End If

                                        End If
                                        ' Byte 16 fills rows 7 to 14 of column 3.
                                        If intByteNo = 16 Then
                                            If (byteDisplayByte And safetyCardData(16)) > 0 Then
                                                dataGridVwSafetyCardAdvDiag.Rows(6 + intcount).Cells(3).Style.BackColor = Color.Orange
                                            Else
                                                dataGridVwSafetyCardAdvDiag.Rows(6 + intcount).Cells(3).Style.BackColor = Color.White
                                            End If
                                        End If
                                        ' Byte 17 follows byte 15's split. Bit 0 goes to row 15 of
                                        ' column 3, and bits 1 to 7 go to rows 0 to 6 of column 5.
                                        If intByteNo = 17 Then
                                            'Shutter Reported Short or overcurrent
                                            If (byteDisplayByte And safetyCardData(17)) > 0 Then
                                                If intcount > 1 Then
                                                    dataGridVwSafetyCardAdvDiag.Rows(intcount - 2).Cells(5).Style.BackColor = Color.Orange
                                                Else
                                                    dataGridVwSafetyCardAdvDiag.Rows(14 + intcount).Cells(3).Style.BackColor = Color.Orange
                                                End If
                                            Else
                                                If intcount > 1 Then
                                                    dataGridVwSafetyCardAdvDiag.Rows(intcount - 2).Cells(5).Style.BackColor = Color.White
                                                Else
                                                    dataGridVwSafetyCardAdvDiag.Rows(14 + intcount).Cells(3).Style.BackColor = Color.White
                                                End If
                                            End If
                                        End If
                                        ' Byte 18 fills rows 7 to 14 of column 5.
                                        If intByteNo = 18 Then
                                            'Shutter Reported close cycle warning
                                            If (byteDisplayByte And safetyCardData(18)) > 0 Then
                                                dataGridVwSafetyCardAdvDiag.Rows(6 + intcount).Cells(5).Style.BackColor = Color.Orange
                                            Else
                                                dataGridVwSafetyCardAdvDiag.Rows(6 + intcount).Cells(5).Style.BackColor = Color.White
                                            End If
                                        End If
                                        ' Only bit 0 of byte 19 is used on this page, on row 15 of
                                        ' column 5. Bits 2 to 7 of the same byte appear on page 3.
                                        If intByteNo = 19 Then
                                            If intcount <= 1 Then
                                                'CPLD error based on first bit
                                                If (byteDisplayByte And safetyCardData(19)) > 0 Then
                                                    dataGridVwSafetyCardAdvDiag.Rows(14 + intcount).Cells(5).Style.BackColor = Color.Orange
                                                Else
                                                    dataGridVwSafetyCardAdvDiag.Rows(14 + intcount).Cells(5).Style.BackColor = Color.White
                                                End If
                                            End If
                                        End If

                                    Next
                            End Select
                        Next
                    End If
                    ' Page 3 repeats page 2's opening pattern for a single byte: bits 2 to 7 of
                    ' byte 19 colour rows 1 to 6 of column 1.
                    If trvAdvancedDiagnostics.SelectedNode.Name = "tv1SafetyCardStatus3" Then
                        'Start with bit 2 and check all the warnings
                        'set status for CPU health failures
                        For intcount As Byte = 3 To 8
                            byteDisplayByte = 1 << (intcount - 1)
                            ' For example, byte 19 = &H84 has bits 2 and 7 set. Rows 1 and 6 go
                            ' orange and rows 2 to 5 go white.
                            If (byteDisplayByte And safetyCardData(19)) > 0 Then
                                dataGridVwSafetyCardAdvDiag.Rows(intcount - 2).Cells(1).Style.BackColor = Color.Orange
                            Else
                                dataGridVwSafetyCardAdvDiag.Rows(intcount - 2).Cells(1).Style.BackColor = Color.White
                            End If
                        Next
                    End If

                End If

            End If
        ElseIf Not shutterControl.booShutterFitted And frmStart.LaserServerConnection.LaserData.byteShuttersEnabled <> 0 And clsLaserSpec.byLaserStyle = modLaserDefs.LaserStyle.HPFL Then
            ' HPFL branch. It uses the same card selection and read command as the style 1/3
            ' branch, but decodes the reply into fixed cells regardless of which tree node is
            ' selected.
            frmStart.LaserServerConnection.LaserData.intSelectedShutter = intSafetyCard
            frmStart.ExecuteSingleCommunicationsTask("ReadShutterDiagnostics," & Convert.ToString(intSafetyCard))
            safetyCardData = frmStart.LaserServerConnection.LaserData.SmartCardParameters
            If Not safetyCardData Is Nothing Then
                ' HPFL replies must be exactly 24 bytes. Indices 6 to 21 are read below.
                If safetyCardData.Length = 24 Then
                    ' Unlike the style 1/3 path, this one writes the label text into column 0 of
                    ' row 0 and puts the bare fault number in column 1.
                    dataGridVwSafetyCardAdvDiag(0, 0).Value = My.Resources.FiberViewResource.rs_Fault + ": "
                    dataGridVwSafetyCardAdvDiag.Rows(0).Cells(1).Value = safetyCardData(6).ToString()   'First line: Fault value from the selected Safety Card
                    ' Fault byte 0 colours the value cell green; any non-zero value colours it
                    ' red.
                    dataGridVwSafetyCardAdvDiag.Rows(0).Cells(1).Style.BackColor = If(safetyCardData(6) = 0, Color.Green, Color.Red)
                    ' Byte 7 is split into two numbers: the low nibble goes to row 1 and bits 4 to
                    ' 6 go to row 2. For example, &H5B gives 11 and (&H50 >> 4) = 5; bit 7 is
                    ' dropped by the &H70 mask.
                    dataGridVwSafetyCardAdvDiag.Rows(1).Cells(1).Value = CShort((safetyCardData(7) And &HF))
                    dataGridVwSafetyCardAdvDiag.Rows(2).Cells(1).Value = CShort((safetyCardData(7) And &H70) >> 4)
                    ' A BitArray built from a one-byte array indexes from the least significant
                    ' bit, so Get(0) is the value-1 bit and Get(7) the value-128 bit. Byte 8
                    ' drives rows 3 to 8 of column 1. Each cell shows 1 or 0 and, when set, turns
                    ' green for bits 0 to 3, orange for bit 4 and red for bit 5.
                    Dim bitData = New BitArray(New Byte() {CByte(safetyCardData(8))})
                    'Laser Faults
                    dataGridVwSafetyCardAdvDiag.Rows(3).Cells(1).Value = If(bitData.Get(0), 1, 0)
                    ' Each row writes the 1/0 value and the colour from the same Get call, so the
                    ' text and colour of a cell always agree.
                    dataGridVwSafetyCardAdvDiag.Rows(3).Cells(1).Style.BackColor = If(bitData.Get(0), Color.Green, Color.White)
                    dataGridVwSafetyCardAdvDiag.Rows(4).Cells(1).Value = If(bitData.Get(1), 1, 0)
                    dataGridVwSafetyCardAdvDiag.Rows(4).Cells(1).Style.BackColor = If(bitData.Get(1), Color.Green, Color.White)
                    dataGridVwSafetyCardAdvDiag.Rows(5).Cells(1).Value = If(bitData.Get(2), 1, 0)
                    dataGridVwSafetyCardAdvDiag.Rows(5).Cells(1).Style.BackColor = If(bitData.Get(2), Color.Green, Color.White)
                    dataGridVwSafetyCardAdvDiag.Rows(6).Cells(1).Value = If(bitData.Get(3), 1, 0)
                    dataGridVwSafetyCardAdvDiag.Rows(6).Cells(1).Style.BackColor = If(bitData.Get(3), Color.Green, Color.White)
                    dataGridVwSafetyCardAdvDiag.Rows(7).Cells(1).Value = If(bitData.Get(4), 1, 0)
                    dataGridVwSafetyCardAdvDiag.Rows(7).Cells(1).Style.BackColor = If(bitData.Get(4), Color.Orange, Color.White)
                    dataGridVwSafetyCardAdvDiag.Rows(8).Cells(1).Value = If(bitData.Get(5), 1, 0)
                    dataGridVwSafetyCardAdvDiag.Rows(8).Cells(1).Style.BackColor = If(bitData.Get(5), Color.Red, Color.White)
                    ' Byte 9 drives rows 9 to 15 of column 1. Bits 0 to 2 go to rows 9 to 11, and
                    ' bits 4 to 7 go to rows 12 to 15.
                    bitData = New BitArray(New Byte() {CByte(safetyCardData(9))})
                    'Shutter control status
                    dataGridVwSafetyCardAdvDiag.Rows(9).Cells(1).Value = If(bitData.Get(0), 1, 0)
                    dataGridVwSafetyCardAdvDiag.Rows(9).Cells(1).Style.BackColor = If(bitData.Get(0), Color.Green, Color.White)
                    ' Row 10 shows text instead of a number: the local-status resource string when
                    ' bit 1 is set, the remote one when clear. Its colour is not changed.
                    dataGridVwSafetyCardAdvDiag.Rows(10).Cells(1).Value = If(bitData.Get(1), My.Resources.FiberViewResource.rs_Status_Local, My.Resources.FiberViewResource.rs_Status_Remote)
                    dataGridVwSafetyCardAdvDiag.Rows(11).Cells(1).Value = If(bitData.Get(2), 1, 0)
                    dataGridVwSafetyCardAdvDiag.Rows(11).Cells(1).Style.BackColor = If(bitData.Get(2), Color.Green, Color.White)
                    dataGridVwSafetyCardAdvDiag.Rows(12).Cells(1).Value = If(bitData.Get(4), 1, 0)
                    dataGridVwSafetyCardAdvDiag.Rows(12).Cells(1).Style.BackColor = If(bitData.Get(4), Color.Green, Color.White)
                    dataGridVwSafetyCardAdvDiag.Rows(13).Cells(1).Value = If(bitData.Get(5), 1, 0)
                    dataGridVwSafetyCardAdvDiag.Rows(13).Cells(1).Style.BackColor = If(bitData.Get(5), Color.Green, Color.White)
                    dataGridVwSafetyCardAdvDiag.Rows(14).Cells(1).Value = If(bitData.Get(6), 1, 0)
                    dataGridVwSafetyCardAdvDiag.Rows(14).Cells(1).Style.BackColor = If(bitData.Get(6), Color.Green, Color.White)
                    dataGridVwSafetyCardAdvDiag.Rows(15).Cells(1).Value = If(bitData.Get(7), 1, 0)
                    dataGridVwSafetyCardAdvDiag.Rows(15).Cells(1).Style.BackColor = If(bitData.Get(7), Color.Green, Color.White)
                    'shutter Status parameters
                    dataGridVwSafetyCardAdvDiag.Rows(16).Cells(1).Value = safetyCardData(10)
                    ' Bytes 10 to 14 go as raw values into rows 16 to 20 of column 1. No colour is
                    ' set, so these cells keep whatever colour they already had.
                    dataGridVwSafetyCardAdvDiag.Rows(17).Cells(1).Value = safetyCardData(11)
                    dataGridVwSafetyCardAdvDiag.Rows(18).Cells(1).Value = safetyCardData(12)
                    dataGridVwSafetyCardAdvDiag.Rows(19).Cells(1).Value = safetyCardData(13)
                    dataGridVwSafetyCardAdvDiag.Rows(20).Cells(1).Value = safetyCardData(14)
                    'Shutter 2 Status
                    ' first line has fault codes.. other lines are the same

                    bitData = New BitArray(New Byte() {CByte(safetyCardData(15))})
                    'Laser Faults
                    dataGridVwSafetyCardAdvDiag.Rows(0).Cells(3).Value = If(bitData.Get(0), 1, 0)
                    ' Column 3 starts with byte 15 on rows 0 to 7, and the bits do not share one
                    ' sense. Bits 0, 5 and 6 are green when clear and white when set; bits 1, 3, 4
                    ' and 7 are green when set.
                    dataGridVwSafetyCardAdvDiag.Rows(0).Cells(3).Style.BackColor = If(bitData.Get(0), Color.White, Color.Green)
                    dataGridVwSafetyCardAdvDiag.Rows(1).Cells(3).Value = If(bitData.Get(1), 1, 0)
                    dataGridVwSafetyCardAdvDiag.Rows(1).Cells(3).Style.BackColor = If(bitData.Get(1), Color.Green, Color.White)
                    dataGridVwSafetyCardAdvDiag.Rows(2).Cells(3).Value = If(bitData.Get(2), 1, 0)
                    ' Row 2 (bit 2) gets only its 1/0 value. Its colour is left as it was.
                    dataGridVwSafetyCardAdvDiag.Rows(3).Cells(3).Value = If(bitData.Get(3), 1, 0)
                    dataGridVwSafetyCardAdvDiag.Rows(3).Cells(3).Style.BackColor = If(bitData.Get(3), Color.Green, Color.White)
                    dataGridVwSafetyCardAdvDiag.Rows(4).Cells(3).Value = If(bitData.Get(4), 1, 0)
                    dataGridVwSafetyCardAdvDiag.Rows(4).Cells(3).Style.BackColor = If(bitData.Get(4), Color.Green, Color.White)
                    dataGridVwSafetyCardAdvDiag.Rows(5).Cells(3).Value = If(bitData.Get(5), 1, 0)
                    dataGridVwSafetyCardAdvDiag.Rows(5).Cells(3).Style.BackColor = If(bitData.Get(5), Color.White, Color.Green)
                    dataGridVwSafetyCardAdvDiag.Rows(6).Cells(3).Value = If(bitData.Get(6), 1, 0)
                    dataGridVwSafetyCardAdvDiag.Rows(6).Cells(3).Style.BackColor = If(bitData.Get(6), Color.White, Color.Green)
                    dataGridVwSafetyCardAdvDiag.Rows(7).Cells(3).Value = If(bitData.Get(7), 1, 0)
                    dataGridVwSafetyCardAdvDiag.Rows(7).Cells(3).Style.BackColor = If(bitData.Get(7), Color.Green, Color.White)
                    ' Byte 16 fills rows 8 to 15 of column 3. When set, bits 0 and 2 turn red, bit
                    ' 1 orange and bits 3 to 6 green; bit 7 is inverted, so a clear bit shows red.
                    bitData = New BitArray(New Byte() {CByte(safetyCardData(16))})
                    'Shutter control status
                    dataGridVwSafetyCardAdvDiag.Rows(8).Cells(3).Value = If(bitData.Get(0), 1, 0)
                    dataGridVwSafetyCardAdvDiag.Rows(8).Cells(3).Style.BackColor = If(bitData.Get(0), Color.Red, Color.White)
                    dataGridVwSafetyCardAdvDiag.Rows(9).Cells(3).Value = If(bitData.Get(1), 1, 0)
                    dataGridVwSafetyCardAdvDiag.Rows(9).Cells(3).Style.BackColor = If(bitData.Get(1), Color.Orange, Color.White)
                    dataGridVwSafetyCardAdvDiag.Rows(10).Cells(3).Value = If(bitData.Get(2), 1, 0)
                    dataGridVwSafetyCardAdvDiag.Rows(10).Cells(3).Style.BackColor = If(bitData.Get(2), Color.Red, Color.White)
                    dataGridVwSafetyCardAdvDiag.Rows(11).Cells(3).Value = If(bitData.Get(3), 1, 0)
                    dataGridVwSafetyCardAdvDiag.Rows(11).Cells(3).Style.BackColor = If(bitData.Get(3), Color.Green, Color.White)
                    dataGridVwSafetyCardAdvDiag.Rows(12).Cells(3).Value = If(bitData.Get(4), 1, 0)
                    dataGridVwSafetyCardAdvDiag.Rows(12).Cells(3).Style.BackColor = If(bitData.Get(4), Color.Green, Color.White)
                    dataGridVwSafetyCardAdvDiag.Rows(13).Cells(3).Value = If(bitData.Get(5), 1, 0)
                    dataGridVwSafetyCardAdvDiag.Rows(13).Cells(3).Style.BackColor = If(bitData.Get(5), Color.Green, Color.White)
                    dataGridVwSafetyCardAdvDiag.Rows(14).Cells(3).Value = If(bitData.Get(6), 1, 0)
                    dataGridVwSafetyCardAdvDiag.Rows(14).Cells(3).Style.BackColor = If(bitData.Get(6), Color.Green, Color.White)
                    dataGridVwSafetyCardAdvDiag.Rows(15).Cells(3).Value = If(bitData.Get(7), 1, 0)
                    dataGridVwSafetyCardAdvDiag.Rows(15).Cells(3).Style.BackColor = If(bitData.Get(7), Color.White, Color.Red)
                    ' Byte 17 fills rows 16 to 19 of column 3. Row 16 shows the low three bits as
                    ' a number (e.g. &HE5 gives 5). Row 17 takes bit 5 and turns red when it is
                    ' clear; rows 18 and 19 take bits 6 and 7 and turn red when set.
                    bitData = New BitArray(New Byte() {CByte(safetyCardData(17))})
                    'shutter Status parameters
                    dataGridVwSafetyCardAdvDiag.Rows(16).Cells(3).Value = CShort(safetyCardData(17) And &H7)
                    ' Bits 3 and 4 of byte 17 are not placed in any cell by this mapping.
                    dataGridVwSafetyCardAdvDiag.Rows(17).Cells(3).Value = If(bitData.Get(5), 1, 0)
                    dataGridVwSafetyCardAdvDiag.Rows(17).Cells(3).Style.BackColor = If(bitData.Get(5), Color.White, Color.Red)
                    dataGridVwSafetyCardAdvDiag.Rows(18).Cells(3).Value = If(bitData.Get(6), 1, 0)
                    dataGridVwSafetyCardAdvDiag.Rows(18).Cells(3).Style.BackColor = If(bitData.Get(6), Color.Red, Color.White)
                    dataGridVwSafetyCardAdvDiag.Rows(19).Cells(3).Value = If(bitData.Get(7), 1, 0)
                    dataGridVwSafetyCardAdvDiag.Rows(19).Cells(3).Style.BackColor = If(bitData.Get(7), Color.Red, Color.White)

                    ' Column 5 is filled from bytes 19, 20 and 21 with the same row mapping and
                    ' colour rules as bytes 15, 16 and 17 in column 3. The two blocks are written
                    ' out separately, so an edit to one is not carried over to the other.
                    bitData = New BitArray(New Byte() {CByte(safetyCardData(19))})
                    'Laser Faults
                    dataGridVwSafetyCardAdvDiag.Rows(0).Cells(5).Value = If(bitData.Get(0), 1, 0)
                    dataGridVwSafetyCardAdvDiag.Rows(0).Cells(5).Style.BackColor = If(bitData.Get(0), Color.White, Color.Green)
                    dataGridVwSafetyCardAdvDiag.Rows(1).Cells(5).Value = If(bitData.Get(1), 1, 0)
                    dataGridVwSafetyCardAdvDiag.Rows(1).Cells(5).Style.BackColor = If(bitData.Get(1), Color.Green, Color.White)
                    dataGridVwSafetyCardAdvDiag.Rows(2).Cells(5).Value = If(bitData.Get(2), 1, 0)
                    dataGridVwSafetyCardAdvDiag.Rows(3).Cells(5).Value = If(bitData.Get(3), 1, 0)
                    dataGridVwSafetyCardAdvDiag.Rows(3).Cells(5).Style.BackColor = If(bitData.Get(3), Color.Green, Color.White)
                    dataGridVwSafetyCardAdvDiag.Rows(4).Cells(5).Value = If(bitData.Get(4), 1, 0)
                    dataGridVwSafetyCardAdvDiag.Rows(4).Cells(5).Style.BackColor = If(bitData.Get(4), Color.Green, Color.White)
                    dataGridVwSafetyCardAdvDiag.Rows(5).Cells(5).Value = If(bitData.Get(5), 1, 0)
                    dataGridVwSafetyCardAdvDiag.Rows(5).Cells(5).Style.BackColor = If(bitData.Get(5), Color.White, Color.Green)
                    dataGridVwSafetyCardAdvDiag.Rows(6).Cells(5).Value = If(bitData.Get(6), 1, 0)
                    dataGridVwSafetyCardAdvDiag.Rows(6).Cells(5).Style.BackColor = If(bitData.Get(6), Color.White, Color.Green)
                    dataGridVwSafetyCardAdvDiag.Rows(7).Cells(5).Value = If(bitData.Get(7), 1, 0)
                    dataGridVwSafetyCardAdvDiag.Rows(7).Cells(5).Style.BackColor = If(bitData.Get(7), Color.Green, Color.White)
                    ' Byte 20 mirrors byte 16 on rows 8 to 15 of column 5, including bit 7's
                    ' inverted red.
                    bitData = New BitArray(New Byte() {CByte(safetyCardData(20))})
                    'Shutter control status
                    dataGridVwSafetyCardAdvDiag.Rows(8).Cells(5).Value = If(bitData.Get(0), 1, 0)
                    dataGridVwSafetyCardAdvDiag.Rows(8).Cells(5).Style.BackColor = If(bitData.Get(0), Color.Red, Color.White)
                    dataGridVwSafetyCardAdvDiag.Rows(9).Cells(5).Value = If(bitData.Get(1), 1, 0)
                    dataGridVwSafetyCardAdvDiag.Rows(9).Cells(5).Style.BackColor = If(bitData.Get(1), Color.Orange, Color.White)
                    dataGridVwSafetyCardAdvDiag.Rows(10).Cells(5).Value = If(bitData.Get(2), 1, 0)
                    dataGridVwSafetyCardAdvDiag.Rows(10).Cells(5).Style.BackColor = If(bitData.Get(2), Color.Red, Color.White)
                    dataGridVwSafetyCardAdvDiag.Rows(11).Cells(5).Value = If(bitData.Get(3), 1, 0)
                    dataGridVwSafetyCardAdvDiag.Rows(11).Cells(5).Style.BackColor = If(bitData.Get(3), Color.Green, Color.White)
                    dataGridVwSafetyCardAdvDiag.Rows(12).Cells(5).Value = If(bitData.Get(4), 1, 0)
                    dataGridVwSafetyCardAdvDiag.Rows(12).Cells(5).Style.BackColor = If(bitData.Get(4), Color.Green, Color.White)
                    dataGridVwSafetyCardAdvDiag.Rows(13).Cells(5).Value = If(bitData.Get(5), 1, 0)
                    dataGridVwSafetyCardAdvDiag.Rows(13).Cells(5).Style.BackColor = If(bitData.Get(5), Color.Green, Color.White)
                    dataGridVwSafetyCardAdvDiag.Rows(14).Cells(5).Value = If(bitData.Get(6), 1, 0)
                    dataGridVwSafetyCardAdvDiag.Rows(14).Cells(5).Style.BackColor = If(bitData.Get(6), Color.Green, Color.White)
                    dataGridVwSafetyCardAdvDiag.Rows(15).Cells(5).Value = If(bitData.Get(7), 1, 0)
                    dataGridVwSafetyCardAdvDiag.Rows(15).Cells(5).Style.BackColor = If(bitData.Get(7), Color.White, Color.Red)
                    ' Byte 21 mirrors byte 17. Row 16 of column 5 shows bits 0 to 2 as a number,
                    ' and rows 17 to 19 take bits 5 to 7.
                    bitData = New BitArray(New Byte() {CByte(safetyCardData(21))})
                    'shutter Status parameters
                    dataGridVwSafetyCardAdvDiag.Rows(16).Cells(5).Value = CShort(safetyCardData(21) And &H7)
                    ' The same sense as column 3 applies: bit 5 is red when clear, and bits 6 and
                    ' 7 are red when set.
                    dataGridVwSafetyCardAdvDiag.Rows(17).Cells(5).Value = If(bitData.Get(5), 1, 0)
                    dataGridVwSafetyCardAdvDiag.Rows(17).Cells(5).Style.BackColor = If(bitData.Get(5), Color.White, Color.Red)
                    dataGridVwSafetyCardAdvDiag.Rows(18).Cells(5).Value = If(bitData.Get(6), 1, 0)
                    dataGridVwSafetyCardAdvDiag.Rows(18).Cells(5).Style.BackColor = If(bitData.Get(6), Color.Red, Color.White)
                    dataGridVwSafetyCardAdvDiag.Rows(19).Cells(5).Value = If(bitData.Get(7), 1, 0)
                    dataGridVwSafetyCardAdvDiag.Rows(19).Cells(5).Style.BackColor = If(bitData.Get(7), Color.Red, Color.White)

                End If
            End If
        End If
        ' This is a separate If, not part of the chain above, so it is evaluated on every call
        ' after the safety-card work. Both safety-card branches require no shutter fitted, so on
        ' those paths this test fails and the final Else greys rows 1 to 8 of the shutter
        ' diagnostics grid.
        If intshutterNumbSelected <> 0 And shutterControl.booShutterFitted And frmStart.LaserServerConnection.LaserData.byteShuttersEnabled <> 0 Then
            ' Reads the selected shutter by number. Unlike the safety-card paths, it does not set
            ' LaserData.intSelectedShutter first, and the results are taken from
            ' clsShutterParameters, not SmartCardParameters.
            frmStart.ExecuteSingleCommunicationsTask("ReadShutterDiagnostics," & Convert.ToString(intshutterNumbSelected))
            'Set status indicators according to value

            If panShutterStatus.Visible And clsShutterParameters.byShutterNumber = intshutterNumbSelected Then
                ' Values are written only when the status panel is visible and byShutterNumber
                ' matches the selection. The row index is the shutter number minus one, so shutter
                ' 1 is row 0.
                dataGridViewShuttStatus(1, intshutterNumbSelected - 1).Value = "OK"  'Update/display faults
                ' The bit-test result is used directly as a condition, and VB treats any non-zero
                ' result as True. Bit 2 (&H4) of the sensor inputs drives column 4.
                If ((clsShutterParameters.byShutterSensorInputs) And &H4) Then
                    dataGridViewShuttStatus(4, intshutterNumbSelected - 1).Value = "True" 'Update/display warnings
                Else
                    dataGridViewShuttStatus(4, intshutterNumbSelected - 1).Value = "False"
                End If
                ' Bit 0 of the control status drives column 2 as "True" or "False".
                If ((clsShutterParameters.byShutterControlStatus) And &H1) Then
                    dataGridViewShuttStatus(2, intshutterNumbSelected - 1).Value = "True"  'Update/display warnings
                Else
                    dataGridViewShuttStatus(2, intshutterNumbSelected - 1).Value = "False"
                End If
                ' Bit 1 of the control status drives column 3, which reads "True" when set and
                ' "Local" when clear.
                If ((clsShutterParameters.byShutterControlStatus) And &H2) Then
                    dataGridViewShuttStatus(3, intshutterNumbSelected - 1).Value = "True" 'Update/display warnings
                Else
                    dataGridViewShuttStatus(3, intshutterNumbSelected - 1).Value = "Local"
                End If
                ' Column 5 shows the operation count converted to text.
                dataGridViewShuttStatus(5, intshutterNumbSelected - 1).Value = Convert.ToString(clsShutterParameters.doubShutterOperations)
            Else
                ' If the panel is hidden or the data belongs to another shutter, all five value
                ' columns of the selected row read "N/A".
                dataGridViewShuttStatus(1, intshutterNumbSelected - 1).Value = "N/A"  'Not selected
                dataGridViewShuttStatus(2, intshutterNumbSelected - 1).Value = "N/A"  'Not selected
                dataGridViewShuttStatus(3, intshutterNumbSelected - 1).Value = "N/A"  'Not selected
                dataGridViewShuttStatus(4, intshutterNumbSelected - 1).Value = "N/A"  'Not selected
                dataGridViewShuttStatus(5, intshutterNumbSelected - 1).Value = "N/A"  'Not selected
            End If
            ' The diagnostics grid is coloured only under the same visibility and shutter-number
            ' test as the status grid. intshutterDiagnosticsSelection picks which status byte is
            ' shown, from 1 to 6. Any other value runs the loop but changes no cell.
            If panShutterDiagnostics.Visible And clsShutterParameters.byShutterNumber = intshutterNumbSelected Then

                ' Rows 1 to 8 stand for bits 0 to 7 where a selection uses its own bit. Row 0 is
                ' never written here.
                For intcount As Integer = 1 To 8
                    byteDisplayByte = 1 << (intcount - 1)
                    'Set status for PIC Warnings
                    If intshutterDiagnosticsSelection = 1 Then
                        ' Selection 1 (PIC warnings): row 8 is always white. Rows 1 to 7 show bits
                        ' 0 to 6, green when clear and yellow when set.
                        If intcount = 8 Then
                            dataGridVwShutterAdvDiagnostics.Rows(intcount).Cells(0).Style.BackColor = Color.White  'Update/display faults
                        Else
                            If (clsShutterParameters.byShutterPICWarnings And byteDisplayByte) = 0 Then
                                dataGridVwShutterAdvDiagnostics.Rows(intcount).Cells(0).Style.BackColor = Color.Green  'Update/display faults
                            Else
                                dataGridVwShutterAdvDiagnostics.Rows(intcount).Cells(0).Style.BackColor = Color.Yellow 'Update/display warnings
                            End If
                        End If
                    End If
                    'Set status for the external inputs
                    If intshutterDiagnosticsSelection = 2 Then
                        ' Selection 2 (sensor inputs): all eight bits, green when set and white
                        ' when clear, which is the opposite sense to selection 1.
                        If (clsShutterParameters.byShutterSensorInputs And byteDisplayByte) = 0 Then
                            dataGridVwShutterAdvDiagnostics.Rows(intcount).Cells(0).Style.BackColor = Color.White  'Update/display faults
                        Else
                            dataGridVwShutterAdvDiagnostics.Rows(intcount).Cells(0).Style.BackColor = Color.Green  'Update/display faults
                        End If
                    End If
                    ' Selection 3 shows CPLD alarms, but several rows test a fixed mask instead of
                    ' their own bit. Row 2 reads byShutterCPLDWarnings rather than the alarm byte.
                    If intshutterDiagnosticsSelection = 3 Then
                        If intcount = 7 Then
                            If (clsShutterParameters.byShutterCPLDAlarms And &HE0) Then
                                ' Row 7 turns the top three alarm bits into a code. For &HA2, And
                                ' &HE0 is non-zero and &HA2 >> 5 = 5, so the row reads "Alarm
                                ' Code: 5" in red. When those bits are all zero, it reads "No
                                ' Alarm Code" in green.
                                dataGridVwShutterAdvDiagnostics.Rows(intcount).Cells(0).Value = "Alarm Code: " & Convert.ToString(clsShutterParameters.byShutterCPLDAlarms >> 5)
                                dataGridVwShutterAdvDiagnostics.Rows(intcount).Cells(0).Style.BackColor = Color.Red
                            Else
                                dataGridVwShutterAdvDiagnostics.Rows(intcount).Cells(0).Value = "No Alarm Code"
                                dataGridVwShutterAdvDiagnostics.Rows(intcount).Cells(0).Style.BackColor = Color.Green
                            End If
                        ElseIf intcount = 2 Then
                            ' Row 2 tests bit 3 (&H8) of the CPLD warnings byte: red when set,
                            ' green when clear.
                            If (clsShutterParameters.byShutterCPLDWarnings And &H8) = 0 Then
                                'Shutter Warning: TEC1 within 1 Deg Of Set Point
                                dataGridVwShutterAdvDiagnostics.Rows(intcount).Cells(0).Style.BackColor = Color.Green  'Update/display faults
                            Else
                                dataGridVwShutterAdvDiagnostics.Rows(intcount).Cells(0).Style.BackColor = Color.Red    'Update/display warnings
                            End If
                        ElseIf intcount = 3 Then
                            'Shutter Reported TEC1 over Current Warning
                            If (clsShutterParameters.byShutterCPLDAlarms And &H2) = 0 Then
                                ' Row 3 tests alarm bit 1 (&H2), row 5 bit 2 (&H4) and row 6 bit 4
                                ' (&H10). Each is red when set and green when clear.
                                dataGridVwShutterAdvDiagnostics.Rows(intcount).Cells(0).Style.BackColor = Color.Green   'Update/display faults
                            Else
                                dataGridVwShutterAdvDiagnostics.Rows(intcount).Cells(0).Style.BackColor = Color.Red   'Update/display warnings
                            End If
                        ElseIf intcount = 5 Then
                            'Shutter Reported Phase Control Delay Code Warning
                            If (clsShutterParameters.byShutterCPLDAlarms And &H4) = 0 Then
                                dataGridVwShutterAdvDiagnostics.Rows(intcount).Cells(0).Style.BackColor = Color.Green   'Update/display faults
                            Else
                                dataGridVwShutterAdvDiagnostics.Rows(intcount).Cells(0).Style.BackColor = Color.Red   'Update/display warnings
                            End If
                        ElseIf intcount = 6 Then
                            'Shutter Reported +15V Over Voltage/Under Voltage
                            If (clsShutterParameters.byShutterCPLDAlarms And &H10) = 0 Then
                                dataGridVwShutterAdvDiagnostics.Rows(intcount).Cells(0).Style.BackColor = Color.Green  'Update/display faults
                            Else
                                dataGridVwShutterAdvDiagnostics.Rows(intcount).Cells(0).Style.BackColor = Color.Red  'Update/display warnings
                            End If
                        ElseIf intcount = 8 Then
                            ' Row 8 is forced white in selection 3, whatever the alarm byte holds.
                            dataGridVwShutterAdvDiagnostics.Rows(intcount).Cells(0).Style.BackColor = Color.White  'Update/display warnings
                        Else
                            ' Only rows 1 and 4 reach this general test. Row 1 checks &H1 and row
                            ' 4 checks &H8 of the alarm byte.
                            If (clsShutterParameters.byShutterCPLDAlarms And byteDisplayByte) = 0 Then
                                dataGridVwShutterAdvDiagnostics.Rows(intcount).Cells(0).Style.BackColor = Color.Green  'Update/display faults
                            Else
                                dataGridVwShutterAdvDiagnostics.Rows(intcount).Cells(0).Style.BackColor = Color.Red  'Update/display warnings
                            End If
                        End If
                    End If
                    ' Selection 4 shows CPLD warnings, yellow when set and green when clear, with
                    ' fixed masks per row: row 2 &H40, row 3 &H20, row 4 &H10, row 5 &H4, row 6
                    ' &H2. Rows 7 and 8 are white.
                    If intshutterDiagnosticsSelection = 4 Then
                        If intcount = 2 Then
                            'Shutter Warning TEC2 within 1 Deg Of Set Point
                            If (clsShutterParameters.byShutterCPLDWarnings And &H40) Then
                                dataGridVwShutterAdvDiagnostics.Rows(intcount).Cells(0).Style.BackColor = Color.Yellow  'Update/display faults
                            Else
                                dataGridVwShutterAdvDiagnostics.Rows(intcount).Cells(0).Style.BackColor = Color.Green    'Update/display warnings
                            End If
                        ElseIf intcount = 3 Then
                            'Shutter Warning Reported TEC1 over Current Warning
                            If (clsShutterParameters.byShutterCPLDWarnings And &H20) Then
                                dataGridVwShutterAdvDiagnostics.Rows(intcount).Cells(0).Style.BackColor = Color.Yellow  'Update/display faults
                            Else
                                dataGridVwShutterAdvDiagnostics.Rows(intcount).Cells(0).Style.BackColor = Color.Green    'Update/display warnings
                            End If
                        ElseIf intcount = 4 Then
                            'Shutter Warning Reported Phase Control Delay Code
                            If (clsShutterParameters.byShutterCPLDWarnings And &H10) Then
                                dataGridVwShutterAdvDiagnostics.Rows(intcount).Cells(0).Style.BackColor = Color.Yellow  'Update/display faults
                            Else
                                dataGridVwShutterAdvDiagnostics.Rows(intcount).Cells(0).Style.BackColor = Color.Green    'Update/display warnings
                            End If
                        ElseIf intcount = 5 Then
                            'Shutter Warning Reported Heatsink  Over Temperature Warning
                            If (clsShutterParameters.byShutterCPLDWarnings And &H4) Then
                                dataGridVwShutterAdvDiagnostics.Rows(intcount).Cells(0).Style.BackColor = Color.Yellow  'Update/display faults
                            Else
                                dataGridVwShutterAdvDiagnostics.Rows(intcount).Cells(0).Style.BackColor = Color.Green    'Update/display warnings
                            End If
                        ElseIf intcount = 6 Then
                            'Shutter Warning Reported +15V Over Voltage/Under Voltage Warning
                            If (clsShutterParameters.byShutterCPLDWarnings And &H2) Then
                                dataGridVwShutterAdvDiagnostics.Rows(intcount).Cells(0).Style.BackColor = Color.Yellow  'Update/display faults
                            Else
                                dataGridVwShutterAdvDiagnostics.Rows(intcount).Cells(0).Style.BackColor = Color.Green    'Update/display warnings
                            End If
                        ElseIf intcount > 6 Then
                            dataGridVwShutterAdvDiagnostics.Rows(intcount).Cells(0).Style.BackColor = Color.White  'Update/display warnings
                        Else
                            ' Only row 1 falls through to this test, so it checks bit 0 (&H1) of
                            ' the warnings byte.
                            If (clsShutterParameters.byShutterCPLDWarnings And byteDisplayByte) Then
                                dataGridVwShutterAdvDiagnostics.Rows(intcount).Cells(0).Style.BackColor = Color.Yellow  'Update/display faults
                            Else
                                dataGridVwShutterAdvDiagnostics.Rows(intcount).Cells(0).Style.BackColor = Color.Green    'Update/display warnings
                            End If

                        End If
                    End If
                    If intshutterDiagnosticsSelection = 5 Then
                        ' Selections 5 and 6 show the two in-house diagnostic bytes bit for bit,
                        ' green when set and white when clear.
                        If (clsShutterParameters.byShutterInHouseDiagnostics1 And byteDisplayByte) = 0 Then
                            dataGridVwShutterAdvDiagnostics.Rows(intcount).Cells(0).Style.BackColor = Color.White  'Update/display faults
                        Else
                            dataGridVwShutterAdvDiagnostics.Rows(intcount).Cells(0).Style.BackColor = Color.Green    'Update/display warnings
                        End If
                    End If
                    If intshutterDiagnosticsSelection = 6 Then
                        If (clsShutterParameters.byShutterInHouseDiagnostics2 And byteDisplayByte) = 0 Then
                            dataGridVwShutterAdvDiagnostics.Rows(intcount).Cells(0).Style.BackColor = Color.White  'Update/display faults
                        Else
                            dataGridVwShutterAdvDiagnostics.Rows(intcount).Cells(0).Style.BackColor = Color.Green    'Update/display warnings
                        End If
                    End If
                Next intcount

            Else
                ' Rows 1 to 8 turn grey when the diagnostics panel is hidden or
                ' clsShutterParameters holds another shutter's data.
                For intcount As Integer = 1 To 8
                    dataGridVwShutterAdvDiagnostics.Rows(intcount).Cells(0).Style.BackColor = Color.Gray  'Update/display faults
                Next intcount

            End If
        Else
            ' The same grey fill applies when no shutter is selected (intshutterNumbSelected = 0),
            ' none is fitted, or shutters are disabled. The status grid is left untouched in this
            ' case.
            For intcount As Integer = 1 To 8
                dataGridVwShutterAdvDiagnostics.Rows(intcount).Cells(0).Style.BackColor = Color.Gray  'Update/display faults
            Next intcount
        End If

    End Sub
End Class
