''' <summary>
''' Moves data between the scan-head program (SHUI, over LaserControlByRemoting) and the laser for
''' frmMain: process cycles that SHUI sends are written to the laser, and a parameter set read from
''' the laser is turned into the delimited text SHUI reads. The transfer fields tell SHUI, through
''' frmMain's LaserProcessCycleStats handler, how far the last process cycle transfer got.
''' </summary>
Public Class SHUIComms

    Private Const cDelimiter As Char = ","c

    Public byTransferringCycleNumber As Byte
    Public processCycleTransferFailed As Boolean
    Public processCycleTransferComplete As Boolean

    ''' <summary>
    ''' "1, 2,3" gives {1, 2, 3}; empty entries are skipped.
    ''' </summary>
    Public Function GetNumberArrayFromDelimitedString(ByVal strDelimited As String) As Integer()
        Dim lstNumbers As New List(Of Integer)
        For Each strEntry As String In strDelimited.Split(New Char() {cDelimiter, ";"c}, StringSplitOptions.RemoveEmptyEntries)
            If strEntry.Trim <> "" Then lstNumbers.Add(CInt(strEntry.Trim))
        Next
        Return lstNumbers.ToArray()
    End Function

    ''' <summary>
    ''' intCycleData holds one or more process cycles, each as: cycle number, number of steps, then
    ''' four values a step in the laser's report order (parameter set, output mode, auto step,
    ''' output data). Each cycle is stored, written to the laser and made the laser's cycle in turn;
    ''' a bad or short list stops the transfer as failed at the cycle it reached.
    ''' </summary>
    Public Sub SendProcessCyclesToFiberView(ByVal intCycleData() As Integer)
        Dim intIndex As Integer = 0

        processCycleTransferFailed = False
        processCycleTransferComplete = False
        Try
            Do While intIndex < intCycleData.Length
                byTransferringCycleNumber = CByte(intCycleData(intIndex))
                Dim intNumberOfSteps As Integer = intCycleData(intIndex + 1)
                intIndex += 2
                If intIndex + intNumberOfSteps * 4 > intCycleData.Length Then Throw New ArgumentException("Process cycle data too short")

                With clsProcessCycleData(byTransferringCycleNumber)
                    ' SHUI sends no name: a cycle keeps the one it has, a new one gets an empty name.
                    If .clsSaveName.objActual Is Nothing Then .clsSaveName.objActual = ""
                    .NumberOfSteps.objActual = intNumberOfSteps
                    For intStep As Integer = 1 To intNumberOfSteps
                        .clsProcessCycleStep(intStep).ParameterSetNumber.objActual = intCycleData(intIndex)
                        .clsProcessCycleStep(intStep).OutputMode.objActual = intCycleData(intIndex + 1)
                        .clsProcessCycleStep(intStep).AutoStep.objActual = intCycleData(intIndex + 2)
                        .clsProcessCycleStep(intStep).OutputData.objActual = intCycleData(intIndex + 3)
                        intIndex += 4
                    Next
                End With

                frmStart.WriteEntireProcessCycleStatusToServer(byTransferringCycleNumber)
                frmStart.ExecuteSingleCommunicationsTask("SetProcessCycle," & byTransferringCycleNumber.ToString)
            Loop
            processCycleTransferComplete = True
        Catch ex As Exception
            processCycleTransferFailed = True
        End Try
    End Sub

    ''' <summary>
    ''' The parameter set SHUI asked for, as read back from the laser, as "set number,name,shape
    ''' ID,mean power,peak power,energy,mean current,peak current,width,frequency,ramp up,ramp down".
    ''' </summary>
    Public Function SendParameterSetDataToShui(ByVal bytSet As Byte) As String
        With clsParameterSetData(bytSet)
            Return String.Join(cDelimiter, New String() {bytSet.ToString, Convert.ToString(.clsSaveName.objActual), _
                Convert.ToString(.clsShapeLibraryID.objActual), Convert.ToString(.clsMeanPowerTarget.objActual), _
                Convert.ToString(.clsPeakPowerTarget.objActual), Convert.ToString(.clsEnergyTarget.objActual), _
                Convert.ToString(.clsMeanCurrentDemand.objActual), Convert.ToString(.clsPeakCurrentDemand.objActual), _
                Convert.ToString(.clsModulationWidth.objActual), Convert.ToString(.clsModulationFrequency.objActual), _
                Convert.ToString(.clsRampUpTime.objActual), Convert.ToString(.clsRampDownTime.objActual)})
        End With
    End Function

End Class
