' Stands in for LaserRemoting, the contract that FiberView shares with the scan-head program
' that commands it over .NET remoting: the one type of it that FiberView uses, the process
' cycle transfer status that the remote side asks for. The outside program is not rebuilt.

Public Module MLaserRemoting

    ''' <summary>
    ''' Filled by FiberView's LaserProcessCycleStats handler and sent back to the remote caller:
    ''' the cycle being sent to the laser and whether the transfer failed or finished. A value
    ''' copied across the remoting channel, so it is serializable.
    ''' </summary>
    <Serializable()>
    Public Structure ProcessCycleStatus
        Public CurrentProcessCycle As Byte
        Public TransferFailed As Boolean
        Public TransferComplete As Boolean
    End Structure

End Module
