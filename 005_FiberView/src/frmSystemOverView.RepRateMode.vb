Partial Public Class frmSystemOverView

    ''' <summary>
    ''' The output mode without an energy per pulse: CW, as the energy record of the main window
    ''' leaves out (OutputMode.NoNewOP).
    ''' </summary>
    Private Const RepRateMode As OutputMode = OutputMode.NoNewOP

End Class
