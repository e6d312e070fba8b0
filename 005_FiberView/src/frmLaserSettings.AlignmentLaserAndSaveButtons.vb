Imports FiberViewClassLib.clsLaserSpecification
Imports XComponent.SliderBar
Imports FiberViewClassLib.clsHardwareSpecification
Imports FiberViewClassLib.clsShutterHardware
Imports System.ComponentModel
Imports LaserType = FLCONST2.LaserConstants.LaserType

Partial Public Class frmLaserSettings
    Inherits System.Windows.Forms.Form

#Region "Declarations"

    ''' <summary>
    ''' Supplies BaseCurrentUserKey, the registry root that the save handlers below extend with the
    ''' laser serial number and Config.
    ''' </summary>
    Dim BrandString As New FiberViewClassLib.clsBrandingStrings

    Private simmerModeInit As Integer = 0
    Private serialNumber As String = ""
    Private fileType As String = ""
    Private action As String = ""
    Private existingVendorCode As String = ""
    Private newVendorCode As String = ""
    Private eD As String = ""
    Private eM As String = ""
    Private eY As String = ""
    Private wD As String = ""
    Private wM As String = ""
    Private wY As String = ""
    Private tD As String = ""
    Private tM As String = ""
    Private tY As String = ""
    Private tH As String = ""
    Private tMin As String = ""
    Private extendPaddingData As String = ""
    Private setTimePaddingData As String = ""
    Private endPaddingData As String = ""
    Private msgData As String = ""
    ''' <summary>
    ''' This is only a starting text. tmrTimelockRequest_Tick replaces it with the laser's
    ''' TimelockCompliance reply before testing it.
    ''' </summary>
    Private responseString As String = My.Resources.FiberViewResource.rs_File & " " & My.Resources.FiberViewResource.rs_DownloadProcessFinished
    Private ralCount As Integer = 0
    Private intUpdateSolenoidPauseTime As Integer = 0
    Private douSolenoidSetState As Double = 0
    Private solenoidState As Boolean = 0
    Private booGUILoading As Boolean = True
    Private selectedSolenoidState As Boolean = True
    Private booFirstPointDiodeClick As Boolean = False
    Private currentNoShutterOptionRemoteState As Boolean = False
    ''' <summary>
    ''' This is True from the end of frmOptions_Load until frmLaserSettings_Shown clears it.
    ''' ProcessCheckBox ignores grid clicks while it is set.
    ''' </summary>
    Private formFirstShown As Boolean = False

    Private btnDLLocEn As New Point(10, 192)
    Private prgTOLocEn As New Point(10, 227)
    Private prgTOSizEn As New Point(328, 23)
    Private btnDLLocDi As New Point(10, 29)
    Private prgTOLocDi As New Point(185, 29)
    Private prgTOSizDi As New Point(153, 23)


    ''' <summary>
    ''' This is the default header for DPSO alignment messages. GetRALHeaderString may swap it for a
    ''' variant that differs only in the fourth field.
    ''' </summary>
    Private headerStr As String = "&H00,&H00,&H01,&H11,&H00,&H2,"
    ''' <summary>
    ''' This is appended after the direction and magnitude fields in every DPSO increase or decrease
    ''' message.
    ''' </summary>
    Private tailStr As String = "&H00,&H00,&H00,&H00,&H00,&H00"
    ''' <summary>
    ''' The constructor gives this bold 8.25 pt Verdana font to the slider.
    ''' </summary>
    Private trackBarFont As New Font("Verdana", 8.25!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))

#End Region

#Region "TimelockSettings"

    ''' <summary>
    ''' Runs the timelock download one step per tick. When fileType is empty, the tick reads the
    ''' laser's reply to the previous step; otherwise it sends the step that fileType names.
    ''' EnableFileType leads to SetCurrentTime and then to ExtendFileType, with action holding the
    ''' next step. Each send ends in waitForResponse, which clears fileType and restarts the timer
    ''' so that the next tick reads the reply.
    ''' </summary>
    Private Sub tmrTimelockRequest_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrTimelockRequest.Tick

        ' The timer is stopped at once, and waitForResponse turns it back on after each send.
        tmrTimelockRequest.Enabled = False

        If fileType = "" Then

            responseString = frmStart.LaserServerConnection.LaserData.TimelockCompliance

            ' A reply of 0 means the step succeeded. If action names a further step, fileType
            ' takes it so that the Select Case below sends it in this same tick, and newVendorCode
            ' becomes existingVendorCode, the last field of every later SetTimelock command. With
            ' no further step, the download is reported finished and the form leaves download
            ' mode.
            If responseString <> String.Empty AndAlso IsNumeric(responseString) AndAlso CDbl(responseString) = 0 Then
                If action = "SetCurrentTime" Or action = "ExtendFileType" Then
                    fileType = action
                    existingVendorCode = newVendorCode
                Else
                    Dim msgBox As New frmMsgBox
                    msgBox.ShowDialog(My.Resources.FiberViewResource.rs_Information, My.Resources.FiberViewResource.rs_DownloadProcessFinished & ": ", My.Resources.FiberViewResource.rs_Success, "", MessageBoxButtons.OK)
                    DownloadingBinFileFormActions(False)
                End If
            ElseIf responseString = String.Empty Then
            Else
                ' Any other non-empty reply is an error, so action is cleared to end the chain.
                ' The listed codes become resource messages, and any other code is shown as
                ' received. An empty reply matches neither branch and leaves fileType empty.
                action = ""
                Dim msgBox As New frmMsgBox
                Select Case responseString
                    Case 6
                        responseString = My.Resources.FiberViewResource.rs_frmStart_Parameter_Not_Recognised
                    Case 21
                        responseString = My.Resources.FiberViewResource.rs_frmStart_Parameter_Out_Of_Range
                    Case 23
                        responseString = My.Resources.FiberViewResource.rs_CommandLengthIncorrect
                    Case "fe"
                        responseString = My.Resources.FiberViewResource.rs_frmStart_Data_Error
                    Case "ff"
                        responseString = My.Resources.FiberViewResource.rs_frmStart_Unknown_Command
                End Select
                msgBox.ShowDialog(My.Resources.FiberViewResource.rs_Error, My.Resources.FiberViewResource.rs_DownloadProcessFinished & ": ", responseString, "", MessageBoxButtons.OK)
                DownloadingBinFileFormActions(False)
            End If
        End If

        ' Sends the step named by fileType as "SetTimelock,step,data,existingVendorCode". Only
        ' EnableFileType, SetCurrentTime and ExtendFileType set a follow-on action; EndFileType
        ' and ResetCodeFileType leave action as it was.
        Select Case fileType
            Case "EndFileType"
                frmStart.ExecuteSingleCommunicationsTask("SetTimelock," & fileType & "," & endPaddingData & "," & existingVendorCode)
                waitForResponse()
            Case "EnableFileType"
                frmStart.ExecuteSingleCommunicationsTask("SetTimelock," & fileType & "," & newVendorCode & "," & existingVendorCode)
                action = "SetCurrentTime"
                waitForResponse()
            Case "SetCurrentTime"
                Dim dtnow As Date = Date.Now
                ' Single characters of setTimePaddingData are interleaved with the clock as
                ' pad0:month:pad1:day:pad2:hour:year:pad3:minute:pad4, so setTimePaddingData must
                ' hold at least five characters. Numbers are unpadded, so at 9:05 the hour is sent
                ' as 9 and the minute as 5.
                msgData = CStr(setTimePaddingData(0)) & ":" & dtnow.Month.ToString & ":" & setTimePaddingData(1) & ":" & dtnow.Day.ToString & ":" & setTimePaddingData(2) & ":" & dtnow.Hour.ToString & ":" & dtnow.Year.ToString & ":" & setTimePaddingData(3) & ":" & dtnow.Minute.ToString & ":" & setTimePaddingData(4)
                frmStart.ExecuteSingleCommunicationsTask("SetTimelock," & fileType & "," & msgData & "," & existingVendorCode)
                action = "ExtendFileType"
                waitForResponse()
            Case "ExtendFileType"
                ' Uses the same interleaving for the extension,
                ' pad0:eY:wD:pad1:eD:eM:wY:pad2:pad3:wM, so extendPaddingData must hold at least
                ' four characters.
                msgData = CStr(extendPaddingData(0)) & ":" & eY & ":" & wD & ":" & extendPaddingData(1) & ":" & eD & ":" & eM & ":" & wY & ":" & extendPaddingData(2) & ":" & extendPaddingData(3) & ":" & wM
                frmStart.ExecuteSingleCommunicationsTask("SetTimelock," & fileType & "," & msgData & "," & existingVendorCode)
                action = ""
                waitForResponse()
            Case "ResetCodeFileType"
                frmStart.ExecuteSingleCommunicationsTask("SetTimelock," & fileType & "," & newVendorCode & "," & existingVendorCode)
                waitForResponse()
        End Select

    End Sub

    ''' <summary>
    ''' Clearing fileType makes the next tick read the reply instead of resending the step. That
    ''' tick then picks the following step from action.
    ''' </summary>
    Private Sub waitForResponse()

        fileType = ""
        tmrTimelockRequest.Enabled = True

    End Sub

    ''' <summary>
    ''' Decrypts the whole file with TripleDES through a CryptoStream and returns the plain text.
    ''' The key and IV set here must match the ones the file was encrypted with. Errors from opening
    ''' or reading go to the caller, and both DownloadBinFile and SaveBinFile catch them. No return
    ''' type is declared, so the String comes back as Object.
    ''' </summary>
    Private Function DecryptFile(ByVal sInputFilename As String)

        Dim TDESalg As New System.Security.Cryptography.TripleDESCryptoServiceProvider

        TDESalg.Key = System.Text.Encoding.ASCII.GetBytes("REPLACE_WITH_24BYTE_KEY!")
        TDESalg.IV = New Byte() {65, 110, 68, 26, 69, 178, 200, 219}
        Dim fsread As New System.IO.FileStream(sInputFilename, System.IO.FileMode.Open, System.IO.FileAccess.Read)
        Dim objreader As New System.IO.StreamReader(New System.Security.Cryptography.CryptoStream(fsread, TDESalg.CreateDecryptor, System.Security.Cryptography.CryptoStreamMode.Read))
        Dim tempstr As String = objreader.ReadToEnd()

        ' Closing the reader also closes the CryptoStream and the file stream beneath it, so the
        ' second Close finds the stream already closed.
        objreader.Close()
        fsread.Close()

        Return tempstr

    End Function

