Partial Public Class Tracker
    Inherits System.Windows.Forms.Control

    ''' <summary> 
    ''' dispose of the object 
    ''' </summary> 
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
        tmrRefresh.Enabled = False
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

        ' 
        'Tracker 
        ' 
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Text = "Tracker 1.0"


    End Sub

End Class
