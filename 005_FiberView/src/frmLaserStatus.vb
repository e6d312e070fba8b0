' Runs a status window for a connected laser. It shows a grid of fitted items, versions,
' protections, watchdogs and temperatures next to a coloured history of alarms, warnings and
' events. Load, or the refresh button, builds a command queue with setupCommandList and the grid
' with configureDatagrid, which records the row index of each value that can change.
' readLaserInfoTimer then rewrites those rows from frmStart's laser data and clsLaserSpec. While
' the form is visible, tmrUpdateDisplay sends one queued command per tick through frmStart and
' appends new history entries; for laser style 129 it also decodes the trial-period bytes. The
' grid must be built before the info timer runs, because every write goes through the stored row
' indices.
Option Strict Off
Option Explicit On

Imports System.Text
Imports System.IO

''' <summary>
''' Keeps only row indices, the command queue and display state of its own. Every reading comes from
''' frmStart.LaserServerConnection.LaserData, clsLaserSpec and shared values such as shoAlarmNum,
''' shoWarningNumbers and shoEventNum.
''' </summary>
Public Class frmLaserStatus
    ''' <summary>
    ''' While True, UpdateHistoryDisplay neither adds nor trims anything. FreezeUpdate sets it and
    ''' the next tmrFreezeHistoryUpdate tick clears it.
    ''' </summary>
    Private booHistoryFrozen As Boolean
    ''' <summary>
    ''' Context menu for the history box. Load fills it with a Clear item and a Freeze item, with a
    ''' separator between them.
    ''' </summary>
    Private cMenu As New ContextMenu()
    ''' <summary>
    ''' Warning numbers seen on the previous history update. A warning is logged only when it is
    ''' absent from this list, so each active warning appears once until it clears.
    ''' </summary>
    Private oldWarningList As New List(Of String)
    ''' <summary>
    ''' Trial-period flag byte read by UpdateTimelockDetails: value 1 is the enable bit, 2 means
    ''' current time present, 4 warning time and 8 end time. configureDatagrid adds the timelock
    ''' rows only when bit 1 is set. As a Byte it starts at 0, so those rows appear only on a
    ''' rebuild after a tick has read it.
    ''' </summary>
    Private status As Byte

    ''' <summary>
    ''' Grid columns: column 0 holds the label, tickCol the tick or blank image and valCol the value
    ''' text. readLaserInfoTimer writes through the grid's (column, row) indexer with these.
    ''' </summary>
    Private tickCol As Integer = 1
    Private valCol As Integer = 2

    ''' <summary>
    ''' Row indices that configureDatagrid records as Rows.Count - 1 straight after each Add. Only
    ''' dspRow and fpgaRow are reset on a rebuild; the others keep their last value when their row
    ''' is not added. Every write in readLaserInfoTimer is therefore guarded by the same condition
    ''' that added the row.
    ''' </summary>
    Private commsRow As Integer
    Private dewPointTempRow As Integer
    Private waterInletTempRow As Integer
    Private pumpsTempRow As Integer
    Private caseTempRow As Integer
    Private spareTempRow As Integer
    Private CMSTempRow As Integer
    Private optics1TempRow As Integer
    Private optics2TempRow As Integer
    Private AmbientTempRow As Integer
    Private pointingDiodeRow As Integer
    Private burnBackRow As Integer
    Private backReflectionRow As Integer
    Private cmsBurnBackRow As Integer
    Private solenoidRow As Integer
    Private tcpWatchdogRow As Integer
    Private comWatchdogRow As Integer
    Private dspRow As Integer
    Private fpgaRow As Integer
    Private controlCardHwRow As Integer
    Private thfoRow As Integer

    ''' <summary>
    ''' Position in lstOfCommands of the next command tmrUpdateDisplay sends. Load and the refresh
    ''' button reset it to 0, so the whole queue is sent again.
    ''' </summary>
    Private commandListIndex As Integer
    Private lstOfCommands As New List(Of String)
    ''' <summary>
    ''' Index to which tmrUpdateDisplay jumps once it has passed the end of lstOfCommands; entries
    ''' below it go out only on the first pass. setupCommandList adds to it as it queues commands.
    ''' </summary>
    Private commandsToSendOnce As Integer

    ''' <summary>
    ''' A 1x1 image used in the tick column to mean no tick. saveToTextFileBtn_Click tells it apart
    ''' from a real icon by its width of 1.
    ''' </summary>
    Private blankBitMap As New Bitmap(1, 1)

#Region "Localisation"
    ''' <summary>
    ''' Sets caption texts from resource strings, so another UI language needs only these resources.
    ''' In Basic display mode the title also carries the laser serial number from clsLaserSpec.
    ''' </summary>
    Private Sub WriteLanguageStringsAuto()
        lbllaserInfo.Text = My.Resources.FiberViewResource.rs_laser_information
        saveToTextFileBtn.Text = My.Resources.FiberViewResource.rs_SaveToFile
        rtbAlarmHistory.Text = My.Resources.FiberViewResource.rs_frmStatusViewAdvanced_rtbAlarmHistory_T

        Me.Text = My.Resources.FiberViewResource.rs_laser_status
        If eProgramDisplayMode = eProgramDisplayModes.Basic Then Me.Text = (Me.Text & " - " & My.Resources.FiberViewResource.rs_frmScratch_labLaserSerialNumber_T & " " & clsLaserSpec.strSerialNumber)
    End Sub
#End Region

    Private Sub frmLaserStatus_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Hidden at the start of Load, so the window style settings below are applied before the
        ' form appears.
        Me.Hide()

        WriteLanguageStringsAuto()

        'Basic windows style
        ' Mono recreates the window for this and leaves it on screen after Hide, so it is left out there.
        If Type.GetType("Mono.Runtime") Is Nothing Then Me.ShowInTaskbar = True
        Me.ShowIcon = True
        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.Sizable
        Me.SizeGripStyle = Windows.Forms.SizeGripStyle.Show
        Me.ControlBox = True

        Me.MaximizeBox = False  'As per WER advanced diagnostics
        Me.MinimizeBox = True
        'End of basic windows style

        Me.StartPosition = FormStartPosition.Manual

        ' The Clear and Freeze items are routed through AddressOf to ClearDisplay and
        ' FreezeUpdate. The "-" caption makes a separator line between them.
        cMenu.MenuItems.Add(My.Resources.FiberViewResource.rs_frmStatusViewAdvanced_MenuItem_ClearDisplay, AddressOf ClearDisplay)
        cMenu.MenuItems.Add("-")
        cMenu.MenuItems.Add(My.Resources.FiberViewResource.rs_frmStatusViewAdvanced_MenuItem_FreezeUpdate, AddressOf FreezeUpdate)
        rtbAlarmHistory.ContextMenu = cMenu

        ' setupCommandList also sends ReadPowerMonitorGain at once, before configureDatagrid
        ' builds the row that shows the gain. The timers start only after the grid has recorded
        ' the row indices that readLaserInfoTimer writes to.
        Call setupCommandList()
        configureDatagrid()

        tmrUpdateDisplay.Start()
        readLaserInfoTimer.Start()

        ' Set after the timers start. Both timers tick on the UI thread, so no tick can run before
        ' this handler returns.
        commandListIndex = 0
    End Sub

    ''' <summary>
    ''' Empties only the visible history. The alarm, event and warning memories are kept, so items
    ''' that are still active are not logged again.
    ''' </summary>
    Private Sub ClearDisplay(ByVal sender As Object, ByVal e As EventArgs)
        rtbAlarmHistory.Text = ""
    End Sub

    ''' <summary>
    ''' While frozen, UpdateHistoryDisplay skips its alarm, warning and event checks entirely and
    ''' also leaves its memories untouched. An item that appears and clears within the freeze is
    ''' never logged.
    ''' </summary>
    Private Sub FreezeUpdate(ByVal sender As Object, ByVal e As EventArgs)
        booHistoryFrozen = True
        tmrFreezeHistoryUpdate.Enabled = True
    End Sub

    ''' <summary>
    ''' Acts as a one-shot: the timer disables itself on its first tick, so a freeze lasts a single
    ''' interval of tmrFreezeHistoryUpdate.
    ''' </summary>
    Private Sub tmrFreezeHistoryUpdate_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrFreezeHistoryUpdate.Tick
        booHistoryFrozen = False
        tmrFreezeHistoryUpdate.Enabled = False
    End Sub

    ''' <summary>
    ''' Main poll. While the form is visible it sends one queued command per tick; after the last
    ''' one, a tick is spent only on jumping back to commandsToSendOnce. Example with 8 commands and
    ''' commandsToSendOnce at 5: ticks send 0 to 7, the next tick resets to 5, then 5, 6 and 7 go
    ''' out again. History and timelock updates run even when the form is hidden.
    ''' </summary>
    Private Sub tmrUpdateDisplay_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tmrUpdateDisplay.Tick

        If Me.Visible Then

            If lstOfCommands.Count > 0 Then
                If commandListIndex <= (lstOfCommands.Count - 1) Then

                    'send the next command in the list
                    frmStart.ExecuteSingleCommunicationsTask(lstOfCommands(commandListIndex))
                    commandListIndex += 1
                    'check to see whether to restart the list
                Else

                    'this is reset to the index of the first command that is only sent the once
                    commandListIndex = commandsToSendOnce

                End If
            End If
            ' Requested on every visible tick, whatever the queue position.
            frmStart.ReadCommunicationsConfigurationStatusReport()

        End If

        ' Runs whether or not the form is visible, so the history keeps building while the window
        ' is hidden.
        UpdateHistoryDisplay()

        ' Only laser style 129 reads trial-period data. For other styles, status and the three
        ' dates keep their last values.
        If (clsLaserSpec.byLaserStyle = 129) Then
            UpdateTimelockDetails()
        End If

    End Sub

    ''' <summary>
    ''' Appends new alarms, warnings and events from shared state to the history box, each stamped
    ''' with the time of day, then keeps the box near 100 lines. The Static locals hold the last
    ''' alarm and event numbers across calls, so each occurrence of a number is written once.
    ''' </summary>
    Private Sub UpdateHistoryDisplay()
        Static strOldAlarmNumber As String
        Static shoOldEventNumber As Short

        If Not booHistoryFrozen Then

            ' An alarm is logged when shoAlarmNum changes to anything other than "" or "0". Only
            ' "" resets the memory. So "1234", "1234", "", "1234" gives two lines, while "1234",
            ' "0", "1234" gives one, because "0" leaves the old number in place.
            If Not (booAlarmReportingDisabled) Then
                'check alarms
                If (shoAlarmNum <> "") And (shoAlarmNum <> "0") And (shoAlarmNum <> strOldAlarmNumber) Then

                    'no default handling for alarm six - laser bypass
                    If shoAlarmNum <> "6101" Then TrapAlarms()

                    ' Recorded before writing, so the same alarm on later ticks is skipped.
                    strOldAlarmNumber = shoAlarmNum

                    ' With the caret at the end and no selection, the colour and SelectedText
                    ' apply only to the appended text. The newline is added after ScrollToCaret,
                    ' so the view scrolls to the new entry's line.
                    rtbAlarmHistory.SelectionStart = rtbAlarmHistory.Text.Length
                    rtbAlarmHistory.SelectionColor = Color.Red
                    ' TimeOfDay supplies the stamp. Alarm lines show strAlarmText alone, whereas
                    ' warning and event lines put their number before the text.
                    rtbAlarmHistory.SelectedText = "<" & TimeOfDay & ">" & strAlarmText
                    rtbAlarmHistory.ScrollToCaret()
                    rtbAlarmHistory.SelectedText = Environment.NewLine
                ElseIf shoAlarmNum = "" Then

                    'The alarm is now clear so reset the old alarm code so that if the alarm reoccurs later the alarm will be displayed
                    strOldAlarmNumber = shoAlarmNum

                End If
            End If

            ' When warning reporting is off the memory is cleared, so warnings that are active
            ' when it is switched back on are logged as new.
            If Not (booWarningReportingDisabled) Then

                'check warnings here
                If shoNumberOfWarnings <> 0 Then

                    'REQUIRED to update the warning statrus string here
                    WarningTexts = BuildWarningStatusString()

                    'Display any warnings that have not yet been captured in the 

                    Dim ctr As Integer

                    ' shoWarningNumbers and strWarningTexts are read from index 1 to
                    ' shoNumberOfWarnings. Example: if the last list was {A, B} and the current
                    ' one is {B, C}, only C is logged and the memory becomes {B, C}. If A returns
                    ' later, it is logged again.
                    For ctr = 1 To shoNumberOfWarnings
                        If Not oldWarningList.Contains(shoWarningNumbers(ctr)) Then

                            ' TrapWarnings runs for each newly seen warning number before it is
                            ' written to the history.
                            TrapWarnings(shoWarningNumbers(ctr))

                            rtbAlarmHistory.SelectionStart = rtbAlarmHistory.Text.Length
                            ' FromOle converts an OLE colour value into the Color used for warning
                            ' lines.
                            rtbAlarmHistory.SelectionColor = System.Drawing.ColorTranslator.FromOle(&HC0C0)
                            rtbAlarmHistory.SelectedText = "<" & TimeOfDay & ">" & shoWarningNumbers(ctr) & " - " & strWarningTexts(ctr)
                            rtbAlarmHistory.ScrollToCaret()
                            rtbAlarmHistory.SelectedText = Environment.NewLine

                        End If
                    Next
                    'At the end then update the old warning array 
                    oldWarningList.Clear()
                    ' The memory is rebuilt from the current set, not merged, so cleared warnings
                    ' drop out of it.
                    For ctr = 1 To shoNumberOfWarnings
                        oldWarningList.Add(shoWarningNumbers(ctr))
                    Next
                Else
                    'Clear out the old array list for next time the warning occurs to get trapped here 
                    ' This will only happen when there where no warnings to start with but it will ensure that the old warning name s
                    ' Em register is empty for next time round.
                    oldWarningList.Clear()
                End If
            Else
                'Clear out the old array list for next time the warning occurs to get trapped here 
                oldWarningList.Clear()
            End If

            ' Events follow the alarm pattern, with 0 as the clear value. A nonzero number that
            ' differs from the last one is logged, and 0 resets the memory so a repeat of the same
            ' event is logged again.
            If Not (booEventReportingDisabled) Then
                'check events
                If (shoEventNum <> 0) And (shoEventNum <> shoOldEventNumber) Then
                    shoOldEventNumber = shoEventNum

                    rtbAlarmHistory.SelectionStart = rtbAlarmHistory.Text.Length
                    rtbAlarmHistory.SelectionColor = System.Drawing.SystemColors.WindowText
                    rtbAlarmHistory.SelectedText = "<" & TimeOfDay & ">" & shoEventNum & " - " & strEventText
                    rtbAlarmHistory.ScrollToCaret()
                    rtbAlarmHistory.SelectedText = Environment.NewLine
                ElseIf shoEventNum = 0 Then

                    'The alarm is now clear so reset the old alarm code so that if the alarm reoccurs later the alarm will be displayed
                    shoOldEventNumber = shoEventNum

                End If
            End If

            ' Trims one line per call once the box holds more than 101 lines. Resetting Text drops
            ' every colour, so each line's colour is read first and reapplied shifted up by one.
            ' If any step throws, the whole history is cleared instead.
            Try
                'Prevent excessive text accumulating in the display
                If rtbAlarmHistory.Lines.Length > 101 Then

                    If rtbAlarmHistory.Focused Then saveToTextFileBtn.Focus()

                    ' VB array bounds are inclusive, so this holds Lines.Length + 1 entries and
                    ' the Count + 1 read further down stays in range.
                    Dim oldLineColours(rtbAlarmHistory.Lines.Length) As Color

                    Dim newLineStart As Integer = 0

                    'get a list of the current line colours
                    For Count = 0 To rtbAlarmHistory.Lines.Length - 1

                        ' With no selection, SelectionColor reports the colour at the caret, which
                        ' is the first character of the line. Each line is taken to span its
                        ' length plus one line-break character.
                        rtbAlarmHistory.SelectionStart = newLineStart
                        newLineStart += rtbAlarmHistory.Lines(Count).Length + 1
                        oldLineColours(Count) = rtbAlarmHistory.SelectionColor

                    Next

                    ' Removes the first line and its break. Assigning Text this way loses all
                    ' colour formatting.
                    rtbAlarmHistory.Text = rtbAlarmHistory.Text.Remove(0, rtbAlarmHistory.Lines(0).Length + 1)

                    newLineStart = 0

                    For Count = 0 To rtbAlarmHistory.Lines.Length - 1
                        rtbAlarmHistory.SelectionStart = newLineStart
                        rtbAlarmHistory.SelectionLength = rtbAlarmHistory.Lines(Count).Length
                        ' New line Count was old line Count + 1, so it takes that line's colour.
                        ' The whole line is selected so the colour covers all of it.
                        rtbAlarmHistory.SelectionColor = oldLineColours(Count + 1)
                        newLineStart += rtbAlarmHistory.Lines(Count).Length + 1
                    Next

                End If
            Catch
                rtbAlarmHistory.Text = ""
            End Try

        End If
    End Sub

    ''' <summary>
    ''' Decodes the trial-period parameter bytes into currentTime, warningTime and endTime, which
    ''' configureDatagrid shows, and keeps the flag byte in status. It sets
    ''' ReadTrialPeriodState.varDemand, then decodes whatever bytTrialPeriodParameters holds at that
    ''' moment.
    ''' </summary>
    Private Sub UpdateTimelockDetails()
        ' Timelock
        'Byte 1        3210                Status  --- Permanent always returned
        '                1                       -  Timelock Enabled
        '                0                       -  Timelock Disabled
        '                21                    -  Enhanced Warning Enabled
        '                 1                    -  Warning Time Enabled
        '                0                     -  Warning Time Disabled
        '                213                -  End Time Enabled
        '                 1                   -  End Time Enabled
        '                0                    -  End Time Disabled
        '
        'Byte 2                        Returned when state is Locked "7"   - Trial Period Current Time MINUTES

        'Byte 3                        Returned when state is Locked "7"   - Trial Period Current Time HOURS

        'Byte 4                        Returned when state is Locked "7"   - Trial Period Current Time DAY OF MONTH

        'Byte 5                        Returned when state is Locked "7"   - Trial Period Current Time MONTH

        'Byte 6                        Returned when state is Locked "7"   - Trial Period Current Time YEAR

        'Byte 7                         Returned when Warning time is Set - Trial Period Warning Time DAY OF MONTH

        'Byte 8                         Returned when Warning time is Set - Trial Period Warning Time MONTH

        'Byte 9                         Returned when Warning time is Set - Trial Period Warning Time YEAR

        'Byte 10                        Returned when End time is Set - Trial Period End Time DAY OF MONTH

        'Byte 11                        Returned when End time is Set - Trial Period End Time MONTH

        'Byte 12                        Returned when End time is Set - Trial Period End Time YEAR

        Dim currentTimeMinutes As Integer = 0
        ' Day and month start at 1 so they are valid Date parts. The same locals are reused for
        ' all three dates.
        Dim currentTimeHours As Integer = 0
        Dim currentTimeDay As Integer = 1
        Dim currentTimeMonth As Integer = 1
        Dim currentTimeYear As Integer = 0

        frmStart.LaserServerConnection.LaserData.ReadTrialPeriodState.varDemand = True

        status = frmStart.LaserServerConnection.LaserData.bytTrialPeriodParameters(0)

        ' Nothing is decoded unless the enable bit is set. After that, bits 2, 4 and 8 each decide
        ' one date independently of the others.
        If CBool(status And 1) Then

            If CBool(status And 2) Then
                '---------------CURRENT TIME
                currentTimeMinutes = frmStart.LaserServerConnection.LaserData.bytTrialPeriodParameters(1)
                currentTimeHours = frmStart.LaserServerConnection.LaserData.bytTrialPeriodParameters(2)
                currentTimeDay = frmStart.LaserServerConnection.LaserData.bytTrialPeriodParameters(3)
                currentTimeMonth = frmStart.LaserServerConnection.LaserData.bytTrialPeriodParameters(4)
                ' Years are sent as an offset from 2000, so a byte value n gives year 2000 + n.
                currentTimeYear = (frmStart.LaserServerConnection.LaserData.bytTrialPeriodParameters(5) + 2000)
                ' A day of 0 means no date, and currentTime keeps its previous value. The other
                ' parts are not checked first; the Date constructor throws for an out-of-range
                ' month, hour or minute.
                If currentTimeDay > 0 Then
                    currentTime = New Date(currentTimeYear, currentTimeMonth, currentTimeDay, currentTimeHours, currentTimeMinutes, 0)
                End If
            End If

            If CBool(status And 4) Then
                '----------------WARNING TIME
                currentTimeDay = frmStart.LaserServerConnection.LaserData.bytTrialPeriodParameters(6)
                currentTimeMonth = frmStart.LaserServerConnection.LaserData.bytTrialPeriodParameters(7)
                currentTimeYear = (frmStart.LaserServerConnection.LaserData.bytTrialPeriodParameters(8) + 2000)
                If currentTimeDay > 0 Then
                    'the warning date is the entered date until 23.59:59 hours
                    warningTime = New Date(currentTimeYear, currentTimeMonth, currentTimeDay, 0, 0, 0)
                    
                    ' Moves to the last tick of that day: midnight plus one day minus one tick
                    ' gives 23:59:59.9999999 on the given date.
                    warningTime = warningTime.AddDays(1).AddTicks(-1)

                End If
            End If

            ' Decoded from bytes 9 to 11, with the same day-zero rule and end-of-day rounding as
            ' the warning time.
            If CBool(status And 8) Then
                '-----------------END TIME
                currentTimeDay = frmStart.LaserServerConnection.LaserData.bytTrialPeriodParameters(9)
                currentTimeMonth = frmStart.LaserServerConnection.LaserData.bytTrialPeriodParameters(10)
                currentTimeYear = (frmStart.LaserServerConnection.LaserData.bytTrialPeriodParameters(11) + 2000)
                If currentTimeDay > 0 Then

                    'the time lock date is the entered date until 23.59:59 hours
                    endTime = New Date(currentTimeYear, currentTimeMonth, currentTimeDay, 0, 0, 0)

                    endTime = endTime.AddDays(1).AddTicks(-1)


                End If
            End If
        End If
        ' End of Timelock update details
    End Sub

    ''' <summary>
    ''' Exports the grid as tab-separated text, one row per line. A row whose tick image is wider
    ''' than 1 pixel gets an extra Yes column: a ticked row gives label, Yes, value and a blank one
    ''' gives label, value. Cell indices 0, 1 and 2 are used directly, not tickCol and valCol.
    ''' </summary>
    Private Sub saveToTextFileBtn_Click(ByVal sender As Object, ByVal e As EventArgs) Handles saveToTextFileBtn.Click
        Dim myText As New StringBuilder

        For Each element As DataGridViewRow In laserItemsFittedDataGrd.Rows

            ' configureDatagrid puts an image in column 1 of every row it adds, so this cast holds
            ' for rows built there.
            Dim tickBitmap As System.Drawing.Bitmap = CType(element.Cells(1).Value, Bitmap)
            If tickBitmap.Width > 1 Then
                myText.Append(System.Convert.ToString(element.Cells(0).Value))
                myText.Append(vbTab)
                myText.Append("Yes")
                myText.Append(vbTab)
                myText.Append(System.Convert.ToString(element.Cells(2).Value))
            Else
                myText.Append(System.Convert.ToString(element.Cells(0).Value))
                myText.Append(vbTab)
                myText.Append(System.Convert.ToString(element.Cells(2).Value))
            End If

            myText.AppendLine

        Next

        ' The dialog opens on the user's desktop folder, and DefaultExt supplies .txt when the
        ' chosen name has no extension.
        Dim myFile As New SaveFileDialog
        myFile.DefaultExt = "txt"
        myFile.Filter = "Text Files | *.txt"

        myFile.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)

        ' An empty grid produces no text and no dialog. With append set to False, the StreamWriter
        ' replaces any existing file.
        If myText.Length > 0 Then
            If myFile.ShowDialog() = DialogResult.OK Then
                Using file = New StreamWriter(myFile.FileName, False)
                    file.Write(myText.ToString)
                End Using
            End If
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from scratch in a fixed order and records the index of each row that
    ''' readLaserInfoTimer updates. Which rows exist depends on the timelock bit in status, the
    ''' simulator and connection type, laser style, vhpConfiguration and fitted hardware. Any
    ''' exception ends the build at that row and is swallowed, keeping the rows already added and
    ''' skipping the double-buffer and height steps.
    ''' </summary>
    Private Sub configureDatagrid()

        Try
            laserItemsFittedDataGrd.Rows.Clear()
            ' Row 0 is never a version row: 0 marks a version row not added.
            dspRow = 0
            fpgaRow = 0

            ' Timelock rows appear only when status has bit 1 set. The icon reflects
            ' timelock_locked, and the three times are those last decoded by
            ' UpdateTimelockDetails.
            If CBool(status And 1) Then

                laserItemsFittedDataGrd.Rows.Add(New Object() {My.Resources.FiberViewResource.rs_Timelock, If(timelock_locked = True, My.Resources.lock_closed, My.Resources.lock_open), ""})
                laserItemsFittedDataGrd.Rows.Add(New Object() {My.Resources.FiberViewResource.rs_CurrentTime, blankBitMap, currentTime.ToString()})
                laserItemsFittedDataGrd.Rows.Add(New Object() {My.Resources.FiberViewResource.rs_WarningTime, blankBitMap, warningTime.ToString()})
                laserItemsFittedDataGrd.Rows.Add(New Object() {My.Resources.FiberViewResource.rs_EndTime, blankBitMap, endTime.ToString()})
            End If
            ' At most one connection row is added: simulation, TCP/IP address or COM port. Any
            ' other connection type adds none.
            If booSimulatorOn Then

                laserItemsFittedDataGrd.Rows.Add(New Object() {My.Resources.FiberViewResource.rs_Laser & " " & My.Resources.FiberViewResource.rs_Simulation, blankBitMap, My.Resources.FiberViewResource.rs_Simulation})

            Else

                If typeOfLaserCommunication = FLCONST2.LaserConstants.TypeOfLaserConnection.TCP_IP Then

                    laserItemsFittedDataGrd.Rows.Add(New Object() {My.Resources.FiberViewResource.rs_Laser & " " & My.Resources.FiberViewResource.rs_frmLaserConnection_TCP_IP, blankBitMap, strTCPIPFixedModeAddress})

                End If

                If typeOfLaserCommunication = FLCONST2.LaserConstants.TypeOfLaserConnection.Serial_Com Then

                    laserItemsFittedDataGrd.Rows.Add(New Object() {My.Resources.FiberViewResource.rs_frmStart_Connected_to_ & " " & My.Resources.FiberViewResource.rs_COMPort, blankBitMap, bytLaserCommPort.ToString()})

                End If

            End If

            ' Taken straight after the connection row. If no connection row was added, it points
            ' at the row before, or at -1 on an empty grid.
            commsRow = laserItemsFittedDataGrd.Rows.Count - 1

            ' MAC address, laser name and serial number are always added, straight after the
            ' connection row.
            laserItemsFittedDataGrd.Rows.Add(New Object() {My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_labMACAddress_T, blankBitMap, Convert.ToString(clsLaserSpec.strMACAddress)})
            laserItemsFittedDataGrd.Rows.Add(New Object() {My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_labLaserName_T, blankBitMap, strLaserName})
            laserItemsFittedDataGrd.Rows.Add(New Object() {My.Resources.FiberViewResource.rs_SerialNumber, blankBitMap, Convert.ToString(clsLaserSpec.strSerialNumber)})


            ' Styles 0, 2 and 130 are labelled low power. All other styles are labelled high
            ' power, or very high power when vhpConfiguration is set, and the style number is
            ' appended to the label.
            If ((clsLaserSpec.byLaserStyle = 0) Or (clsLaserSpec.byLaserStyle = 2) Or (clsLaserSpec.byLaserStyle = 130)) Then

                laserItemsFittedDataGrd.Rows.Add(New Object() {My.Resources.FiberViewResource.rs_Laser_Type, blankBitMap, My.Resources.FiberViewResource.rs_low_power_laser & " " & clsLaserSpec.byLaserStyle.ToString})

            Else
                If clsLaserSpec.vhpConfiguration Then

                    laserItemsFittedDataGrd.Rows.Add(New Object() {My.Resources.FiberViewResource.rs_Laser_Type, blankBitMap, My.Resources.FiberViewResource.rs_VeryHighPowerLaser & " " & clsLaserSpec.byLaserStyle.ToString})

                Else

                    laserItemsFittedDataGrd.Rows.Add(New Object() {My.Resources.FiberViewResource.rs_Laser_Type, blankBitMap, My.Resources.FiberViewResource.rs_high_power_laser & " " & clsLaserSpec.byLaserStyle.ToString})

                End If

            End If

            ' For styles 129 and 130, the build configuration number is parsed to its enum name
            ' and translated by getLanguageString. A prefix is chosen by vhpConfiguration first
            ' and isFd88 second.
            If ((clsLaserSpec.byLaserStyle = 129) Or (clsLaserSpec.byLaserStyle = 130)) Then

                If (clsLaserSpec.vhpConfiguration) Then
                    'VHP

                laserItemsFittedDataGrd.Rows.Add(New Object() {My.Resources.FiberViewResource.rs_BuildConfiguration, blankBitMap, "VHP " + getLanguageString(System.Enum.Parse(GetType(FLCONST2.LaserConstants.BuildConfiguration), clsLaserSpec.intBuildConfiguration.ToString).ToString)})

                ElseIf frmStart.LaserServerConnection.LaserData.isFd88 Then
                    laserItemsFittedDataGrd.Rows.Add(New Object() {My.Resources.FiberViewResource.rs_BuildConfiguration, blankBitMap, "QUBE2 " + getLanguageString(System.Enum.Parse(GetType(FLCONST2.LaserConstants.BuildConfiguration), clsLaserSpec.intBuildConfiguration.ToString).ToString)})
                Else

                laserItemsFittedDataGrd.Rows.Add(New Object() {My.Resources.FiberViewResource.rs_BuildConfiguration, blankBitMap, getLanguageString(System.Enum.Parse(GetType(FLCONST2.LaserConstants.BuildConfiguration), clsLaserSpec.intBuildConfiguration.ToString).ToString)})
                End If
            End If
            ' Diode currents are shown only for styles other than 129 and 130. The maximum is
            ' divided by the scale factor and formatted to two places; with a factor of 1000,
            ' 12345 shows as 12.35A. The absolute maximum is shown unscaled.
            If ((clsLaserSpec.byLaserStyle <> 129) And (clsLaserSpec.byLaserStyle <> 130)) Then

                Dim tempString As String = "0"
                tempString = Convert.ToString(Format((clsLaserSpec.sinMaxDiodeCurrent / clsParameterLimits.clsMeanCurrentDemand.lonScaleFactor), "0.00"))
                laserItemsFittedDataGrd.Rows.Add(New Object() {My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_labCurrMaximumDiodeCurrent_T, blankBitMap, tempString & "A"})
                laserItemsFittedDataGrd.Rows.Add(New Object() {My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_labAbsoluteMaximumDiodeCurrent_T, blankBitMap, clsLaserSpec.sinAbsoluteMaxDiodeCurrent.ToString & "A"})
            End If
            laserItemsFittedDataGrd.Rows.Add(New Object() {My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_labMaxPower_T, blankBitMap, clsLaserSpec.shoMaximumLaserPower.ToString & "W"})

            ' Only index 1 of each version array is shown. When its version is Nothing the row is
            ' left out, and dspRow or fpgaRow stays at 0.
            If FLCC_DSP_Software(1).strVersion IsNot Nothing Then
                laserItemsFittedDataGrd.Rows.Add(New Object() {My.Resources.FiberViewResource.rs_frmSoftwareVersions_DSP & " " & My.Resources.FiberViewResource.rs_FirmwareVersion, blankBitMap, FLCC_DSP_Software(1).strVersion.ToString})
                dspRow = laserItemsFittedDataGrd.Rows.Count - 1
            End If
            If FLCC_FPGA_Software(1).strVersion IsNot Nothing Then
                laserItemsFittedDataGrd.Rows.Add(New Object() {My.Resources.FiberViewResource.rs_frmSoftwareVersions_FPGA & " " & My.Resources.FiberViewResource.rs_FirmwareVersion, blankBitMap, FLCC_FPGA_Software(1).strVersion.ToString})
                fpgaRow = laserItemsFittedDataGrd.Rows.Count - 1
            End If

            ' Shows the program's own assembly version, taken from My.Application.Info.
            laserItemsFittedDataGrd.Rows.Add(New Object() {"FiberView:  " & My.Resources.FiberViewResource.rs_Class_LabVersion_T, blankBitMap, String.Format(My.Resources.FiberViewResource.rs_Version & " {0}", My.Application.Info.Version.ToString())})

            ' The control card row is added in both branches, showing the no-data text when the
            ' version is Nothing, so controlCardHwRow is set on every build that gets this far.
            If FLCC_Hardware_Rev(1).strVersion IsNot Nothing Then
                laserItemsFittedDataGrd.Rows.Add(New Object() {My.Resources.FiberViewResource.rs_labControl & " " & My.Resources.FiberViewResource.rs_FirmwareVersion, blankBitMap, FLCC_Hardware_Rev(1).strVersion.ToString})
            Else

                laserItemsFittedDataGrd.Rows.Add(New Object() {My.Resources.FiberViewResource.rs_labControl & " " & My.Resources.FiberViewResource.rs_FirmwareVersion, blankBitMap, My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_labNoData_T})

            End If

            'control card firmware version
            controlCardHwRow = laserItemsFittedDataGrd.Rows.Count - 1

            ' Fan, shutter and solenoid rows appear only when fitted. The solenoid adds a second
            ' row for its set temperature, which readLaserInfoTimer fills in.
            If frmStart.LaserServerConnection.LaserData.booFanFitted Then
                laserItemsFittedDataGrd.Rows.Add(New Object() {My.Resources.FiberViewResource.rs_FanFitted, My.Resources.bullet_tick, ""})
            End If

            If frmStart.LaserServerConnection.LaserData.boolShuttersFitted Then
                laserItemsFittedDataGrd.Rows.Add(New Object() {My.Resources.FiberViewResource.rs_ShutterFitted, My.Resources.bullet_tick, ""})
            End If

            If frmStart.LaserServerConnection.LaserData.booSolenoidFitted Then
                laserItemsFittedDataGrd.Rows.Add(New Object() {My.Resources.FiberViewResource.rs_SolenoidFitted, My.Resources.bullet_tick, ""})
                laserItemsFittedDataGrd.Rows.Add(New Object() {My.Resources.FiberViewResource.rs_SolenoidSetTemperature, blankBitMap, ""})
                solenoidRow = laserItemsFittedDataGrd.Rows.Count - 1

            End If

            ' For styles other than 129 and 130 the value cell shows the raw pointing diode
            ' brightness, which readLaserInfoTimer refreshes. For those two styles it stays empty.
            If frmStart.LaserServerConnection.LaserData.booPointingDiodeFitted Then
                If ((clsLaserSpec.byLaserStyle <> 129) And (clsLaserSpec.byLaserStyle <> 130)) Then

                    laserItemsFittedDataGrd.Rows.Add(New Object() {My.Resources.FiberViewResource.rs_AlignmentLaserFitted, My.Resources.bullet_tick, frmStart.LaserServerConnection.LaserData.byPointingDiodeBrightness.varActual})
                Else
                    laserItemsFittedDataGrd.Rows.Add(New Object() {My.Resources.FiberViewResource.rs_AlignmentLaserFitted, My.Resources.bullet_tick, ""})

                End If

                pointingDiodeRow = laserItemsFittedDataGrd.Rows.Count - 1

            End If

            ' When burn-back protection is off, a disabled row is added only with
            ' vhpConfiguration; otherwise there is no row and burnBackRow keeps its earlier value.
            ' The CMS row below follows the same rule, while core back reflection always gets a
            ' row.
            If frmStart.LaserServerConnection.LaserData.booBurnBackProtectionEnabled Then
                laserItemsFittedDataGrd.Rows.Add(New Object() {My.Resources.FiberViewResource.rs_labBurnBackProtection, My.Resources.bullet_tick, My.Resources.FiberViewResource.rs_Enabled})
                burnBackRow = laserItemsFittedDataGrd.Rows.Count - 1
            Else

                'Only NGER requires the burnback protection status
                If clsLaserSpec.vhpConfiguration Then
                    laserItemsFittedDataGrd.Rows.Add(New Object() {My.Resources.FiberViewResource.rs_labBurnBackProtection, blankBitMap, My.Resources.FiberViewResource.rs_Disabled})
                    burnBackRow = laserItemsFittedDataGrd.Rows.Count - 1
                End If

            End If

            If frmStart.LaserServerConnection.LaserData.booCoreBackReflectionProtectionEnabled Then
                laserItemsFittedDataGrd.Rows.Add(New Object() {My.Resources.FiberViewResource.rs_labBackReflectionProtection, My.Resources.bullet_tick, My.Resources.FiberViewResource.rs_Enabled})
                backReflectionRow = laserItemsFittedDataGrd.Rows.Count - 1
            Else
                laserItemsFittedDataGrd.Rows.Add(New Object() {My.Resources.FiberViewResource.rs_labBackReflectionProtection, blankBitMap, My.Resources.FiberViewResource.rs_Disabled})
                backReflectionRow = laserItemsFittedDataGrd.Rows.Count - 1
            End If

            If frmStart.LaserServerConnection.LaserData.booCmsBackReflectionProtectionEnabled Then
                laserItemsFittedDataGrd.Rows.Add(New Object() {My.Resources.FiberViewResource.rs_frmSystemStatus_labCmsBackReflectionProtection_T, My.Resources.bullet_tick, My.Resources.FiberViewResource.rs_Enabled})
                cmsBurnBackRow = laserItemsFittedDataGrd.Rows.Count - 1
            Else

                'Only NGER requires the CMS burnback protection status
                If clsLaserSpec.vhpConfiguration Then
                    laserItemsFittedDataGrd.Rows.Add(New Object() {My.Resources.FiberViewResource.rs_frmSystemStatus_labCmsBackReflectionProtection_T, blankBitMap, My.Resources.FiberViewResource.rs_Disabled})
                    cmsBurnBackRow = laserItemsFittedDataGrd.Rows.Count - 1
                End If

            End If

            ' For styles 129 and 130 the row shows the laser module count. For other styles it
            ' only marks external modulators as fitted.
            If frmStart.LaserServerConnection.LaserData.ExternalModulatorFitted Then
                If ((clsLaserSpec.byLaserStyle = 129) Or (clsLaserSpec.byLaserStyle = 130)) Then
                    laserItemsFittedDataGrd.Rows.Add(New Object() {My.Resources.FiberViewResource.rs_frmSoftwareVersions_LaserModules, My.Resources.bullet_tick, frmStart.LaserServerConnection.LaserData.lmCount.ToString})
                Else

                    laserItemsFittedDataGrd.Rows.Add(New Object() {My.Resources.FiberViewResource.rs_ExternalModulatorsFitted, My.Resources.bullet_tick, ""})

                End If

            End If

            ' Both watchdog rows are always added, either ticked and Enabled or blank and Disabled
            ' according to varActual.
            If Convert.ToBoolean(frmStart.LaserServerConnection.LaserData.booSerialWatchdogEnabledState.varActual) Then

                laserItemsFittedDataGrd.Rows.Add(New Object() {My.Resources.FiberViewResource.rs_COMPort & " " & My.Resources.FiberViewResource.rs_WatchdogEnabled, My.Resources.bullet_tick, My.Resources.FiberViewResource.rs_Enabled})

            Else

                laserItemsFittedDataGrd.Rows.Add(New Object() {My.Resources.FiberViewResource.rs_COMPort & " " & My.Resources.FiberViewResource.rs_WatchdogEnabled, blankBitMap, My.Resources.FiberViewResource.rs_Disabled})

            End If

            comWatchdogRow = laserItemsFittedDataGrd.Rows.Count - 1

            If Convert.ToBoolean(frmStart.LaserServerConnection.LaserData.booTCPIPWatchdogEnabledState.varActual) Then

                laserItemsFittedDataGrd.Rows.Add(New Object() {My.Resources.FiberViewResource.rs_frmLaserConnection_TCP_IP & " " & My.Resources.FiberViewResource.rs_WatchdogEnabled, My.Resources.bullet_tick, My.Resources.FiberViewResource.rs_Enabled})

            Else

                laserItemsFittedDataGrd.Rows.Add(New Object() {My.Resources.FiberViewResource.rs_frmLaserConnection_TCP_IP & " " & My.Resources.FiberViewResource.rs_WatchdogEnabled, blankBitMap, My.Resources.FiberViewResource.rs_Disabled})

            End If

            tcpWatchdogRow = laserItemsFittedDataGrd.Rows.Count - 1

            ' Temperature rows depend on style and build. Style 129 with build configuration 3
            ' gets none. Configuration 2 gets pumps, plus dew point and inlet water when water
            ' cooled. Other style 129 builds get case, spare and CMS rows with their own labels.
            ' Style 130 gets optics 1, optics 2, pumps and ambient, and every other style gets
            ' case, spare and CMS. readLaserInfoTimer repeats this branching, so both must change
            ' together.
            If (clsLaserSpec.byLaserStyle = 129) And ((clsLaserSpec.intBuildConfiguration = 2) Or (clsLaserSpec.intBuildConfiguration = 3)) Then
                If clsLaserSpec.intBuildConfiguration = 3 Then

                    ' We do not have any fitted temperature instrumentation for the Laser module only configuration 

                Else
                    If clsLaserSpec.booWaterCooled Then
                        laserItemsFittedDataGrd.Rows.Add(New Object() {My.Resources.FiberViewResource.rs_Dew_Point_Temperature & My.Resources.FiberViewResource.rs_DegreesCSymbol, blankBitMap, ""})
                        dewPointTempRow = laserItemsFittedDataGrd.Rows.Count - 1
                        laserItemsFittedDataGrd.Rows.Add(New Object() {My.Resources.FiberViewResource.rs_InletWaterTemperature & My.Resources.FiberViewResource.rs_DegreesCSymbol, blankBitMap, ""})
                        waterInletTempRow = laserItemsFittedDataGrd.Rows.Count - 1
                    End If
                    laserItemsFittedDataGrd.Rows.Add(New Object() {My.Resources.FiberViewResource.rs_PumpsTemperature & My.Resources.FiberViewResource.rs_DegreesCSymbol, blankBitMap, ""})
                    pumpsTempRow = laserItemsFittedDataGrd.Rows.Count - 1
                End If

            Else

                If (clsLaserSpec.byLaserStyle = 129) Then
                    laserItemsFittedDataGrd.Rows.Add(New Object() {My.Resources.FiberViewResource.rs_frmSystemOverView_labCaseTemperature_T & My.Resources.FiberViewResource.rs_DegreesCSymbol, blankBitMap, ""})
                    caseTempRow = laserItemsFittedDataGrd.Rows.Count - 1
                    laserItemsFittedDataGrd.Rows.Add(New Object() {My.Resources.FiberViewResource.rs_frmSystemOverView_labSpareTemperatureRedPower_T & My.Resources.FiberViewResource.rs_DegreesCSymbol, blankBitMap, ""})
                    spareTempRow = laserItemsFittedDataGrd.Rows.Count - 1
                    laserItemsFittedDataGrd.Rows.Add(New Object() {My.Resources.FiberViewResource.rs_frmSystemOverView_labCMSTemperatureRedPower_T & My.Resources.FiberViewResource.rs_DegreesCSymbol, blankBitMap, ""})
                    CMSTempRow = laserItemsFittedDataGrd.Rows.Count - 1
                Else
                    If (clsLaserSpec.byLaserStyle = 130) Then
                        laserItemsFittedDataGrd.Rows.Add(New Object() {My.Resources.FiberViewResource.rs_Optics1Temperature & My.Resources.FiberViewResource.rs_DegreesCSymbol, blankBitMap, ""})
                        optics1TempRow = laserItemsFittedDataGrd.Rows.Count - 1
                        laserItemsFittedDataGrd.Rows.Add(New Object() {My.Resources.FiberViewResource.rs_Optics2Temperature & My.Resources.FiberViewResource.rs_DegreesCSymbol, blankBitMap, ""})
                        optics2TempRow = laserItemsFittedDataGrd.Rows.Count - 1
                        laserItemsFittedDataGrd.Rows.Add(New Object() {My.Resources.FiberViewResource.rs_PumpsTemperature & My.Resources.FiberViewResource.rs_DegreesCSymbol, blankBitMap, ""})
                        pumpsTempRow = laserItemsFittedDataGrd.Rows.Count - 1
                        laserItemsFittedDataGrd.Rows.Add(New Object() {My.Resources.FiberViewResource.rs_AmbientTemperature & My.Resources.FiberViewResource.rs_DegreesCSymbol, blankBitMap, ""})
                        AmbientTempRow = laserItemsFittedDataGrd.Rows.Count - 1


                    Else
                        laserItemsFittedDataGrd.Rows.Add(New Object() {My.Resources.FiberViewResource.rs_frmSystemOverView_labCaseTemperature_T & My.Resources.FiberViewResource.rs_DegreesCSymbol, blankBitMap, ""})
                        caseTempRow = laserItemsFittedDataGrd.Rows.Count - 1
                        laserItemsFittedDataGrd.Rows.Add(New Object() {My.Resources.FiberViewResource.rs_frmSystemOverView_labSpareTemperature_T & My.Resources.FiberViewResource.rs_DegreesCSymbol, blankBitMap, ""})
                        spareTempRow = laserItemsFittedDataGrd.Rows.Count - 1
                        laserItemsFittedDataGrd.Rows.Add(New Object() {My.Resources.FiberViewResource.rs_frmSystemOverView_labCMSTemperature_T & My.Resources.FiberViewResource.rs_DegreesCSymbol, blankBitMap, ""})
                        CMSTempRow = laserItemsFittedDataGrd.Rows.Count - 1
                    End If
                End If

            End If

            ' The same value expression appears in readLaserInfoTimer. Its parts are headroom,
            ' threshold, calibration factor, calibration offset and monitor gain, with a % sign
            ' after each of the first four.
            laserItemsFittedDataGrd.Rows.Add(New Object() {"H, T, F, O, G", blankBitMap, clsLaserSpec.shoOutputPowerHeadroom.ToString & "%, " & clsLaserSpec.sinOutputThreshold.ToString & "%, " _
                                                               & frmStart.LaserServerConnection.LaserData.PowerCalibrationFactor.ToString & "%, " & frmStart.LaserServerConnection.LaserData.PowerCalibrationOffset.ToString & "%, " _
                                                               & frmStart.LaserServerConnection.LaserData.PowerMonitorGain.ToString})
            thfoRow = laserItemsFittedDataGrd.Rows.Count - 1


            'this is all just to make the datagrid double buffered

            Dim dgvType As Type = laserItemsFittedDataGrd.[GetType]()
            ' DoubleBuffered is a protected member of Control, so it is set through reflection
            ' with the NonPublic binding flag.
            Dim pi As System.Reflection.PropertyInfo = dgvType.GetProperty("DoubleBuffered", System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.NonPublic)
            pi.SetValue(laserItemsFittedDataGrd, True, Nothing)
           
            ' Sizes the grid to the total height of its visible rows plus 3 pixels, and makes the
            ' history box the same height.
            laserItemsFittedDataGrd.Height = (laserItemsFittedDataGrd.Rows.GetRowsHeight(DataGridViewElementStates.Visible) + 3)
            rtbAlarmHistory.Height = laserItemsFittedDataGrd.Height
        Catch ex As Exception
            ' no error handling required
        End Try
    End Sub

    ''' <summary>
    ''' Refreshes the value and tick cells of the rows recorded by configureDatagrid from current
    ''' laser data. Each write checks the same condition that decided whether its row was added,
    ''' because a row that was not added leaves its index pointing at another row. Writes before the
    ''' temperature block are outside any Try, so an exception there ends this tick's update.
    ''' </summary>
    Private Sub readLaserInfoTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles readLaserInfoTimer.Tick

        If typeOfLaserCommunication = FLCONST2.LaserConstants.TypeOfLaserConnection.TCP_IP Then
            ' Refreshed only for TCP/IP connections. COM port and simulator values stay as they
            ' were when the grid was built.
            laserItemsFittedDataGrd(valCol, commsRow).Value = strTCPIPFixedModeAddress
        End If

        laserItemsFittedDataGrd(valCol, thfoRow).Value = clsLaserSpec.shoOutputPowerHeadroom.ToString & "%, " & clsLaserSpec.sinOutputThreshold.ToString & "%, " _
                                                         & frmStart.LaserServerConnection.LaserData.PowerCalibrationFactor.ToString & "%, " & frmStart.LaserServerConnection.LaserData.PowerCalibrationOffset.ToString & "%, " _
                                                         & frmStart.LaserServerConnection.LaserData.PowerMonitorGain.ToString


        ' The > 0 checks skip version rows that were not added in the current build.
        If FLCC_DSP_Software(1).strVersion IsNot Nothing AndAlso dspRow > 0 Then
            laserItemsFittedDataGrd(valCol, dspRow).Value = FLCC_DSP_Software(1).strVersion.ToString
        End If
        If FLCC_FPGA_Software(1).strVersion IsNot Nothing AndAlso fpgaRow > 0 Then
            laserItemsFittedDataGrd(valCol, fpgaRow).Value = FLCC_FPGA_Software(1).strVersion.ToString
        End If

        If FLCC_Hardware_Rev(1).strVersion IsNot Nothing Then
            laserItemsFittedDataGrd(valCol, controlCardHwRow).Value = FLCC_Hardware_Rev(1).strVersion.ToString
        Else

            laserItemsFittedDataGrd(valCol, controlCardHwRow).Value = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_labNoData_T

        End If

        If frmStart.LaserServerConnection.LaserData.booSolenoidFitted Then

            ' The set point is divided by 10 before display, so 255 shows as 25.5 followed by the
            ' degrees symbol.
            laserItemsFittedDataGrd(valCol, solenoidRow).Value = Convert.ToString(frmStart.LaserServerConnection.LaserData.intCurrentSolenoidSetPoint / 10) & My.Resources.FiberViewResource.rs_DegreesCSymbol

        End If

        If frmStart.LaserServerConnection.LaserData.booPointingDiodeFitted Then
            If ((clsLaserSpec.byLaserStyle <> 129) And (clsLaserSpec.byLaserStyle <> 130)) Then
                ' Written as the raw varActual value, matching what configureDatagrid put there.
                laserItemsFittedDataGrd(valCol, pointingDiodeRow).Value = frmStart.LaserServerConnection.LaserData.byPointingDiodeBrightness.varActual

            End If
        End If

        ' Protection and watchdog rows are rewritten in both directions, so a change since the
        ' build shows up. The disabled branches write only under vhpConfiguration, which matches
        ' when those rows exist.
        If frmStart.LaserServerConnection.LaserData.booBurnBackProtectionEnabled Then
            laserItemsFittedDataGrd(tickCol, burnBackRow).Value = My.Resources.bullet_tick
            laserItemsFittedDataGrd(valCol, burnBackRow).Value = My.Resources.FiberViewResource.rs_Enabled
        Else

            'Only NGER requires the burnback protection status
            If clsLaserSpec.vhpConfiguration Then
                laserItemsFittedDataGrd(tickCol, burnBackRow).Value = blankBitMap
                laserItemsFittedDataGrd(valCol, burnBackRow).Value = My.Resources.FiberViewResource.rs_Disabled
            End If

        End If

        If frmStart.LaserServerConnection.LaserData.booCoreBackReflectionProtectionEnabled Then
            laserItemsFittedDataGrd(tickCol, backReflectionRow).Value = My.Resources.bullet_tick
            laserItemsFittedDataGrd(valCol, backReflectionRow).Value = My.Resources.FiberViewResource.rs_Enabled
        Else
            laserItemsFittedDataGrd(tickCol, backReflectionRow).Value = blankBitMap
            laserItemsFittedDataGrd(valCol, backReflectionRow).Value = My.Resources.FiberViewResource.rs_Disabled
        End If

        If frmStart.LaserServerConnection.LaserData.booCmsBackReflectionProtectionEnabled Then
            laserItemsFittedDataGrd(tickCol, cmsBurnBackRow).Value = My.Resources.bullet_tick
            laserItemsFittedDataGrd(valCol, cmsBurnBackRow).Value = My.Resources.FiberViewResource.rs_Enabled
        Else
            'Only NGER requires the CMS burnback protection status
            If clsLaserSpec.vhpConfiguration Then
                laserItemsFittedDataGrd(tickCol, cmsBurnBackRow).Value = blankBitMap
                laserItemsFittedDataGrd(valCol, cmsBurnBackRow).Value = My.Resources.FiberViewResource.rs_Disabled
            End If

        End If

        If Convert.ToBoolean(frmStart.LaserServerConnection.LaserData.booSerialWatchdogEnabledState.varActual) Then
            laserItemsFittedDataGrd(tickCol, comWatchdogRow).Value = My.Resources.bullet_tick
            laserItemsFittedDataGrd(valCol, comWatchdogRow).Value = My.Resources.FiberViewResource.rs_Enabled
        Else
            laserItemsFittedDataGrd(tickCol, comWatchdogRow).Value = blankBitMap
            laserItemsFittedDataGrd(valCol, comWatchdogRow).Value = My.Resources.FiberViewResource.rs_Disabled

        End If

        If Convert.ToBoolean(frmStart.LaserServerConnection.LaserData.booTCPIPWatchdogEnabledState.varActual) Then
            laserItemsFittedDataGrd(tickCol, tcpWatchdogRow).Value = My.Resources.bullet_tick
            laserItemsFittedDataGrd(valCol, tcpWatchdogRow).Value = My.Resources.FiberViewResource.rs_Enabled
        Else
            laserItemsFittedDataGrd(tickCol, tcpWatchdogRow).Value = blankBitMap
            laserItemsFittedDataGrd(valCol, tcpWatchdogRow).Value = My.Resources.FiberViewResource.rs_Disabled

        End If

        'this is all just data conversion and should never fail.....
        Try
            'Temperatures
            'G1(F9.1)		degC		Dew point (only sent if WATERCOOLED is set TRUE)			5
            'G2(F9.1)		degC		Input water temperature (only sent if WATERCOOLED is set TRUE)			6
            'G3(F9.1)		degC		Pumps temperature (See definitions below)				0
            'G4(F9.1)		degC		Case temperature (see definitions below)			
            '           Case temperature is returned for FD series lasers, disk lasers, and MOPA series lasers, and pump temperature for very high power femtosecond lasers	    2	1	2
            'G5(F9.1)		degC		Spare temperature (see definitions below)			
            'G6(F9.1)		degC		CMS temperature (see definitions below)		
            'MOPA series lasers			       Not reported	To 	Not reported				4
            'Very high power femtosecond laser		    '16.1' '16.4'	Spare	'oK_CMS'				3
            'All other laser types		    '16.4'	    '16.4' 'oK_CMS'	'ok_CMS'			    3	

            If ((clsLaserSpec.byLaserStyle = 129) And ((clsLaserSpec.intBuildConfiguration = 2) Or (clsLaserSpec.intBuildConfiguration = 3))) Then
                ' Mirrors the temperature branching in configureDatagrid, so each write targets a
                ' row that exists in this build.
                If clsLaserSpec.intBuildConfiguration = 3 Then

                    ' We do not have any fitted temperature instrumentation for the Laser module only configuration 

                Else
                    If clsLaserSpec.booWaterCooled Then

                        laserItemsFittedDataGrd(valCol, dewPointTempRow).Value = Format(frmStart.LaserServerConnection.LaserData.RedPower_DewPoint(1), "0.0").ToString & My.Resources.FiberViewResource.rs_DegreesCSymbol
                        ' IIf evaluates both branches. A reading of zero or below shows as 0.0,
                        ' while a positive reading uses its own ToString form instead of the 0.0
                        ' format.
                        laserItemsFittedDataGrd(valCol, waterInletTempRow).Value = IIf(frmStart.LaserServerConnection.LaserData.RedPower_Therm5(1) > 0, frmStart.LaserServerConnection.LaserData.RedPower_Therm5(1).ToString, "0.0") + My.Resources.FiberViewResource.rs_DegreesCSymbol

                    End If
                    laserItemsFittedDataGrd(valCol, pumpsTempRow).Value = IIf(frmStart.LaserServerConnection.LaserData.RedPower_Therm4(1) > 0, frmStart.LaserServerConnection.LaserData.RedPower_Therm4(1).ToString, "0.0") + My.Resources.FiberViewResource.rs_DegreesCSymbol
                End If


            Else
                If ((clsLaserSpec.byLaserStyle = 129)) Then

                    ' Format with 0.0 rounds to one decimal place, so 23.46 becomes 23.5.
                    laserItemsFittedDataGrd(valCol, caseTempRow).Value = Format(sinCaseTemperature, "0.0") & My.Resources.FiberViewResource.rs_DegreesCSymbol
                    laserItemsFittedDataGrd(valCol, spareTempRow).Value = Format(sinSpareTemperature, "0.0") & My.Resources.FiberViewResource.rs_DegreesCSymbol
                    laserItemsFittedDataGrd(valCol, CMSTempRow).Value = Format(sinCMSTemperature, "0.0") & My.Resources.FiberViewResource.rs_DegreesCSymbol
                Else
                    If clsLaserSpec.byLaserStyle = 130 Then
                        laserItemsFittedDataGrd(valCol, optics1TempRow).Value = Format(frmStart.LaserServerConnection.LaserData.Optics1Temp, "0.0").ToString & My.Resources.FiberViewResource.rs_DegreesCSymbol
                        laserItemsFittedDataGrd(valCol, optics2TempRow).Value = Format(frmStart.LaserServerConnection.LaserData.Optics2Temp, "0.0") & My.Resources.FiberViewResource.rs_DegreesCSymbol
                        laserItemsFittedDataGrd(valCol, pumpsTempRow).Value = Format(frmStart.LaserServerConnection.LaserData.PumpsTemp, "0.0") & My.Resources.FiberViewResource.rs_DegreesCSymbol
                        laserItemsFittedDataGrd(valCol, AmbientTempRow).Value = Format(frmStart.LaserServerConnection.LaserData.AmbientTemp, "0.0") & My.Resources.FiberViewResource.rs_DegreesCSymbol

                    Else
                        laserItemsFittedDataGrd(valCol, caseTempRow).Value = Format(sinCaseTemperature, "0.0") & My.Resources.FiberViewResource.rs_DegreesCSymbol
                        laserItemsFittedDataGrd(valCol, spareTempRow).Value = Format(sinSpareTemperature, "0.0") & My.Resources.FiberViewResource.rs_DegreesCSymbol
                        laserItemsFittedDataGrd(valCol, CMSTempRow).Value = Format(sinCMSTemperature, "0.0") & My.Resources.FiberViewResource.rs_DegreesCSymbol
                    End If
                End If

            End If

            ' Leaves no cell highlighted after the values are rewritten.
            laserItemsFittedDataGrd.ClearSelection()
        Catch ex As Exception
            ' no error handling 

        End Try

    End Sub

    ''' <summary>
    ''' All three timers stop on every close request. In Advanced display mode the close is
    ''' cancelled and the form is only hidden, so the same instance, with its history, can be shown
    ''' again.
    ''' </summary>
    Private Sub frmLaserStatus_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        tmrUpdateDisplay.Stop()
        readLaserInfoTimer.Stop()
        tmrFreezeHistoryUpdate.Stop()
        If eProgramDisplayMode = eProgramDisplayModes.Advanced Then
            e.Cancel = True
            Me.Hide()
        End If
    End Sub

    ''' <summary>
    ''' Builds the queue that tmrUpdateDisplay sends one entry per tick, and raises
    ''' commandsToSendOnce as it goes. Each entry is a command name followed by comma-separated
    ''' arguments, and Format(value, "") turns the zone, device and channel constants into text. The
    ''' queue holds three version reads, then interface configuration reads when watchdogs are
    ''' supported. After those come pointing diode and solenoid reads when fitted, two protected
    ''' zone reads, and three protection mode reads with vhpConfiguration.
    ''' </summary>
    Private Sub setupCommandList()

        lstOfCommands.Clear()

        commandsToSendOnce = 0

        'Set up a list of commands that need to be regularly sent to enable thermistor/status updates to appear on the screen.
        lstOfCommands.Add("ReadVersionNumber," & Format(FLCONST2.LaserConstants.LaserControlZones.bytControlCardZone, "") _
                         & ",1," & Format(FLCONST2.LaserConstants.ControlZoneDevices.bytHardwareRevision, ""))

        lstOfCommands.Add("ReadVersionNumber," & Format(FLCONST2.LaserConstants.LaserControlZones.bytControlCardZone, "") _
                         & ",1," & Format(FLCONST2.LaserConstants.ControlZoneDevices.bytFPGA, ""))

        lstOfCommands.Add("ReadVersionNumber," & Format(FLCONST2.LaserConstants.LaserControlZones.bytControlCardZone, "") _
                         & ",1," & Format(FLCONST2.LaserConstants.ControlZoneDevices.bytDSP, ""))

        commandsToSendOnce += 3

        ' The TCP/IP configuration read needs both watchdog support and TCP/IP support; the COM
        ' read below needs only watchdog support.
        If clsLaserSpec.booCommunicationsWatchdogsSupported And clsLaserSpec.booTCPIPSupported Then

            lstOfCommands.Add("ReadInterfaceConfiguration," & Format(FLCONST2.LaserConstants.SerialInterfaceChannel.bytTCPIP_Configuration, "") & ",1")

            commandsToSendOnce += 1
        End If

        If clsLaserSpec.booCommunicationsWatchdogsSupported Then

            lstOfCommands.Add("ReadInterfaceConfiguration," & Format(FLCONST2.LaserConstants.SerialInterfaceChannel.bytCOM_Configuration, "") & ",1")

            commandsToSendOnce += 1
        End If

        If frmStart.LaserServerConnection.LaserData.booPointingDiodeFitted Then
            If ((clsLaserSpec.byLaserStyle <> 129) And (clsLaserSpec.byLaserStyle <> 130)) Then

                lstOfCommands.Add("ReadPointingDiodeBrightness")
                commandsToSendOnce += 1

            End If
        End If

        If frmStart.LaserServerConnection.LaserData.booSolenoidFitted Then

            'set the selected solenoid id for the first available solenoid
            frmStart.LaserServerConnection.LaserData.intSolenoidSelected = 1

            lstOfCommands.Add("ReadSolenoidState,2,1") 'send the command to read the solenoid state

            lstOfCommands.Add("ReadSolenoidState,1,1") 'send the command to read the solenoid state
            commandsToSendOnce += 1

        End If

        ' These two protected zone reads are queued for every laser.
        lstOfCommands.Add("ReadProtectedVariableZoneParameter,1,1,5")
        lstOfCommands.Add("ReadProtectedVariableZoneParameter,1,1,6")
        commandsToSendOnce += 2

        If clsLaserSpec.vhpConfiguration Then

            lstOfCommands.Add("ReadProtectionModeConfiguration,50")
            lstOfCommands.Add("ReadProtectionModeConfiguration,51")
            lstOfCommands.Add("ReadProtectionModeConfiguration,52")
            commandsToSendOnce += 3

        End If

        ' Sent at once instead of being queued, so it goes out once each time the list is rebuilt.
        frmStart.ExecuteSingleCommunicationsTask("ReadPowerMonitorGain," & "1" & "," & "1")
        commandsToSendOnce += 1

    End Sub

    ''' <summary>
    ''' Rebuilds the queue and the grid with both update timers stopped, then restarts them and
    ''' resets commandListIndex, so the whole queue, once-only entries included, is sent again. This
    ''' is also how the timelock rows pick up a status byte read since the last build.
    ''' </summary>
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click

        tmrUpdateDisplay.Stop()
        readLaserInfoTimer.Stop()

        Call setupCommandList()
        configureDatagrid()

        tmrUpdateDisplay.Start()
        readLaserInfoTimer.Start()

        commandListIndex = 0

    End Sub

    Private Sub frmLaserStatus_FontChanged(sender As Object, e As EventArgs) Handles MyBase.FontChanged

    End Sub

    ''' <summary>
    ''' Raised when the form is first displayed. Load has already started both timers, and calling
    ''' Start on a running timer leaves it running.
    ''' </summary>
    Private Sub frmLaserStatus_Shown(sender As Object, e As EventArgs) Handles Me.Shown


        tmrUpdateDisplay.Start()
        readLaserInfoTimer.Start()

    End Sub
End Class
