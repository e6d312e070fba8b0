''' <summary>
''' Help, About: the product name, the version of this program and its copyright.
''' </summary>
Public Class frmAbout

    Private Sub frmAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = My.Resources.FiberViewResource.rs_frmAbout_frmAbout_T & " " & FiberViewClassLib.clsBrandingStrings.FormHeader
        LabelProductName.Text = FiberViewClassLib.clsBrandingStrings.FormHeader
        LabelVersion.Text = String.Format(My.Resources.FiberViewResource.rs_Version & " {0}", My.Application.Info.Version.ToString)
        LabelCopyright.Text = My.Application.Info.Copyright
        OKButton.Text = My.Resources.FiberViewResource.rs_OK
    End Sub

End Class
