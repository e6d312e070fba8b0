Imports FiberView.My.Resources.FiberViewResource

''' <summary>
''' The program's message box: a title, a bold heading, the message, an optional detail line (such
''' as a file name) and the buttons of a MessageBoxButtons value. ShowDialog returns the button
''' pressed. Enter presses the first button; Escape the last one (Cancel, No, Ignore, or OK alone).
''' </summary>
Public Class frmMsgBox

    Public Overloads Function ShowDialog(ByVal title As String, ByVal heading As String, ByVal message As String, ByVal detail As String, ByVal buttons As MessageBoxButtons) As DialogResult
        Me.Text = title
        labHeading.Text = heading
        labMessage.Text = message
        labDetail.Text = detail
        labDetail.Visible = (detail <> "")
        ' Callers title their errors rs_Error; everything else gets the information icon.
        picIcon.Image = If(title = rs_Error, My.Resources.Resources.errorIcon, My.Resources.Resources.infoIcon).ToBitmap

        flpButtons.Controls.Clear()
        Select Case buttons
            Case MessageBoxButtons.OK
                AddButton(DialogResult.OK)
            Case MessageBoxButtons.OKCancel
                AddButton(DialogResult.OK)
                AddButton(DialogResult.Cancel)
            Case MessageBoxButtons.YesNo
                AddButton(DialogResult.Yes)
                AddButton(DialogResult.No)
            Case MessageBoxButtons.YesNoCancel
                AddButton(DialogResult.Yes)
                AddButton(DialogResult.No)
                AddButton(DialogResult.Cancel)
            Case MessageBoxButtons.RetryCancel
                AddButton(DialogResult.Retry)
                AddButton(DialogResult.Cancel)
            Case MessageBoxButtons.AbortRetryIgnore
                AddButton(DialogResult.Abort)
                AddButton(DialogResult.Retry)
                AddButton(DialogResult.Ignore)
        End Select

        Return MyBase.ShowDialog()
    End Function

    ''' <summary>
    ''' Adds a button named "btn" and the result it returns (btnOK, btnNo...). Pressing it sets the
    ''' form's DialogResult, which closes the dialog.
    ''' </summary>
    Private Sub AddButton(ByVal result As DialogResult)
        Dim btn As New Button
        btn.Name = "btn" & result.ToString
        btn.DialogResult = result
        Select Case result
            Case DialogResult.OK
                btn.Text = rs_OK
            Case DialogResult.Cancel
                btn.Text = rs_Cancel
            Case Else
                btn.Text = result.ToString
        End Select
        flpButtons.Controls.Add(btn)
        If flpButtons.Controls.Count = 1 Then Me.AcceptButton = btn
        Me.CancelButton = btn
    End Sub

End Class
