Imports System.IO
Imports System.Runtime.Serialization.Formatters.Binary
Imports FiberViewClassLib
Imports Xunit

Public Class FiberViewClassLibTests

    <Fact>
    Public Sub AStepReadPastTheCountExistsAndKeepsWhatWasWrittenToIt()
        ' The process cycle editor writes step n+1 before it raises NumberOfSteps.
        Dim cycle As New clsProcessCycle
        cycle.NumberOfSteps.objActual = 1
        cycle.clsProcessCycleStep(2).ParameterSetNumber.objActual = 7
        cycle.clsProcessCycleStep(2).OutputData.objActual = 250

        Assert.Equal(7, cycle.clsProcessCycleStep(2).ParameterSetNumber.objActual)
        Assert.Equal(250, cycle.clsProcessCycleStep(2).OutputData.objActual)
        Assert.Null(cycle.clsProcessCycleStep(1).ParameterSetNumber.objActual)
        Assert.Equal(1, cycle.NumberOfSteps.objActual)
    End Sub

    <Fact>
    Public Sub ShapeSegmentsRunFromOneToTheMaximumCountEachKeepingItsOwnValues()
        Dim shape As New clsLibraryShape
        shape.NumberOfSegments.objActual = 1000
        For i As Integer = 1 To shape.NumberOfSegments.objActual
            shape.clsPulseShapeSegment(i).SegmentDuration.objActual = i
            shape.clsPulseShapeSegment(i).SegmentEndPoint.objActual = i / 10
        Next

        Dim total As Integer = 0
        For i As Integer = 1 To shape.NumberOfSegments.objActual
            total += shape.clsPulseShapeSegment(i).SegmentDuration.objActual
        Next
        Assert.Equal(500500, total)
        Assert.Equal(100.0, shape.clsPulseShapeSegment(1000).SegmentEndPoint.objActual)
    End Sub

    <Fact>
    Public Sub AProcessCycleSurvivesASaveAndALoadWithTheBinaryFormatter()
        Dim cycle As New clsProcessCycle
        cycle.clsSaveName.objActual = "Weld A"
        cycle.NumberOfSteps.objActual = 2
        cycle.clsProcessCycleStep(1).OutputMode.objActual = 3
        cycle.clsProcessCycleStep(2).AutoStep.objActual = 1
        Dim fileName As String = Path.GetTempFileName()

        ' As frmProcessCycles saves and opens an .fpc file
        Dim fstFileStream As New FileStream(fileName, FileMode.Create)
        Dim binBinaryFormatter As New BinaryFormatter
        binBinaryFormatter.Serialize(fstFileStream, cycle)
        fstFileStream.Close()
        fstFileStream = New FileStream(fileName, FileMode.Open)
        Dim loaded As clsProcessCycle = CType(binBinaryFormatter.Deserialize(fstFileStream), clsProcessCycle)
        fstFileStream.Close()
        File.Delete(fileName)

        Assert.Equal("Weld A", loaded.clsSaveName.objActual)
        Assert.Equal(2, loaded.NumberOfSteps.objActual)
        Assert.Equal(3, loaded.clsProcessCycleStep(1).OutputMode.objActual)
        Assert.Equal(1, loaded.clsProcessCycleStep(2).AutoStep.objActual)
    End Sub

    <Fact>
    Public Sub AParameterSetDeepCopiesThroughTheBinaryFormatter()
        ' The power test copies the live parameter set this way (ObjectCopy) and edits the copy.
        Dim original As New clsParameterSet
        original.clsMeanCurrentDemand.objDemand = 40
        Dim stream As New MemoryStream
        Dim formatter As New BinaryFormatter
        formatter.Serialize(stream, original)
        stream.Seek(0, SeekOrigin.Begin)
        Dim copy As clsParameterSet = CType(formatter.Deserialize(stream), clsParameterSet)

        copy.clsMeanCurrentDemand.objDemand = 55

        Assert.Equal(40, original.clsMeanCurrentDemand.objDemand)
        Assert.Equal(55, copy.clsMeanCurrentDemand.objDemand)
    End Sub

End Class
