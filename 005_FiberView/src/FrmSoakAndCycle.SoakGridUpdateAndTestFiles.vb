' Refreshes a live status grid once per timer tick and saves or reloads the soak-test and
' cycle-test grids as plain text files. The tick handler walks a running row counter down column 2
' of soakDataGrid, so the grid's row layout must match the order of writes, which depends on the
' laser style. Each saved file starts with a fixed header line and a blank line, which the
' matching open handler checks before mapping lines back into the grid. The soak file stores one
' "label:value" line per row; the cycle file stores six lines per row in a fixed column order.
Imports System.IO
Imports Microsoft.Win32
Imports System.Text
Imports FiberView.modFunctions
Imports FLCONST2.LaserConstants
Imports LaserData.LogController
Imports FiberView.CLockControls

Partial Public Class FrmSoakAndCycle
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills column 2 of soakDataGrid from top to bottom. Each block advances Row by exactly the
    ''' number of rows it owns, so adding or removing a grid row means changing the matching
    ''' increment here or every later value lands one row off.
    ''' </summary>
    Private Sub oneSecondTimer_Tick(sender As Object, e As EventArgs) Handles oneSecondTimer.Tick
        Dim theHardCodedString As String
        Dim Row As Integer

        Row = 0

        ' The checks run in priority order, so On wins over Standby, and Standby over Starting.
        ' Off is shown only when none of the flags is set.
        If booLaserON Then
            soakDataGrid.Item(2, Row).Value = Convert.ToString(My.Resources.FiberViewResource.rs_Status_On)
        ElseIf booLaserInStandby Then
            soakDataGrid.Item(2, Row).Value = Convert.ToString(My.Resources.FiberViewResource.rs_Standby)
        ElseIf booLaserSTARTING Then
            soakDataGrid.Item(2, Row).Value = Convert.ToString(My.Resources.FiberViewResource.rs_frmSoakTest_Starting)
        Else
            soakDataGrid.Item(2, Row).Value = Convert.ToString(My.Resources.FiberViewResource.rs_Status_Off)
        End If

        Row = Row + 1 '1
        soakDataGrid.Item(2, Row).Value = getFormattedLaserPower(clsLaserPower.objActual).Trim
        Row = Row + 1 '2
        soakDataGrid.Item(2, Row).Value = getFormattedLaserEnergy(clsLaserEnergy1.objActual).Trim

        Row = Row + 1 '3
        Try
            ' Style 129 in build configuration 2 or 3 takes dew point and two thermistor readings
            ' from index 1 of the server data instead of the local temperatures. A thermistor
            ' reading of zero or below is shown as "0".
            If clsLaserSpec.byLaserStyle = 129 And (clsLaserSpec.intBuildConfiguration = 2 Or clsLaserSpec.intBuildConfiguration = 3) Then
                soakDataGrid.Item(2, Row).Value = Format(frmStart.LaserServerConnection.LaserData.RedPower_DewPoint(1), "0.0")
                soakDataGrid.Item(2, Row + 1).Value = Format(IIf(frmStart.LaserServerConnection.LaserData.RedPower_Therm5(1) > 0, frmStart.LaserServerConnection.LaserData.RedPower_Therm5(1).ToString, "0"), "")
                soakDataGrid.Item(2, Row + 2).Value = Format(IIf(frmStart.LaserServerConnection.LaserData.RedPower_Therm4(1) > 0, frmStart.LaserServerConnection.LaserData.RedPower_Therm4(1).ToString, "0"), "")


                Row = Row + 3
            ElseIf clsLaserSpec.byLaserStyle = 129 Then
                soakDataGrid.Item(2, Row).Value = Format(sinCaseTemperature, "0.0")
                soakDataGrid.Item(2, Row + 1).Value = Format(sinSpareTemperature, "0.0")
                soakDataGrid.Item(2, Row + 2).Value = Format(sinCMSTemperature, "0.0")

                Row = Row + 3
            ElseIf clsLaserSpec.byLaserStyle = 130 Then
                soakDataGrid.Item(2, Row).Value = Format(frmStart.LaserServerConnection.LaserData.Optics1Temp, "0.0")
                soakDataGrid.Item(2, Row + 1).Value = Format(frmStart.LaserServerConnection.LaserData.Optics2Temp, "0.0")
                soakDataGrid.Item(2, Row + 2).Value = Format(frmStart.LaserServerConnection.LaserData.PumpsTemp, "0.0")
                soakDataGrid.Item(2, Row + 3).Value = Format(frmStart.LaserServerConnection.LaserData.AmbientTemp, "0.0")

                Row = Row + 4

            Else
                soakDataGrid.Item(2, Row).Value = Format(sinCaseTemperature, "0.0")
                soakDataGrid.Item(2, Row + 1).Value = Format(sinSpareTemperature, "0.0")
                soakDataGrid.Item(2, Row + 2).Value = Format(sinCMSTemperature, "0.0")

                Row = Row + 3
            End If
        Catch
            ' On any failure while reading temperatures, Row still skips the rows this block owns
            ' so the rows below stay aligned. For style 130 starting at row 3, Row becomes 7.
            ' Cells written before the failure keep their new values, and the rest keep their old
            ' ones.
            Row = Row + If(clsLaserSpec.byLaserStyle = 130, 4, 3)
        End Try

        soakDataGrid.Item(2, Row).Value = Convert.ToString(clsActiveSet.objActual)
        Row = Row + 1

        'get the burst mode
        If clsBurstModeSetting.objActual = BurstModes.Normal Then
            soakDataGrid.Item(2, Row).Value = My.Resources.FiberViewResource.rs_frmParameterStatus_rbNormalMode_T
        ElseIf clsBurstModeSetting.objActual = BurstModes.Timed Then
            soakDataGrid.Item(2, Row).Value = My.Resources.FiberViewResource.rs_frmParameterStatus_rbTimedMode_T
        ElseIf clsBurstModeSetting.objActual = BurstModes.Shots Then
            soakDataGrid.Item(2, Row).Value = My.Resources.FiberViewResource.rs_frmParameterStatus_rbShotsMode_T
        End If

        Row = Row + 1
        If frmStart.LaserServerConnection.LaserData.booRemoteControlOn.varActual = False Then
            soakDataGrid.Item(2, Row).Value = My.Resources.FiberViewResource.rs_modFunctions_Operator
        Else
            soakDataGrid.Item(2, Row).Value = My.Resources.FiberViewResource.rs_Status_Remote
        End If

        Row = Row + 1
        If frmStart.LaserServerConnection.LaserData.booSolenoidFitted Then
            ' The set point is divided by 10 for display, so a stored 125 is shown as 12.5.
            soakDataGrid.Item(2, Row).Value = Convert.ToString(frmStart.LaserServerConnection.LaserData.intCurrentSolenoidSetPoint / 10)
        Else
            soakDataGrid.Item(2, Row).Value = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_labFan_T_Not_Fitted
        End If

        Row = Row + 1
        theHardCodedString = "0"
        ' Styles 129 and 130 show the modulator current limit as stored. Other styles scale the
        ' diode current by the mean-current scale factor and round to two decimals, so 50 with a
        ' factor of 10 gives "5.00".
        If clsLaserSpec.byLaserStyle = 129 Or clsLaserSpec.byLaserStyle = 130 Then
            theHardCodedString = clsLaserSpec.sinMaxModulatorCurrent.ToString
        Else
            theHardCodedString = Convert.ToString(Format((clsLaserSpec.sinMaxDiodeCurrent / clsParameterLimits.clsMeanCurrentDemand.lonScaleFactor), "0.00"))
        End If
        soakDataGrid.Item(2, Row).Value = theHardCodedString
        Row = Row + 1
        ' System and laser on-times are converted from minutes, while the diode on-time on the
        ' next rows is converted from seconds.
        soakDataGrid.Item(2, Row).Value = ConvertMinutesToDaysHoursAndMinutes(douSystemOnTime)
        Row = Row + 1
        soakDataGrid.Item(2, Row).Value = ConvertMinutesToDaysHoursAndMinutes(douLaserOnTime)
        Row = Row + 1
        soakDataGrid.Item(2, Row).Value = ConvertSecondsToDaysHoursAndMinutes(douTotalDiodeOnTime)

        'begin laser memory
        'laser memory block data
        Row = Row + 1
        ' This read happens before entries 0 to 12 of sinMemoryBlockReadData are shown below, one
        ' per row, giving thirteen rows in all.
        frmStart.ReadMemoryBlockData()
        soakDataGrid.Item(2, Row).Value = sinMemoryBlockReadData(0).ToString
        Row = Row + 1
        soakDataGrid.Item(2, Row).Value = sinMemoryBlockReadData(1).ToString
        Row = Row + 1
        soakDataGrid.Item(2, Row).Value = sinMemoryBlockReadData(2).ToString
        Row = Row + 1
        soakDataGrid.Item(2, Row).Value = sinMemoryBlockReadData(3).ToString
        Row = Row + 1
        soakDataGrid.Item(2, Row).Value = sinMemoryBlockReadData(4).ToString
        Row = Row + 1
        soakDataGrid.Item(2, Row).Value = sinMemoryBlockReadData(5).ToString
        Row = Row + 1
        soakDataGrid.Item(2, Row).Value = sinMemoryBlockReadData(6).ToString
        Row = Row + 1
        soakDataGrid.Item(2, Row).Value = sinMemoryBlockReadData(7).ToString
        Row = Row + 1
        soakDataGrid.Item(2, Row).Value = sinMemoryBlockReadData(8).ToString
        Row = Row + 1
        soakDataGrid.Item(2, Row).Value = sinMemoryBlockReadData(9).ToString
        Row = Row + 1
        soakDataGrid.Item(2, Row).Value = sinMemoryBlockReadData(10).ToString
        Row = Row + 1
        soakDataGrid.Item(2, Row).Value = sinMemoryBlockReadData(11).ToString
        Row = Row + 1
        soakDataGrid.Item(2, Row).Value = sinMemoryBlockReadData(12).ToString
        'end memory block readings

        Row = Row + 1
        If frmStart.LaserServerConnection.LaserData.booSolenoidFitted Then
            soakDataGrid.Item(2, Row).Value = frmStart.LaserServerConnection.LaserData.booCurrentSolenoidState.ToString
        Else
            soakDataGrid.Item(2, Row).Value = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_labFan_T_Not_Fitted
        End If


        Row = Row + 1
        ' Only style 130 has the two fan rows (actual speed, then rpm), so for other styles the
        ' pixel rows start two rows higher.
        If clsLaserSpec.byLaserStyle = 130 Then
            soakDataGrid.Item(2, Row).Value = frmStart.LaserServerConnection.LaserData.byFanSpeedActual
            soakDataGrid.Item(2, Row + 1).Value = frmStart.LaserServerConnection.LaserData.byFanSpeedRpm
            Row = Row + 2
        End If

        'begin pixel memory for vdl/ire laser
        'pixel block data
        If clsLaserSpec.byLaserStyle = 129 Or clsLaserSpec.byLaserStyle = 130 Then

            Dim intNumOfBytesPerPixelBlock As Integer

            ' The server's pixel block length is halved and compared with the local
            ' GetMemoryPxBlockLength. Pixel rows are written only when the two agree; for example,
            ' a server length of 32 is written only if the local value is 16. The assignment to
            ' Integer rounds the halved value.
            intNumOfBytesPerPixelBlock = frmStart.LaserServerConnection.LaserData.GetMemoryPxBlockLength() / 2

            If intNumOfBytesPerPixelBlock = GetMemoryPxBlockLength() Then
                Dim i As Integer

                ' Each pixel entry takes one row, so the grid must already hold that many rows
                ' past the fan rows. This loop is outside the Try, so a shortfall raises from the
                ' tick handler.
                For i = 0 To intNumOfBytesPerPixelBlock - 1
                    soakDataGrid.Item(2, Row).Value = sinMemoryPxBlockReadData(i).ToString
                    Row = Row + 1
                Next i
            End If
        End If
        'end pixel memory for vdl

    End Sub


#Region "Write and Read SoakTest to file"

    Private Sub SaveSoakTestToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SaveSoakTestToolStripMenuItem.Click
        ' The SoakTests folder is created on demand so the dialog can open in it.
        If Not Directory.Exists(strApplicationFileFolder & "\" & "SoakTests") Then Directory.CreateDirectory(strApplicationFileFolder & "\" & "SoakTests")

        Dim saveFileDialog As New SaveFileDialog()
        saveFileDialog.AddExtension = True
        saveFileDialog.InitialDirectory = strApplicationFileFolder & "\" & "SoakTests"
        saveFileDialog.Filter = soakFileFilter
        saveFileDialog.OverwritePrompt = True

        If (saveFileDialog.ShowDialog() = DialogResult.OK) Then
            Dim SoakTestString As New StringBuilder
            SoakTestString.AppendLine("Fiber Laser Soak Test")
            SoakTestString.AppendLine()

            ' Writes columns 0 and 1 of each row as "label:value". An empty cell adds nothing,
            ' which leaves "label:" with an empty value.
            For Each row As DataGridViewRow In soakDataGrid.Rows
                SoakTestString.Append(row.Cells(0).Value)
                SoakTestString.Append(":")
                SoakTestString.Append(row.Cells(1).Value)
                SoakTestString.AppendLine()

            Next

            laserDataWriter.WriteTextToFile(saveFileDialog.FileName, SoakTestString.ToString, True)
        End If
    End Sub

    Private Sub OpenSoakToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles OpenSoakToolStripMenuItem.Click
        Dim openDialog As New OpenFileDialog
        If Not Directory.Exists(strApplicationFileFolder & "\" & "SoakTests") Then Directory.CreateDirectory(strApplicationFileFolder & "\" & "SoakTests")

        openDialog.Title = My.Resources.FiberViewResource.rs_Open

        openDialog.AddExtension = True
        openDialog.InitialDirectory = strApplicationFileFolder & "\" & "SoakTests"
        openDialog.Filter = soakFileFilter

        If (openDialog.ShowDialog() = DialogResult.OK) Then
            Dim fileContents As String = String.Empty
            If laserDataWriter.ReadTextFromFile(openDialog.FileName, fileContents).ioresult = IOResult.success Then
                Dim fileLineStrings As String()

                Try
                    ' The file's line ends are CR LF where it was saved on Windows, LF elsewhere.
                    fileLineStrings = fileContents.Split(New String() {vbCrLf, vbLf}, StringSplitOptions.None)
                    ' A file whose first line is not the soak header is ignored without any
                    ' message.
                    If fileLineStrings(0) = "Fiber Laser Soak Test" Then


                        For Each line As String In fileLineStrings

                            ' Every line is matched against the trimmed labels in column 0, so
                            ' rows are found by label, not by position. If a label matches but the
                            ' line has no colon, indexing lineContents(1) fails and the catch
                            ' reports a wrong file.
                            Dim lineContents As String() = line.Split(":")


                            For Each row As DataGridViewRow In soakDataGrid.Rows
                                If row.Cells(0).Value.ToString.Trim = lineContents(0).Trim Then
                                    ' The value is converted with CBool, so text that is neither
                                    ' Boolean nor numeric throws. Rows updated before the failure
                                    ' keep their loaded values.
                                    row.Cells(1).Value = CBool(lineContents(1))
                                End If
                            Next

                        Next

                    End If

                Catch ex As Exception
                    MessageBox.Show(My.Resources.FiberViewResource.rs_frmCycleTest_The_requested_file_is_not_a_cycle_test_file_, My.Resources.FiberViewResource.rs_frmCycleTest_Wrong_File_Type, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End Try

            Else
                MessageBox.Show(My.Resources.FiberViewResource.rs_frmCycleTest_The_requested_file_is_not_a_cycle_test_file_, My.Resources.FiberViewResource.rs_frmCycleTest_Wrong_File_Type, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End If
    End Sub

#End Region

#Region "Write and Read CycleTest to file"

    Private Sub OpenCycleToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles OpenCycleToolStripMenuItem.Click

        Dim openDialog As New OpenFileDialog
        openDialog.Title = My.Resources.FiberViewResource.rs_frmCycleTest_Open_Cycle_Test
        openDialog.AddExtension = True
        openDialog.InitialDirectory = strApplicationFileFolder & "\" & "CycleTests"
        openDialog.Filter = cycleFileFilter

        If (openDialog.ShowDialog() = DialogResult.OK) Then
            Dim fileContents As String = String.Empty
            If laserDataWriter.ReadTextFromFile(openDialog.FileName, fileContents).ioresult = IOResult.success Then
                Dim fileLineStrings As String()

                Try
                    fileLineStrings = fileContents.Split(New String() {vbCrLf, vbLf}, StringSplitOptions.None)
                    ' Accepts either the fixed English header written by the save handler or the
                    ' localised resource text.
                    If fileLineStrings(0) = "Fiber Laser Cycle Test" OrElse fileLineStrings(0) = My.Resources.FiberViewResource.rs_frmCycleTest_Fiber_Laser_Cycle_Test Then

                        ' Lines that trim to "True" or "False" are counted as steps, because each
                        ' saved step begins with the Boolean from column 6. The count is a Byte,
                        ' so more than 255 such lines overflows into the catch.
                        Dim numberLines As Byte = 0
                        For Each line As String In fileLineStrings
                            If line.Trim = "False" Or line.Trim = "True" Then
                                numberLines += 1
                            End If

                        Next

                        Dim index1 As Byte = 2

                        For count As Byte = 0 To numberLines - 1
                            ' The grid must already have one row per counted step. Each line is
                            ' mapped back to the column it was saved from.
                            cycleDataGrid.Item(6, count).Value = CBool(fileLineStrings(index1).Trim)
                            cycleDataGrid.Item(1, count).Value = fileLineStrings(index1 + 1).Trim
                            Dim cycleStepSetting = fileLineStrings(index1 + 2).Trim
                            ' A saved setting of "Ready" is loaded as "Standby".
                            cycleDataGrid.Item(2, count).Value = If(cycleStepSetting = "Ready" Or cycleStepSetting = "Standby", "Standby", cycleStepSetting)
                            ' Blank numeric fields are loaded as "0". This also covers empty cells
                            ' that were saved as blank lines.
                            cycleDataGrid.Item(3, count).Value = If(fileLineStrings(index1 + 3).Trim = "", "0", fileLineStrings(index1 + 3).Trim)
                            cycleDataGrid.Item(4, count).Value = If(fileLineStrings(index1 + 4).Trim = "", "0", fileLineStrings(index1 + 4).Trim)
                            cycleDataGrid.Item(5, count).Value = If(fileLineStrings(index1 + 5).Trim = "", "0", fileLineStrings(index1 + 5).Trim)
                            index1 += 6
                        Next

                    Else
                        MessageBox.Show(My.Resources.FiberViewResource.rs_frmCycleTest_The_requested_file_is_not_a_cycle_test_file_, My.Resources.FiberViewResource.rs_frmCycleTest_Wrong_File_Type, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End If

                Catch ex As Exception
                    ' A truncated file, a bad Boolean, too few grid rows or the Byte overflow all
                    ' end here with the same wrong-file message.
                    MessageBox.Show(My.Resources.FiberViewResource.rs_frmCycleTest_The_requested_file_is_not_a_cycle_test_file_, My.Resources.FiberViewResource.rs_frmCycleTest_Wrong_File_Type, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End Try
            Else
                MessageBox.Show(My.Resources.FiberViewResource.rs_frmCycleTest_The_requested_file_is_not_a_cycle_test_file_, My.Resources.FiberViewResource.rs_frmCycleTest_Wrong_File_Type, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End If

    End Sub

    Private Sub SaveCycleTestToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SaveCycleTestToolStripMenuItem.Click
        ' The CycleTests folder is created on demand so the dialog can open in it.
        If Not Directory.Exists(strApplicationFileFolder & "\" & "CycleTests") Then Directory.CreateDirectory(strApplicationFileFolder & "\" & "CycleTests")

        Dim saveFileDialog As New SaveFileDialog()
        saveFileDialog.AddExtension = True
        saveFileDialog.InitialDirectory = strApplicationFileFolder & "\" & "CycleTests"
        saveFileDialog.Filter = cycleFileFilter
        saveFileDialog.OverwritePrompt = True

        If (saveFileDialog.ShowDialog() = DialogResult.OK) Then
            Dim cycleTestString As New StringBuilder
            cycleTestString.AppendLine("Fiber Laser Cycle Test")
            cycleTestString.AppendLine()

            For Each row As DataGridViewRow In cycleDataGrid.Rows
                ' The six lines per row go in column order 6, 1, 2, 3, 4, 5, which is exactly the
                ' order the open handler reads back. Changing one requires changing the other.
                cycleTestString.AppendLine(row.Cells(6).Value)
                cycleTestString.AppendLine(row.Cells(1).Value)
                cycleTestString.AppendLine(row.Cells(2).Value)
                cycleTestString.AppendLine(row.Cells(3).Value)
                cycleTestString.AppendLine(row.Cells(4).Value)
                cycleTestString.AppendLine(row.Cells(5).Value)
            Next

            laserDataWriter.WriteTextToFile(saveFileDialog.FileName, cycleTestString.ToString, True)
        End If
    End Sub

#End Region

    Private Sub ExitToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        ' Only this form is closed; timers and other forms are not touched here.
        Me.Close()
    End Sub


End Class
