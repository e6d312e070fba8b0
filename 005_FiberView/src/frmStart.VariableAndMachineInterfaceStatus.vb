Option Strict Off
Option Explicit On

Imports System.Management.ManagementObject
Imports System.IO.Ports
Imports System.Threading
Imports System.Reflection
Imports FLCONST2
Imports FiberView.modLaserDefs
Imports FiberView.modAppDefs
Imports FiberView.modFunctions
Imports FiberView.modSubroutines
Imports FiberView.modEventLogging
Imports FiberView.modControlPanelSubroutines
Imports FiberView.frmPasswordEntry

Partial Public Class frmStart
    Inherits System.Windows.Forms.Form

#Region "Serial Communication Tasks"
#Region "Laser Communication Tasks"
#Region "EnergyTestParameters"


    'XOXOXOXOXOXOXOXOXOXOXOXOXOXOXOXOXOXOXOXOXOXOXOXOXO
    'XOXOXOXOXOXOXOXOXOXOXOXOXOXOXOXOXOXOXOXOXOXOXOXOXO

    Private Sub ReadVariableStatus()
        ' Each call copies one status report into the shared panel fields. If the read fails,
        ' objData stays Nothing, so the first index in the next Try throws and nothing is updated
        ' on this pass.
        Dim objData As Object = Nothing

        Try
            objData = LaserServerConnection.LaserData.ReadStatusReport(bytLaserNetworkIDNumber)
        Catch
            'Laser not ON for sure. 
            'Change any laser control panel GUI clues showing laser is ON.
            HandleLostServerConnection()
        End Try

        ' Any error in this block jumps to the silent Catch at the end. Every field after the
        ' failing line keeps its previous value.
        Try
            bytLaserCommsStatus = objData(LaserConstants.StatusReportArrayIndexes.LaserCommunicationsStatus)
            douSerialMessageCount = objData(LaserConstants.StatusReportArrayIndexes.SerialMessageCount)
            ' This test must run before the new timeout count is stored below. The event is raised
            ' only when the count has grown since the last poll.
            If douSerialMessageTimeouts < objData(LaserConstants.StatusReportArrayIndexes.SerialMessageTimeouts) Then
                strSystemEventText2 = My.Resources.FiberViewResource.rs_frmStart_Message_timeout___ & My.Resources.FiberViewResource.rs_frmLaserConnection_Connection_Failed
                ' The event number is set in a shared field before TrapSystemEvents runs, so it
                ' must be assigned first.
                shoSystemEventNum = 14
                TrapSystemEvents()
            End If
            douSerialMessageTimeouts = objData(LaserConstants.StatusReportArrayIndexes.SerialMessageTimeouts)
            douSerialMessageCRCErrors = objData(LaserConstants.StatusReportArrayIndexes.SerialMessageCRCErrors)
            douSerialMessageFailures = objData(LaserConstants.StatusReportArrayIndexes.SerialMessageFailures)
            douSerialMessageRate = objData(LaserConstants.StatusReportArrayIndexes.SerialMessageRate)
            strSerialCommsSchedulerTaskList = objData(LaserConstants.StatusReportArrayIndexes.SerialMessageSchedule)

            'Application Warnings
            shoAlarmNum = objData(LaserConstants.StatusReportArrayIndexes.CurrentAlarmNumber)
            shoNumberOfWarnings = objData(LaserConstants.StatusReportArrayIndexes.NumberOfWarnings)

            Dim i As Integer
            Dim strSplit() As String
            Dim strTemp As String
            strTemp = objData(LaserConstants.StatusReportArrayIndexes.Warnings)
            ' Warnings arrive as one space-separated string and are stored from index 1 upward. An
            ' empty string splits into one empty element, stored as an empty slot 1. More warnings
            ' than shoWarningNumbers holds skip the rest of this update.
            strSplit = Split(strTemp, " ")
            For i = 0 To UBound(strSplit)
                shoWarningNumbers(i + 1) = strSplit(i)
            Next i

            ' In simulator mode the power of a percentage-based laser is simulated here and its
            ' energy values are left untouched; any other laser reports them as a laser does.
            If booSimulatorOn And clsLaserSpec.booPowerInPercentage = True Then
                SimulateLaserPower()
            Else 'NOT SIMULATED
                ' Only power goes through getLaserPower. The two pulse energies are copied as
                ' reported.
                clsLaserPower.objActual = getLaserPower(objData(LaserConstants.StatusReportArrayIndexes.LaserPower))
                clsLaserEnergy1.objActual = objData(LaserConstants.StatusReportArrayIndexes.LaserEnergyPulse1)
                clsLaserEnergy2.objActual = objData(LaserConstants.StatusReportArrayIndexes.LaserEnergyPulse2)
            End If
            'READ THE STATE OF THE LASER
            'Copy laser status information to local storage.
            booLaserON = objData(LaserConstants.StatusReportArrayIndexes.LaserON)
            booLaserSTARTING = objData(LaserConstants.StatusReportArrayIndexes.LaserSTARTING)
            booLaserOFF = objData(LaserConstants.StatusReportArrayIndexes.LaserOFF)
            booLaserInStandby = objData(LaserConstants.StatusReportArrayIndexes.LaserInStandby)
            booHeNeON = objData(LaserConstants.StatusReportArrayIndexes.HeNeLaserON)
            booRemoteControlOn = objData(LaserConstants.StatusReportArrayIndexes.RemoteControlON)


            clsBurstModeSetting.objActual = objData(LaserConstants.StatusReportArrayIndexes.BurstModeSetting)
            intBurstModeElapsedDuration = objData(LaserConstants.StatusReportArrayIndexes.BurstModeCurrentDuration)
            clsBurstModeRequiredDuration.objActual = objData(LaserConstants.StatusReportArrayIndexes.BurstModeFullDuration)

            'OVERHEAD TEMPERATURES
            sinCaseTemperature = objData(LaserConstants.StatusReportArrayIndexes.CaseTemperature)
            sinCMSTemperature = objData(LaserConstants.StatusReportArrayIndexes.CMSTemperature)
            sinSpareTemperature = objData(LaserConstants.StatusReportArrayIndexes.SpareTemperature)

            'LASER LIFE
            sinDiodeLifeRemaining = objData(LaserConstants.StatusReportArrayIndexes.DiodeLifeRemaining)

            'FAN SPEED STATUS
            byFanSpeed = objData(LaserConstants.StatusReportArrayIndexes.FanSpeed)
            byFanSpeedRpm = objData(LaserConstants.StatusReportArrayIndexes.FanSpeedRpm)

            'ACTIVE LASER STATE
            'READ THE SET NUMBER
            clsActiveSet.objActual = objData(LaserConstants.StatusReportArrayIndexes.ActiveParameterSet)
            'Test for a new parameter set. ('25 SEP 2006 Can cause infinite loop!)
            If intOldActiveSetNumber <> clsActiveSet.objActual And clsActiveSet.objActual IsNot Nothing Then 'New active parameter set 25SEP2006
                'Request complete read of new active parameter set.
                DeleteSchedulerTask("ReadParameterSet," & intOldActiveSetNumber.ToString)

                ' The old set's task is deleted above using intOldActiveSetNumber. That number is
                ' stored only after both scheduler calls, so the delete still sees the previous
                ' set.
                AddSchedulerTask("ReadParameterSet," & clsActiveSet.objActual.ToString)
                ' Storing the number makes the reload run once per change rather than on every
                ' poll.
                intOldActiveSetNumber = clsActiveSet.objActual '01 oct 2006
                LoadingNewParameterSet(True)
                clsActiveSet.objDemand = clsActiveSet.objActual

            End If
            ' The status read runs on every poll, whether or not the set changed.
            ReadParameterSetStatus(clsActiveSet.objActual)

            'READ THE MODULE AND CYCLE NUMBERS
            'The active module is determined within FLOADER. It is changed when necessary when
            'FLOADER is advancing cycles, or stepping modules, or when commanded
            '       by clsActiveProcessCycle.objDemand writes or the
            '       next module has a different parameter set start time.
            'Activate read of current module if requested.
            clsActiveProcessCycle.objActual = objData(LaserConstants.StatusReportArrayIndexes.ActiveCycleNumber)
            'Test for a new process cycle.
            If intOldActiveProcessCycleNumber <> clsActiveProcessCycle.objActual And clsActiveProcessCycle.objActual IsNot Nothing Then
                'Request complete read of new active process cycle.
                ExecuteSingleCommunicationsTask("ReadProcessCycle," & clsActiveProcessCycle.objActual.ToString)
                ' Recording the cycle here limits the ReadProcessCycle request to one per change.
                intOldActiveProcessCycleNumber = clsActiveProcessCycle.objActual
                LoadingProcessCycleData(True)
            End If
            ' The cycle status is read only while booLoadingProcessCycleData is False.
            If booLoadingProcessCycleData = False Then
                ReadProcessCycleStatus(clsActiveProcessCycle.objActual)
            End If

            booProcessCycleActiveState = objData(LaserConstants.StatusReportArrayIndexes.ProcessCycleActive)
            booProcessCycleWaitState = objData(LaserConstants.StatusReportArrayIndexes.ProcessCycleWait)
            intProcessCycleActiveStepNumber = objData(LaserConstants.StatusReportArrayIndexes.ActiveCycleStepNumber)

            'XOXOXOXOXOXOXOXOXOXOXOXOXOXOXOXOXOXOXOXOXOXOXOXOXO
            If booLoadingParameterSet = False And clsLaserSpec.booLibraryShapesSupported = True Then
                'test for shape library ID change.
                If bytOldActiveUserDefinedShapeNumber <> clsParameterSetData(clsActiveSet.objActual).clsShapeLibraryID.objActual Then
                    'new ID, read the new library shape data. 02 JUL 09
                    Try
                        ' This sits inside its own Try so an error looking up the library ID still
                        ' lets the stored ID and the loading flag be updated below.
                        If IsNothing(clsParameterSetData(clsActiveSet.objActual).clsShapeLibraryID.objActual) = False Then
                            ExecuteSingleCommunicationsTask("ReadLibraryShape," & clsParameterSetData(clsActiveSet.objActual).clsShapeLibraryID.objActual.ToString)
                        End If
                    Catch
                        'ignore error reg'ing notthing object
                    End Try
                    ' The ID is stored even if it is Nothing, so an unchanged ID is not read
                    ' again.
                    bytOldActiveUserDefinedShapeNumber = clsParameterSetData(clsActiveSet.objActual).clsShapeLibraryID.objActual
                    LoadingUserDefinedShapeData(True)
                End If
            End If

            'Test for a HOLD shape library ID read event. 05 aug 09
            If booLoadingUserDefinedShapeData = False And _
            booLoadingParameterSet = False And _
            clsActiveSet.objActual <> 0 And _
            clsLaserSpec.booLibraryShapesSupported = True And _
            IsNothing(clsParameterSetData(clsActiveSet.objActual).clsShapeLibraryID.objActual) = False Then
                ' This deferred read runs only once loading has finished, a set is active and a
                ' library ID exists. Clearing the flag right after makes it fire once.
                If booReadLibraryShapeAfterLoadCompletes Then
                    ExecuteSingleCommunicationsTask("ReadLibraryShape," & clsParameterSetData(clsActiveSet.objActual).clsShapeLibraryID.objActual.ToString)
                    booReadLibraryShapeAfterLoadCompletes = False 'reset the hold.
                End If
                ' The library shape status is read on every poll that passes the checks above.
                ReadLibraryShapeStatus(clsParameterSetData(clsActiveSet.objActual).clsShapeLibraryID.objActual)
            End If
            'XOXOXOXOXOXOXOXOXOXOXOXOXOXOXOXOXOXOXOXOXOXOXOXOXO

            'MACHINE INTERFACE STATUS
            ReadMachineInterfaceStatus()
            'INTERLOCK STATUS
            ReadInterlockStatus()

            'FAULT STATUS
            ReadProtectionReport()

            'ACTUATOR STATUS
            ReadControlCardReport(1)

            'PRIMARY IP ADDRESS AND COMS OVER TCP/IP STATUS
            If clsLaserSpec.booTCPIPSupported = True Then
                'Convert the bytarray to IP numbers delimited with a dot.
                LastPrimaryIPAddress = String.Empty
                ' The address octets are indexed 1 to 4. The first three each get a trailing dot
                ' and the fourth none, giving four numbers joined by three dots.
                For bytIndex As Byte = 1 To 3
                    LastPrimaryIPAddress = LastPrimaryIPAddress & LaserServerConnection.LaserData.LastPrimaryIPAddress(bytIndex).ToString & "."
                Next
                LastPrimaryIPAddress = LastPrimaryIPAddress & LaserServerConnection.LaserData.LastPrimaryIPAddress(4).ToString

                PrimaryCOMSStatus = LaserServerConnection.LaserData.PrimaryCOMSStatus
            End If
        Catch
            'Do nothing.
        End Try
    End Sub

