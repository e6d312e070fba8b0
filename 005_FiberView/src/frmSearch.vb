''' <summary>
''' On load fills the form caption, Label1 and both button texts from the resource strings of the
''' selected language; the form's other behaviour is set elsewhere.
''' </summary>
Public Class frmSearch


    Private Sub WriteLanguageStringsAuto()
        Text = My.Resources.FiberViewResource.rs_frmSearch_frmSearch_T
        Label1.Text = My.Resources.FiberViewResource.rs_frmSearch_Label1_T
        cmdCancel.Text = My.Resources.FiberViewResource.rs_frmSearch_cmdCancel_T

        cmdOk.Text = My.Resources.FiberViewResource.rs_OK_Confirm

    End Sub

    Private Sub frmSearch_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'code to fill the fields with the selected language text
        WriteLanguageStringsAuto()

    End Sub

End Class
