''' <summary>
''' Builds a request code for one feature, then checks a pasted unlock code through the
''' EncyptionCodes instance created in the constructor. Callers construct the form with a feature
''' key and call StartRequest to show it. A successful validation hides the form and starts
''' tmrCodeExpired, whose running state is what UnlockCodeAccepted reports. Each tick asks the
''' encryption object whether the unlock period has ended and stops the timer when it has. While the
''' unlock is still live, a user close only hides the form, so the timer keeps running.
''' </summary>
Public Class frmEncyptionRequest

    Private encrypt As EncyptionCodes
    Private feature As String
    Private featureString As String

    Private Sub btnCopyCode_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCopyCode.Click

        Clipboard.Clear()
        Clipboard.SetText(txtCodeRequest.Text)

    End Sub

    Private Sub btnGenerate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGenerate.Click

        ' Regenerates using the key stored by the constructor.
        txtCodeRequest.Text = encrypt.GenerateNewCodeRequest(featureString)

    End Sub

    Private Sub btnPasteCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPasteCode.Click

        txtUnlockCode.Text = Clipboard.GetText

    End Sub

    Private Sub btnValidate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnValidate.Click

        Dim vals() As String
        Dim duration As String

        If encrypt.ValidateUnlockCode(txtUnlockCode.Text) Then

            ' Remaining minutes are the extended time minus douSystemOnTime, split at colons into
            ' day, hour and minute parts.
            vals = ConvertMinutesToDaysHoursAndMinutes(encrypt.GetExtendedTime() - douSystemOnTime).Split(":")

            duration = Environment.NewLine & Environment.NewLine

            ' Zero parts are skipped, so parts 0, 2 and 30 list only "2 Hours" and "30 Minutes".
            If vals(0) <> 0 Then
                duration = duration & vals(0) & " Days " & Environment.NewLine
            End If

            If vals(1) <> 0 Then
                duration = duration & vals(1) & " Hours " & Environment.NewLine
            End If

            If vals(2) <> 0 Then
                duration = duration & vals(2) & " Minutes" & Environment.NewLine
            End If

            MessageBox.Show("The unlock code has been accepted." & Environment.NewLine & _
                            Environment.NewLine & "You have ..." & duration & Environment.NewLine & "... to carry out the task.")

            ' Hiding rather than closing keeps the form and its timer alive so expiry can still be
            ' reported.
            Me.Hide()
            tmrCodeExpired.Start()
            Exit Sub
        Else

            ' On failure the timer is not started, so UnlockCodeAccepted stays false.
            txtMessages.Text = encrypt.ReadErrorMessage()

        End If


    End Sub

    ''' <summary>
    ''' The timer's Enabled state serves as the acceptance flag, cleared on expiry or a non-user
    ''' close.
    ''' </summary>
    Public Function UnlockCodeAccepted() As Boolean

        Return tmrCodeExpired.Enabled

    End Function

    Public Sub New(ByVal featureStr As String)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.Text = "Encryption code request"

        encrypt = New EncyptionCodes

        featureString = featureStr

        ' An unknown key still produces a request from the raw key, labelled "No chosen feature".
        If featureStr = "calOff" Then
            feature = "Power Calibration offset"

        ElseIf featureStr = "factor" Then
            feature = "Power Calibration Factor"

        ElseIf featureStr = "monOff" Then
            feature = "Power Monitor Offset"

        ElseIf featureStr = "simmer" Then
            feature = "Simmer"

        ElseIf featureStr = "dPOWER" Then
            feature = "Power Calibration"

        Else
            feature = "No chosen feature"

        End If

        lblFeature.Text = feature

        txtCodeRequest.Text = encrypt.GenerateNewCodeRequest(featureStr)

    End Sub

    Public Sub StartRequest()

        Me.Show()

    End Sub

    Private Sub frmEncyptionRequest_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' A user close during a live unlock is cancelled and the form hidden; any other close
        ' reason stops the timer.
        If e.CloseReason = CloseReason.UserClosing Then

            If encrypt.HasUnlockExpired() Then

                tmrCodeExpired.Stop()
            Else

                e.Cancel = True

                Me.Hide()

            End If
        Else

            tmrCodeExpired.Stop()

        End If
    End Sub

    Private Sub tmrCodeExpired_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrCodeExpired.Tick

        If encrypt.HasUnlockExpired() Then

            tmrCodeExpired.Stop()
            MessageBox.Show("The time has expired for the " & feature & " unlock code.")
        Else

        End If

    End Sub

    Public Function HasUnlockCodeExpired() As Boolean

        Return encrypt.HasUnlockExpired

    End Function

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click

        ' Matches FormClosing: a running timer means the form must only hide.
        If tmrCodeExpired.Enabled Then
            Me.Hide()
        Else
            Me.Close()
        End If

    End Sub
End Class
