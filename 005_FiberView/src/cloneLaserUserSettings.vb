Imports System.Security.Cryptography
Imports System.IO
Imports FLCONST2.LaserConstants

''' <summary>
''' A Windows form that either backs up a laser's user data to an encrypted text file or restores
''' such a file onto a laser. That data is parameter sets, library shapes, process cycles,
''' machine-interface functions and the remote-control flag. The constructor fixes which mode runs.
''' btnContinueNext_Click picks the file and starts tmrBackupProgress. Each tick then advances a
''' small step of the state machine in ReadLaserSettings or WriteLaserSettings, keyed by
''' progressIndex. Per-stage counters and tickCount carry state between ticks. Each stage appends a
''' row to listVwProgress, and later stages mark that row by its position.
''' </summary>
Public Class cloneLaserUserSettings

    ''' <summary>
    ''' Read-mode stages, held in progressIndex and run in declaration order, each advancing it by
    ''' one: 0 parameter sets, 1 shapes, 2 process cycles, 3 machine interface, 4 remote control, 5
    ''' processing mode, 6 finish time, 7 save, 8 end. ReadLaserSettings also uses
    ''' SendMessageParametersStates (0) directly as a list row index.
    ''' </summary>
    Private Enum ReadProgressStates
        SendMessageParametersStates
        ReadShapeDetails
        ReadProcessCycles
        ReadMachineInterface
        ReadRemoteControlState
        ReadProcessingMode
        RecordFinishTime
        SaveDataToFile
        EndLaserReadSettings
    End Enum

    ''' <summary>
    ''' Write-mode stages for progressIndex, numbered 0 to 10. WriteLaserSettings lists the
    ''' WriteProcessCycles case before WriteParameterSets, but Select Case matches by value. The run
    ''' order therefore follows this declaration: shapes (6), then parameter sets (7), then process
    ''' cycles (8). That is also the order of the sections in the backup file. Declining the
    ''' overwrite prompt jumps straight to 10, EndFileRead.
    ''' </summary>
    Private Enum WriteProgressStates
        OpenFileToRead
        ReadLaserName
        ReadDateTime
        ReadyToWriteToLaser
        ClearParameterSets
        DeleteAllShapes
        WriteShapes
        WriteParameterSets
        WriteProcessCycles
        WriteMachineInterface
        EndFileRead
    End Enum

    ''' <summary>
    ''' Current stage of whichever state machine is running. It is read as a ReadProgressStates
    ''' value when readData is True and as a WriteProgressStates value otherwise.
    ''' btnContinueNext_Click sets it back to 0 before enabling the timer.
    ''' </summary>
    Private progressIndex As Integer = 0
    ''' <summary>
    ''' Holds a slot's datLastUpdated, captured just before a read or clear request so the following
    ''' ticks can compare against it. In read mode, RecordFinishTime later overwrites it with
    ''' Date.Now for the file's TIMEDATE header.
    ''' </summary>
    Private currentTime As New Date
    ''' <summary>
    ''' Tick counter shared by every stage. It records whether a request has been issued and makes
    ''' the code wait a number of ticks before the next step, for example more than 2 ticks per slot
    ''' when writing. Stages zero it on entry and when advancing, so leaving it non-zero would
    ''' change the next stage's timing.
    ''' </summary>
    Private tickCount As Integer = 0
    ''' <summary>
    ''' Shape counter: 0 means the stage has not initialised, 1..50 are the slots, and 51 ends the
    ''' stage. The laser is addressed with counter + 9, so counters 1..50 map to library shapes
    ''' 10..59.
    ''' </summary>
    Private shapeDetailIndex As Integer = 0
    ''' <summary>
    ''' Process-cycle counter using the same 0 / 1..50 / 51 convention, addressing cycles 1..50
    ''' directly with no offset.
    ''' </summary>
    Private processCycleIndex As Integer = 0
    Private lvitem As ListViewItem 'Used to add string terms to listview
    ''' <summary>
    ''' Both dialogs persist as fields and are Reset() before each use, so a previous run's title,
    ''' filter or file name does not carry over.
    ''' </summary>
    Private saveData As New SaveFileDialog
    Private loadData As New OpenFileDialog
    ''' <summary>
    ''' These three lists are filled during a read in slot order, and SaveDataToFile serialises
    ''' them. Each entry is whatever the LaserData indexer returned when that slot was accepted.
    ''' </summary>
    Private parameterSets As New List(Of PRIRIVIK.clsParameterSet)
    Private userShapes As New List(Of PRIRIVIK.clsLibraryShape)
    Private processCycles As New List(Of PRIRIVIK.clsProcessCycle)
    ''' <summary>
    ''' Machine-interface function bytes stored as input/output pairs for interface slots 1..7,
    ''' which is 14 entries after a full read. The list is cleared at the start of
    ''' ReadMachineInterface, not in btnContinueNext_Click.
    ''' </summary>
    Private machineInterface As New List(Of Byte)
    ''' <summary>
    ''' Remote-control flag captured by ReadRemoteControlState and written as the last line of the
    ''' backup file.
    ''' </summary>
    Private remoteControl As Boolean = False
    Private saveDataFileName As String
    Private readDataFileName As String
    ''' <summary>
    ''' Interface slot counter: 0 means not initialised, and the stage ends when it reaches 8, so
    ''' slots 1..7 are handled.
    ''' </summary>
    Private machineInterfaceIndex As Integer = 0
    ''' <summary>
    ''' Parameter-set counter: 1..50 are the slots and 51 ends the stage. WriteMachineInterface also
    ''' tests it in its send condition, where it is 0 after earlier stages reset it.
    ''' </summary>
    Private parameterSetsIndex As Integer = 0
    ''' <summary>
    ''' True backs up from the laser to a file, False restores a file to the laser. Set once in New,
    ''' it selects the dialog, the tick routine and the cancel behaviour.
    ''' </summary>
    Private readData As Boolean = False
    Private loadFromDataFile As FileStream
    ''' <summary>
    ''' Key bytes shared by WriteDataToFile and ReadDataFromFile; a backup file decrypts correctly
    ''' only with the key and IV it was encrypted with. TripleDES accepts only 16- or 24-byte keys,
    ''' so any change must keep a valid length. Any change also stops this form reading files
    ''' written before it.
    ''' </summary>
    Private key() As Byte = System.Text.Encoding.ASCII.GetBytes("KEY_PLACEHOLDER_24_BYTES")
    ''' <summary>
    ''' Eight bytes, matching the TripleDES block size; the same IV is applied to encryption and
    ''' decryption.
    ''' </summary>
    Private iv() As Byte = {65, 110, 68, 26, 69, 178, 200, 219}
    ''' <summary>
    ''' Decrypted backup file, one entry per line. readFileDataIndex is the cursor that the write
    ''' stages advance as they consume fields strictly in file order.
    ''' </summary>
    Private dataReadFromFile As New List(Of String)
    Private readFileDataIndex As Integer = 0

    ''' <summary>
    ''' Step count of the process cycle last parsed from the file. The push tick checks it so that
    ''' cycles with zero steps are not sent.
    ''' </summary>
    Private numberOfCycleSteps As Integer = 0

    ''' <summary>
    ''' Starts a run by asking for a .lab file: a target when backing up, a source when restoring.
    ''' Cancelling the dialog re-enables the button and returns without touching any state. Once a
    ''' file is chosen, every counter and list used by the state machines is reset so the run starts
    ''' at stage 0. The timer is then enabled, and all further work happens in
    ''' tmrBackupProgress_Tick.
    ''' </summary>
    Private Sub btnContinueNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnContinueNext.Click

        ' Stages address rows by fixed position (Items(0), Items(1) and so on), so rows left from
        ' an earlier run would shift every one of those indices.
        listVwProgress.Items.Clear() 'clear progress window

        ' Disabled before the dialogs so no second run can start meanwhile; both cancel paths
        ' below re-enable it, as do the end stages and BtnCancel_Click.
        btnContinueNext.Enabled = False


        txBxInformation.Text = String.Empty


        '*** Set up save options ****************

        If readData = True Then 'save configuration data to disk

            '*** Save Specific Data    *****************
            saveData.Reset()
            saveData.Title = "Please Enter File Name To Save Data..."
            saveData.Filter = "Laser Backup File (*.lab)|*.lab"
            saveData.FilterIndex = 1
            saveData.AddExtension = True
            saveData.SupportMultiDottedExtensions = False
            saveData.DefaultExt = ".lab"
            saveData.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
            ' Only the path is stored here. Nothing is written until the SaveDataToFile stage,
            ' after all laser data has been read.
            If saveData.ShowDialog = Windows.Forms.DialogResult.OK Then
                saveDataFileName = saveData.FileName 'get file name
                txBxInformation.Text = "Saving to: " & saveData.FileName
            Else
                btnContinueNext.Enabled = True
                Exit Sub
            End If
        Else ' Load previous settings to laser
            loadData.Reset()
            loadData.Title = "Please Select a laser clone file"
            loadData.Filter = "Laser Backup File (*.lab)|*.lab"
            loadData.FilterIndex = 1
            loadData.DefaultExt = ".lab"
            loadData.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
            loadData.Multiselect = False
            ' OpenFileToRead, the first write stage, decrypts this path on the next timer tick.
            If loadData.ShowDialog = Windows.Forms.DialogResult.OK Then
                readDataFileName = loadData.FileName 'get file name
            Else
                btnContinueNext.Enabled = True
                Exit Sub
            End If
        End If

        ' Each stage runs its initialisation branch only when its counter is 0 on entry, so these
        ' resets must happen before the timer is enabled.
        progressIndex = 0
        parameterSetsIndex = 0
        machineInterfaceIndex = 0
        processCycleIndex = 0
        shapeDetailIndex = 0
        dataReadFromFile.Clear()
        parameterSets.Clear()
        userShapes.Clear()
        processCycles.Clear()
        tickCount = 0
        lblLinesReadOrSaved.Text = String.Empty

        'current process
        tmrBackupProgress.Enabled = True
        btnContinueNext.Enabled = False
        progressBarForArrayIndex.Visible = True


    End Sub 'btnContinueNext_Click


    ''' <summary>
    ''' Column 1 cells whose text is exactly "OK" or "Failed" are painted with an image instead of
    ''' text. Any other text is drawn with flg, including the empty result that rows start with.
    ''' </summary>
    Private Sub listVwProgress_DrawSubItem(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DrawListViewSubItemEventArgs) Handles listVwProgress.DrawSubItem
        '**********************************************************************
        ' This subroutine is needed to change the foreground color of
        ' the control.  The default paint event for listview controls
        ' is different to that of other controls and uses the graphics object
        ' of the item, not the listview as usual.
        ' First, the text format flags are set for text alignment. Next, the passing of 
        ' graphic images and text strings are tested and processed accordingly ........
        '**********************************************************************

        Dim flg As TextFormatFlags = TextFormatFlags.Default

        Using matrix As New StringFormat

            ' Centre and Right headers map to matching TextFormatFlags; a left-aligned header
            ' matches neither case and keeps TextFormatFlags.Default.
            Select Case e.Header.TextAlign

                Case HorizontalAlignment.Center
                    matrix.Alignment = StringAlignment.Center
                    flg = TextFormatFlags.HorizontalCenter

                Case HorizontalAlignment.Right
                    matrix.Alignment = StringAlignment.Far
                    flg = TextFormatFlags.Right

            End Select

            ' Both bitmaps are created from resources and disposed again for every sub-item
            ' painted, so this work repeats for each visible cell on each repaint.
            Using bmImgTick As New Bitmap(My.Resources.bullet_tick), bmImgDelete As New Bitmap(My.Resources.FileDelete)

            ' IF THE SUB ITEM COLUMN HAS "OK" SET - PLACE TICK IMAGE
            If e.ColumnIndex = 1 And e.Item.SubItems(1).Text = "OK" Then
                ' And, not AndAlso, means SubItems(1) is evaluated even for column 0. This works
                ' because AddTextToListView gives every row a sub-item. The image is stretched to
                ' fill the cell bounds.
                e.Graphics.DrawImage(bmImgTick, e.Bounds)
                ' IF THE SUB ITEM COLUMN HAS "Failed" SET - PLACE CROSS IMAGE
            ElseIf e.ColumnIndex = 1 And e.Item.SubItems(1).Text = "Failed" Then
                e.Graphics.DrawImage(bmImgDelete, e.Bounds)
                ' OR DEFAULT IS ASSUMED AND TEXT IS LISTED
            Else
                e.DrawText(flg)
            End If
            End Using

        End Using

    End Sub 'listVwProgress_DrawSubItem

    ''' <summary>
    ''' In Details view nothing is drawn at item level, and every cell is painted by
    ''' listVwProgress_DrawSubItem; other views fall back to default text drawing.
    ''' </summary>
    Private Sub listVwProgress_DrawItem(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DrawListViewItemEventArgs) Handles listVwProgress.DrawItem

        '**********************************************************************
        ' The DrawItem event is raised because the Listview is owner-drawn, so
        ' you have to do ItemDraw even though you're not trying to change the
        ' default drawing of items at this point.  In Details View this event
        ' is raised for each item as it is painted.  This makes individual formatting
        ' of each item possible.
        '**********************************************************************
        If listVwProgress.View <> View.Details Then
            e.DrawText()
        End If

    End Sub 'listVwProgress_DrawItem

    ''' <summary>
    ''' Appends one row with message in column 0 and result in column 1. Rows are only ever
    ''' appended, so a row's index equals the number of earlier calls in the run. Later stages rely
    ''' on this when they set Items(n).SubItems(1).Text to "OK".
    ''' </summary>
    Private Sub AddTextToListView(ByVal message As String, ByVal result As String)
        lvitem = New ListViewItem
        lvitem.Text = message
        lvitem.SubItems.Add(result)
        listVwProgress.Items.Add(lvitem)
    End Sub

    ''' <summary>
    ''' Runs one timer tick of the backup. Each case does a little work, then either stays in its
    ''' stage or increments progressIndex, so a full backup spans many ticks. Stages 0..2 request 50
    ''' slots one at a time through frmStart.ExecuteSingleCommunicationsTask and collect the results
    ''' from frmStart.LaserServerConnection.LaserData. Later stages capture the interface and
    ''' remote-control values, then serialise everything to saveDataFileName. Any exception adds a
    ''' failed row, appends the message and stops the run through BtnCancel_Click.
    ''' </summary>
    Sub ReadLaserSettings()
        'routine used to read laser settings

        'e.g.
        'xx Parameter Sets - ""Send Message: Read Parameters Sets.....""
        'xx Shape Details - ""Send Message: Read Shape Details.......""
        'xx ProcessCycles - ""Send Message: Read Process Cycles...... ""
        'xx Machine Interface Buttons - ""Send Message: Read Machine Interface""
        '"xx Save Data To File"".... "" and finally
        '"Complete""... 

        '***************************************************************************************************
        '**************** READ ALL PARAMETER SETS **********************************************************
        '***************************************************************************************************

        Try

            Select Case progressIndex

                Case ReadProgressStates.SendMessageParametersStates

                    'read parameter sets from laser
                    shapeDetailIndex = 0 'reset for potential next read cycle
                    ' The first tick of the stage only sets up: counter to 1, progress row 0, bar
                    ' maximum 51. The first request goes out on the next tick.
                    If parameterSetsIndex = 0 Then
                        parameterSetsIndex += 1
                        AddTextToListView("Send Message: Read Parameters Sets", "")
                        parameterSets.Clear()
                        progressBarForArrayIndex.Visible = True
                        progressBarForArrayIndex.Maximum = 51
                        tickCount = 0
                    Else
                        'parameterSetsIndex = 0 cannot occur as first command will always come back
                        If parameterSetsIndex < 51 And tickCount = 0 Then

                            tickCount = 0
                            ' Send step, taken only when no request is outstanding (tickCount =
                            ' 0). The slot's current timestamp is saved before the request so that
                            ' the collect step can compare against it.
                            currentTime = frmStart.LaserServerConnection.LaserData.clsParameterSetData(parameterSetsIndex).datLastUpdated
                            frmStart.ExecuteSingleCommunicationsTask("ReadParameterSet," & Convert.ToString(parameterSetsIndex))
                            ' The percentage uses floating division, slot / 50 * 100. For example,
                            ' slot 3 shows 6 and slot 50 shows 100.
                            listVwProgress.Items(0).Text = "Send Message: Read Parameters Sets " & Convert.ToString((parameterSetsIndex / 50) * 100) & "%"
                        End If

                        ' On the send tick tickCount is still 0, so the Else sets it to 1, and
                        ' collection happens on a later tick. When the new timestamp minus the
                        ' saved one has a non-negative Seconds component, the slot is appended.
                        ' The bar then advances and tickCount returns to 0, so the following tick
                        ' sends the next slot. Otherwise the same slot is checked again each tick.
                        If tickCount > 0 Then

                            If frmStart.LaserServerConnection.LaserData.clsParameterSetData(parameterSetsIndex).datLastUpdated.Subtract(currentTime).Seconds >= 0 Then
                                parameterSets.Add(frmStart.LaserServerConnection.LaserData.clsParameterSetData(parameterSetsIndex))
                                progressBarForArrayIndex.Value = parameterSetsIndex
                                parameterSetsIndex += 1
                                tickCount = 0
                            End If
                        Else
                            tickCount = 1
                        End If

                        ' Collecting slot 50 makes the counter 51, and the next tick enters
                        ' ReadShapeDetails.
                        If parameterSetsIndex = 51 Then
                            progressIndex += 1
                        End If

                    End If

                Case ReadProgressStates.ReadShapeDetails

                    '*****************************************************************************************************************
                    '****************READ SHAPE DETAILS*******************************************************************************
                    '*****************************************************************************************************************
                    processCycleIndex = 0 'ready for potential write 
                    ' The initialisation tick for shapes also marks row 0 (parameter sets) OK and
                    ' adds row 1. Requests start on the following tick.
                    If shapeDetailIndex = 0 Then
                        shapeDetailIndex += 1
                        listVwProgress.Items(ReadProgressStates.SendMessageParametersStates).SubItems(1).Text = "OK" 'is only reached once so can locate here.
                        AddTextToListView("Send Message: Read Shape Details", "")
                        userShapes.Clear()
                        progressBarForArrayIndex.Maximum = 51
                        tickCount = 0
                    Else
                        'shapeDetailIndex = 0 cannot occur as first command will always come back
                        If shapeDetailIndex < 51 And tickCount = 0 Then

                            tickCount = 0
                            ' Shapes are addressed as counter + 9 for the timestamp, the request
                            ' and the collected object alike. Counter 1 reads library shape 10 and
                            ' counter 50 reads shape 59.
                            currentTime = frmStart.LaserServerConnection.LaserData.clsLibraryShape(shapeDetailIndex + 9).datLastUpdated
                            frmStart.ExecuteSingleCommunicationsTask("ReadLibraryShape," & Convert.ToString(shapeDetailIndex + 9))
                            listVwProgress.Items(1).Text = "Send Message: Read Shape Details " & Convert.ToString((shapeDetailIndex / 50) * 100) & "%"
                        End If

                        ' Same handshake as parameter sets: one tick to send, then at least one
                        ' more before the slot is accepted.
                        If tickCount > 0 Then
                            Dim lastUpdated As Date = frmStart.LaserServerConnection.LaserData.clsLibraryShape(shapeDetailIndex + 9).datLastUpdated
                            Dim elapsed As TimeSpan = lastUpdated.Subtract(currentTime)
                            If elapsed.Seconds >= 0 Then
                                userShapes.Add(frmStart.LaserServerConnection.LaserData.clsLibraryShape(shapeDetailIndex + 9))
                                progressBarForArrayIndex.Value = shapeDetailIndex
                                shapeDetailIndex += 1
                                tickCount = 0
                            End If
                        Else
                            tickCount = 1
                        End If

                        If shapeDetailIndex = 51 Then
                            progressIndex += 1
                        End If

                    End If

                Case ReadProgressStates.ReadProcessCycles
                    '*****************************************************************************************************************
                    '****************READ PROCESS CYCLE DETAILS***********************************************************************
                    '*****************************************************************************************************************
                    machineInterfaceIndex = 0 'clear in readiness for potential write
                    ' This initialisation marks the shapes row (1) OK and adds row 2; cycle
                    ' numbers are then used directly, 1..50.
                    If processCycleIndex = 0 Then
                        listVwProgress.Items(1).SubItems(1).Text = "OK"
                        AddTextToListView("Send Message: Read Process Cycles", "")
                        processCycles.Clear()
                        processCycleIndex += 1
                        progressBarForArrayIndex.Maximum = 51
                        tickCount = 0
                    Else
                        'processCycleIndex = 0 cannot occur as first command will always come back
                        If processCycleIndex < 51 And tickCount = 0 Then

                            tickCount = 0
                            currentTime = frmStart.LaserServerConnection.LaserData.clsProcessCycleData(processCycleIndex).datLastUpdated
                            frmStart.ExecuteSingleCommunicationsTask("ReadProcessCycle," & processCycleIndex.ToString)
                            listVwProgress.Items(2).Text = "Send Message: Read Process Cycles " & Convert.ToString((processCycleIndex / 50) * 100) & "%"
                        End If

                        ' Testing tickCount = 1 matches testing > 0 here, because this stage only
                        ' ever sets it to 0 or 1.
                        If tickCount = 1 Then
                            Dim lastUpdated As Date = frmStart.LaserServerConnection.LaserData.clsProcessCycleData(processCycleIndex).datLastUpdated
                            Dim elapsed As TimeSpan = lastUpdated.Subtract(currentTime)
                            If elapsed.Seconds >= 0 Then
                                processCycles.Add(frmStart.LaserServerConnection.LaserData.clsProcessCycleData(processCycleIndex))
                                progressBarForArrayIndex.Value = processCycleIndex
                                processCycleIndex += 1
                                tickCount = 0
                            End If
                        Else
                            tickCount = 1
                        End If

                        ' tickCount is zeroed on leaving the stage; ReadMachineInterface also
                        ' zeroes it during its own initialisation.
                        If processCycleIndex = 51 Then
                            progressIndex += 1
                            tickCount = 0
                        End If

                    End If

                Case ReadProgressStates.ReadMachineInterface

                    '*****************************************************************************************************************
                    '****************READ MACHINE INTERFACE **************************************************************************
                    '*****************************************************************************************************************

                    If machineInterfaceIndex = 0 Then
                        ' Initialisation sends two requests at once, the button-input IO block and
                        ' the main zone configuration, rather than one request per slot. Because
                        ' tickCount += 1 runs at the end of every tick in this stage, it is 1
                        ' after this tick. Sampling begins once it exceeds 4, which is the fifth
                        ' tick after the requests.
                        machineInterfaceIndex += 1
                        progressBarForArrayIndex.Visible = False
                        machineInterface.Clear() 'ready for potential write to laser
                        listVwProgress.Items(2).SubItems(1).Text = "OK"
                        AddTextToListView("Send Message: Read Machine Interface", "")
                        ' Format(..., "") turns each enum constant into text for the
                        ' comma-separated command string.
                        frmStart.ExecuteSingleCommunicationsTask("ReadZoneDigitalIOBlock," & Format(LaserControlZones.czMainControlZone, "") & ",1," & Format(DigitalIOBlocks.dbButtonInputsIOblock1, ""))
                        frmStart.ExecuteSingleCommunicationsTask("ReadZoneConfiguration," & Format(LaserControlZones.czMainControlZone, "") & ",1")
                        tickCount = 0
                    Else
                        ' After the wait, tickCount keeps rising, so slots 1..7 are sampled on
                        ' seven consecutive ticks with no per-slot handshake. The stage ends when
                        ' the counter reaches 8, leaving 14 bytes in machineInterface.
                        If tickCount > 4 Then
                            machineInterface.Add(frmStart.LaserServerConnection.LaserData.intMachineInterfaceInputFunctions(machineInterfaceIndex).varActual)
                            machineInterface.Add(frmStart.LaserServerConnection.LaserData.intMachineInterfaceOutputFunctions(machineInterfaceIndex).varActual)

                            machineInterfaceIndex += 1
                            If machineInterfaceIndex >= 8 Then
                                progressIndex += 1
                            End If
                        End If
                    End If
                    tickCount += 1

                Case ReadProgressStates.ReadRemoteControlState
                    '*****************************************************************************************************************
                    '****************READ CONTROL TYPE********************************************************************************
                    '*****************************************************************************************************************
                    progressBarForArrayIndex.Visible = False
                    listVwProgress.Items(3).SubItems(1).Text = "OK"
                    AddTextToListView("Send Message: Read Remote Control State", "")
                    ' The value already held in LaserData is taken as is, with no request sent, so
                    ' this stage completes in a single tick.
                    remoteControl = frmStart.LaserServerConnection.LaserData.booRemoteControlOn.varActual
                    progressIndex += 1

                Case ReadProgressStates.ReadProcessingMode
                    '*****************************************************************************************************************
                    '****************READ PROCESSING MODE RECORD TIME FINISH *********************************************************
                    '*****************************************************************************************************************
                    progressBarForArrayIndex.Visible = False
                    ' This stage marks the remote-control row (4) OK, adds its own row and
                    ' advances on the same tick; it captures no value.
                    listVwProgress.Items(4).SubItems(1).Text = "OK"
                    AddTextToListView("Send Message: Read Processing Mode", "")
                    progressIndex += 1

                Case ReadProgressStates.RecordFinishTime
                    listVwProgress.Items(5).SubItems(1).Text = "OK"
                    AddTextToListView("Record Finish Time", "")
                    ' From here on, currentTime is no longer a per-slot timestamp; it is the
                    ' finish time written into the TIMEDATE header.
                    currentTime = Date.Now 'record time for header when saving to file
                    tickCount = 0
                    progressIndex += 1

                Case ReadProgressStates.SaveDataToFile
                    '*****************************************************************************************************************
                    '****************SAVE DATA TO FILE********************************************************************************
                    '*****************************************************************************************************************

                    If tickCount = 0 Then
                        ' tickCount arrives as 0, set by RecordFinishTime, and becomes 1 at once,
                        ' so the file is built and written only once.
                        tickCount += 1
                        progressBarForArrayIndex.Visible = False
                        progressBarForArrayIndex.Style = ProgressBarStyle.Continuous
                        listVwProgress.Items(6).SubItems(1).Text = "OK"
                        AddTextToListView("Saving Data To Encrypted File", "")

                        ' Layout, one value per line, in the order WriteLaserSettings consumes it.
                        ' First come "name:serial", "TIMEDATE:…" and "SHAPES:n". Each shape then
                        ' gives a segment count, duration/end-point pairs, a name and an in-use
                        ' flag. Next come "ParameterSets:n" and 27 lines per set. Then
                        ' "PROCESSCYCLES:n" and, for each cycle, a step count, four lines per
                        ' step, a name and an in-use flag. The machine-interface bytes and the
                        ' remote-control flag come last. Changing the order or number of lines
                        ' breaks restoring.
                        Dim dataToWrite As New System.Text.StringBuilder()
                        ' The restore side splits this line on ':' and shows part 0 as the name
                        ' and part 1 as the serial. For example, "A:123" shows A and 123.
                        dataToWrite.AppendLine(strLaserName & ":" & clsLaserSpec.strSerialNumber)
                        dataToWrite.AppendLine("TIMEDATE:" & currentTime.ToString()) 'record time and place and date info
                        dataToWrite.AppendLine("SHAPES:" & userShapes.Count.ToString)
                        Dim index As Integer 'for loop variable
                        Dim segment As Integer

                        ' Segments are numbered from 1. A shape with 0 segments writes only its
                        ' count line, its name and its in-use flag.
                        For index = 0 To userShapes.Count - 1
                            dataToWrite.AppendLine(userShapes(index).NumberOfSegments.varActual)
                            For segment = 1 To userShapes(index).NumberOfSegments.varActual
                                dataToWrite.AppendLine(Convert.ToString(userShapes(index).PulseShapeSegment(segment).SegmentDuration.varActual))
                                dataToWrite.AppendLine(Convert.ToString(userShapes(index).PulseShapeSegment(segment).SegmentEndPoint.varActual))
                            Next
                            dataToWrite.AppendLine(userShapes(index).ShapeName.varActual)
                            dataToWrite.AppendLine(Convert.ToString(userShapes(index).InUse.varActual))
                        Next

                        dataToWrite.AppendLine("ParameterSets:" & parameterSets.Count.ToString)
                        ' Each set writes exactly 27 lines. WriteParameterSets reads the same 27
                        ' fields in the same order, so adding or removing a field has to be
                        ' mirrored there.
                        For index = 0 To parameterSets.Count - 1
                            dataToWrite.AppendLine(Convert.ToString(parameterSets(index).clsExternalVariMode.varActual))
                            dataToWrite.AppendLine(Convert.ToString(parameterSets(index).clsVariMode.varActual))
                            dataToWrite.AppendLine(Convert.ToString(parameterSets(index).clsEnergyTarget.varActual))
                            dataToWrite.AppendLine(Convert.ToString(parameterSets(index).clsExternalPowerControlEnabled.varActual))
                            dataToWrite.AppendLine(Convert.ToString(parameterSets(index).clsExternalPowerControlMode.varActual))
                            dataToWrite.AppendLine(Convert.ToString(parameterSets(index).clsExternalTriggerEnabled.varActual))
                            dataToWrite.AppendLine(Convert.ToString(parameterSets(index).clsExternalTriggerMode.varActual))
                            dataToWrite.AppendLine(Convert.ToString(parameterSets(index).clsFibrePierceEnabled.varActual))
                            dataToWrite.AppendLine(Convert.ToString(parameterSets(index).clsHighPowerTrip.varActual))
                            dataToWrite.AppendLine(Convert.ToString(parameterSets(index).clsLowPowerTrip.varActual))
                            ' When booPowerInPercentage is False, the current demand is converted
                            ' with the diode calibration gradient and intercept before being
                            ' written. WriteParameterSets applies
                            ' ConvertPercentagePowerDemandToMeanCurrent under the same flag. Peak
                            ' current below follows the same pattern.
                            If clsLaserSpec.booPowerInPercentage Then
                                dataToWrite.AppendLine(Convert.ToString(parameterSets(index).clsMeanCurrentDemand.varActual))
                            Else
                                dataToWrite.AppendLine(Convert.ToString(ConvertMeanCurrentDemandToPercentagePower(parameterSets(index).clsMeanCurrentDemand.varActual, clsLaserSpec.sinCurrentDiodeCalibrationGraphGradient, clsLaserSpec.sinCurrentDiodeCalibrationGraphYAxisIntercept)))
                            End If
                            dataToWrite.AppendLine(Convert.ToString(parameterSets(index).clsMeanDerivGain.varActual))
                            dataToWrite.AppendLine(Convert.ToString(parameterSets(index).clsMeanIntegGain.varActual))
                            dataToWrite.AppendLine(Convert.ToString(parameterSets(index).clsMeanPowerTarget.varActual))
                            dataToWrite.AppendLine(Convert.ToString(parameterSets(index).clsMeanPropGain.varActual))
                            dataToWrite.AppendLine(Convert.ToString(parameterSets(index).clsModulationFrequency.varActual))
                            dataToWrite.AppendLine(Convert.ToString(parameterSets(index).clsModulationWidth.varActual))
                            dataToWrite.AppendLine(Convert.ToString(parameterSets(index).clsParameterSetChangeRampTime.varActual))
                            If clsLaserSpec.booPowerInPercentage Then
                                dataToWrite.AppendLine(Convert.ToString(parameterSets(index).clsPeakCurrentDemand.varActual))
                            Else
                                dataToWrite.AppendLine(Convert.ToString(ConvertPeakCurrentDemandToPercentagePower(parameterSets(index).clsPeakCurrentDemand.varActual, clsLaserSpec.sinCurrentDiodeCalibrationGraphGradient, clsLaserSpec.sinCurrentDiodeCalibrationGraphYAxisIntercept)))
                            End If
                            dataToWrite.AppendLine(Convert.ToString(parameterSets(index).clsPeakDerivGain.varActual))
                            dataToWrite.AppendLine(Convert.ToString(parameterSets(index).clsPeakIntegGain.varActual))
                            dataToWrite.AppendLine(Convert.ToString(parameterSets(index).clsPeakPowerTarget.varActual))
                            dataToWrite.AppendLine(Convert.ToString(parameterSets(index).clsPeakPropGain.varActual))
                            dataToWrite.AppendLine(Convert.ToString(parameterSets(index).clsRampDownTime.varActual))
                            dataToWrite.AppendLine(Convert.ToString(parameterSets(index).clsRampUpTime.varActual))
                            dataToWrite.AppendLine(Convert.ToString(parameterSets(index).clsSaveName.varActual))
                            dataToWrite.AppendLine(Convert.ToString(parameterSets(index).clsShapeLibraryID.varActual))

                        Next
                        ' Steps are numbered from 1, and each step writes four lines: auto-step,
                        ' output data, output mode and parameter set number.
                        dataToWrite.AppendLine("PROCESSCYCLES:" & processCycles.Count.ToString)
                        For index = 0 To processCycles.Count - 1
                            dataToWrite.AppendLine(Convert.ToString(processCycles(index).NumberOfSteps.varActual))
                            For segment = 1 To processCycles(index).NumberOfSteps.varActual
                                dataToWrite.AppendLine(Convert.ToString(processCycles(index).ProcessCycleStep(segment).AutoStep.varActual))
                                dataToWrite.AppendLine(Convert.ToString(processCycles(index).ProcessCycleStep(segment).OutputData.varActual))
                                dataToWrite.AppendLine(Convert.ToString(processCycles(index).ProcessCycleStep(segment).OutputMode.varActual))
                                dataToWrite.AppendLine(Convert.ToString(processCycles(index).ProcessCycleStep(segment).ParameterSetNumber.varActual))
                            Next
                            Dim cycleName As String = processCycles(index).CycleName.varActual
                            ' Chr(1), NUL and double-quote characters are removed from the name.
                            ' WriteProcessCycles pads the name back to 16 characters with NUL when
                            ' restoring.
                            cycleName = cycleName.Replace(Chr(1), String.Empty).Replace(vbNullChar, String.Empty).Replace(Chr(34), String.Empty)
                            dataToWrite.AppendLine(cycleName)
                            dataToWrite.AppendLine(Convert.ToString(processCycles(index).InUse.varActual))
                        Next

                        Dim index2 As Integer
                        ' Bytes are written in collection order: slot 1 input, slot 1 output, then
                        ' slot 2, and so on.
                        For index2 = 0 To machineInterface.Count - 1
                            dataToWrite.AppendLine(Convert.ToString(machineInterface.Item(index2)))
                        Next

                        ' This is the last line of the file; WriteMachineInterface reads it after
                        ' consuming all interface slots.
                        dataToWrite.AppendLine(Convert.ToString(remoteControl))

                        Dim data As String = dataToWrite.ToString
                        ' The whole text is encrypted and written in one call, which replaces any
                        ' existing file of the same name.
                        WriteDataToFile(saveDataFileName, dataToWrite.ToString)
                        progressIndex += 1
                    End If

                Case ReadProgressStates.EndLaserReadSettings
                    '*****************************************************************************************************************
                    '****************END LASER READ SETTINGS**************************************************************************
                    '*****************************************************************************************************************
                    tickCount = 0

                    ' Row 7 (saving) is marked OK, and the "Complete" row is added already
                    ' carrying OK.
                    listVwProgress.Items(7).SubItems(1).Text = "OK"
                    AddTextToListView("Complete", "OK")

                    'Enable disable controllers
                    tmrBackupProgress.Enabled = False
                    ' progressIndex is not advanced here; disabling the timer is what ends the
                    ' run.
                    btnContinueNext.Enabled = True
                    progressBarForArrayIndex.Value = 0
                    progressBarForArrayIndex.Visible = False

            End Select

        Catch ex As Exception
            'handle exception
            AddTextToListView("Process Failed...", "Failed")
            txBxInformation.Text &= vbNewLine & ex.Message
            ' BtnCancel_Click stops the timer and resets the progress bar, then adds a "Cancelled"
            ' row after the failure row.
            BtnCancel_Click(Me, New EventArgs)

        End Try
    End Sub '"ReadLaserSettings"

    ''' <summary>
    ''' Runs one timer tick of the restore. It loads and decrypts the file and shows its header,
    ''' then asks for confirmation. Next it clears parameter sets, deletes shapes 10..59, and writes
    ''' shapes, parameter sets, process cycles and interface functions from the file. Lines are
    ''' consumed through readFileDataIndex strictly in file order. Slot stages apply values on one
    ''' tick and wait a fixed number of further ticks before moving on. After every tick the label
    ''' shows the cursor position.
    ''' </summary>
    Private Sub WriteLaserSettings()

        Try

            Select Case progressIndex

                Case WriteProgressStates.OpenFileToRead


                    ' ReadDataFromFile sets tickCount to 1 on success, replacing this 0, and
                    ' ReadLaserName waits for that value on the next tick.
                    tickCount = 0
                    progressIndex += 1 'move on to laser name.
                    'read file data
                    ReadDataFromFile(readDataFileName)
                    AddTextToListView("Reading Data From File: " & System.IO.Path.GetFileName(readDataFileName), "")
                    readFileDataIndex = 0

                Case WriteProgressStates.ReadLaserName
                    'Check Laser Name
                    If tickCount > 0 Then
                        tickCount = 0
                        progressIndex += 1 'move on to laser time - next line.
                        listVwProgress.Items(0).SubItems(1).Text = "OK"
                        AddTextToListView("Reading Laser Information...", "")
                        ' Add the original values backstage.
                        txBxInformation.Text &= "Data from laser: " & dataReadFromFile(0).Split(":"c)(0) & vbNewLine
                        txBxInformation.Text &= "Laser serial number: " & dataReadFromFile(0).Split(":"c)(1) & vbNewLine

                        readFileDataIndex += 1
                    End If

                Case WriteProgressStates.ReadDateTime
                    'Read datetime
                    tickCount = 0
                    progressIndex += 1 'move to next
                    listVwProgress.Items(1).SubItems(1).Text = "OK"
                    ' Add the original values backstage.
                    txBxInformation.Text &= "Data read from Laser on: " & dataReadFromFile(1).Substring(dataReadFromFile(1).IndexOf(":"), dataReadFromFile(1).Length - dataReadFromFile(1).IndexOf(":")) & vbNewLine
                    readFileDataIndex += 1

                Case WriteProgressStates.ReadyToWriteToLaser
                    'Check ready to write to laser
                    If tickCount = 0 Then
                        ' tickCount = 1 makes this block run once. The processing-mode demand is
                        ' set before the prompt is shown.
                        tickCount = 1
                        ' Answering Yes advances to ClearParameterSets with parameterSetsIndex
                        ' cleared. Answering No restores notProcessing and ends the run without
                        ' writing anything.
                        frmStart.LaserServerConnection.LaserData.intProcessingMode.varDemand = ProcessingMode.Processing 'ensure that processing mode is set to remote.
                        If MessageBox.Show("Process Cycles, User Shapes, Parameters Sets and the Machine Interface" & vbNewLine & "from another laser will replace stored data on this lasers control card. All user data on this control card will be Erased." & vbNewLine & "Continue?", "User Data Erased", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                            progressIndex += 1
                            tickCount = 0
                            parameterSetsIndex = 0
                        Else
                            frmStart.LaserServerConnection.LaserData.intProcessingMode.varDemand = ProcessingMode.notProcessing
                            ' 10 is EndFileRead, which stops the timer on the next tick.
                            progressIndex = 10
                        End If

                    End If


                Case WriteProgressStates.ClearParameterSets

                    '*****************************************************************************************************************
                    '****************CLEAR PARAMETER SETS AND PROCESS CYCLES **********************************************************
                    '*****************************************************************************************************************

                    shapeDetailIndex = 0

                    ' Initialisation adds row 2 and sets the bar maximum to 50. Slots 1..50 are
                    ' then handled one at a time.
                    If parameterSetsIndex = 0 Then
                        parameterSetsIndex += 1
                        AddTextToListView("Send Message: Clearing Parameter Sets", "")
                        progressBarForArrayIndex.Visible = True
                        progressBarForArrayIndex.Maximum = 50
                        tickCount = 0
                    Else
                        ' Once per slot, while tickCount is 0, the slot's timestamp is saved.
                        ' ShapeLibraryID is then set to OutputMode.CW in both modLaserDefs and
                        ' LaserData.
                        If parameterSetsIndex < 51 And tickCount = 0 Then
                            currentTime = frmStart.LaserServerConnection.LaserData.clsParameterSetData(parameterSetsIndex).datLastUpdated
                            modLaserDefs.clsParameterSetData(parameterSetsIndex).clsShapeLibraryID.objDemand = modLaserDefs.OutputMode.CW
                            frmStart.LaserServerConnection.LaserData.clsParameterSetData(parameterSetsIndex).clsShapeLibraryID.varDemand = modLaserDefs.OutputMode.CW
                            'clear via write to laser
                            listVwProgress.Items(2).Text = "Send Message: Clearing Parameters Sets " & Convert.ToString((parameterSetsIndex / 50) * 100) & "%"
                        End If

                        ' tickCount goes 0 → 1 → 2 → 3, so the timestamp check first runs on the
                        ' fourth tick of each slot. If the check fails, tickCount stays at 3 and
                        ' the check repeats on every following tick.
                        If tickCount > 2 Then
                            Dim lastUpdated As Date = frmStart.LaserServerConnection.LaserData.clsParameterSetData(parameterSetsIndex).datLastUpdated
                            Dim elapsed As TimeSpan = lastUpdated.Subtract(currentTime)
                            If elapsed.Seconds >= 0 Then
                                progressBarForArrayIndex.Value = parameterSetsIndex
                                parameterSetsIndex += 1
                                tickCount = 0
                            End If
                        Else
                            tickCount += 1
                        End If

                        ' After slot 50 the processing-mode demand returns to notProcessing.
                        ' BtnCancel_Click does the same if the run is cancelled during this stage.
                        If parameterSetsIndex = 51 Then
                            progressIndex += 1
                            tickCount = 0
                            frmStart.LaserServerConnection.LaserData.intProcessingMode.varDemand = ProcessingMode.notProcessing
                        End If
                    End If

                    '*****************************************************************************************************************
                    '****************Delete All Shapes********************************************************************************
                    '*****************************************************************************************************************
                Case WriteProgressStates.DeleteAllShapes
                    ' Initialisation marks the clear row (2) OK and adds row 3.
                    If shapeDetailIndex = 0 Then
                        shapeDetailIndex += 1
                        AddTextToListView("Send Message: Deleting Shapes", "")
                        listVwProgress.Items(2).SubItems(1).Text = "OK"
                        progressBarForArrayIndex.Visible = True
                        progressBarForArrayIndex.Maximum = 50
                        tickCount = 0
                    Else
                        ' One DeleteLibraryShape command is sent per shape (counter + 9, so shapes
                        ' 10..59), followed by a fixed wait of four ticks with no acknowledgement
                        ' check.
                        If shapeDetailIndex < 51 And tickCount = 0 Then
                            frmStart.ExecuteSingleCommunicationsTask("DeleteLibraryShape," & (shapeDetailIndex + 9).ToString)
                            listVwProgress.Items(3).Text = "Send Message: Deleting Shapes " & Convert.ToString((shapeDetailIndex / 50) * 100) & "%"
                        End If

                        If tickCount > 2 Then
                            progressBarForArrayIndex.Value = shapeDetailIndex
                            shapeDetailIndex += 1
                            tickCount = 0
                        Else
                            tickCount += 1
                        End If

                        ' shapeDetailIndex goes back to 0 so that WriteShapes, the next stage,
                        ' runs its own initialisation.
                        If shapeDetailIndex = 51 Then
                            progressIndex += 1
                            tickCount = 0
                            shapeDetailIndex = 0
                        End If

                    End If

                    '*****************************************************************************************************************
                    '****************Write Shape Details******************************************************************************
                    '*****************************************************************************************************************
                Case WriteProgressStates.WriteShapes
                    ' Zeroed on every tick of this stage, so WriteParameterSets, which comes next,
                    ' starts with its initialisation branch.
                    parameterSetsIndex = 0 'clear for next stage of the write
                    If shapeDetailIndex = 0 Then
                        shapeDetailIndex += 1
                        listVwProgress.Items(3).SubItems(1).Text = "OK"
                        AddTextToListView("Send Message: Writing Shape Sets", "")
                        progressBarForArrayIndex.Visible = True
                        progressBarForArrayIndex.Maximum = 50
                        tickCount = 0
                    Else
                        ' Parse tick for one shape. The cursor advances before each read, so it
                        ' ends on this shape's in-use line. Values go into
                        ' modLaserDefs.clsUserDefinedShapeData for shape counter + 9. Setting
                        ' tickCount to 1 here means the push below happens on the third tick of
                        ' each shape.
                        If shapeDetailIndex < 51 And tickCount = 0 Then
                            tickCount = 1
                            readFileDataIndex += 1
                            ' The segment count line also bounds the loop. Text that does not
                            ' convert throws an exception, and the Catch ends the run.
                            modLaserDefs.clsUserDefinedShapeData(shapeDetailIndex + 9).NumberOfSegments.objActual = Convert.ToUInt16(dataReadFromFile(readFileDataIndex))
                            Dim segmentCount As Integer = CInt(dataReadFromFile(readFileDataIndex))
                            Dim index As Integer
                            For index = 1 To segmentCount
                                readFileDataIndex += 1
                                modLaserDefs.clsUserDefinedShapeData(shapeDetailIndex + 9).clsPulseShapeSegment(index).SegmentDuration.objActual = Convert.ToDouble(dataReadFromFile(readFileDataIndex))
                                readFileDataIndex += 1
                                ' End points are divided by 10 when restored, so a file value of
                                ' 500 becomes 50; durations are used unchanged.
                                modLaserDefs.clsUserDefinedShapeData(shapeDetailIndex + 9).clsPulseShapeSegment(index).SegmentEndPoint.objActual = Convert.ToDouble(dataReadFromFile(readFileDataIndex)) / 10.0
                            Next
                            readFileDataIndex += 1
                            modLaserDefs.clsUserDefinedShapeData(shapeDetailIndex + 9).clsSaveName.objActual = dataReadFromFile(readFileDataIndex)
                            readFileDataIndex += 1
                            modLaserDefs.clsUserDefinedShapeData(shapeDetailIndex + 9).InUse.objActual = dataReadFromFile(readFileDataIndex)
                            listVwProgress.Items(4).Text = "Send Message: Writing Shape Sets " & Convert.ToString((shapeDetailIndex / 50) * 100) & "%"
                        End If

                        If tickCount > 2 Then
                            ' The prepared shape is pushed to the server, then SetLibraryShape is
                            ' issued for the same shape number, counter + 9.
                            frmStart.WriteEntireLibraryShapeStatusToServer(CByte(shapeDetailIndex + 9))
                            frmStart.ExecuteSingleCommunicationsTask("SetLibraryShape," & (shapeDetailIndex + 9).ToString)

                            progressBarForArrayIndex.Value = shapeDetailIndex
                            shapeDetailIndex += 1
                            tickCount = 0
                        Else
                            tickCount += 1
                        End If

                        ' processCycleIndex is reset here; WriteParameterSets also zeroes it on
                        ' every tick before WriteProcessCycles runs.
                        If shapeDetailIndex = 51 Then
                            'Change state and reset
                            progressIndex += 1
                            tickCount = 0
                            processCycleIndex = 0
                        End If
                    End If

                    '*****************************************************************************************************************
                    '****************Write Process Cycle******************************************************************************
                    '*****************************************************************************************************************
                Case WriteProgressStates.WriteProcessCycles

                    ' Zeroed on every tick so that WriteMachineInterface, the next stage, begins
                    ' with its initialisation.
                    machineInterfaceIndex = 0 'reset for next loop
                    If processCycleIndex = 0 Then
                        processCycleIndex += 1
                        listVwProgress.Items(5).SubItems(1).Text = "OK"
                        AddTextToListView("Send Message: Writing Process Cycles", "")
                        progressBarForArrayIndex.Visible = True
                        progressBarForArrayIndex.Maximum = 50
                        tickCount = 0
                    Else
                        If processCycleIndex < 51 And tickCount = 0 Then
                            tickCount = 1

                            ' For the first cycle, the cursor sits on the "PROCESSCYCLES:n" header
                            ' left by WriteParameterSets. That line is split on ':' and part 1
                            ' converted; a header without ':' throws. The increment below moves
                            ' onto cycle 1's step count. Cycles 1..50 are read whatever n is, so
                            ' the file must contain 50 cycles.
                            If processCycleIndex = 1 Then
                                Dim NumberOfCycles As Integer = CInt(dataReadFromFile(readFileDataIndex).Split(":"c)(1))

                            End If
                            readFileDataIndex += 1
                            ' NumberOfSteps receives the raw text. numberOfCycleSteps holds its
                            ' integer value, which bounds the loop and drives the push test below.
                            modLaserDefs.clsProcessCycleData(processCycleIndex).NumberOfSteps.objActual = dataReadFromFile(readFileDataIndex)
                            numberOfCycleSteps = CInt(dataReadFromFile(readFileDataIndex))
                            Dim index As Integer
                            For index = 1 To numberOfCycleSteps
                                readFileDataIndex += 1
                                ' AutoStep and OutputMode are parsed by Enum.Parse from the names
                                ' written during backup. Enum.Parse also accepts numeric text, and
                                ' unknown text throws.
                                modLaserDefs.clsProcessCycleData(processCycleIndex).clsProcessCycleStep(index).AutoStep.objActual = [Enum].Parse(GetType(OnOffStates), dataReadFromFile(readFileDataIndex))
                                readFileDataIndex += 1
                                modLaserDefs.clsProcessCycleData(processCycleIndex).clsProcessCycleStep(index).OutputData.objActual = Convert.ToDouble(dataReadFromFile(readFileDataIndex))
                                readFileDataIndex += 1
                                modLaserDefs.clsProcessCycleData(processCycleIndex).clsProcessCycleStep(index).OutputMode.objActual = [Enum].Parse(GetType(ProcessCycleMode), dataReadFromFile(readFileDataIndex))
                                readFileDataIndex += 1
                                modLaserDefs.clsProcessCycleData(processCycleIndex).clsProcessCycleStep(index).ParameterSetNumber.objActual = Convert.ToByte(dataReadFromFile(readFileDataIndex))
                            Next
                            readFileDataIndex += 1
                            ' The name is NUL-padded to 16 characters, so "Cut" becomes "Cut"
                            ' followed by 13 NULs. Names of 16 or more characters pass through
                            ' PadRight unchanged.
                            Dim cycleString As String = dataReadFromFile(readFileDataIndex).PadRight(16, Chr(0))
                            modLaserDefs.clsProcessCycleData(processCycleIndex).clsSaveName.objActual = cycleString
                            readFileDataIndex += 1
                            modLaserDefs.clsProcessCycleData(processCycleIndex).InUse.objActual = dataReadFromFile(readFileDataIndex)
                            listVwProgress.Items(6).Text = "Send Message: Writing Process Cycles " & Convert.ToString((processCycleIndex / 50) * 100) & "%"
                        End If

                        If tickCount > 2 Then
                            ' For an Integer, Nothing equals 0, so a cycle with zero steps is not
                            ' pushed; the bar and counter still advance.
                            If numberOfCycleSteps <> Nothing Then
                                frmStart.WriteEntireProcessCycleStatusToServer(CByte(processCycleIndex))
                                frmStart.ExecuteSingleCommunicationsTask("SetProcessCycle," & processCycleIndex.ToString)
                            End If
                            progressBarForArrayIndex.Value = processCycleIndex
                            processCycleIndex += 1
                            tickCount = 0
                        Else
                            tickCount += 1
                        End If

                        ' parameterSetsIndex is left at 0 here, which satisfies the < 51 test in
                        ' WriteMachineInterface.
                        If processCycleIndex = 51 Then
                            progressIndex += 1
                            tickCount = 0
                            processCycleIndex = 0
                            parameterSetsIndex = 0
                        End If

                    End If

                Case WriteProgressStates.WriteParameterSets
                    '*****************************************************************************************************************
                    '****************Write Parameter Sets*****************************************************************************
                    '*****************************************************************************************************************
                    processCycleIndex = 0
                    ' Initialisation marks the shapes row (4) OK and adds row 5.
                    If parameterSetsIndex = 0 Then
                        parameterSetsIndex += 1
                        listVwProgress.Items(4).SubItems(1).Text = "OK"
                        AddTextToListView("Send Message: Writing Parameter Sets", "")
                        progressBarForArrayIndex.Visible = True
                        progressBarForArrayIndex.Maximum = 50
                        tickCount = 0
                    Else
                        If parameterSetsIndex < 51 And tickCount = 0 Then
                            tickCount = 1
                            Dim upperBound As Integer
                            ' First set only: the cursor moves from the last shape's in-use line
                            ' onto "ParameterSets:n", converts part 1 of that line, then moves to
                            ' the first field. Sets 1..50 are read whatever n is.
                            If parameterSetsIndex = 1 Then
                                readFileDataIndex += 1
                                upperBound = CInt(dataReadFromFile(readFileDataIndex).Split(":"c)(1))
                                readFileDataIndex += 1
                            End If

                            ' Each field is applied twice, as objDemand in modLaserDefs and as
                            ' varDemand in LaserData, before the cursor advances. The 27 fields
                            ' follow the order SaveDataToFile wrote them. This stage only assigns
                            ' demands; it issues no communications task.
                            modLaserDefs.clsParameterSetData(parameterSetsIndex).clsExternalVariMode.objDemand = findFeatureStatusEnum(dataReadFromFile(readFileDataIndex))
                            frmStart.LaserServerConnection.LaserData.clsParameterSetData(parameterSetsIndex).clsExternalVariMode.varDemand = findFeatureStatusEnum(dataReadFromFile(readFileDataIndex))
                            readFileDataIndex += 1
                            modLaserDefs.clsParameterSetData(parameterSetsIndex).clsVariMode.objDemand = findFeatureStatusEnum(dataReadFromFile(readFileDataIndex))
                            frmStart.LaserServerConnection.LaserData.clsParameterSetData(parameterSetsIndex).clsVariMode.varDemand = findFeatureStatusEnum(dataReadFromFile(readFileDataIndex))
                            readFileDataIndex += 1
                            modLaserDefs.clsParameterSetData(parameterSetsIndex).clsEnergyTarget.objDemand = Convert.ToDouble(dataReadFromFile(readFileDataIndex))
                            frmStart.LaserServerConnection.LaserData.clsParameterSetData(parameterSetsIndex).clsEnergyTarget.varDemand = Convert.ToDouble(dataReadFromFile(readFileDataIndex))
                            readFileDataIndex += 1
                            modLaserDefs.clsParameterSetData(parameterSetsIndex).clsExternalPowerControlEnabled.objDemand = findFeatureStatusEnum(dataReadFromFile(readFileDataIndex))
                            frmStart.LaserServerConnection.LaserData.clsParameterSetData(parameterSetsIndex).clsExternalPowerControlEnabled.varDemand = findFeatureStatusEnum(dataReadFromFile(readFileDataIndex))
                            readFileDataIndex += 1
                            modLaserDefs.clsParameterSetData(parameterSetsIndex).clsExternalPowerControlMode.objDemand = findFeatureStatusEnum(dataReadFromFile(readFileDataIndex))
                            frmStart.LaserServerConnection.LaserData.clsParameterSetData(parameterSetsIndex).clsExternalPowerControlMode.varDemand = findFeatureStatusEnum(dataReadFromFile(readFileDataIndex))
                            readFileDataIndex += 1
                            modLaserDefs.clsParameterSetData(parameterSetsIndex).clsExternalTriggerEnabled.objDemand = findFeatureStatusEnum(dataReadFromFile(readFileDataIndex))
                            frmStart.LaserServerConnection.LaserData.clsParameterSetData(parameterSetsIndex).clsExternalTriggerEnabled.varDemand = findFeatureStatusEnum(dataReadFromFile(readFileDataIndex))
                            readFileDataIndex += 1
                            modLaserDefs.clsParameterSetData(parameterSetsIndex).clsExternalTriggerMode.objDemand = findFeatureStatusEnum(dataReadFromFile(readFileDataIndex))
                            frmStart.LaserServerConnection.LaserData.clsParameterSetData(parameterSetsIndex).clsExternalTriggerMode.varDemand = findFeatureStatusEnum(dataReadFromFile(readFileDataIndex))
                            readFileDataIndex += 1
                            modLaserDefs.clsParameterSetData(parameterSetsIndex).clsFibrePierceEnabled.objDemand = findFeatureStatusEnum(dataReadFromFile(readFileDataIndex))
                            frmStart.LaserServerConnection.LaserData.clsParameterSetData(parameterSetsIndex).clsFibrePierceEnabled.varDemand = findFeatureStatusEnum(dataReadFromFile(readFileDataIndex))
                            readFileDataIndex += 1
                            modLaserDefs.clsParameterSetData(parameterSetsIndex).clsHighPowerTrip.objDemand = Convert.ToDouble(dataReadFromFile(readFileDataIndex))
                            frmStart.LaserServerConnection.LaserData.clsParameterSetData(parameterSetsIndex).clsHighPowerTrip.varDemand = Convert.ToDouble(dataReadFromFile(readFileDataIndex))
                            readFileDataIndex += 1
                            modLaserDefs.clsParameterSetData(parameterSetsIndex).clsLowPowerTrip.objDemand = Convert.ToDouble(dataReadFromFile(readFileDataIndex))
                            frmStart.LaserServerConnection.LaserData.clsParameterSetData(parameterSetsIndex).clsLowPowerTrip.varDemand = Convert.ToDouble(dataReadFromFile(readFileDataIndex))
                            readFileDataIndex += 1


                            ' When booPowerInPercentage is False, the file value is converted back
                            ' to a current. The conversion uses 100 + shoOutputPowerHeadroom plus
                            ' the calibration gradient and intercept; with a headroom of 10, for
                            ' example, the second argument is 110.
                            If clsLaserSpec.booPowerInPercentage Then
                                modLaserDefs.clsParameterSetData(parameterSetsIndex).clsMeanCurrentDemand.objDemand = Convert.ToDouble(dataReadFromFile(readFileDataIndex))
                                frmStart.LaserServerConnection.LaserData.clsParameterSetData(parameterSetsIndex).clsMeanCurrentDemand.varDemand = Convert.ToDouble(dataReadFromFile(readFileDataIndex))
                            Else
                                Dim meanCurrentDemand As Double = ConvertPercentagePowerDemandToMeanCurrent(CSng(Convert.ToDouble(dataReadFromFile(readFileDataIndex))), 100 + clsLaserSpec.shoOutputPowerHeadroom, clsLaserSpec.sinCurrentDiodeCalibrationGraphGradient, clsLaserSpec.sinCurrentDiodeCalibrationGraphYAxisIntercept)
                                modLaserDefs.clsParameterSetData(parameterSetsIndex).clsMeanCurrentDemand.objDemand = meanCurrentDemand
                                frmStart.LaserServerConnection.LaserData.clsParameterSetData(parameterSetsIndex).clsMeanCurrentDemand.varDemand = meanCurrentDemand

                            End If


                            readFileDataIndex += 1
                            modLaserDefs.clsParameterSetData(parameterSetsIndex).clsMeanDerivGain.objDemand = Convert.ToDouble(dataReadFromFile(readFileDataIndex))
                            frmStart.LaserServerConnection.LaserData.clsParameterSetData(parameterSetsIndex).clsMeanDerivGain.varDemand = Convert.ToDouble(dataReadFromFile(readFileDataIndex))
                            readFileDataIndex += 1
                            modLaserDefs.clsParameterSetData(parameterSetsIndex).clsMeanIntegGain.objDemand = Convert.ToDouble(dataReadFromFile(readFileDataIndex))
                            frmStart.LaserServerConnection.LaserData.clsParameterSetData(parameterSetsIndex).clsMeanIntegGain.varDemand = Convert.ToDouble(dataReadFromFile(readFileDataIndex))
                            readFileDataIndex += 1
                            modLaserDefs.clsParameterSetData(parameterSetsIndex).clsMeanPowerTarget.objDemand = Convert.ToDouble(dataReadFromFile(readFileDataIndex))
                            frmStart.LaserServerConnection.LaserData.clsParameterSetData(parameterSetsIndex).clsMeanPowerTarget.varDemand = Convert.ToDouble(dataReadFromFile(readFileDataIndex))
                            readFileDataIndex += 1
                            modLaserDefs.clsParameterSetData(parameterSetsIndex).clsMeanPropGain.objDemand = Convert.ToDouble(dataReadFromFile(readFileDataIndex))
                            frmStart.LaserServerConnection.LaserData.clsParameterSetData(parameterSetsIndex).clsMeanPropGain.varDemand = Convert.ToDouble(dataReadFromFile(readFileDataIndex))
                            readFileDataIndex += 1
                            modLaserDefs.clsParameterSetData(parameterSetsIndex).clsModulationFrequency.objDemand = Convert.ToDouble(dataReadFromFile(readFileDataIndex))
                            frmStart.LaserServerConnection.LaserData.clsParameterSetData(parameterSetsIndex).clsModulationFrequency.varDemand = Convert.ToDouble(dataReadFromFile(readFileDataIndex))
                            readFileDataIndex += 1
                            modLaserDefs.clsParameterSetData(parameterSetsIndex).clsModulationWidth.objDemand = Convert.ToDouble(dataReadFromFile(readFileDataIndex))
                            frmStart.LaserServerConnection.LaserData.clsParameterSetData(parameterSetsIndex).clsModulationWidth.varDemand = Convert.ToDouble(dataReadFromFile(readFileDataIndex))
                            readFileDataIndex += 1
                            modLaserDefs.clsParameterSetData(parameterSetsIndex).clsParameterSetChangeRampTime.objDemand = Convert.ToDouble(dataReadFromFile(readFileDataIndex))
                            frmStart.LaserServerConnection.LaserData.clsParameterSetData(parameterSetsIndex).clsParameterSetChangeRampTime.varDemand = Convert.ToDouble(dataReadFromFile(readFileDataIndex))
                            readFileDataIndex += 1

                            If clsLaserSpec.booPowerInPercentage Then
                                modLaserDefs.clsParameterSetData(parameterSetsIndex).clsPeakCurrentDemand.objDemand = Convert.ToDouble(dataReadFromFile(readFileDataIndex))
                                frmStart.LaserServerConnection.LaserData.clsParameterSetData(parameterSetsIndex).clsPeakCurrentDemand.varDemand = Convert.ToDouble(dataReadFromFile(readFileDataIndex))
                            Else
                                Dim peakCurrentDemand As Double = ConvertPercentagePowerDemandToPeakCurrent(CSng(Convert.ToDouble(dataReadFromFile(readFileDataIndex))), 100 + clsLaserSpec.shoOutputPowerHeadroom, clsLaserSpec.sinCurrentDiodeCalibrationGraphGradient, clsLaserSpec.sinCurrentDiodeCalibrationGraphYAxisIntercept)
                                modLaserDefs.clsParameterSetData(parameterSetsIndex).clsPeakCurrentDemand.objDemand = peakCurrentDemand
                                frmStart.LaserServerConnection.LaserData.clsParameterSetData(parameterSetsIndex).clsPeakCurrentDemand.varDemand = peakCurrentDemand
                            End If

                            readFileDataIndex += 1
                            modLaserDefs.clsParameterSetData(parameterSetsIndex).clsPeakDerivGain.objDemand = Convert.ToDouble(dataReadFromFile(readFileDataIndex))
                            frmStart.LaserServerConnection.LaserData.clsParameterSetData(parameterSetsIndex).clsPeakDerivGain.varDemand = Convert.ToDouble(dataReadFromFile(readFileDataIndex))
                            readFileDataIndex += 1
                            modLaserDefs.clsParameterSetData(parameterSetsIndex).clsPeakIntegGain.objDemand = Convert.ToDouble(dataReadFromFile(readFileDataIndex))
                            frmStart.LaserServerConnection.LaserData.clsParameterSetData(parameterSetsIndex).clsPeakIntegGain.varDemand = Convert.ToDouble(dataReadFromFile(readFileDataIndex))
                            readFileDataIndex += 1
                            modLaserDefs.clsParameterSetData(parameterSetsIndex).clsPeakPowerTarget.objDemand = Convert.ToDouble(dataReadFromFile(readFileDataIndex))
                            frmStart.LaserServerConnection.LaserData.clsParameterSetData(parameterSetsIndex).clsPeakPowerTarget.varDemand = Convert.ToDouble(dataReadFromFile(readFileDataIndex))
                            readFileDataIndex += 1
                            modLaserDefs.clsParameterSetData(parameterSetsIndex).clsPeakPropGain.objDemand = Convert.ToDouble(dataReadFromFile(readFileDataIndex))
                            frmStart.LaserServerConnection.LaserData.clsParameterSetData(parameterSetsIndex).clsPeakPropGain.varDemand = Convert.ToDouble(dataReadFromFile(readFileDataIndex))
                            readFileDataIndex += 1
                            modLaserDefs.clsParameterSetData(parameterSetsIndex).clsRampDownTime.objDemand = Convert.ToDouble(dataReadFromFile(readFileDataIndex))
                            frmStart.LaserServerConnection.LaserData.clsParameterSetData(parameterSetsIndex).clsRampDownTime.varDemand = Convert.ToDouble(dataReadFromFile(readFileDataIndex))
                            readFileDataIndex += 1
                            modLaserDefs.clsParameterSetData(parameterSetsIndex).clsRampUpTime.objDemand = Convert.ToDouble(dataReadFromFile(readFileDataIndex))
                            frmStart.LaserServerConnection.LaserData.clsParameterSetData(parameterSetsIndex).clsRampUpTime.varDemand = Convert.ToDouble(dataReadFromFile(readFileDataIndex))
                            readFileDataIndex += 1
                            ' Set names are padded with spaces to 16 characters, whereas
                            ' process-cycle names are padded with NUL.
                            modLaserDefs.clsParameterSetData(parameterSetsIndex).clsSaveName.objDemand = dataReadFromFile(readFileDataIndex).PadRight(16)
                            frmStart.LaserServerConnection.LaserData.clsParameterSetData(parameterSetsIndex).clsSaveName.varDemand = dataReadFromFile(readFileDataIndex).PadRight(16)
                            readFileDataIndex += 1
                            modLaserDefs.clsParameterSetData(parameterSetsIndex).clsShapeLibraryID.objDemand = [Enum].Parse(GetType(modLaserDefs.OutputMode), dataReadFromFile(readFileDataIndex))
                            frmStart.LaserServerConnection.LaserData.clsParameterSetData(parameterSetsIndex).clsShapeLibraryID.varDemand = [Enum].Parse(GetType(modLaserDefs.OutputMode), dataReadFromFile(readFileDataIndex))
                            ' The cursor ends one line past this set's last field, where the next
                            ' set begins. After set 50 it sits on the "PROCESSCYCLES:n" header,
                            ' which WriteProcessCycles reads without advancing first.
                            readFileDataIndex += 1

                            listVwProgress.Items(5).Text = "Send Message: Writing Parameter Sets " & Convert.ToString((parameterSetsIndex / 50) * 100) & "%"
                        End If

                        ' Values are applied on the tick where tickCount is 0, and the set
                        ' advances once tickCount exceeds 2. That gives three ticks per set, with
                        ' no acknowledgement check.
                        If tickCount > 2 Then
                            progressBarForArrayIndex.Value = parameterSetsIndex
                            parameterSetsIndex += 1
                            tickCount = 0
                        Else
                            tickCount += 1
                        End If

                        If parameterSetsIndex = 51 Then
                            progressIndex += 1
                            tickCount = 0
                            parameterSetsIndex = 0
                        End If

                    End If

                    '*****************************************************************************************************************
                    '****************Write Machine Interface**************************************************************************
                    '*****************************************************************************************************************
                Case WriteProgressStates.WriteMachineInterface
                    'not needed but retained for writing
                    If machineInterfaceIndex = 0 Then
                        ' Initialisation marks the process-cycle row (6) OK and adds row 7. It
                        ' also moves the cursor from the last cycle's in-use line onto the first
                        ' interface byte.
                        machineInterfaceIndex += 1
                        listVwProgress.Items(6).SubItems(1).Text = "OK"
                        AddTextToListView("Send Message: Writing Machine Interface...", "")
                        progressBarForArrayIndex.Visible = True
                        progressBarForArrayIndex.Maximum = 7
                        readFileDataIndex += 1 'first machine interface entry

                        tickCount = 0
                    Else
                        ' parameterSetsIndex is 0 at this point, so in practice only tickCount = 0
                        ' gates this block. Each slot consumes two lines, input then output,
                        ' applied as demands in LaserData.
                        If parameterSetsIndex < 51 And tickCount = 0 Then
                            frmStart.LaserServerConnection.LaserData.intMachineInterfaceInputFunctions(machineInterfaceIndex).varDemand = dataReadFromFile(readFileDataIndex)
                            readFileDataIndex += 1
                            frmStart.LaserServerConnection.LaserData.intMachineInterfaceOutputFunctions(machineInterfaceIndex).varDemand = dataReadFromFile(readFileDataIndex)
                            readFileDataIndex += 1
                        End If

                        If tickCount > 2 Then
                            progressBarForArrayIndex.Value = machineInterfaceIndex
                            machineInterfaceIndex += 1
                            tickCount = 0
                        Else
                            tickCount += 1
                        End If

                        ' After slots 1..7 (14 lines), the cursor is on the remote-control line,
                        ' and Convert.ToBoolean parses the True/False text written during backup.
                        ' Row 7 is marked OK, and the "Complete..." row 8 is added and immediately
                        ' marked OK.
                        If machineInterfaceIndex = 8 Then
                            progressIndex += 1
                            tickCount = 0
                            machineInterfaceIndex = 0
                            'Set the remote control state
                            frmStart.LaserServerConnection.LaserData.booRemoteControlOn.varDemand = Convert.ToBoolean(dataReadFromFile(readFileDataIndex))
                            listVwProgress.Items(7).SubItems(1).Text = "OK"
                            AddTextToListView("Complete...", "")
                            listVwProgress.Items(8).SubItems(1).Text = "OK"
                        End If
                    End If

                ' progressIndex moves past the last stage, to 11, and the timer stops. Declining
                ' the overwrite prompt also leads here.
                Case WriteProgressStates.EndFileRead
                    progressIndex += 1
                    'Enable disable controllers
                    tmrBackupProgress.Enabled = False
                    btnContinueNext.Enabled = True
                    progressBarForArrayIndex.Value = 0
                    progressBarForArrayIndex.Visible = False
            End Select
            ' Shows the cursor, the index of the last line consumed, rather than a running total.
            lblLinesReadOrSaved.Text = "Lines Read: " & Convert.ToString(readFileDataIndex)
        Catch ex As Exception
            ' Malformed values, unknown enum names or a file with too few lines all throw an
            ' exception that ends up here; the run then stops through BtnCancel_Click.
            AddTextToListView("Process Failed...", "Failed")
            txBxInformation.Text &= vbNewLine & "Error:" & ex.Message
            BtnCancel_Click(Me, New EventArgs)
        End Try

    End Sub

    ''' <summary>
    ''' Uses an exact, case-sensitive comparison. Only "Enabled" gives FeatureStatus.Enabled, and
    ''' any other text, such as "enabled", gives Disabled.
    ''' </summary>
    Private Function findFeatureStatusEnum(ByRef dataString As String) As [Enum]
        If dataString = "Enabled" Then
            Return FeatureStatus.Enabled
        Else
            Return FeatureStatus.Disabled
        End If
    End Function

    ''' <summary>
    ''' The timer drives the whole process. Each tick performs one step of the mode fixed in the
    ''' constructor.
    ''' </summary>
    Private Sub tmrBackupProgress_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrBackupProgress.Tick
        'read or write process
        If readData Then
            'timer event for read laser settings.
            ReadLaserSettings()

        Else
            WriteLaserSettings()

        End If

    End Sub

    ''' <summary>
    ''' Acts only while a run is in progress, that is, while the timer is enabled. Both Catch blocks
    ''' call this method, so every failure is followed by a "Cancelled" row.
    ''' </summary>
    Private Sub BtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancel.Click

        If tmrBackupProgress.Enabled = True Then
            tmrBackupProgress.Enabled = False
            btnContinueNext.Enabled = True
            progressBarForArrayIndex.Value = 0
            progressBarForArrayIndex.Visible = False
            AddTextToListView("Cancelled", "OK")
            ' Processing mode is reset only when a write run is cancelled during
            ' ClearParameterSets, the stage that ends with the same reset.
            If Not readData AndAlso progressIndex = WriteProgressStates.ClearParameterSets Then
                frmStart.LaserServerConnection.LaserData.intProcessingMode.varDemand = ProcessingMode.notProcessing
            End If

        End If


    End Sub 'BtnCancel_Click

    ''' <summary>
    ''' Decrypts the whole file and stores its lines in dataReadFromFile, replacing earlier
    ''' contents. On success it sets tickCount to 1, which ReadLaserName waits for. Errors while
    ''' opening, decrypting or reading propagate to the Catch in WriteLaserSettings.
    ''' </summary>
    Private Sub ReadDataFromFile(ByVal fileName As String)
        dataReadFromFile.Clear()
        Using dataFile As New FileStream(fileName, FileMode.Open, FileAccess.Read)
        Dim Des As New TripleDESCryptoServiceProvider
        Des.Key = key
        Des.IV = iv

        Dim csread As New CryptoStream(dataFile, _
            Des.CreateDecryptor, CryptoStreamMode.Read)
        Dim sr As New StreamReader(csread)
        ' Peek returns -1 only at the end of the decrypted stream, so every line is added,
        ' including a last line without a line break.
        While sr.Peek >= 0

            dataReadFromFile.Add(sr.ReadLine)
        End While
        sr.Close()
        dataFile.Close()
        End Using

        tickCount = 1 ' ready to write to laser
    End Sub 'ReadDataFromFile

    ''' <summary>
    ''' Encrypts data as ASCII with the shared key and IV. Characters outside ASCII are encoded as
    ''' '?', so the restored names can differ from the originals.
    ''' </summary>
    Private Sub WriteDataToFile(ByVal fileName As String, ByVal data As String)

        ' FileMode.OpenOrCreate does not truncate, so an old, longer file would leave stale bytes
        ' after the new ciphertext; deleting it first avoids that.
        If System.IO.File.Exists(fileName) Then System.IO.File.Delete(fileName) 'delete the existing file as it will be overwritten

        Dim writeToDataFile As New FileStream(fileName, FileMode.OpenOrCreate, FileAccess.Write)
        Dim des As New TripleDESCryptoServiceProvider
        des.Key = key
        des.IV = iv
        Dim cs As New CryptoStream(writeToDataFile, _
            des.CreateEncryptor, CryptoStreamMode.Write)
        ' Encoding.ASCII produces one byte per character, so the plaintext length equals the
        ' string length before padding to whole 8-byte blocks.
        Dim byteData As Byte() = System.Text.Encoding.ASCII.GetBytes(data)

        cs.Write(byteData, 0, byteData.Length)

        ' Closing the CryptoStream first writes the final padded block; closing only the
        ' FileStream would leave an incomplete file.
        cs.Close()
        writeToDataFile.Close()

    End Sub 'WriteDataToFile

    ''' <summary>
    ''' readLaser fixes the mode for the life of the form: True backs the laser up to a file, False
    ''' restores a file to it. Only the caption depends on it here.
    ''' </summary>
    Sub New(ByVal readLaser As Boolean)

        ' This call is required by the Windows Form Designer.
        Me.InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        readData = readLaser

        If readLaser Then
            'change caption
            Me.Text = "Clone Laser Settings: Read From Laser"
        Else
            Me.Text = "Clone Laser Settings: Write to Laser"
        End If


    End Sub

    ''' <summary>
    ''' Stops the timer so that no further tick calls ReadLaserSettings or WriteLaserSettings once
    ''' the form starts closing.
    ''' </summary>
    Private Sub cloneLaserUserSettings_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        'Turn off timers
        tmrBackupProgress.Enabled = False
    End Sub

    ''' <summary>
    ''' Runs the same cleanup as the Cancel button, including the processing-mode reset during
    ''' ClearParameterSets, before closing the form.
    ''' </summary>
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        BtnCancel_Click(Me, New EventArgs)
        Me.Close()
    End Sub
End Class
