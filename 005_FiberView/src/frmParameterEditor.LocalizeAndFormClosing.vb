' Fills the parameter editor's captions and tooltips from resource strings, and on closing removes
' this form's scheduler reading tasks and stops its timers. The closing handler first checks
' whether a password protected form, frmMCIF or frmParameterStatus, is still open. The variable
' zone EPC level reading task is deleted only when EPC level reporting is supported and neither of
' those forms remains open. The parameter set reading task is deleted only when the set being
' edited is not the active set.
Imports FiberView.LaserData
Imports PRIRIVIK
Imports FLCONST2
Imports FiberView.My.Resources.FiberViewResource

Partial Public Class frmParameterEditor
    Inherits System.Windows.Forms.Form

#Region "Localize"

    ''' <summary>
    ''' Between the WRITE_LANG markers, value labels such as product name, duty cycle and base
    ''' demand get the dash string as initial text, and every multiplier label gets the x1 string.
    ''' </summary>
    Private Sub WriteLanguageStringsAuto()

        'WRITE_LANG_START AUTO

        Me.Text = rs_frmParameterEditor_frmParameterEditor_T
        txtProductNameVal.Text = rs_Dash
        labActiveSetIdentification.Text = rs_frmParameterEditor_labActiveSetIdentification_T
        btnMakeActive.Text = rs_frmParameterEditor_btnMakeActive_T
        labParameterSetNumber.Text = rs_frmParameterEditor_labParameterSetNumber_T
        labProductName.Text = rs_frmParameterEditor_labProductName_T
        labVariMode.Text = rs_VariMode
        labSimmerMode.Text = rs_Simmer
        labTriggerMode.Text = rs_frmParameterEditor_labTriggerMode_T
        tsLocalToolStrip.Text = rs_frmParameterEditor_tsLocalToolStrip_T
        tslbtnOpen.ToolTipText = rs_frmParameterEditor_tslbtnOpen_TTT
        tslbtnSave.ToolTipText = rs_frmParameterEditor_tslbtnSave_TTT
        tslbtnZoomMinus.Text = rs_frmParameterEditor_tslbtnZoomMinus_T
        tslbtnZoomPlus.Text = rs_frmParameterEditor_tslbtnZoomPlus_T
        tslbtnShapeEditor.Text = rs_frmParameterEditor_tslbtnShapeEditor_T
        tslbtnShapeEditor.ToolTipText = rs_frmParameterEditor_tslbtnShapeEditor_TTT
        tslbtnShapeUsageMonitor.Text = rs_frmParameterEditor_tslbtnShapeUsageMonitor_T
        tslbtnShapeUsageMonitor.ToolTipText = rs_frmParameterEditor_tslbtnShapeUsageMonitor_TTT
        labRampDownMultiplier.Text = rs_x1
        labRampUpMultiplier.Text = rs_x1
        labRampDown.Text = rs_frmParameterEditor_labRampDown_T
        labRampUp.Text = rs_frmParameterEditor_labRampUp_T
        labMeanDemandMultiplier.Text = rs_x1
        labOutputMode.Text = rs_frmParameterEditor_labOutputMode_T
        labPeakDemandMultiplier.Text = rs_x1
        labPeakDemand.Text = rs_frmParameterEditor_labPeakDemand_T
        labWidthMultiplier.Text = rs_x1
        labFrequencyMultiplier.Text = rs_x1
        labWidth.Text = rs_frmParameterEditor_labWidth_T
        labFrequency.Text = rs_frmParameterEditor_labFrequency_T
        labMeanDemand.Text = rs_frmParameterEditor_labMeanDemand_T
        labDutyCycleVal.Text = rs_Dash
        labBaseDemandVal.Text = rs_Dash
        labBaseDemand.Text = rs_frmParameterEditor_labBaseDemand_T
        labEPCMode.Text = rs_frmParameterEditor_labEPCMode_T
        lblEditingSet.Text = rs_EditingSet
        lblPierceDetect.Text = rs_PierceDetect
        tsBtnRefresh.ToolTipText = rs_Refresh

        'WRITE_LANG_END

    End Sub

#End Region

    Private Sub frmParameterEditor_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' This flag changes only whether the EPC level reading task is removed. It never cancels
        ' the close.
        Dim booProtectedFormOpen As Boolean = False
        'Check open forms for any password protected forms and if open then close this form
        If (Application.OpenForms.OfType(Of frmMCIF).Any) Or (Application.OpenForms.OfType(Of frmParameterStatus).Any) Then  'Open form that requires password
            ' Either form type being open is enough. For example, frmParameterStatus alone being
            ' open sets the flag.
            booProtectedFormOpen = True
        End If

        ' Lasers without EPC level reporting skip this branch, so no EPC level task is deleted for
        ' them.
        If clsLaserSpec.booEPCLevelReportingSupported = True Then
            ' While a protected form is open, the EPC level reading keeps running after this
            ' editor is gone.
            If booProtectedFormOpen = False Then 'Don't delete reading of variable zone parameters if password protected form is still open
                'Delete the variable zone parameter scheduler reading task.
                frmStart.DeleteSchedulerTask("ReadVariableZoneParameter," & Format(LaserConstants.LaserControlZones.Variable) & ",1," & Format(LaserConstants.VariableZoneParametersMCIF.EpcLevel))
            End If
        End If

        'Only delete the parameter set reading task if not editing the current parameterset
        If bytEditingParameterSetNumber <> clsActiveSet.objActual Then
            'Delete this parameter set reading task.
            frmStart.DeleteSchedulerTask("ReadParameterSet," & bytEditingParameterSetNumber.ToString)
        End If

        'Stop all timers.
        tmrChangeOutputMode.Stop()
        ' Stopping the timers here keeps their Tick handlers from firing while the form is being
        ' closed.
        tmrLoadParameterSet.Stop()
        tmrUpdateDelay.Stop()
        tmrUpdateDisplay.Stop()
    End Sub

End Class