#End Region

#Region "Machine Interface Configuration"
    ''' <summary>
    ''' Reads the I/O registers and the seven input and output function settings. Any failure calls
    ''' HandleLostServerConnection, possibly after some fields were already updated.
    ''' </summary>
    Private Sub ReadMachineInterfaceStatus()
        Dim objData As Object
        Dim i As Integer
        Try
            objData = LaserServerConnection.LaserData.ReadMachineInterfaceIOReport(bytLaserNetworkIDNumber)
            bytMachineInterfaceInputStatus = objData(LaserConstants.MachineInterfaceIOStatusReportIndexes.InputStatusRegister)
            bytMachineInterfaceOutputStatus = objData(LaserConstants.MachineInterfaceIOStatusReportIndexes.OutputStatusRegister)

            objData = LaserServerConnection.LaserData.ReadMachineInterfaceInputFunctionReport(bytLaserNetworkIDNumber)
            ' Elements 1 to 7 are copied and element 0 is not used.
            For i = 1 To 7
                intMachineInterfaceInputFunctions(i).objActual = objData(i)
            Next i

            objData = LaserServerConnection.LaserData.ReadMachineInterfaceOutputFunctionReport(bytLaserNetworkIDNumber)
            For i = 1 To 7
                intMachineInterfaceOutputFunctions(i).objActual = objData(i)
            Next i
        Catch
            'Laser not ON for sure. 
            'Change any laser control panel GUI clues showing laser is ON.
            HandleLostServerConnection()
        End Try
    End Sub
#End Region

#End Region
#End Region

End Class
