''' <summary>
''' One process cycle as the server holds it. Its steps are numbered 1 to 1000 and reached under
''' three names (Item, clsProcessCycleStep, ProcessCycleStep) that all mean the same step; a step is
''' created the first time it is reached. One intUpdateDelay covers the whole cycle.
''' </summary>
Public Class clsProcessCycle
    Public Property CycleName As New clsLaserParameter
    Public Property NumberOfSteps As New clsLaserParameter
    Public Property InUse As New clsLaserParameter
    Public Property datLastUpdated As Date
    Public Property intUpdateDelay As Integer

    Private m_Steps(1000) As clsProcessCycleStep

    Default Public ReadOnly Property Item(ByVal intStep As Integer) As clsProcessCycleStep
        Get
            If m_Steps(intStep) Is Nothing Then m_Steps(intStep) = New clsProcessCycleStep
            Return m_Steps(intStep)
        End Get
    End Property

    Public ReadOnly Property clsProcessCycleStep(ByVal intStep As Integer) As clsProcessCycleStep
        Get
            Return Item(intStep)
        End Get
    End Property

    Public ReadOnly Property ProcessCycleStep(ByVal intStep As Integer) As clsProcessCycleStep
        Get
            Return Item(intStep)
        End Get
    End Property
End Class

Public Class clsProcessCycleStep
    Public Property ParameterSetNumber As New clsLaserParameter
    Public Property OutputMode As New clsLaserParameter
    Public Property AutoStep As New clsLaserParameter
    Public Property OutputData As New clsLaserParameter
End Class
