' Shows and edits the laser's temperature compensation settings: the on/off state, the simmer
' level and four simmer levels tied to four temperatures. Loading the form sets the value ranges,
' then starts tmrUpdate. Its Tag string acts as a step pointer: it walks through three reads, then
' keeps refreshing the labels from the shared LaserData. The buttons send a command through
' SendLaserCommand, which points the Tag back to the read step that follows that command.
' TableLayoutPanel3 stays disabled from each send until the next display step has run.
Imports System.Windows.Forms
Imports FLCONST2
Imports FiberView.My.Resources.FiberViewResource
Public Class frmTempCompConfig
    Dim serv As PRIRIVIK.LaserServer
    Dim data As PRIRIVIK.LaserData

    Private Sub frmTempCompConfig_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        serv = frmStart.LaserServerConnection
        data = serv.LaserData

        Me.Text = rs_TempComp
        cmdSetTemp.Text = rs_Set
        lblSetSimmerLevel.Text = rs_Set + " " + rs_SimmerLevel
        lblSimmer.Text = rs_SimmerLevel
        Label129.Text = rs_Temperature + " 1 : 22" + rs_DegreesCSymbol
        Label130.Text = rs_Temperature + " 2 : 27" + rs_DegreesCSymbol
        Label132.Text = rs_Temperature + " 3 : 32" + rs_DegreesCSymbol
        Label131.Text = rs_Temperature + " 4 : 37" + rs_DegreesCSymbol
        Label139.Text = rs_HighestTemperature
        Label8.Text = rs_DegreesCSymbol

        Label135.Text = rs_TempComp
        Label140.Text = rs_Configured + " " + rs_Simmer + " " + rs_Level
        Label136.Text = rs_Simmer + " " + rs_Level + " " + rs_In_Use

        'Button
        cmdTempCompOn.Text = rs_Enable
        cmdTempCompOff.Text = rs_Disable
        lblTempCompVal.Text = rs_Updating_value
        cmdSetSimmerLevel.Text = rs_Set

        ' The laser name picks one of two simmer ranges, 8.0 to 9.9 or 5.8 to 7.7. Each range has
        ' 20 steps of 0.1, and GetPulseNumber and the display helpers below assume the same split.
        If strLaserName.Contains("-006") Then
            SimVal1.Minimum = 8.0
            SimVal1.Maximum = 9.9
            SimVal2.Minimum = 8.0
            SimVal2.Maximum = 9.9
            SimVal3.Minimum = 8.0
            SimVal3.Maximum = 9.9
            SimVal4.Minimum = 8.0
            SimVal4.Maximum = 9.9
            ToolTip1.SetToolTip(SimVal1, rs_Min + " 8.0, " + rs_Max + " 9.9 ")
            ToolTip1.SetToolTip(SimVal2, rs_Min + " 8.0, " + rs_Max + " 9.9 ")
            ToolTip1.SetToolTip(SimVal3, rs_Min + " 8.0, " + rs_Max + " 9.9 ")
            ToolTip1.SetToolTip(SimVal4, rs_Min + " 8.0, " + rs_Max + " 9.9 ")
        Else
            SimVal1.Minimum = 5.8
            SimVal1.Maximum = 7.7
            SimVal2.Minimum = 5.8
            SimVal2.Maximum = 7.7
            SimVal3.Minimum = 5.8
            SimVal3.Maximum = 7.7
            SimVal4.Minimum = 5.8
            SimVal4.Maximum = 7.7
            ToolTip1.SetToolTip(SimVal1, rs_Min + " 5.8, " + rs_Max + " 7.7 ")
            ToolTip1.SetToolTip(SimVal2, rs_Min + " 5.8, " + rs_Max + " 7.7 ")
            ToolTip1.SetToolTip(SimVal3, rs_Min + " 5.8, " + rs_Max + " 7.7 ")
            ToolTip1.SetToolTip(SimVal4, rs_Min + " 5.8, " + rs_Max + " 7.7 ")
        End If

        ' The panel stays locked until the first display tick has filled the labels, so the user
        ' cannot edit before values arrive.
        TableLayoutPanel3.Enabled = False
        tmrUpdate.Tag = "ReadAdvancedLaserMode1"
        tmrUpdate.Start()
    End Sub

    ''' <summary>
    ''' Turns a simmer level into a step index from 0 to 19 by matching the text. For example "6,1"
    ''' becomes "6.1", which gives 3. Both ranges map to the same indexes, so "8.3" also gives 3.
    ''' Any text that matches no case, including values outside both ranges, returns 0, the same as
    ''' the lowest level.
    ''' </summary>
    Function GetPulseNumber(simmerVal As String) As Integer
        ' The comma is replaced so text from a comma-decimal culture still matches the cases
        ' below.
        simmerVal = simmerVal.Replace(",", ".")
        Dim num As Integer = 0
        Select Case simmerVal
            Case "5.8"
                num = 0
            Case "5.9"
                num = 1
            Case "6.0"
                num = 2
            Case "6.1"
                num = 3
            Case "6.2"
                num = 4
            Case "6.3"
                num = 5
            Case "6.4"
                num = 6
            Case "6.5"
                num = 7
            Case "6.6"
                num = 8
            Case "6.7"
                num = 9
            Case "6.8"
                num = 10
            Case "6.9"
                num = 11
            Case "7.0"
                num = 12
            Case "7.1"
                num = 13
            Case "7.2"
                num = 14
            Case "7.3"
                num = 15
            Case "7.4"
                num = 16
            Case "7.5"
                num = 17
            Case "7.6"
                num = 18
            Case "7.7"
                num = 19
            Case "8.0"
                num = 0
            Case "8.1"
                num = 1
            Case "8.2"
                num = 2
            Case "8.3"
                num = 3
            Case "8.4"
                num = 4
            Case "8.5"
                num = 5
            Case "8.6"
                num = 6
            Case "8.7"
                num = 7
            Case "8.8"
                num = 8
            Case "8.9"
                num = 9
            Case "9.0"
                num = 10
            Case "9.1"
                num = 11
            Case "9.2"
                num = 12
            Case "9.3"
                num = 13
            Case "9.4"
                num = 14
            Case "9.5"
                num = 15
            Case "9.6"
                num = 16
            Case "9.7"
                num = 17
            Case "9.8"
                num = 18
            Case "9.9"
                num = 19
        End Select
        Return num
    End Function

    ''' <summary>
    ''' Reverses GetPulseNumber for the lower range: the simmer level is 5.8 plus a tenth per step.
    ''' For example, step 3 gives 5.8 + 0.3 = 6.1.
    ''' </summary>
    Function GetSimmerVal(pulseNum As Integer)

        Dim SimVal As Decimal = 5.8D
        SimVal = SimVal + (pulseNum / 10)
        Return SimVal

    End Function

    ''' <summary>
    ''' Same as GetSimmerVal but for the upper range: step 3 gives 8.0 + 0.3 = 8.3.
    ''' </summary>
    Function GetSimmerVal_006(pulseNum As Integer)

        Dim SimVal As Decimal = 8D
        SimVal = SimVal + (pulseNum / 10)
        Return SimVal

    End Function
    ''' <summary>
    ''' Each tick does one step, chosen by the Tag: read mode 1, read mode 2, read the
    ''' four-temperature parameters, then display. The display step ("") leaves the Tag alone, so it
    ''' repeats for as long as the timer runs.
    ''' </summary>
    Private Sub tmrUpdate_Tick(sender As Object, e As EventArgs) Handles tmrUpdate.Tick
        ' Stopping first means a slow command cannot be overlapped by the next tick. The timer is
        ' restarted only once the step is done.
        tmrUpdate.Stop()
        ' The read steps run 100 ms apart. Because this reset runs on every tick, display ticks
        ' after the first also repeat every 100 ms.
        tmrUpdate.Interval = 100

        If tmrUpdate.Tag = "ReadAdvancedLaserMode1" Then
            frmStart.ExecuteSingleCommunicationsTask("ReadAdvancedLaserMode,1")
            tmrUpdate.Tag = "ReadAdvancedLaserMode2"

        ElseIf tmrUpdate.Tag = "ReadAdvancedLaserMode2" Then
            frmStart.ExecuteSingleCommunicationsTask("ReadAdvancedLaserMode,2")
            tmrUpdate.Tag = "ReadProtectedVariableZoneParameter"

        ElseIf tmrUpdate.Tag = "ReadProtectedVariableZoneParameter" Then
            frmStart.ExecuteSingleCommunicationsTask("ReadProtectedVariableZoneParameter,1,1,13")
            tmrUpdate.Tag = ""
            ' The 500 ms applies only to the wait before the first display tick after the reads.
            tmrUpdate.Interval = 500

        ElseIf tmrUpdate.Tag = "" Then
            If data.TempCompEnabled <> 0 Then
                lblTempCompVal.Text = rs_Enabled
            Else
                lblTempCompVal.Text = rs_Disabled
            End If

            Try

                ' The device reports these values in tenths, so 65 is shown as 6.5.
                Me.lblUserSimmerVal.Text = data.SimmerLevel / 10
                lbl_HighestTemp.Text = data.HighestTemp / 10
                LblPowerCalOffset.Text = data.SimmerLevelMem

                ' The four stored values come in one of two forms, and this flag picks how to read
                ' them: as step indexes (0 to 19) or as simmer levels in tenths (58 to 77, or 80
                ' to 99).
                If clsLaserSpec.booPulseToSimmer Then
                    ConvertToSimmerFromPulse()
                Else
                    ConvertToSimmerFromSimmer()
                End If

                lbl_HighestTemp.Text = data.HighestTemp / 10
                LblPowerCalOffset.Text = data.SimmerLevelMem
            Catch ex As Exception
                Console.WriteLine(ex.Message)
            End Try

            ' The panel is re-enabled even if the block above threw, because the catch only writes
            ' the message to the console.
            TableLayoutPanel3.Enabled = True

        End If

        tmrUpdate.Start()


    End Sub

    Private Sub ConvertToSimmerFromPulse()
        If strLaserName.Contains("-006") Then
            lblTemp1SimVal.Text = Format(GetSimmerVal_006(data.TemperatureCompensationFourTemps(0)), "0.0") & "%"
            lblTemp2SimVal.Text = Format(GetSimmerVal_006(data.TemperatureCompensationFourTemps(1)), "0.0") & "%"
            lblTemp3SimVal.Text = Format(GetSimmerVal_006(data.TemperatureCompensationFourTemps(2)), "0.0") & "%"
            lblTemp4SimVal.Text = Format(GetSimmerVal_006(data.TemperatureCompensationFourTemps(3)), "0.0") & "%"
        Else
            lblTemp1SimVal.Text = Format(GetSimmerVal(data.TemperatureCompensationFourTemps(0)), "0.0") & "%"
            lblTemp2SimVal.Text = Format(GetSimmerVal(data.TemperatureCompensationFourTemps(1)), "0.0") & "%"
            lblTemp3SimVal.Text = Format(GetSimmerVal(data.TemperatureCompensationFourTemps(2)), "0.0") & "%"
            lblTemp4SimVal.Text = Format(GetSimmerVal(data.TemperatureCompensationFourTemps(3)), "0.0") & "%"
        End If
    End Sub

    Private Sub ConvertToSimmerFromSimmer()
        If strLaserName.Contains("-006") Then
            lblTemp1SimVal.Text = Format(CheckSimmerValue_006(data.TemperatureCompensationFourTemps(0)), "0.0") & "%"
            lblTemp2SimVal.Text = Format(CheckSimmerValue_006(data.TemperatureCompensationFourTemps(1)), "0.0") & "%"
            lblTemp3SimVal.Text = Format(CheckSimmerValue_006(data.TemperatureCompensationFourTemps(2)), "0.0") & "%"
            lblTemp4SimVal.Text = Format(CheckSimmerValue_006(data.TemperatureCompensationFourTemps(3)), "0.0") & "%"
        Else
            lblTemp1SimVal.Text = Format(CheckSimmerValue(data.TemperatureCompensationFourTemps(0)), "0.0") & "%"
            lblTemp2SimVal.Text = Format(CheckSimmerValue(data.TemperatureCompensationFourTemps(1)), "0.0") & "%"
            lblTemp3SimVal.Text = Format(CheckSimmerValue(data.TemperatureCompensationFourTemps(2)), "0.0") & "%"
            lblTemp4SimVal.Text = Format(CheckSimmerValue(data.TemperatureCompensationFourTemps(3)), "0.0") & "%"
        End If
    End Sub

    ''' <summary>
    ''' A byte from 58 to 77 becomes 5.8 to 7.7. Any value outside that range returns 0 and shows as
    ''' "0.0%".
    ''' </summary>
    Private Function CheckSimmerValue(SimVal As Byte) As Decimal
        If SimVal >= 58 And SimVal <= 77 Then
            CheckSimmerValue = SimVal / 10
        Else
            CheckSimmerValue = 0
        End If
    End Function
    ''' <summary>
    ''' Upper-range version: 80 to 99 becomes 8.0 to 9.9, and anything else returns 0.
    ''' </summary>
    Private Function CheckSimmerValue_006(SimVal As Byte) As Decimal
        If SimVal >= 80 And SimVal <= 99 Then
            CheckSimmerValue_006 = SimVal / 10
        Else
            CheckSimmerValue_006 = 0
        End If
    End Function

    Private Sub frmTempCompConfig_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' The scheduled memory read added while the panel is visible is removed here too, and the
        ' timer is stopped, so nothing keeps polling for the closed form.
        frmStart.DeleteSchedulerTask("MemoryRead," & Format(LaserConstants.LaserControlZones.CZ_POWER_SUPPLY, "") & ",1," & Format(LaserConstants.ControlZoneDevices.POWER_SUPPLY, "") & ",70,28")
        tmrUpdate.Stop()
    End Sub

    Private Sub TableLayoutPanel9_VisibleChanged(sender As Object, e As EventArgs) Handles TableLayoutPanel9.VisibleChanged
        ' This checks the visibility of the form itself, not the panel. The scheduled read is
        ' added while the form shows and removed when it hides.
        If Me.Visible Then
            'Add task to scheduler
            frmStart.AddSchedulerTask("MemoryRead," & Format(LaserConstants.LaserControlZones.CZ_POWER_SUPPLY, "") & ",1," & Format(LaserConstants.ControlZoneDevices.POWER_SUPPLY, "") & ",70,28")
        Else
            'Remove tasks from scheduler
            frmStart.DeleteSchedulerTask("MemoryRead," & Format(LaserConstants.LaserControlZones.CZ_POWER_SUPPLY, "") & ",1," & Format(LaserConstants.ControlZoneDevices.POWER_SUPPLY, "") & ",70,28")
        End If
    End Sub

    ''' <summary>
    ''' Restarts the full read sequence from its first step without sending any command.
    ''' </summary>
    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        lblTempCompVal.Text = rs_Updating_value
        tmrUpdate.Tag = "ReadAdvancedLaserMode1"
        tmrUpdate.Start()

    End Sub

    Private Sub cmdTempCompOn_Click(sender As Object, e As EventArgs) Handles cmdTempCompOn.Click

        ' After a 2,1 or 2,0 mode change, polling resumes at the mode-2 read, then reads the
        ' parameters and redraws.
        SendLaserCommand("SetAdvancedLaserMode,2,1", "ReadAdvancedLaserMode2")

    End Sub

    Private Sub cmdTempCompOff_Click(sender As Object, e As EventArgs) Handles cmdTempCompOff.Click

        SendLaserCommand("SetAdvancedLaserMode,2,0", "ReadAdvancedLaserMode2")

    End Sub

    Private Sub cmdSetSimmerLevel_Click(sender As Object, e As EventArgs) Handles cmdSetSimmerLevel.Click

        ' The level goes to the device in tenths: 6.5 is sent as "SetAdvancedLaserMode,1,65", and
        ' polling then restarts at the mode-1 read.
        SendLaserCommand("SetAdvancedLaserMode,1," & CInt(udSimmerLevel.Value * 10).ToString, "ReadAdvancedLaserMode1")

    End Sub

    ''' <summary>
    ''' The four levels are sent as step indexes, not as percentages. For example, 6.0, 6.3, 6.8 and
    ''' 7.2 are sent as 2, 5, 10 and 14.
    ''' </summary>
    Private Sub cmdSetTemp1_Click(sender As Object, e As EventArgs) Handles cmdSetTemp.Click

        Dim pulseNum1 As Integer = GetPulseNumber(SimVal1.Text)
        Dim pulseNum2 As Integer = GetPulseNumber(SimVal2.Text)
        Dim pulseNum3 As Integer = GetPulseNumber(SimVal3.Text)
        Dim pulseNum4 As Integer = GetPulseNumber(SimVal4.Text)

        ' The check is strictly increasing, so two equal levels are rejected. An unmatched text
        ' counts as step 0.
        If pulseNum1 < pulseNum2 And pulseNum2 < pulseNum3 And pulseNum3 < pulseNum4 Then


        Else
            MessageBox.Show("All 4 temperatures must have simmer levels that increase in value starting with temperature 1 up to temperature 4." & Environment.NewLine & "temp1 < temp2 And temp2 < temp3 And temp3 < temp4")
            Return
        End If

        Dim simmer1 As String = pulseNum1.ToString
        Dim simmer2 As String = pulseNum2.ToString
        Dim simmer3 As String = pulseNum3.ToString
        Dim simmer4 As String = pulseNum4.ToString

        ' Once the values are written, polling resumes at the parameter read, so the labels show
        ' what the device now holds.
        SendLaserCommand("SetProtectedVariableZoneParameter,1,2,3,4,1,1,13," & simmer1 & "," & simmer2 & "," & simmer3 & "," & simmer4, "ReadProtectedVariableZoneParameter")

    End Sub

    Private Sub cmdReadTemp_Click(sender As Object, e As EventArgs)

        ' An empty read step sends the timer straight to the display step, with no mode reads
        ' first.
        SendLaserCommand("ReadProtectedVariableZoneParameter,1,1,13", "")


    End Sub

    ''' <summary>
    ''' Sends one command, then sets where polling should resume. The Tag names the first read step
    ''' to run, and "" means display only. The panel is locked until that display runs. The 500 ms
    ''' interval gives the device time before the first read. That first tick then sets the interval
    ''' back to 100 ms.
    ''' </summary>
    Private Sub SendLaserCommand(commandStr As String, readStr As String)
        frmStart.ExecuteSingleCommunicationsTask(commandStr)
        tmrUpdate.Tag = readStr
        TableLayoutPanel3.Enabled = False

        tmrUpdate.Interval = 500
        tmrUpdate.Start()
    End Sub
End Class
