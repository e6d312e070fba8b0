''' <summary>
''' Asks before ShutDown turns the computer off: OK goes ahead, Cancel (or closing the window)
''' keeps the computer on.
''' </summary>
Public Class shutDownComputerDia

    Private Sub WriteLanguageStringsAuto()
        Me.Text = My.Resources.FiberViewResource.rs_frmFibreViewSettings_Shutdown_Computer
        labMessage.Text = My.Resources.FiberViewResource.rs_frmFibreViewSettings_Shutdown_Computer & "?"
        btnOK.Text = My.Resources.FiberViewResource.rs_OK
        btnCancel.Text = My.Resources.FiberViewResource.rs_Cancel
    End Sub

    Private Sub shutDownComputerDia_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call WriteLanguageStringsAuto()
    End Sub

End Class
