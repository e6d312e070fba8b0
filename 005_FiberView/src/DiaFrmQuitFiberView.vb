''' <summary>
''' Asks how to quit, returning the choice through DialogResult: Yes closes and leaves the laser as
''' it is, No closes and turns it off, Cancel keeps the application open. The constructor sets the
''' button texts; onButton names the standby state or the on state, laserOn winning when both flags
''' are true and the designer text staying when neither is. Each button records buttonClicked before
''' closing, so a close by any other route finds it False and FormClosing forces Cancel. offButton
''' takes focus on load, making it the key-press default.
''' </summary>
Public Class DiaFrmQuitFiberView

    Private buttonClicked As Boolean = False

    Private Sub DiaFrmQuitFiberView_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        offButton.Focus()
    End Sub

    Private Sub cancelButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cancelBut.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub onButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles onButton.Click
        buttonClicked = True
        Me.DialogResult = Windows.Forms.DialogResult.Yes
        Me.Close()
    End Sub

    Private Sub offButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles offButton.Click
        buttonClicked = True
        Me.DialogResult = Windows.Forms.DialogResult.No
        Me.Close()
    End Sub

    Private Sub DiaFrmQuitFiberView_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If buttonClicked = False Then
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        End If
    End Sub

    Public Sub New(ByVal laserInStandby As Boolean, ByVal laserOn As Boolean)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        cancelBut.Text = My.Resources.FiberViewResource.rs_cancel_and_continue_using_fiberview
        offButton.Text = My.Resources.FiberViewResource.rs_close_fiberview_and_turn_laser_off

        'reset the power button text to the correct text for the last state of the laser power
        If laserInStandby = True Then
            onButton.Text = My.Resources.FiberViewResource.rs_close_fiberview_and_leave_laser_in_the_standby_state
        End If
        If laserOn = True Then
            onButton.Text = My.Resources.FiberViewResource.rs_close_fiberview_and_leave_laser_in_the_on_state
        End If

        Me.Text = My.Resources.FiberViewResource.rs_Shutter_Close + " FiberView"

    End Sub

End Class
