Partial Public Class FrmSoakAndCycle

    ''' <summary>
    ''' Software of the laser's control card for the soak report: 1 is the DSP, 2 the FPGA (board 1,
    ''' as the laser status screen shows them).
    ''' </summary>
    Private Function raCTS2SoftwareInfo(ByVal intIndex As Integer) As FiberViewClassLib.clsDeviceData
        Return New FiberViewClassLib.clsDeviceData() {Nothing, FLCC_DSP_Software(1), FLCC_FPGA_Software(1)}(intIndex)
    End Function

End Class
