' Programs and verifies the flash memory of a laser control card over a LaserServer serial
' connection, and separately reads back the DSP and FPGA software versions. StartCatalogueDownload
' or StartVerifyingEmbedded collects the chosen files that exist and starts a 50 ms timer. Its
' Tick handler walks a state machine, named by strings, once per file: check the extension (LDR
' maps to DSP settings, RBF to FPGA), read and match the flash device code, erase &H10000-byte
' blocks, load the file, then write it or read it back in 256-byte messages. The device-code,
' erase and write steps clear LaserMessageSuccess before sending a command, then poll that flag
' and a tick counter on later ticks to decide when to move on or give up. Progress is reported
' through DownloadStatusChanged, ProgressDetailsOfDownload and DownloadComplete, while
' StartReadingEmbeddedVersions drives a separate 250 ms timer that ends in
' SoftwareVersionDataRead.
Imports System.IO
Imports PRIRIVIK
Imports FLCONST2.LaserConstants

Public Class DownloadAndPatchFuntions
    ''' <summary>
    ''' These fields are Shared, so the file list, device settings, file bytes, read-back bytes and
    ''' connection are common to every instance of this class, while the state-machine fields
    ''' further down belong to each instance.
    ''' </summary>
    Private Shared downloadFileNames As New List(Of String)
    Private Shared downloadStruct As New DownLoadInfo
    Private Shared fileContents As New List(Of Byte)
    Private Shared listOfBytes As New List(Of Byte)
    ''' <summary>
    ''' Ticks every 50 ms as set in New; the Verify Memory Blocks step raises the interval to 2000
    ''' ms once, and Verify Results puts it back.
    ''' </summary>
    Private WithEvents downloadTmr As New Timer
    Private WithEvents readSoftwareVersions As New Timer
    ''' <summary>
    ''' Set to "Running" on each version-timer tick and cleared only when readSoftwareIndex is 3,
    ''' which is what lets the results be collected.
    ''' </summary>
    Private softwareCommands As String
    Private Shared laserServerConnection As LaserServer

    Private laserNetworkID As Byte
    Private COMPort As Byte
    Private readSoftwareIndex As Byte

    ''' <summary>
    ''' Three slots, of which only 0 (DSP) and 1 (FPGA) are filled by the version reader.
    ''' </summary>
    Private softwareVersions(2) As String

    Public Event SoftwareVersionDataRead(ByVal read As Boolean)
    ''' <summary>
    ''' Returns the array itself, so a caller holding it sees the values written by a later
    ''' completed version read.
    ''' </summary>
    Public ReadOnly Property SoftwareVersionsResponse() As String()
        Get
            Return softwareVersions
        End Get
    End Property
    ''' <summary>
    ''' Advances one step per 250 ms tick using readSoftwareIndex. Tick 0 asks zone 2, index 1,
    ''' device 2 for its version and tick 1 asks device 3; these are the devices the DSP and FPGA
    ''' download settings use for version reads. Tick 2 sends nothing and only gives the replies
    ''' time to arrive. Tick 3 copies the DSP and FPGA version strings out of LaserData, stops the
    ''' timer, raises SoftwareVersionDataRead(True), clears the status text and stops the serial
    ''' scheduler. With no connection the timer stops at once and the event reports False.
    ''' </summary>
    Protected Sub readSoftwareVersions_Elapsed(ByVal sender As Object, ByVal e As EventArgs) Handles readSoftwareVersions.Tick
        softwareCommands = "Running"
        If laserServerConnection IsNot Nothing Then
            Dim tempcommand As String
            Select Case readSoftwareIndex
                Case 0
                    tempcommand = "ReadVersionNumber," & Convert.ToString(2) & ",1," & Convert.ToString(2)
                    laserServerConnection.SerialConnection.ExecuteSingleCommunicationsTask(tempcommand)
                Case 1
                    tempcommand = "ReadVersionNumber," & Convert.ToString(2) & ",1," & Convert.ToString(3)
                    laserServerConnection.SerialConnection.ExecuteSingleCommunicationsTask(tempcommand)
                Case 3
                    softwareCommands = String.Empty
            End Select
            If softwareCommands = String.Empty Then
                ' Clears only the two slots that are refilled below as "DSP:..." and "FPGA:..."
                ' text.
                Array.Clear(softwareVersions, 0, 2)
                softwareVersions(0) = "DSP:" & laserServerConnection.LaserData.FLCC_DSP_Software(1).strVersion
                softwareVersions(1) = "FPGA:" & laserServerConnection.LaserData.FLCC_FPGA_Software(1).strVersion
                readSoftwareVersions.Stop()
                RaiseEvent SoftwareVersionDataRead(True)
                RaiseEvent DownloadStatusChanged("")
                Call laserServerConnection.SerialConnection.StopScheduler()
            End If
        Else
            readSoftwareVersions.Stop()
            RaiseEvent SoftwareVersionDataRead(False)
            Exit Sub
        End If
        ' Runs after every tick that had a connection, so indices 0, 1 and 2 each lead on to the
        ' next; by the time index 3 is passed the timer is already stopped.
        readSoftwareIndex += 1
    End Sub
    ''' <summary>
    ''' Each tick runs the step named by downloadProcess. For each file the steps run as Checking
    ''' File Status, Reading Device Code, Calculate Memory Blocks To Erase, Clearing Memory Blocks,
    ''' Open Binary File, Write Memory Blocks, Next Catalogue. In verify-only mode the erase steps
    ''' are skipped, and writing is replaced by Verify Memory Blocks and Verify Results. A failure
    ''' sets errorsFound and switches to Complete, which a later tick carries out.
    ''' </summary>
    Protected Sub downloadTmr_Elapsed(ByVal sender As Object, ByVal e As EventArgs) Handles downloadTmr.Tick
        Try
            ' Time elapsed since the run began, shown in the write and verify status lines.
            currentDataTime = Date.Now - timeDownloadsStarted

            Select Case downloadProcess
                Case Is = "Checking File Status"
                    ' In the steps that stop the timer at their start and restart it at their end,
                    ' no other Tick arrives in the middle. A step that switches to Complete relies
                    ' on that restart for Complete to run on the following tick.
                    downloadTmr.Stop()
                    ' Only .LDR and .RBF files, in any letter case because of ToUpper, can be
                    ' programmed; any other extension ends the whole run, not just this file.
                    If Path.GetExtension(downloadFileNames(catalogueNumber)).ToUpper <> ".LDR" And
                    Path.GetExtension(downloadFileNames(catalogueNumber)).ToUpper <> ".RBF" Then
                        downloadProcess = "Complete"
                        RaiseEvent DownloadStatusChanged("No files found...")
                        errorsFound = True
                    Else
                        If Path.GetExtension(downloadFileNames(catalogueNumber)).ToUpper = ".LDR" Then
                            ' LDR files target the DSP: flash at base &H30000, erased in
                            ' &H10000-byte blocks, sent through zone 2, index 1, device 7. The
                            ' manufacturer code 32 and device ID 8791 are checked in the next
                            ' step.
                            With downloadStruct
                                .sDeviceType = HardwareType.DSP
                                .lBaseAddress = &H30000
                                .lMemoryBlockSize = &HFFFF
                                .iMemoryDeviceManufacturersID = 32
                                .iMemoryDeviceID1 = 8907
                                .iMemoryDeviceID2 = 8791
                                .sFileExtension = "LDR"
                                .iZoneNumber = CType(2, LaserControlZones)
                                .iZoneIndex = 1
                                .iProgrammingDeviceNumber = CType(7, ControlZoneDevices)
                                ' This field is separate because when programming the DSP it alters the card version information making it impossible to read back.
                                .iVersionReadDeviceNumber = CType(2, ControlZoneDevices)
                            End With
                        ElseIf Path.GetExtension(downloadFileNames(catalogueNumber)).ToUpper = ".RBF" Then
                            ' RBF files target the FPGA. They differ from the DSP settings only in
                            ' device type, base address &H200000, extension and the version-read
                            ' device.
                            With downloadStruct
                                .sDeviceType = HardwareType.FPGA
                                .lBaseAddress = &H200000
                                .lMemoryBlockSize = &HFFFF
                                .iMemoryDeviceManufacturersID = 32
                                .iMemoryDeviceID1 = 8907
                                .iMemoryDeviceID2 = 8791
                                .sFileExtension = "RBF"
                                .iZoneNumber = CType(2, LaserControlZones)
                                .iZoneIndex = 1
                                .iProgrammingDeviceNumber = CType(7, ControlZoneDevices)
                                ' This field is separate because when programming the FPGA it may not alter the card version information making it possible to read back.
                                .iVersionReadDeviceNumber = CType(3, ControlZoneDevices)
                            End With
                        End If
                        RaiseEvent DownloadStatusChanged("Preparing scheduler...    ")
                        RaiseEvent ProgressDetailsOfDownload(DownLoadText.PreparingScheduler, downloadStruct.sDeviceType)
                        ' Replies get a 10000 ms timeout for the whole run; Complete and the
                        ' exception handler set it back to 2000 ms.
                        laserServerConnection.SerialConnection.SetMessageTimeoutPeriod(10000)
                        downloadProcess = "Reading Device Code"
                        RaiseEvent DownloadStatusChanged("Reading Device Code...    ")
                    End If
                    downloadTmr.Start()
                Case Is = "Reading Device Code"
                    ' The command is sent only on the first tick of this step; later ticks just
                    ' poll for the reply.
                    If downloadProcessTickCount = 0 Then
                        softwareCode = "ReadMemoryDeviceManufacturersCode," & Convert.ToString(downloadStruct.iZoneNumber) & "," & Convert.ToString(downloadStruct.iZoneIndex) & "," & Convert.ToString(downloadStruct.iProgrammingDeviceNumber)
                        ' Clearing the flag before sending means a True left over from an earlier
                        ' message cannot be taken as this reply.
                        laserServerConnection.SerialConnection.LaserMessageSuccess = False
                        laserServerConnection.SerialConnection.ExecuteSingleCommunicationsTask(softwareCode)
                    End If
                    downloadProcessTickCount += 1
                    ' And binds tighter than Or, so this reads (reply received And enough ticks)
                    ' Or BootloaderSet. The counter must pass 30 / downloadFactor: 30 ticks at
                    ' factor 1, which is about 1.5 s at 50 ms, or 6 ticks at factor 5.
                    If laserServerConnection.SerialConnection.LaserMessageSuccess And downloadProcessTickCount > (30 / downloadFactor) Or BootloaderSet Then
                        RaiseEvent ProgressDetailsOfDownload(DownLoadText.ReadingDeviceCode, downloadStruct.sDeviceType)
                        downloadProcessTickCount = 1
                        ' The card's reply is read from LaserData.FLCC_FlashMemory(1), not from
                        ' the result of the call that sent the request.
                        Dim tempMemID As String = laserServerConnection.LaserData.FLCC_FlashMemory(1).strMemoryDeviceID
                        Dim tempMemManufacturers As String = laserServerConnection.LaserData.FLCC_FlashMemory(1).strMemoryDeviceManufacturersCode
                        ' Val turns the stored strings into numbers, so a blank or non-numeric
                        ' reply gives 0 and fails the match. Only iMemoryDeviceID2 and the
                        ' manufacturer code are compared, and BootloaderSet skips the check
                        ' entirely.
                        If Val(tempMemID) = downloadStruct.iMemoryDeviceID2 And Val(tempMemManufacturers) = downloadStruct.iMemoryDeviceManufacturersID Or BootloaderSet Then
                            ' Verify-only runs skip erasing and go straight to loading the file.
                            If verifyOnly Then
                                downloadProcess = "Open Binary File"
                                RaiseEvent DownloadStatusChanged("Opening Binary File...")
                                laserServerConnection.SerialConnection.LaserMessageSuccess = False
                            Else
                                downloadProcess = "Calculate Memory Blocks To Erase"
                                RaiseEvent DownloadStatusChanged("Calculate Memory Blocks To Erase...")
                            End If
                        Else
                            downloadProcess = "Complete"
                            errorsFound = True
                            RaiseEvent DownloadStatusChanged("Manufacturers ID and Device ID don't match stopping download...")
                        End If
                        ' Leaves the counter at 0. Clearing Memory Blocks uses it as its overall
                        ' timeout count, and Open Binary File requires 0 before it loads the file.
                        downloadProcessTickCount = 0
                    End If
                    ' Only reached while still waiting, because a matched reply resets the
                    ' counter. 60 ticks is about 3 s at 50 ms; a reply that has not arrived by
                    ' then ends the run.
                    If downloadProcessTickCount > 60 Then
                        downloadProcess = "Complete"
                        errorsFound = True
                        RaiseEvent DownloadStatusChanged("No response from control card during card ID request...")
                    End If
                Case Is = "Calculate Memory Blocks To Erase"
                    RaiseEvent ProgressDetailsOfDownload(DownLoadText.CalculateMemoryBlocksToErase, downloadStruct.sDeviceType)
                    ' The file length is divided by the &H10000 erase step, lMemoryBlockSize + 1.
                    ' A 131072-byte file gives 131072 / 65536 = 2 blocks.
                    blocksToErase = Math.Ceiling(FileLen(downloadFileNames(catalogueNumber)) / CDbl(downloadStruct.lMemoryBlockSize + 1))
                    ' blockEraseNumber counts the erase commands sent so far and also picks each
                    ' block's address.
                    blockEraseNumber = 0
                    downloadProcess = "Clearing Memory Blocks"
                    RaiseEvent DownloadStatusChanged("Clearing Memory Blocks...Number of blocks: " & Convert.ToString(blocksToErase))
                Case Is = "Clearing Memory Blocks"
                    ' A new erase goes out on the first pass, or once the previous erase has been
                    ' acknowledged, and only while blocks remain, so at most one erase is
                    ' outstanding.
                    If (blockEraseNumber = 0 Or laserServerConnection.SerialConnection.LaserMessageSuccess) And blockEraseNumber < blocksToErase Then
                        RaiseEvent DownloadStatusChanged("Clearing Memory Block..." & Convert.ToString(blockEraseNumber + 1) & " of " & Convert.ToString(blocksToErase))
                        laserServerConnection.SerialConnection.LaserMessageSuccess = False
                        ' Each block address is lBaseAddress + &H10000 * blockEraseNumber. For the
                        ' DSP, block 1 is &H30000 + &H10000 = &H40000, sent as the decimal text
                        ' 262144.
                        laserServerConnection.SerialConnection.ExecuteSingleCommunicationsTask("MemoryErase,2,1," & Convert.ToString(downloadStruct.iProgrammingDeviceNumber) & "," & Convert.ToString(downloadStruct.lBaseAddress + (downloadStruct.lMemoryBlockSize + 1) * blockEraseNumber))
                        blockEraseNumber += 1
                    End If
                    downloadProcessTickCount += 1
                    ' Moves on only after the last erase is acknowledged. With 2 blocks,
                    ' blockEraseNumber becomes 2 after the second send, 2 > 1 holds, and the step
                    ' then waits for LaserMessageSuccess.
                    If laserServerConnection.SerialConnection.LaserMessageSuccess And blockEraseNumber > (blocksToErase - 1) Then
                        RaiseEvent ProgressDetailsOfDownload(DownLoadText.ClearingMemoryBlocks, downloadStruct.sDeviceType)
                        downloadProcess = "Open Binary File"
                        RaiseEvent DownloadStatusChanged("Opening Binary File...")
                        downloadProcessTickCount = 0
                        laserServerConnection.SerialConnection.LaserMessageSuccess = False
                    End If
                    ' The counter is not reset between blocks, so 500 ticks (about 25 s at 50 ms)
                    ' covers erasing all blocks together.
                    If downloadProcessTickCount > 500 Then
                        errorsFound = True
                        downloadProcess = "Complete"
                        RaiseEvent DownloadStatusChanged("No response from control card during memory erase...")
                    End If
                Case Is = "Open Binary File"
                    ' The file is loaded only when the counter is 0; both ways into this step
                    ' leave it at 0.
                    downloadTmr.Stop()
                    If downloadProcessTickCount = 0 Then
                        ' The whole file is held in memory byte by byte. The same fileContents is
                        ' later sliced into write blocks or compared with the read-back bytes.
                        fileContents.Clear()
                        Using fileNumber As New BinaryReader(File.Open(downloadFileNames(catalogueNumber), FileMode.Open))
                            For k = 0 To fileNumber.BaseStream.Length - 1
                                fileContents.Add(fileNumber.ReadByte)
                            Next
                        End Using
                        RaiseEvent ProgressDetailsOfDownload(DownLoadText.OpeningBinaryFile, downloadStruct.sDeviceType)
                        RaiseEvent DownloadStatusChanged("Opening Binary File...Length of file: " & Convert.ToString(fileContents.Count))
                        ' The mode chosen at start decides the next step, and both start from
                        ' block 0.
                        downloadProcess = IIf(verifyOnly, "Verify Memory Blocks", "Write Memory Blocks")
                        blockNumber = 0
                        blockNumberProgress = 0
                    End If
                    downloadTmr.Start()
                Case Is = "Write Memory Blocks"
                    downloadTmr.Stop()
                    ' A block is sent only when blockNumberProgress has caught up with
                    ' blockNumber, meaning the previous block was acknowledged, and the counter is
                    ' back at 0. This keeps one write outstanding at a time.
                    If blockNumberProgress = blockNumber And downloadProcessTickCount = 0 Then
                        downloadProcessTickCount += 1
                        ' downloadTotal is the number of full 256-byte blocks. The block numbered
                        ' downloadTotal holds the remainder and is marked last by setting
                        ' blockNumberProgress to -1. A 600-byte file gives blocks 0 and 1 of 256
                        ' bytes and block 2 of 88 bytes.
                        downloadTotal = fileContents.Count \ blockSize
                        thisBlockBaseAddress = downloadStruct.lBaseAddress + blockNumber * blockSize
                        If blockNumber = downloadTotal Then
                            currentBlockLength = fileContents.Count Mod blockSize
                            blockNumberProgress = -1
                        Else
                            currentBlockLength = blockSize
                        End If
                        ' When the file length is an exact multiple of 256, such as 512 bytes, the
                        ' last block has length 0 and nothing is sent. LaserMessageSuccess still
                        ' holds the previous acknowledgement, so after the usual wait the step
                        ' moves on to Next Catalogue.
                        If currentBlockLength > 0 Then
                            ReDim programData(currentBlockLength)
                            ' Copies block n's bytes starting from file offset n * 256; block 2
                            ' starts at offset 512.
                            For blockNum = 1 To currentBlockLength
                                programData(blockNum) = fileContents(blockNumber * blockSize + blockNum - 1)
                            Next
                            laserServerConnection.SerialConnection.LaserMessageSuccess = False
                            ' The bytes travel as decimal numbers joined by colons, with the
                            ' trailing colon removed, as in 12:0:255.
                            Dim tempString As String = String.Empty
                            For Each i As Byte In programData
                                tempString = tempString & i.ToString & ":"
                            Next
                            tempString = tempString.Remove(tempString.Count - 1, 1)
                            ' The write command carries zone, index, programming device, start
                            ' address, length, then the byte list. The start address is
                            ' lBaseAddress + blockNumber * 256, so FPGA block 3 is at &H200300.
                            softwareCode = "MemoryWrite," & Convert.ToString(downloadStruct.iZoneNumber) & "," & Convert.ToString(downloadStruct.iZoneIndex) & "," & Convert.ToString(downloadStruct.iProgrammingDeviceNumber) & "," & Convert.ToString(thisBlockBaseAddress) & "," & Convert.ToString(currentBlockLength) & "," & tempString
                            laserServerConnection.SerialConnection.ExecuteSingleCommunicationsTask(softwareCode)
                            RaiseEvent DownloadStatusChanged("Writing Block... " & Convert.ToString(blockNumber) & " of " & Convert.ToString(downloadTotal) & "    Download Time: " &
                                    Convert.ToString(currentDataTime.Minutes) & " mins " & Convert.ToString(currentDataTime.Seconds) & " secs")

                            blockNumber += 1
                        End If
                    End If
                    downloadProcessTickCount += 1
                    ' An acknowledged write still waits until the counter passes 10 /
                    ' downloadFactor: 10 ticks at factor 1, 2 at factor 5. Resetting the counter
                    ' to 0 and raising blockNumberProgress to equal blockNumber lets the next tick
                    ' send the next block; a progress of -1 means the last block is done.
                    If laserServerConnection.SerialConnection.LaserMessageSuccess And downloadProcessTickCount > (10 / downloadFactor) Then
                        downloadProcessTickCount = 0
                        If blockNumberProgress = -1 Then
                            downloadProcess = "Next Catalogue"
                            RaiseEvent ProgressDetailsOfDownload(DownLoadText.WritingBlock, downloadStruct.sDeviceType)
                        Else
                            blockNumberProgress += 1
                        End If
                    End If
                    ' The counter restarts for each block, so this is a wait of 500 ticks per
                    ' block.
                    If downloadProcessTickCount = 500 Then
                        errorsFound = True
                        downloadProcess = "Complete"

                        RaiseEvent DownloadStatusChanged("No response from control card during memory write...")
                    End If
                    downloadTmr.Start()
                Case Is = "Verify Memory Blocks"
                    downloadTmr.Stop()
                    ' Uses the same block paging as the write step, but each block is requested
                    ' with MemoryRead.
                    If blockNumberProgress = blockNumber And downloadProcessTickCount = 0 Then
                        downloadProcessTickCount += 1
                        downloadTotal = fileContents.Count \ blockSize
                        thisBlockBaseAddress = downloadStruct.lBaseAddress + blockNumber * blockSize
                        If blockNumber = downloadTotal Then
                            currentBlockLength = fileContents.Count Mod blockSize
                            blockNumberProgress = -1
                        Else
                            currentBlockLength = blockSize
                        End If
                        If currentBlockLength > 0 Then
                            laserServerConnection.SerialConnection.LaserMessageSuccess = False
                            softwareCode = "MemoryRead," & Convert.ToString(downloadStruct.iZoneNumber) & "," & Convert.ToString(downloadStruct.iZoneIndex) & "," & Convert.ToString(downloadStruct.iProgrammingDeviceNumber) & "," & Convert.ToString(thisBlockBaseAddress) & "," & Convert.ToString(currentBlockLength)
                            laserServerConnection.SerialConnection.ExecuteSingleCommunicationsTask(softwareCode)
                            RaiseEvent DownloadStatusChanged("Verifying Block... " & Convert.ToString(blockNumber) & " of " & Convert.ToString(downloadTotal) & "    Verify Time: " &
                                Convert.ToString(currentDataTime.Minutes) & " mins " & Convert.ToString(currentDataTime.Seconds) & " secs")
                            blockNumber += 1
                        End If
                    End If
                    downloadProcessTickCount += 1
                    ' Reads advance on the tick count alone, without waiting for
                    ' LaserMessageSuccess, so several reads may be in flight; the collected bytes
                    ' are only examined in Verify Results.
                    If downloadProcessTickCount > (10 / downloadFactor) Then
                        downloadProcessTickCount = 0
                        If blockNumberProgress = -1 Then
                            downloadProcess = "Verify Results"
                            RaiseEvent ProgressDetailsOfDownload(DownLoadText.ReadingBlock, downloadStruct.sDeviceType)
                            ' A single 2000 ms wait before Verify Results gives the last replies
                            ' time to arrive.
                            downloadTmr.Interval = 2000
                        Else
                            blockNumberProgress += 1
                        End If
                    End If
                    If downloadProcessTickCount = 500 Then
                        errorsFound = True
                        downloadProcess = "Complete"
                        RaiseEvent DownloadStatusChanged("No response from control card during memory read...")
                    End If
                    downloadTmr.Start()
                Case Is = "Verify Results"
                    downloadTmr.Stop()
                    ' Back to 50 ms, so an empty read-back is polled quickly.
                    downloadTmr.Interval = 50
                    'Run Verify Checking.

                    listOfBytes = SerialConnection.ReadMemoryContentsFromLaser
                    ' listOfBytes has just been replaced by
                    ' SerialConnection.ReadMemoryContentsFromLaser. An empty list means nothing
                    ' has arrived yet, and it is polled up to 500 ticks.
                    If listOfBytes.Count = 0 Then
                        ' No values yet...'
                        downloadProcessTickCount += 1
                        If downloadProcessTickCount = 500 Then
                            errorsFound = True
                            downloadProcess = "Complete"
                            RaiseEvent DownloadStatusChanged("Verify did not complete...   memoryRead Count = " & listOfBytes.Count.ToString)
                        End If
                    Else
                        verifyPassed = True
                        Dim verifySuccess As Integer = 0
                        ' A length mismatch fails at once. Otherwise bytes are compared in order
                        ' and the loop stops at the first difference, so verifySuccess counts the
                        ' matching leading bytes; a 1000-byte file that first differs at index 400
                        ' reports 400 matches.
                        If fileContents.Count <> listOfBytes.Count Then
                            verifyPassed = False
                        Else
                            For a As Integer = 0 To fileContents.Count - 1
                                If fileContents(a) = listOfBytes(a) Then
                                    verifySuccess += 1
                                Else
                                    verifyPassed = False
                                    Exit For
                                End If
                            Next
                            If verifySuccess <> fileContents.Count Then
                                verifyPassed = False
                            End If
                        End If

                        ' A failed verify ends the run. The dialog opens while the timer is
                        ' stopped, and Yes saves the bytes read back from the card, not the file.
                        If Not verifyPassed Then
                            Dim msgbox As New frmMsgBox
                            errorsFound = True
                            downloadProcess = "Complete"
                            RaiseEvent DownloadStatusChanged("Verify failed...")
                            Dim result As DialogResult = MessageBox.Show("FAILED File Contents byte count = " & fileContents.Count.ToString &
                    ", Memory Contents byte count = " & listOfBytes.Count.ToString &
                    ", Number of matching bytes = " & verifySuccess.ToString & Environment.NewLine & Environment.NewLine &
                    "Do you wish to save the memory contents to file?", My.Resources.FiberViewResource.rs_VerifySoftware, MessageBoxButtons.YesNo)
                            If result = DialogResult.Yes Then
                                Call SaveMemContentsToFile()
                            End If
                        Else
                            downloadProcessTickCount = 0
                            downloadProcess = "Next Catalogue"
                            RaiseEvent ProgressDetailsOfDownload(DownLoadText.ReadingBlock, downloadStruct.sDeviceType)
                        End If
                        If downloadProcessTickCount = 500 Then
                            errorsFound = True
                            downloadProcess = "Complete"
                            RaiseEvent DownloadStatusChanged("Verify did not complete...   memoryRead Count = " & listOfBytes.Count.ToString)
                        End If
                    End If
                    downloadTmr.Start()

                Case Is = "Next Catalogue"
                    ' After the last file, a verify-only run that passed offers to save the
                    ' read-back bytes of that final file.
                    If catalogueNumber = downloadFileNames.Count - 1 Then
                        downloadProcess = "Complete"
                        If verifyOnly And verifyPassed Then
                            Dim msgbox As New frmMsgBox
                            Dim result As DialogResult = MessageBox.Show("PASSED File Contents have been checked against memory contents and each byte has been verified and is correct. The verification process was a success" & Environment.NewLine & Environment.NewLine &
                    "Do you wish to save the memory contents to file?", My.Resources.FiberViewResource.rs_VerifySoftware, MessageBoxButtons.YesNo)
                            If result = DialogResult.Yes Then
                                Call SaveMemContentsToFile()
                            End If
                        End If
                    Else
                        ' Otherwise the next file in the list starts again from Checking File
                        ' Status, with errorsFound cleared.
                        catalogueNumber += 1
                        downloadProcess = "Checking File Status"
                        errorsFound = False
                    End If
                Case Is = "Complete"
                    ' Restores the settings for the whole run: verifyOnly off, a 2000 ms reply
                    ' timeout, DownloadingToLaserEmbedded off and the timer stopped.
                    verifyOnly = False
                    laserServerConnection.SerialConnection.SetMessageTimeoutPeriod(2000)
                    laserServerConnection.SerialConnection.DownloadingToLaserEmbedded = False
                    downloadTmr.Stop()
                    ' The status text is cleared only on success, so an error message stays on
                    ' screen when DownloadComplete is raised.
                    If errorsFound = False Then
                        RaiseEvent DownloadStatusChanged("")
                    End If
                    RaiseEvent DownloadComplete()
            End Select
        Catch ex As Exception
            ' An exception skips the Complete state, so DownloadingToLaserEmbedded keeps its
            ' current value.
            downloadTmr.Stop()
            verifyOnly = False
            ' The Nothing check is needed because StartVerifyingEmbedded stores the connection it
            ' is given, even when it is Nothing.
            If laserServerConnection IsNot Nothing Then
                laserServerConnection.SerialConnection.SetMessageTimeoutPeriod(2000)
            End If
            RaiseEvent DownloadStatusChanged("DownloadError: " & ex.Message.ToString)
            RaiseEvent DownloadComplete()
        End Try
    End Sub
    ''' <summary>
    ''' Saves the bytes read back from the card, not the source file, and any error is shown to the user.
    ''' </summary>
    Private Sub SaveMemContentsToFile()
        Try
            Dim saveFileDLG As New SaveFileDialog
            saveFileDLG.Title = "Save Memory Contents To File"
            ' The default name takes the extension of the device configured last, such as
            ' FlashMemContents.RBF.
            saveFileDLG.FileName = "FlashMemContents." & downloadStruct.sFileExtension
            If saveFileDLG.ShowDialog() = DialogResult.OK AndAlso saveFileDLG.FileName <> "" Then
                Dim newStream As FileStream = saveFileDLG.OpenFile()
                If listOfBytes.Count > 0 Then
                    For Each temp In listOfBytes
                        newStream.WriteByte(CByte(temp))
                    Next
                End If
                newStream.Close()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Save Memory Contents To File")
        End Try
    End Sub
    ''' <summary>
    ''' Does nothing and raises no event when the dictionary is empty. Only entries whose value is
    ''' True and whose file exists are queued, in the dictionary's enumeration order. verifyOnly is
    ''' not set here, so a write run depends on Complete or the exception handler having cleared it
    ''' after any earlier verify.
    ''' </summary>
    Public Sub StartCatalogueDownload(ByVal connection As LaserServer, ByVal COMSPort As Byte, ByVal laserID As Byte, ByVal fileNames As Dictionary(Of String, Boolean))
        If fileNames.Count > 0 Then
            If connection Is Nothing Then
                ' A Nothing connection is replaced with a new LaserServer, so the download steps
                ' always have an object to call.
                laserServerConnection = New LaserServer
            Else
                laserServerConnection = connection
            End If

            COMPort = COMSPort
            laserNetworkID = laserID

            downloadProcessTickCount = 0
            catalogueNumber = 0

            downloadFileNames.Clear()

            downloadProcess = "Checking File Status"

            For Each x As KeyValuePair(Of String, Boolean) In fileNames
                If x.Value Then
                    If File.Exists(x.Key) Then
                        downloadFileNames.Add(x.Key)
                    End If
                End If
            Next

            ' The start time, error flag and speed factor are set before the first tick reads
            ' them; with no qualifying file, DownloadComplete is raised straight away.
            If downloadFileNames.Count > 0 Then
                timeDownloadsStarted = Date.Now
                errorsFound = False
                downloadFactor = GetDownloadSpeedFactor()
                downloadTmr.Start()
            Else
                downloadProcess = "No Files exist.."
                RaiseEvent DownloadComplete()
            End If
        End If
    End Sub
    Private verifyOnly As Boolean = False
    ''' <summary>
    ''' Starts the same state machine in verify-only mode. It differs from StartCatalogueDownload in
    ''' setting verifyOnly, taking the connection as given, and setting VerifyingEmbedded.
    ''' </summary>
    Public Sub StartVerifyingEmbedded(ByVal connection As LaserServer, ByVal COMSPort As Byte, ByVal laserID As Byte, ByVal fileNames As Dictionary(Of String, Boolean))
        If fileNames.Count > 0 Then
            verifyOnly = True
            laserServerConnection = connection
            COMPort = COMSPort
            laserNetworkID = laserID
            downloadProcessTickCount = 0
            catalogueNumber = 0
            downloadFileNames.Clear()
            downloadProcess = "Checking File Status"
            For Each x As KeyValuePair(Of String, Boolean) In fileNames
                If x.Value Then
                    If File.Exists(x.Key) Then
                        downloadFileNames.Add(x.Key)
                    End If
                End If
            Next
            If downloadFileNames.Count > 0 Then
                timeDownloadsStarted = Date.Now
                errorsFound = False
                downloadFactor = GetDownloadSpeedFactor()
                ' The flag is set on frmStart.LaserServerConnection, not on the connection passed
                ' in.
                frmStart.LaserServerConnection.SerialConnection.VerifyingEmbedded = True
                downloadTmr.Start()
            Else
                downloadProcess = "No Files exist.."
                RaiseEvent DownloadComplete()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Divisor for the tick waits: 30 / factor in the device-code step and 10 / factor in the write
    ''' and read steps, so factor 5 waits a fifth as long as factor 1. Baud57600 and BaudEthernet
    ''' share the value 5.
    ''' </summary>
    Public Enum DownloadSpeedFactor
        <StringValue("9600")> Baud9600 = 1
        <StringValue("57600")> Baud57600 = 5
        <StringValue("Ethernet")> BaudEthernet = 5
    End Enum
    ''' <summary>
    ''' Defaults to Baud57600. Only connection type 0 with lonBaudRate 9600 gives Baud9600, and type
    ''' 0 with any other rate keeps the default.
    ''' </summary>
    Public Function GetDownloadSpeedFactor() As DownloadAndPatchFuntions.DownloadSpeedFactor
        GetDownloadSpeedFactor = DownloadSpeedFactor.Baud57600
        If typeOfLaserCommunication = CType(1, FLCONST2.LaserConstants.TypeOfLaserConnection) Then
            GetDownloadSpeedFactor = DownloadSpeedFactor.Baud57600
        ElseIf typeOfLaserCommunication = CType(0, FLCONST2.LaserConstants.TypeOfLaserConnection) Then
            If lonBaudRate = 9600 Then
                GetDownloadSpeedFactor = DownloadAndPatchFuntions.DownloadSpeedFactor.Baud9600
            End If
            If lonBaudRate = 57600 Then
                GetDownloadSpeedFactor = DownloadAndPatchFuntions.DownloadSpeedFactor.Baud57600
            End If
        End If
    End Function
    ''' <summary>
    ''' Writes the shared connection field, so it replaces the connection used by any download in
    ''' progress.
    ''' </summary>
    Public Sub StartReadingEmbeddedVersions(ByVal connection As LaserServer, ByVal COMSPort As Byte, ByVal laserID As Byte)
        laserServerConnection = connection
        COMPort = COMSPort
        laserNetworkID = laserID

        ' At 250 ms per tick, the four steps take about one second.
        readSoftwareVersions.Start()
        readSoftwareIndex = 0
    End Sub
    Private blocksToErase As Integer
    Private blockEraseNumber As Integer
    ''' <summary>
    ''' blockNumber is the next block to send; blockNumberProgress counts the acknowledged blocks,
    ''' or is -1 once the last block has been sent.
    ''' </summary>
    Private blockNumber As Long
    Private blockNumberProgress As Long
    ''' <summary>
    ''' Holds the current step name; downloadProcessTickCount is both the send gate and the timeout
    ''' counter within a step.
    ''' </summary>
    Private downloadProcess As String
    Private downloadProcessTickCount As Integer
    ''' <summary>
    ''' Index into downloadFileNames of the file being processed.
    ''' </summary>
    Private catalogueNumber As Byte
    Private thisBlockBaseAddress As Long
    Private downloadTotal As Long
    Private currentBlockLength As Integer
    Private softwareCode As String
    Private programData() As Byte
    Private timeDownloadsStarted As Date = Nothing
    Private currentDataTime As New TimeSpan
    Private errorsFound As Boolean = False
    Private downloadFactor As DownloadSpeedFactor = DownloadSpeedFactor.Baud9600
    Private errorList As String = ""
    Private errorResult As String = "Passed"
    ''' <summary>
    ''' Held as text but used in arithmetic as 256, the number of bytes per write or read message.
    ''' </summary>
    Private blockSize As String = 256
    Private verifyPassed As Boolean = True
    ''' <summary>
    ''' Sets the tick rates: 250 ms for version reads and 50 ms for the download steps.
    ''' </summary>
    Public Sub New()
        readSoftwareVersions.Interval = 250
        downloadTmr.Interval = 50
    End Sub
    ''' <summary>
    ''' Programming settings for one device, filled in by Checking File Status and read by every
    ''' later step for that file.
    ''' </summary>
    Private Structure DownLoadInfo
        Dim sDeviceType As HardwareType
        Dim lBaseAddress As Long
        Dim lMemoryBlockSize As Long
        Dim iMemoryDeviceManufacturersID As Integer
        Dim iMemoryDeviceID1 As Integer
        Dim iMemoryDeviceID2 As Integer
        Dim sFileExtension As String
        Dim iZoneNumber As LaserControlZones
        Dim iZoneIndex As Byte
        Dim iProgrammingDeviceNumber As ControlZoneDevices
        Dim iVersionReadDeviceNumber As ControlZoneDevices
    End Structure
    Public Enum HardwareType
        <StringValue("DSP")> DSP = 1
        <StringValue("FPGA")> FPGA = 2
    End Enum
    ''' <summary>
    ''' Values passed with ProgressDetailsOfDownload; each StringValue attribute carries the display
    ''' text.
    ''' </summary>
    Public Enum DownLoadText
        <StringValue("Preparing scheduler")> PreparingScheduler = 1
        <StringValue("Reading Device Code")> ReadingDeviceCode = 2
        <StringValue("Calculate Memory Blocks To Erase")> CalculateMemoryBlocksToErase = 3
        <StringValue("Clearing Memory Blocks")> ClearingMemoryBlocks = 4
        <StringValue("Opening Binary File")> OpeningBinaryFile = 5
        <StringValue("Writing Block")> WritingBlock = 6
        <StringValue("Reading Block")> ReadingBlock = 7
        <StringValue("Restarting Firmware")> RestartingFirmware = 8
    End Enum
    ''' <summary>
    ''' Attribute holding display text for enum members; the text is read back through cl.
    ''' </summary>
    Public Class StringValue
        Inherits Attribute

        Private _value As String

        Public Sub New(ByVal value As String)
            _value = value
        End Sub

        Public ReadOnly Property cl() As String
            Get
                Return _value
            End Get
        End Property

    End Class
    ''' <summary>
    ''' Raised when a run ends, whether through Complete, an exception, or finding no usable files.
    ''' </summary>
    Public Event DownloadComplete()
    Public Event ProgressDetailsOfDownload(ByVal text As DownLoadText, ByVal hardware As HardwareType)
    Public Event DownloadStatusChanged(ByVal status As String)
End Class
