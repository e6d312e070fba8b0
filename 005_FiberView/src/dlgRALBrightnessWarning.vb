''' <summary>
''' Confirmation dialog shown before the RAL power adjustment routine. On load it fills its texts
''' from resources, puts focus on Disagree, and sets the width to 950 for German or 714 for other
''' languages. Each change of either check box enables Agree and moves focus to it only when both
''' boxes are checked. Otherwise it disables Agree and refocuses Disagree. Agree sets DialogResult
''' to OK and Disagree sets it to Cancel, which closes a modally shown dialog with that result.
''' </summary>
Public Class dlgRALBrightnessWarning


    Private Sub dlgRALBrightnessWarning_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        WriteLanguageStringsAuto()
        btnDisagree.Focus()
        If eLanguage = eLanguages.German Then
            Me.Width = 950
        Else
            Me.Width = 714
        End If
    End Sub

    Private Sub WriteLanguageStringsAuto()
        Me.Text = My.Resources.FiberViewResource.rs_RALPowerAdjustmentRoutine
        txtWarning.Text = vbNewLine & My.Resources.FiberViewResource.rs_RALAdjustmentIfDimmingOccurred & vbNewLine & _
            vbNewLine & My.Resources.FiberViewResource.rs_RALAdjustmentWithAccordanceToManual & vbNewLine & vbNewLine & _
            My.Resources.FiberViewResource.rs_RALClassLimitWarning
        cbxClassAgree.Text = My.Resources.FiberViewResource.rs_RALConfirmClassWarning
        cbxMeterAgree.Text = My.Resources.FiberViewResource.rs_RALConfirmPowerMeter
        btnAgree.Text = My.Resources.FiberViewResource.rs_IAgree
        btnDisagree.Text = My.Resources.FiberViewResource.rs_IDisagree
    End Sub

    Private Sub btnAgree_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAgree.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnDisagree_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDisagree.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub cbxAgree_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxMeterAgree.CheckedChanged, cbxClassAgree.CheckedChanged
        If cbxClassAgree.Checked And cbxMeterAgree.Checked Then
            btnAgree.Enabled = True
            btnAgree.Focus()
        Else
            btnAgree.Enabled = False
            btnDisagree.Focus()
        End If
    End Sub

End Class
