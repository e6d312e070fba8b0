' Keeps the demand and actual copies of laser parameter sets and user-defined pulse shapes in
' step, and routes errors, system events, alarms, warnings and tool events into their logs. Each
' Trap routine reads a code held in module-level state and fills shared text variables before it
' calls the matching Log routine, so the text is in place when the record is written. The
' Check...LogSize routines share one sequence: close the shared DAO database handle, measure the
' file, delete it and call its Open routine once it reaches 1,400,000 bytes, then reopen the
' handle from the same path. GetLanguage turns the language stored in the registry into a locale
' string.
Option Strict Off
Option Explicit On

Imports System.Collections.Generic
Imports FiberView.Parameters
Imports FiberViewClassLib
Imports LaserControlInterface
Imports LaserData
Imports FLCONST2.clsErrors
Imports FLCONST2.clsMessageBoxResults

Partial Module modSubroutines

    ''' <summary>
    ''' Overwrites each demand value listed here with the matching actual value, so the parameter
    ''' set afterwards demands exactly what it last reported. intSetNumber is used directly as the
    ''' index into clsParameterSetData, with no range check here.
    ''' </summary>
    Public Sub MakeDemandEqualActualForParameterSet(ByVal intSetNumber As Integer)

        clsParameterSetData(intSetNumber).clsSaveName.objDemand = clsParameterSetData(intSetNumber).clsSaveName.objActual
        clsParameterSetData(intSetNumber).clsShapeLibraryID.objDemand = clsParameterSetData(intSetNumber).clsShapeLibraryID.objActual
        clsParameterSetData(intSetNumber).clsMeanPowerTarget.objDemand = clsParameterSetData(intSetNumber).clsMeanPowerTarget.objActual
        clsParameterSetData(intSetNumber).clsPeakPowerTarget.objDemand = clsParameterSetData(intSetNumber).clsPeakPowerTarget.objActual
        clsParameterSetData(intSetNumber).clsEnergyTarget.objDemand = clsParameterSetData(intSetNumber).clsEnergyTarget.objActual
        clsParameterSetData(intSetNumber).clsMeanCurrentDemand.objDemand = clsParameterSetData(intSetNumber).clsMeanCurrentDemand.objActual
        clsParameterSetData(intSetNumber).clsPeakCurrentDemand.objDemand = clsParameterSetData(intSetNumber).clsPeakCurrentDemand.objActual
        clsParameterSetData(intSetNumber).clsModulationWidth.objDemand = clsParameterSetData(intSetNumber).clsModulationWidth.objActual
        clsParameterSetData(intSetNumber).clsModulationFrequency.objDemand = clsParameterSetData(intSetNumber).clsModulationFrequency.objActual
        clsParameterSetData(intSetNumber).clsRampUpTime.objDemand = clsParameterSetData(intSetNumber).clsRampUpTime.objActual
        clsParameterSetData(intSetNumber).clsRampDownTime.objDemand = clsParameterSetData(intSetNumber).clsRampDownTime.objActual
        clsParameterSetData(intSetNumber).clsPeakPropGain.objDemand = clsParameterSetData(intSetNumber).clsPeakPropGain.objActual
        clsParameterSetData(intSetNumber).clsPeakIntegGain.objDemand = clsParameterSetData(intSetNumber).clsPeakIntegGain.objActual
        clsParameterSetData(intSetNumber).clsPeakDerivGain.objDemand = clsParameterSetData(intSetNumber).clsPeakDerivGain.objActual
        clsParameterSetData(intSetNumber).clsMeanPropGain.objDemand = clsParameterSetData(intSetNumber).clsMeanPropGain.objActual
        clsParameterSetData(intSetNumber).clsMeanIntegGain.objDemand = clsParameterSetData(intSetNumber).clsMeanIntegGain.objActual
        clsParameterSetData(intSetNumber).clsMeanDerivGain.objDemand = clsParameterSetData(intSetNumber).clsMeanDerivGain.objActual
        clsParameterSetData(intSetNumber).clsHighPowerTrip.objDemand = clsParameterSetData(intSetNumber).clsHighPowerTrip.objActual
        clsParameterSetData(intSetNumber).clsLowPowerTrip.objDemand = clsParameterSetData(intSetNumber).clsLowPowerTrip.objActual
        clsParameterSetData(intSetNumber).clsExternalVariMode.objDemand = clsParameterSetData(intSetNumber).clsExternalVariMode.objActual
        clsParameterSetData(intSetNumber).clsExternalPowerControlEnabled.objDemand = clsParameterSetData(intSetNumber).clsExternalPowerControlEnabled.objActual
        clsParameterSetData(intSetNumber).clsExternalTriggerEnabled.objDemand = clsParameterSetData(intSetNumber).clsExternalTriggerEnabled.objActual
        clsParameterSetData(intSetNumber).clsVariMode.objDemand = clsParameterSetData(intSetNumber).clsVariMode.objActual
        clsParameterSetData(intSetNumber).clsExternalPowerControlMode.objDemand = clsParameterSetData(intSetNumber).clsExternalPowerControlMode.objActual
        clsParameterSetData(intSetNumber).clsExternalTriggerMode.objDemand = clsParameterSetData(intSetNumber).clsExternalTriggerMode.objActual
        clsParameterSetData(intSetNumber).clsFibrePierceEnabled.objDemand = clsParameterSetData(intSetNumber).clsFibrePierceEnabled.objActual
        clsParameterSetData(intSetNumber).clsExternalSimmerMode.objDemand = clsParameterSetData(intSetNumber).clsExternalSimmerMode.objActual
        clsParameterSetData(intSetNumber).clsSimmerMode.objDemand = clsParameterSetData(intSetNumber).clsSimmerMode.objActual
        clsParameterSetData(intSetNumber).clsParameterSetChangeRampTime.objDemand = clsParameterSetData(intSetNumber).clsParameterSetChangeRampTime.objActual
    End Sub

    ''' <summary>
    ''' Works in the opposite direction to the routine below: copies each segment's demand end point
    ''' and duration into actual, so the demanded shape becomes the current one.
    ''' </summary>
    Public Sub MakeActualEqualDemandForUserDefinedShape(ByVal intShapeNumber As Integer)
        ' Walks a fixed range of 1 to 1000 rather than the number of segments in use, so
        ' clsPulseShapeSegment must hold at least index 1000; entries beyond the used segments are
        ' copied as well.
        For indx As Integer = 1 To 1000
            clsUserDefinedShapeData(intShapeNumber).clsPulseShapeSegment(indx).SegmentEndPoint.objActual = clsUserDefinedShapeData(intShapeNumber).clsPulseShapeSegment(indx).SegmentEndPoint.objDemand
            clsUserDefinedShapeData(intShapeNumber).clsPulseShapeSegment(indx).SegmentDuration.objActual = clsUserDefinedShapeData(intShapeNumber).clsPulseShapeSegment(indx).SegmentDuration.objDemand
        Next
    End Sub

    ''' <summary>
    ''' Copies actual end point and duration back into demand for segments 1 to 1000 of shape
    ''' intShapeNumber, overwriting any demand values that differ.
    ''' </summary>
    Public Sub MakeDemandEqualActualForUserDefinedShape(ByVal intShapeNumber As Integer)
        'loop through all defined segments of the shape
        For indx As Integer = 1 To 1000
            clsUserDefinedShapeData(intShapeNumber).clsPulseShapeSegment(indx).SegmentEndPoint.objDemand = clsUserDefinedShapeData(intShapeNumber).clsPulseShapeSegment(indx).SegmentEndPoint.objActual
            clsUserDefinedShapeData(intShapeNumber).clsPulseShapeSegment(indx).SegmentDuration.objDemand = clsUserDefinedShapeData(intShapeNumber).clsPulseShapeSegment(indx).SegmentDuration.objActual
        Next
    End Sub

    ''' <summary>
    ''' Keeps errorlog as an in-memory rolling list capped at 1000 entries, with the oldest at index
    ''' 0.
    ''' </summary>
    Public Sub TrapErrors(ByVal errStr As String)
        Const maxlines As Integer = 1000
        ' Only exact equality triggers trimming: with 1000 entries the entry at index 0 is removed
        ' before the new one is added, so the count stays at 1000; below that the list grows by
        ' one.
        If errorlog.Count = maxlines Then
            errorlog.RemoveAt(0)
            errorlog.Add(errStr)
        Else
            errorlog.Add(errStr)
        End If

    End Sub

#Region "System Events"
    Public Sub CheckErrorLogSize()

    End Sub

    ''' <summary>
    ''' Maps shoSystemEventNum to its resource text in strSystemEventText1 and calls LogSystemEvents
    ''' once per call, so the caller must set shoSystemEventNum first.
    ''' </summary>
    Public Sub TrapSystemEvents()

        Select Case shoSystemEventNum

            Case 1
                strSystemEventText1 = My.Resources.FiberViewResource.rs_modSubroutines_System_On
                ' The power and on-time events also put strLaserName in strSystemEventText2.
                strSystemEventText2 = strLaserName

                LogSystemEvents()

            Case 2
                strSystemEventText1 = My.Resources.FiberViewResource.rs_modSubroutines_System_Off
                strSystemEventText2 = strLaserName

                LogSystemEvents()

            Case 3
                strSystemEventText1 = My.Resources.FiberViewResource.rs_modSubroutines_Laser_On
                strSystemEventText2 = strLaserName

                LogSystemEvents()

            Case 4
                strSystemEventText1 = My.Resources.FiberViewResource.rs_modSubroutines_Laser_Off
                strSystemEventText2 = strLaserName

                LogSystemEvents()

            ' This case and the comms cases 200 to 211 leave strSystemEventText2 untouched, so the
            ' logged record carries whatever the previous event put there.
            Case 14
                strSystemEventText1 = My.Resources.FiberViewResource.rs_MessageTimeout

                LogSystemEvents()

            Case 111
                strSystemEventText1 = My.Resources.FiberViewResource.rs_modSubroutines_System_On_Time_Zeroed
                strSystemEventText2 = strLaserName

                LogSystemEvents()

            Case 112
                strSystemEventText1 = My.Resources.FiberViewResource.rs_modSubroutines_Laser_On_Time_Zeroed
                strSystemEventText2 = strLaserName

                LogSystemEvents()

            Case 200
                strSystemEventText1 = My.Resources.FiberViewResource.rs_modSubroutines_Comms_Retry__Bad_Response

                LogSystemEvents()

            Case 201
                strSystemEventText1 = My.Resources.FiberViewResource.rs_modSubroutines_Comms_Error__3_Bad_Responses

                LogSystemEvents()

            Case 202
                strSystemEventText1 = My.Resources.FiberViewResource.rs_modSubroutines_Comms_Retry__Timeout

                LogSystemEvents()

            Case 203
                strSystemEventText1 = My.Resources.FiberViewResource.rs_modSubroutines_Comms_Error__3_Timeouts

                LogSystemEvents()

            Case 210
                strSystemEventText1 = My.Resources.FiberViewResource.rs_modSubroutines_Bad_Response_Data

                LogSystemEvents()

            Case 211
                ' Event 211 logs a single space as its text.
                strSystemEventText1 = " "

                LogSystemEvents()

            ' Any other number, for example 5 or 113, is still logged, under the unknown-event
            ' text together with the laser name.
            Case Else
                strSystemEventText1 = My.Resources.FiberViewResource.rs_modSubroutines_Unknown_Event
                strSystemEventText2 = strLaserName

                LogSystemEvents()

        End Select

    End Sub

    ''' <summary>
    ''' Rotates the system event log database. A file that has reached 1,400,000 bytes is deleted
    ''' and OpenSystemEventLog is called; a smaller file is simply reopened.
    ''' </summary>
    Public Sub CheckSystemEventLogSize()
        Dim intSizeOfLogFile As Integer

        Try
            If IO.File.Exists(strApplicationFileFolder & STR_LOGS_PATH & STR_SYSTEM_EVENT_LOG_FILE_NAME) Then
                ' The handle is closed before FileLen and Kill so the file is not held open while
                ' it is measured or deleted. SystemEventLog therefore stays closed from here until
                ' the OpenDatabase call below succeeds.
                SystemEventLog.Close()
                intSizeOfLogFile = FileLen(strApplicationFileFolder & STR_LOGS_PATH & STR_SYSTEM_EVENT_LOG_FILE_NAME)
                ' Example: a file of 1,400,000 bytes is deleted, while a file of 1,399,999 bytes
                ' is kept and reopened as it is.
                If ((intSizeOfLogFile >= 1400000)) Then
                    Kill(strApplicationFileFolder & STR_LOGS_PATH & STR_SYSTEM_EVENT_LOG_FILE_NAME)
                    ' Unlike the other logs, OpenSystemEventLog is called without the laser name.
                    OpenSystemEventLog()
                End If

                ' Reached on both paths, so after a rotation the handle opens whatever file
                ' OpenSystemEventLog left at the same path.
                SystemEventLog = DAODBEngine_definst.OpenDatabase(strApplicationFileFolder & STR_LOGS_PATH & STR_SYSTEM_EVENT_LOG_FILE_NAME)
            End If
        Catch err As Exception

        End Try

    End Sub
#End Region

#Region "Alarms"
    ''' <summary>
    ''' Logs the current alarm when shoAlarmNum holds a non-empty value other than "0", then
    ''' optionally logs key metrics and sounds an audible alert.
    ''' </summary>
    Public Sub TrapAlarms()
        Dim intCounter As Integer
        ' shoAlarmNum is compared as text, so both an empty value and "0" mean no alarm; And
        ' evaluates both comparisons.
        If (shoAlarmNum <> "") And shoAlarmNum <> "0" Then
            strAlarmText = BuildAlarmStatusString()
            LogAlarms()

            ' Alarm data is written only when booLogKeyMetricsWhenAlarmsOccur is set, and only
            ' after the alarm record itself.
            If booLogKeyMetricsWhenAlarmsOccur Then
                LogAlarmData()
            End If


            ' Makes 100 consecutive Beep calls when sound is on, compared with 50 for warnings.
            If booSoundEnabled Then
                For intCounter = 1 To 100
                    Beep()
                Next
            End If

        End If

    End Sub

    ''' <summary>
    ''' Applies the same close, measure, rotate and reopen sequence as the system event log to
    ''' AlarmLog, calling OpenAlarmLog with strLaserName when the file is deleted.
    ''' </summary>
    Public Sub CheckAlarmLogSize()
        Dim intSizeOfLogFile As Integer

        Try
            If IO.File.Exists(strApplicationFileFolder & STR_LOGS_PATH & STR_ALARM_LOG_FILE_NAME) Then
                AlarmLog.Close()

                intSizeOfLogFile = FileLen(strApplicationFileFolder & STR_LOGS_PATH & STR_ALARM_LOG_FILE_NAME)
                If ((intSizeOfLogFile >= 1400000)) Then
                    Kill(strApplicationFileFolder & STR_LOGS_PATH & STR_ALARM_LOG_FILE_NAME)
                    OpenAlarmLog(strLaserName)
                End If
                AlarmLog = DAODBEngine_definst.OpenDatabase(strApplicationFileFolder & STR_LOGS_PATH & STR_ALARM_LOG_FILE_NAME)
            End If

        Catch
            'OpenDatabase will raise errors when it is used with a corrupted file, so ignore errors until we try to open the file 
        End Try

    End Sub

    ''' <summary>
    ''' Applies the same rotation at 1,400,000 bytes to AlarmDataLog, calling OpenAlarmDataLog with
    ''' strLaserName when the file is deleted, and ignores every exception.
    ''' </summary>
    Public Sub CheckAlarmDataLogSize()
        Dim intSizeOfLogFile As Integer

        Try
            If IO.File.Exists(strApplicationFileFolder & STR_LOGS_PATH & STR_ALARM_DATA_LOG_FILE_NAME) Then
                AlarmDataLog.Close()

                intSizeOfLogFile = FileLen(strApplicationFileFolder & STR_LOGS_PATH & STR_ALARM_DATA_LOG_FILE_NAME)
                If ((intSizeOfLogFile >= 1400000)) Then
                    Kill(strApplicationFileFolder & STR_LOGS_PATH & STR_ALARM_DATA_LOG_FILE_NAME)
                    OpenAlarmDataLog(strLaserName)
                End If
                AlarmDataLog = DAODBEngine_definst.OpenDatabase(strApplicationFileFolder & STR_LOGS_PATH & STR_ALARM_DATA_LOG_FILE_NAME)
            End If

        Catch
            'OpenDatabase will raise errors when it is used with a corrupted file, so ignore errors until we try to open the file 
        End Try

    End Sub
#End Region

#Region "Warnings"
    ''' <summary>
    ''' Logs warnCode only when shoNumberOfWarnings is non-zero and warnCode is non-empty. The code
    ''' is stored in shoWarningNumber and its text is looked up before LogWarnings is called.
    ''' </summary>
    Public Sub TrapWarnings(ByVal warnCode As String)
        Dim intCounter As Integer

        If (shoNumberOfWarnings <> 0) And warnCode <> "" Then
            shoWarningNumber = warnCode
            strWarningText = GetWarningTextFromCode(warnCode)
            LogWarnings()

            ' Makes 50 beeps when sound is enabled.
            If booSoundEnabled Then
                For intCounter = 1 To 50
                    Beep()
                Next
            End If
        End If

    End Sub
    ''' <summary>
    ''' Applies the same rotation at 1,400,000 bytes to WarningLog, with any exception swallowed by
    ''' the empty Catch.
    ''' </summary>
    Public Sub CheckWarningLogSize()
        Dim intSizeOfLogFile As Integer

        Try
            ' When the file is missing, nothing is closed or reopened, so WarningLog is left as it was.
            If IO.File.Exists(strApplicationFileFolder & STR_LOGS_PATH & STR_WARNING_LOG_FILE_NAME) Then
                WarningLog.Close()
                intSizeOfLogFile = FileLen(strApplicationFileFolder & STR_LOGS_PATH & STR_WARNING_LOG_FILE_NAME)
                If ((intSizeOfLogFile >= 1400000)) Then
                    Kill(strApplicationFileFolder & STR_LOGS_PATH & STR_WARNING_LOG_FILE_NAME)
                    OpenWarningLog(strLaserName)
                End If
                WarningLog = DAODBEngine_definst.OpenDatabase(strApplicationFileFolder & STR_LOGS_PATH & STR_WARNING_LOG_FILE_NAME)
            End If
        Catch err As Exception

        End Try

    End Sub
#End Region

#Region "Tool Events"
    ''' <summary>
    ''' Logs a tool event when shoEventNum is non-zero, looking up its text with GetEventText first;
    ''' 0 means no event, and nothing is written.
    ''' </summary>
    Public Sub TrapEvents()


        If shoEventNum <> 0 Then
            strEventText = GetEventText(shoEventNum)
            LogEvents()
        End If

    End Sub
    ''' <summary>
    ''' Applies the same rotation at 1,400,000 bytes to EventLog, calling OpenEventLog with
    ''' strLaserName and ignoring all exceptions.
    ''' </summary>
    Public Sub CheckEventLogSize()
        Dim intSizeOfLogFile As Integer

        Try
            If IO.File.Exists(strApplicationFileFolder & STR_LOGS_PATH & STR_EVENT_LOG_FILE_NAME) Then
                EventLog.Close()
                intSizeOfLogFile = FileLen(strApplicationFileFolder & STR_LOGS_PATH & STR_EVENT_LOG_FILE_NAME)
                If ((intSizeOfLogFile >= 1400000)) Then
                    Kill(strApplicationFileFolder & STR_LOGS_PATH & STR_EVENT_LOG_FILE_NAME)
                    OpenEventLog(strLaserName)
                End If
                EventLog = DAODBEngine_definst.OpenDatabase(strApplicationFileFolder & STR_LOGS_PATH & STR_EVENT_LOG_FILE_NAME)
            End If
        Catch

        End Try

    End Sub

    ''' <summary>
    ''' Applies the same rotation at 1,400,000 bytes to MaintLog, calling OpenMaintLog with
    ''' strLaserName and ignoring all exceptions.
    ''' </summary>
    Public Sub CheckMaintLogSize()
        Dim intSizeOfLogFile As Integer

        Try
            If IO.File.Exists(strApplicationFileFolder & STR_LOGS_PATH & STR_MAINT_LOG_FILE_NAME) Then
                MaintLog.Close()
                intSizeOfLogFile = FileLen(strApplicationFileFolder & STR_LOGS_PATH & STR_MAINT_LOG_FILE_NAME)
                If ((intSizeOfLogFile >= 1400000)) Then
                    Kill(strApplicationFileFolder & STR_LOGS_PATH & STR_MAINT_LOG_FILE_NAME)
                    OpenMaintLog(strLaserName)
                End If
                MaintLog = DAODBEngine_definst.OpenDatabase(strApplicationFileFolder & STR_LOGS_PATH & STR_MAINT_LOG_FILE_NAME)
            End If
        Catch

        End Try

    End Sub
#End Region

    ''' <summary>
    ''' Returns a locale string chosen from the Language value under the current user's branding
    ''' registry key, writing English as that value first when it is missing.
    ''' </summary>
    Private Function GetLanguage() As String
        Dim objRegK As New clsBrandingStrings
        Dim strReturn As String

        If My.Computer.Registry.GetValue(objRegK.BaseCurrentUserKey, "Language", Nothing) Is Nothing Then
            My.Computer.Registry.SetValue(objRegK.BaseCurrentUserKey, "Language", eLanguages.English)
        End If
        ' Assigning to the function name only uses it as a local holding the registry text; the
        ' explicit Return at the end replaces it as the result.
        GetLanguage = CStr(My.Computer.Registry.GetValue(objRegK.BaseCurrentUserKey, "Language", eLanguages.English))

        ' Default result, kept for any language value not matched below.
        strReturn = ";LANGID=0x0409;CP=1252;COUNTRY=0"

        ' Example: a stored value of "Japanese" returns ";LANGID=0x0411;CP=932;COUNTRY=0", while
        ' any unmatched value returns this English string.
        If GetLanguage = "English" Then
            strReturn = ";LANGID=0x0409;CP=1252;COUNTRY=0"
        ElseIf GetLanguage = "Chinese" Then
            strReturn = ";LANGID=0x0804;CP=936;COUNTRY=0"
        ElseIf GetLanguage = "German" Then
            ' German receives the same string as English.
            strReturn = ";LANGID=0x0409;CP=1252;COUNTRY=0"
        ElseIf GetLanguage = "Japanese" Then
            strReturn = ";LANGID=0x0411;CP=932;COUNTRY=0"
        End If

        Return strReturn

    End Function


End Module
