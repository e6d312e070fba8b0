Partial Class frmAdvancedDiagnostics
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblOverflow As Label
    Friend WithEvents lblP1EnergyMonAVal As Label
    Friend WithEvents lblP3SpareAnInVal As Label
    Friend WithEvents lblExtDemandVal As Label
    Friend WithEvents lblP2EnergyMonVal As Label
    Friend WithEvents lblTherm3Val As Label
    Friend WithEvents lblTherm2Val As Label
    Friend WithEvents lblTherm1Val As Label
    Friend WithEvents lbl24VVal As Label
    Friend WithEvents lblOverflowVal As Label
    Friend WithEvents btnReadOverflow As Button
    Friend WithEvents tmrAnalogueDiags As Timer
    Friend WithEvents P1EnergyMonA As Button
    Friend WithEvents btnReadP3SpareAnIn2 As Button
    Friend WithEvents btnReadExtDemand As Button
    Friend WithEvents btnReadP2EnergyMonB As Button
    Friend WithEvents btnReadTherm3 As Button
    Friend WithEvents btnReadTherm2 As Button
    Friend WithEvents btnReadTherm1 As Button
    Friend WithEvents btnRead24V As Button
    Friend WithEvents btnAutoLog As Button
    Friend WithEvents btnStopLogging As Button
    Friend WithEvents TextBox1 As TextBox
End Class