#End Region

#Region "CalibrationBinFile"

    ''' <summary>
    ''' Switches between download mode and normal mode and sets the downloadingBinFile flag.
    ''' Download mode swaps the status panel and reset button for the progress bar and disables the
    ''' download button, so a second download cannot start.
    ''' </summary>
    Private Sub DownloadingBinFileFormActions(ByRef downloading As Boolean)

        downloadingBinFile = downloading
        btnDownloadBinFile.Enabled = Not downloading
        panTimeoutStatus.Visible = Not downloading
        btnResetAlarmsWarnings.Visible = Not downloading
        prgBarTimeout.Visible = downloading

    End Sub

    ''' <summary>
    ''' Picks a .bin file, asks for confirmation, decrypts it and passes the text to ReadXMLString.
    ''' Nothing on the success path leaves download mode. That is left to tmrTimelockRequest_Tick
    ''' once the laser replies, or to the Catch block on an error.
    ''' </summary>
    Public Sub DownloadBinFile()

        Dim openFileDialog As New OpenFileDialog
        openFileDialog.Filter = "binary files (*.bin)|*.bin"
        openFileDialog.FilterIndex = 1
        openFileDialog.RestoreDirectory = True
        openFileDialog.Title = "Select Bin File"

        If openFileDialog.ShowDialog() = DialogResult.OK Then
            Dim sInputFilename As String = openFileDialog.FileName
            Try
                Dim msgBox As New frmMsgBox
                If IO.File.Exists(sInputFilename) Then
                    If msgBox.ShowDialog(My.Resources.FiberViewResource.rs_Download, My.Resources.FiberViewResource.rs_VerifyDownload, My.Resources.FiberViewResource.rs_FilesSelected, sInputFilename, MessageBoxButtons.OKCancel) = DialogResult.OK Then
                        DownloadingBinFileFormActions(True)
                        Dim tempString As String = DecryptFile(sInputFilename)
                        ReadXMLString(tempString)

                    End If
                Else
                    msgBox.ShowDialog(My.Resources.FiberViewResource.rs_Information, My.Resources.FiberViewResource.rs_NoFilesFound, My.Resources.FiberViewResource.rs_FilesSelected, sInputFilename, System.Windows.Forms.MessageBoxButtons.OK)
                End If
            Catch ex As Exception
                ' Any exception from decrypting or parsing is shown with the file name, and the
                ' form returns to normal mode.
                Dim msgBox As New frmMsgBox
                msgBox.ShowDialog(My.Resources.FiberViewResource.rs_Error, ex.Message, My.Resources.FiberViewResource.rs_FilesSelected, sInputFilename, System.Windows.Forms.MessageBoxButtons.OK)
                DownloadingBinFileFormActions(False)
            End Try
        End If

    End Sub

