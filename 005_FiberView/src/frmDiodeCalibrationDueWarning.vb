' Shows how many days have passed since the last diode current calibration, compared with the
' allowed interval, and on closing stores whether the user ticked the box to suppress further
' warnings.
Option Strict On
Option Explicit On

Public Class frmDiodeCalibrationDueWarning

	''' <summary>
	''' Fills the caption and control texts from the resources; the labMessage text set here is
	''' replaced in Load.
	''' </summary>
	Private Sub WriteLanguageStringsAuto()
		Me.Text = My.Resources.FiberViewResource.rs_frmDiodeCalibrationDueWarning_frmDiodeCalibrationDueWarning_T
		btnOK.Text = My.Resources.FiberViewResource.rs_OK
		chkSuppressMessages.Text = My.Resources.FiberViewResource.rs_frmDiodeCalibrationDueWarning_chkSuppressMessages_T
		labMessage.Text = My.Resources.FiberViewResource.rs_frmDiodeCalibrationDueWarning_labMessage_T
	End Sub


	Private Sub frmDiodeCalibrationDueWarning_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		Call WriteLanguageStringsAuto()

		' Runs after WriteLanguageStringsAuto so this text is kept. DateDiff by Day counts
		' calendar days from datLastDiodeCalibrationDate to today, so a calibration ten days ago
		' shows 10.
		labMessage.Text = My.Resources.FiberViewResource.rs_frmDiodeCalibrationDueWarning_Records_held_on_this_computer_indicate_that_it_is_ & _
			DateAndTime.DateDiff(DateInterval.Day, datLastDiodeCalibrationDate, DateAndTime.Today).ToString & My.Resources.FiberViewResource.rs_frmDiodeCalibrationDueWarning__days & _
			Environment.NewLine & My.Resources.FiberViewResource.rs_frmDiodeCalibrationDueWarning_since_a_diode_current_calibration_was_performed_ & Environment.NewLine & _
			Environment.NewLine & My.Resources.FiberViewResource.rs_frmDiodeCalibrationDueWarning_FiberView_TM__has_been_configured_to_warn_that_calibration & _
			Environment.NewLine & My.Resources.FiberViewResource.rs_frmDiodeCalibrationDueWarning_should_be_carried_out_every_ + _
			intDaysAllowedBetweenDiodeCalibrations.ToString & My.Resources.FiberViewResource.rs_frmDiodeCalibrationDueWarning__days_

	End Sub

	Private Sub frmDiodeCalibrationDueWarning_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		' Runs on every close, whether by OK or the title bar, so the checkbox choice is always
		' saved.
		booSuppressDiodeCalibrationWarning = chkSuppressMessages.Checked
		Me.Dispose()
	End Sub

	Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
		' Close raises FormClosing, which saves the suppress choice and disposes the form.
		Me.Close()
	End Sub
End Class
