' Password prompt form that shows localized captions on load and lets Enter in the password box
' act as the OK button.
Imports FiberView.My.Resources

Public Class frmPassword

    Private Sub WriteLanguageStringsAuto()

        Me.Text = FiberViewResource.rs_frmPassword_frmPassword_T
        Me.Label1.Text = FiberViewResource.rs_frmPassword_Label1_T
        Me.cmdCancel.Text = FiberViewResource.rs_frmPassword_cmdCancel_T
        Me.cmdOk.Text = FiberViewResource.rs_OK

    End Sub

    Private Sub frmPassword_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        WriteLanguageStringsAuto()

    End Sub

    Private Sub txtPassword_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPassword.KeyPress

        ' Enter is detected as a character, and PerformClick raises cmdOk's Click event as if it
        ' were clicked.
        If e.KeyChar = Convert.ToChar(Windows.Forms.Keys.Enter) Then
            cmdOk.PerformClick()
        End If

    End Sub

End Class