#End Region

#Region "AlignmentLaser"

    ''' <summary>
    ''' This sub has no Handles clause, so it runs only where it is attached as a handler elsewhere.
    ''' </summary>
    Private Sub frmAlignmentLaser_Hide(ByVal sender As Object, ByVal e As System.EventArgs)

        controlsEnabled(True)

    End Sub

    ''' <summary>
    ''' Fires 100 ms after controlsEnabled(False) has disabled the buttons. Re-enabling them also
    ''' stops this timer, so it fires once per press.
    ''' </summary>
    Private Sub tmrCheckForResponseHandler(ByVal sender As Object, ByVal e As System.EventArgs) Handles _tmrCheckForResponse.Tick

        controlsEnabled(True)

    End Sub

    ''' <summary>
    ''' The response timer runs exactly while the buttons are disabled, so each disable is undone by
    ''' the next tick.
    ''' </summary>
    Private Sub controlsEnabled(ByVal cntrsEnabled As Boolean)

        _tmrCheckForResponse.Enabled = Not cntrsEnabled  'reverse states so we use variable name in form
        btnInc.Enabled = cntrsEnabled
        btnDec.Enabled = cntrsEnabled

    End Sub

    ''' <summary>
    ''' The str argument is not read; only the build configuration decides the header.
    ''' </summary>
    Private Sub GetRALHeaderString(ByVal str As String)

        If clsLaserSpec.intBuildConfiguration = LaserBuildConfigNum.DiodeOrig Then
            headerStr = "&H00,&H00,&H01,&H11,&H00,&H2,"
        Else
            headerStr = "&H00,&H00,&H01,&H21,&H00,&H2,"
        End If

    End Sub

    Private Enum ShutterSharing

        Timeshare = 0
        SingleTwoWayEnergy = 1
        SingleThreeWayEnergy = 2
        DoubleTwoWayEnergy = 3

    End Enum

    ''' <summary>
    ''' Disables the buttons, sends an increase by the slider value and shows what was sent. DPSO
    ''' lasers get a general purpose message and TopTica lasers get SetSystemControl. For any other
    ''' style nothing is sent, yet the label is still updated and the buttons come back after the
    ''' 100 ms timer.
    ''' </summary>
    Private Sub btnIncrease_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInc.Click

        controlsEnabled(False)

        If clsLaserSpec.byLaserStyle = LaserType.DPSO Then
            Dim str As String
            ' The magnitude is written as a hex byte after a literal &H0 prefix, which works only
            ' for 1 to 9. For example, value 7 gives "&H01,&H07,". Value 10 would give "&H010", so
            ' it is written as "&H0A". The first field, &H01, is the increase direction.
            If trackBar.Value = 10 Then
                str = "&H01,&H0A,"
            Else
                str = "&H01,&H0" & trackBar.Value.ToString & ","
            End If
            frmStart.AddSchedulerTask("SetGeneralPurpose,2," & headerStr & str & tailStr)

        ElseIf clsLaserSpec.byLaserStyle = LaserType.TopTica Then

            sendSetSystemControlRAL(1)

        End If

        lblMsgSent.Text = My.Resources.FiberViewResource.rs_MessageSent & ": " & My.Resources.FiberViewResource.rs_Increase & " = " & trackBar.Value.ToString

    End Sub

    ''' <summary>
    ''' Mirrors btnIncrease_Click, with the direction field &amp;H00 for DPSO and 0 for TopTica.
    ''' </summary>
    Private Sub btnDecrease_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDec.Click

        controlsEnabled(False)

        If clsLaserSpec.byLaserStyle = LaserType.DPSO Then
            Dim str As String
            ' Follows the same 1 to 9 rule as btnIncrease_Click; value 3 gives "&H00,&H03,".
            If trackBar.Value = 10 Then
                str = "&H00,&H0A,"
            Else
                str = "&H00,&H0" & trackBar.Value.ToString & ","
            End If
            frmStart.AddSchedulerTask("SetGeneralPurpose,2," & headerStr & str & tailStr)

        ElseIf clsLaserSpec.byLaserStyle = LaserType.TopTica Then

            sendSetSystemControlRAL(0)

        End If

        lblMsgSent.Text = My.Resources.FiberViewResource.rs_MessageSent & ": " & My.Resources.FiberViewResource.rs_Decrease & " = " & trackBar.Value.ToString

    End Sub

    ''' <summary>
    ''' Builds the fixed SetSystemControl prefix, then appends the direction and the slider value.
    ''' For example, a decrease at value 4 sends "SetSystemControl,1,65,115,69,89,0,4".
    ''' </summary>
    Private Sub sendSetSystemControlRAL(ByVal adjustmentDirection As Short)

        Dim paramTBA, paramTBB, paramTBC, paramTBD As String
        Dim direction As String
        Dim majorMagnitude As String

        'this is an all aboard implementation for now (and hard coded)
        paramTBA = "65,"
        paramTBB = "115,"
        paramTBC = "69,"
        paramTBD = "89,"

        direction = adjustmentDirection.ToString & ","
        majorMagnitude = trackBar.Value.ToString

        frmStart.ExecuteSingleCommunicationsTask("SetSystemControl," & 1 & "," & paramTBA & paramTBB & paramTBC & paramTBD & direction & majorMagnitude)

    End Sub

#End Region

#Region "Constuctor"

    ''' <summary>
    ''' Creates the response timer and the slider in code, then lays out the alignment laser
    ''' controls relative to the slider, so moving or resizing the slider moves them too.
    ''' </summary>
    Public Sub New()

        Me.InitializeComponent()

        ' The timer stays off until controlsEnabled(False) starts it. Its 100 ms interval is how
        ' long the increase and decrease buttons stay locked after a press.
        _tmrCheckForResponse = New Timer
        _tmrCheckForResponse.Interval = 100
        _tmrCheckForResponse.Enabled = False

        trackBar = New MACTrackBar
        Me.panAlignmentLaser.Controls.Add(trackBar)
        trackBar.AutoSize = True
        trackBar.BackColor = System.Drawing.Color.Transparent
        trackBar.BorderStyle = XComponent.SliderBar.MACBorderStyle.None
        trackBar.Font = trackBarFont
        trackBar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(123, Byte), Integer))
        trackBar.IndentHeight = 6
        trackBar.Location = New System.Drawing.Point(13, 200)
        ' The 1 to 10 range matches the one-digit and two-digit handling in the DPSO messages.
        trackBar.Maximum = 10
        trackBar.Minimum = 1
        trackBar.Name = "trackBar"
        trackBar.Orientation = System.Windows.Forms.Orientation.Horizontal
        trackBar.Size = New System.Drawing.Size(288, 67)
        trackBar.TabIndex = 0
        trackBar.TextTickStyle = System.Windows.Forms.TickStyle.Both
        trackBar.TickColor = System.Drawing.Color.FromArgb(CType(CType(148, Byte), Integer), CType(CType(146, Byte), Integer), CType(CType(148, Byte), Integer))
        trackBar.TickHeight = 4
        trackBar.TickStyle = System.Windows.Forms.TickStyle.Both
        trackBar.TrackerColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(211, Byte), Integer))
        trackBar.TrackerSize = New System.Drawing.Size(16, 16)
        trackBar.TrackLineColor = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(93, Byte), Integer), CType(CType(90, Byte), Integer))
        trackBar.TrackLineHeight = 3
        trackBar.Value = 1

        lblAlignmentLaser.Text = My.Resources.FiberViewResource.rs_AlignmentLaser
        lblAlignmentLaser.Location = New Point(13, 3)

        ' The left edge sits btnInc.Width to the left of the Inc/Dec column. If both buttons have
        ' the same width, this button ends where that column begins.
        btnTurnOnRal.Location = New Point(trackBar.Location.X + trackBar.Width + 4 - btnInc.Width, 33)

        lblIncAmount.Text = My.Resources.FiberViewResource.rs_frmLaserSettings_tv1PDBrightness_T & " - " & My.Resources.FiberViewResource.rs_AdjustmentValue
        lblIncAmount.Location = New Point(trackBar.Location.X, trackBar.Location.Y - 20)

        lblMsgSent.Text = ""
        lblMsgSent.Location = New Point(trackBar.Location.X, trackBar.Location.Y + 100)

        ' Inc and Dec stand in one column 4 px to the right of the slider, with Inc at the top and
        ' Dec at the bottom.
        btnInc.Location = New Point(trackBar.Location.X + trackBar.Width + 4, trackBar.Location.Y + 4)
        ' The height is half the slider height less 9. With the 67 px height set above, 33.5 - 9 =
        ' 24.5, which rounds to even as 24. Inc then spans 204 to 228, and Dec starts at 200 + 67
        ' - 28 = 239.
        btnInc.Height = ((trackBar.Height / 2) - 9)

        btnDec.Location = New Point(trackBar.Location.X + trackBar.Width + 4, (trackBar.Location.Y + trackBar.Height) - (btnInc.Height + 4))
        btnDec.Height = ((trackBar.Height / 2) - 9)

    End Sub

    ''' <summary>
    ''' Toggles the pointing diode demand based on its current state, booHeNeON. Turning it off
    ''' locks the slider and buttons at once; turning it on leaves them for tmrRalState_Tick to
    ''' enable. The change is flagged in booLaserStatusDataHasChanged. In remote mode nothing
    ''' changes and NoControlInRemote is called instead.
    ''' </summary>
    Private Sub btnTurnOnRal_Click(sender As System.Object, e As System.EventArgs) Handles btnTurnOnRal.Click

        If Not booRemoteControlOn Then
            If booHeNeON Then
                frmStart.LaserServerConnection.LaserData.PointingDiodeOn.varDemand = False
                Me.trackBar.Enabled = False
                Me.btnInc.Enabled = False
                Me.btnDec.Enabled = False
            Else
                frmStart.LaserServerConnection.LaserData.PointingDiodeOn.varDemand = True
            End If
            booLaserStatusDataHasChanged = True
        Else
            NoControlInRemote(Me)
        End If

    End Sub

    Private Sub tmrRalState_Tick(sender As System.Object, e As System.EventArgs) Handles tmrRalState.Tick

        'If all the files are loaded on the laser and licence valid
        'and if ralstate can be obtained 
        'and pointing diode is fitted then
        'allow the radio buttons to be settable else disable
        'group as form loads and updates ralstate.

        If clsLaserSpec.booPointingDiodeFitted Then
            ' Runs only when a pointing diode is fitted. In local mode the controls follow
            ' booHeNeON; in remote mode the on button is also enabled only while the diode is on.
            If Not booRemoteControlOn Then
                If booHeNeON Then
                    EnableRalControls(True)
                Else
                    EnableRalControls(False)
                End If
            Else
                If booHeNeON Then
                    btnTurnOnRal.Enabled = True
                    EnableRalControls(True)
                Else
                    btnTurnOnRal.Enabled = False
                    EnableRalControls(False)
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Also swaps the button image and the slider colour. The enabled colour is the one the
    ''' constructor gives the slider.
    ''' </summary>
    Private Sub EnableRalControls(ByVal enable As Boolean)

        'turns ral group controls on/off based on states
        trackBar.Enabled = enable
        btnInc.Enabled = enable
        btnDec.Enabled = enable
        If enable Then
            btnTurnOnRal.Image = My.Resources.DiodeOnBig
            trackBar.TrackerColor = System.Drawing.Color.FromArgb(26, 139, 211)
        Else
            btnTurnOnRal.Image = My.Resources.DiodeOffBig
            Me.trackBar.TrackerColor = System.Drawing.Color.LightGray
        End If

    End Sub

    ''' <summary>
    ''' This sub has no Handles clause, so it runs only where it is attached as a handler elsewhere.
    ''' </summary>
    Private Sub BtnSaveEncrytedFile_Click(sender As System.Object, e As System.EventArgs)
        SaveBinFile()
    End Sub

    ''' <summary>
    ''' Copies the chosen file over CalibrationLicense.bin in the application folder, then validates
    ''' that copy. Only a passing file enables tblOutPowerOffset, and cancelling the dialog does
    ''' nothing. Any read, write or decrypt error, including one raised during validation, is shown
    ''' by the Catch block.
    ''' </summary>
    Private Sub SaveBinFile()
        Dim strSelectedFileFullname As String = ""
        Dim OFD As New OpenFileDialog()
        OFD.Filter = "binary files (*.bin)|*.bin"
        OFD.Title = "Select License File"

        Dim res As DialogResult = OFD.ShowDialog()
        Dim btVerifyData As Byte()

        Try
            If res = System.Windows.Forms.DialogResult.OK Then

                btVerifyData = My.Computer.FileSystem.ReadAllBytes(OFD.FileName)
                System.IO.File.WriteAllBytes(strApplicationFileFolder & "\CalibrationLicense.bin", btVerifyData)

                If ValidateEncryptedCalibrationFile() Then
                    Me.tblOutPowerOffset.Enabled = True
                End If
            End If

        Catch ex As Exception
            MessageBox.Show("Error while reading or writing the file! " & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Passes when the decrypted licence text contains this laser's serial number anywhere in it. A
    ''' failing file shows a message and returns False. If the file is missing, SaveBinFile opens to
    ''' pick one, and this call still returns False. No return type is declared, so the result comes
    ''' back as Object.
    ''' </summary>
    Private Function ValidateEncryptedCalibrationFile()
        Dim sInputFilename As String = strApplicationFileFolder & "\CalibrationLicense.bin"
        If IO.File.Exists(sInputFilename) Then
            Dim tempString As String = DecryptFile(sInputFilename)
            If tempString.Contains(clsLaserSpec.strSerialNumber) Then
                Return True
            Else
                MessageBox.Show(My.Resources.FiberViewResource.rs_LicenseValidationFailed)
            End If
        Else
            SaveBinFile()
        End If
        Return False
    End Function

    ''' <summary>
    ''' The display timer runs only while the form is visible.
    ''' </summary>
    Private Sub frmLaserSettings_VisibleChanged(sender As System.Object, e As System.EventArgs) Handles Me.VisibleChanged

        If Me.Visible Then
            tmrUpdateDisplay.Enabled = True
        Else
            tmrUpdateDisplay.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' For example, 12.5 in the entry is sent as 125. In simulator mode both labels are filled
    ''' straight from the entry.
    ''' </summary>
    Private Sub BtnSimmerLevel_Click(sender As System.Object, e As System.EventArgs) Handles BtnSimmerLevel.Click
        frmStart.ExecuteSingleCommunicationsTask("SetAdvancedLaserMode,1," & CInt(Me.udSimmerLevel.Value * 10)) 'values are sent to the laser in tenths of a watt
        If booSimulatorOn Then
            Me.lblSimmerLevelVal.Text = Me.udSimmerLevel.Value.ToString
            Me.lblPCOVal.Text = Me.udSimmerLevel.Value.ToString
        End If

    End Sub

    ''' <summary>
    ''' SelectedIndex 1 (ON) sends 1. Index 0, or -1 when nothing is selected, sends 0.
    ''' </summary>
    Private Sub BtnSetTempComp_Click(sender As System.Object, e As System.EventArgs) Handles btnSetTempComp.Click

        Dim index As String
        If Me.cbxTempCompDemand.SelectedIndex = 1 Then
            index = "1"
        Else
            index = "0"
        End If

        frmStart.ExecuteSingleCommunicationsTask("SetAdvancedLaserMode,2," & index)

        If booSimulatorOn Then
            Me.lblTempCompVal.Text = Me.cbxTempCompDemand.Text
        End If

    End Sub

    ''' <summary>
    ''' Stores the setting per laser under the base key, the serial number and Config. SetValue
    ''' writes a Boolean as its text, True or False.
    ''' </summary>
    Private Sub BtnSaveScannerSettings_Click(sender As System.Object, e As System.EventArgs) Handles btnSaveScannerSettings.Click

        If Me.chkScannerFitted.CheckState = Windows.Forms.CheckState.Checked Then
            ' scanningfitted method will determine if scanner hardware is enabled on the database
            booScannerFitted = True
        Else
            booScannerFitted = False
        End If

        My.Computer.Registry.SetValue(BrandString.BaseCurrentUserKey & clsLaserSpec.strSerialNumber & "\Config", "ScannerFitted", booScannerFitted)
    End Sub

    ''' <summary>
    ''' The display timer is stopped here and not restarted in this handler; VisibleChanged starts
    ''' it again when the form next becomes visible. Both flags are saved per laser serial number,
    ''' like the scanner setting.
    ''' </summary>
    Private Sub BtnSaveResidues_Click(sender As System.Object, e As System.EventArgs) Handles btnSaveResidues.Click
        tmrUpdateDisplay.Enabled = False
        If Me.chkUseMeanCurrentResidues.CheckState = Windows.Forms.CheckState.Checked Then
            booUseResiduesWhenCalculatingMeanCurrentDemands = True
        Else
            booUseResiduesWhenCalculatingMeanCurrentDemands = False
        End If
        My.Computer.Registry.SetValue(BrandString.BaseCurrentUserKey & clsLaserSpec.strSerialNumber & "\Config", "UseMeanCurrentResidues", booUseResiduesWhenCalculatingMeanCurrentDemands)

        If Me.chkUsePeakCurrentResidues.CheckState = Windows.Forms.CheckState.Checked Then
            booUseResiduesWhenCalculatingPeakCurrentDemands = True
        Else
            booUseResiduesWhenCalculatingPeakCurrentDemands = False
        End If
        My.Computer.Registry.SetValue(BrandString.BaseCurrentUserKey & clsLaserSpec.strSerialNumber & "\Config", "UsePeakCurrentResidues", booUseResiduesWhenCalculatingPeakCurrentDemands)
    End Sub

    ''' <summary>
    ''' Convert.ToInt32 rounds halves to even, so 2.25 becomes 22.5 and is sent as 22. Nothing is
    ''' sent when no solenoid is fitted.
    ''' </summary>
    Private Sub BtnSaveSolenoidSettings_Click(sender As System.Object, e As System.EventArgs) Handles btnSaveSolenoidSettings.Click

        If frmStart.LaserServerConnection.LaserData.booSolenoidFitted Then
            frmStart.LaserServerConnection.LaserData.intSolenoidSetPoint.varDemand = Convert.ToInt32(Me.numUpDnSolenoidSetPoint.Value * 10) 'Values should be an integer value (tenths of a watt)
        End If

    End Sub

    ''' <summary>
    ''' Acts only for lasers with no shutter fitted and of style EDFARAMAN, DiodeEDFARAMAN or DPSO.
    ''' The wanted mode is read from the localised text on powerSupplyLocalRemoteBtn and compared
    ''' with currentNoShutterOptionRemoteState, so a command goes out only on a change. Each change
    ''' also demands laser off and clears the standby and on demands.
    ''' </summary>
    Private Sub BtnSaveControlMode_Click(sender As System.Object, e As System.EventArgs) Handles btnSaveControlMode.Click

        If Not shutterControl.booShutterFitted Then
            If clsLaserSpec.byLaserStyle = LaserType.EDFARAMAN Or
            clsLaserSpec.byLaserStyle = LaserType.DiodeEDFARAMAN Or clsLaserSpec.byLaserStyle = LaserType.DPSO Then
                If Me.powerSupplyLocalRemoteBtn.Text = My.Resources.FiberViewResource.rs_local_operation Then
                    If currentNoShutterOptionRemoteState Then
                        'we go from remote to local
                        frmStart.LaserServerConnection.LaserData.intShuttersToRemote.varActual = 14
                        ' Going to local sets the remote demand to 0 and the actual value to 14;
                        ' going to remote, below, reverses the two values.
                        frmStart.LaserServerConnection.LaserData.intShuttersToRemote.varDemand = 0
                        frmStart.LaserServerConnection.LaserData.booLaserOff.varDemand = True
                        frmStart.LaserServerConnection.LaserData.booLaserInStandby.varDemand = False
                        frmStart.LaserServerConnection.LaserData.booLaserOn.varDemand = False
                    Else
                        'do not action. remain in local state
                    End If
                End If
                If Me.powerSupplyLocalRemoteBtn.Text = My.Resources.FiberViewResource.rs_remote_operation Then
                    If currentNoShutterOptionRemoteState Then
                        'do not action. remain in remote state
                    Else
                        'we go from local to remote
                        frmStart.LaserServerConnection.LaserData.intShuttersToRemote.varDemand = 14
                        'the above line seems redundant but it is required to set up the laser control processor
                        '1/8/6 continued: "...software so as to avoid hazardous situations when the laser is first turned off manually
                        'and then switched into remote mode. If the laser is in local mode and we leave the software running unbeknown to
                        'the operator the shutter demands remain in their last state but doing this action as within remote mode avoids this situation.
                        '1/8/6 update....Support reported that their system was given the lasers new serial number but remained in "local" mode
                        'and was calling for shutters to open which would be unexpected behaviour forthe operator (using the above mechanism).
                        'Selecting a new laser then disconnecting feed this information back to the laser.
                        frmStart.LaserServerConnection.LaserData.intShuttersToRemote.varActual = 0
                        frmStart.LaserServerConnection.LaserData.booLaserOff.varDemand = True
                        frmStart.LaserServerConnection.LaserData.booLaserInStandby.varDemand = False
                        frmStart.LaserServerConnection.LaserData.booLaserOn.varDemand = False
                    End If
                End If
            End If
        End If


    End Sub

    Private Sub PanSimmer_VisibleChanged(sender As System.Object, e As System.EventArgs) Handles panSimmer.VisibleChanged

    End Sub

    ''' <summary>
    ''' For example, 1.5 in udPcal is sent as 15 in the last field.
    ''' </summary>
    Private Sub btnSetPcal_Click(sender As System.Object, e As System.EventArgs) Handles btnSetPcal.Click

        'PCAL is held in zone 1 on the laser in 'distances'
        'set up zone parameters as follows
        'zonenumber "1", parameter "2" (holds distance), value
        'SetProtectedVariableZoneParameter,zonenumber,parameternumber,paramgroup,paramsubgroup,param1,param2,param3,param4,param5,param6,param7,param8
        'SetProtectedVariableZoneParameter,1,2,3,4,1,1,6,0,0,0,pcalvalue
        'params were obtained from security auditing tool for distances
        frmStart.ExecuteSingleCommunicationsTask("SetProtectedVariableZoneParameter,1,2,3,4,1,1,6,0,0,0," & CInt(Me.udPcal.Value * 10)) 'values are sent to the laser in tenths of a watt


    End Sub

    ''' <summary>
    ''' Makes the check boxes in column 2 act like radio buttons: ticking one unticks all the others
    ''' and sets lowPowerModeSetRequired. Unticking a box changes nothing else.
    ''' </summary>
    Private Sub ProcessCheckBox(ByVal eRow As Integer, ByVal eCol As Integer)

        ' Clicks are ignored between the end of frmOptions_Load and the Shown event, and on the
        ' header row, whose index is -1.
        If formFirstShown Then GoTo SkipProcessing
        If eRow = -1 Then GoTo SkipProcessing

        Const SWITCH_CHECKBOX_COLUMN_INDEX As Integer = 2

        If eCol = SWITCH_CHECKBOX_COLUMN_INDEX Then

            ' EditedFormattedValue holds the state the click has just made. Value would still hold
            ' the earlier state until the edit is committed.
            Dim checkValue As Boolean = System.Convert.ToBoolean(Me.dgLowPowerMode.Rows(eRow).Cells(eCol).EditedFormattedValue)

            If checkValue Then
                lowPowerModeSetRequired = True
                For Each row As DataGridViewRow In Me.dgLowPowerMode.Rows
                    If row.Index <> eRow Then
                        row.Cells(SWITCH_CHECKBOX_COLUMN_INDEX).Value = False
                    End If
                Next
            End If

        End If

SkipProcessing:
        Exit Sub

    End Sub

    ''' <summary>
    ''' CellContentClick fires for clicks on the check box itself, not on empty parts of the cell.
    ''' </summary>
    Private Sub dgLowPowerMode_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgLowPowerMode.CellContentClick

        ProcessCheckBox(e.RowIndex, e.ColumnIndex)

    End Sub

#End Region


End Class
