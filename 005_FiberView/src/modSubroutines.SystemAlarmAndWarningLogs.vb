Imports Microsoft.Win32
Imports LaserData
Imports DaoTabledef = DAO.TableDef
Imports System.Data.OleDb
Imports System.Math
Imports FiberView.modLaserDefs

Partial Module modSubroutines

    ''' <summary>
    ''' Opens the system event log. If opening fails for any reason, not only a missing file, it
    ''' creates a new file with a SystemEvents table instead.
    ''' </summary>
    Sub OpenSystemEventLog()

        Try
            'Open the log file
            SystemEventLog = DAODBEngine_definst.OpenDatabase((strApplicationFileFolder & modLaserDefs.STR_LOGS_PATH) & modLaserDefs.STR_SYSTEM_EVENT_LOG_FILE_NAME)
        Catch ex As Exception
            'The database wasn't found so we will make one.
            Try
                ' Only this log is created with the collation from GetLanguage; the other three
                ' logs use the general collation.
                Dim Language As String = GetLanguage()
                'Open the log file
                Dim strLogFile As String = (strApplicationFileFolder & modLaserDefs.STR_LOGS_PATH) & modLaserDefs.STR_SYSTEM_EVENT_LOG_FILE_NAME
                ' If creating the file also fails, this call never assigns SystemEventLog and the
                ' error is swallowed.
                SystemEventLog = DAODBEngine_definst.CreateDatabase(strApplicationFileFolder & modLaserDefs.STR_LOGS_PATH & modLaserDefs.STR_SYSTEM_EVENT_LOG_FILE_NAME, Language)

                'Create the required table definition.
                RequiredTable = SystemEventLog.CreateTableDef("SystemEvents")

                'Create the date field.
                LogField = RequiredTable.CreateField(My.Resources.FiberViewResource.rs_modSubroutines_Date, 8)
                ' Every field must be appended to the table definition before the definition
                ' itself is appended to the database. The field names come from resources, and the
                ' Log routines look them up through the same resources. A changed resource string
                ' will not match a file made earlier, and every write to that file is lost.
                RequiredTable.Fields.Append(LogField)

                'Create the time field.
                LogField = RequiredTable.CreateField(My.Resources.FiberViewResource.rs_modSubroutines_Time, 8)
                RequiredTable.Fields.Append(LogField)

                'Create the event field.
                LogField = RequiredTable.CreateField(My.Resources.FiberViewResource.rs_modSubroutines_Event, 10)
                RequiredTable.Fields.Append(LogField)

                'Create the data 1 field.
                LogField = RequiredTable.CreateField(My.Resources.FiberViewResource.rs_modSubroutines_Data1, 10)
                RequiredTable.Fields.Append(LogField)

                'Create the data 2 field.
                LogField = RequiredTable.CreateField(My.Resources.FiberViewResource.rs_modSubroutines_Data2, 10)
                RequiredTable.Fields.Append(LogField)

                'Now add the table definition to the database.
                SystemEventLog.TableDefs.Append(RequiredTable)

            Catch
                'We've been unable to open or create the System Event Log
            End Try
        End Try
    End Sub

    ''' <summary>
    ''' Any failure is swallowed here, including a log that was never opened.
    ''' </summary>
    Sub CloseSystemEventLog()
        Try
            SystemEventLog.Close()
        Catch
            'Already closed
        End Try
    End Sub

    ''' <summary>
    ''' Adds one row per call from the shared event number and texts, opening and closing its own
    ''' recordset each time. Any failure, such as a missing table or field, loses the row without a
    ''' message.
    ''' </summary>
    Sub LogSystemEvents()

        Dim RequiredDataSet As DAO.Recordset = Nothing
        Try
            ' This throws if the SystemEvents table is absent, which skips the write.
            RequiredTable = SystemEventLog.TableDefs.Item("SystemEvents")
            'First we need to open the recordset
            RequiredDataSet = SystemEventLog.OpenRecordset("SystemEvents")

            ' Fields made by CreateField do not accept zero-length strings by default, so an empty
            ' text would make Update fail. The shared variable itself is changed, so callers see
            ' the single space afterwards.
            If strSystemEventText1 = "" Then
                strSystemEventText1 = " "
            End If

            If strSystemEventText2 = "" Then
                strSystemEventText2 = " "
            End If
            RequiredDataSet.AddNew()
            ' Date and time come from one clock read, so both belong to the same day. The time is
            ' stored as a 24-hour string, for example 14:05:09.
            Dim dtmNow As Date = Date.Now
            RequiredDataSet.Fields.Item(My.Resources.FiberViewResource.rs_modSubroutines_Date).Value = dtmNow.Date
            RequiredDataSet.Fields.Item(My.Resources.FiberViewResource.rs_modSubroutines_Time).Value = dtmNow.ToString(("HH:mm:ss"))
            RequiredDataSet.Fields.Item(My.Resources.FiberViewResource.rs_modSubroutines_Event).Value = shoSystemEventNum
            RequiredDataSet.Fields.Item(My.Resources.FiberViewResource.rs_modSubroutines_Data1).Value = strSystemEventText1
            RequiredDataSet.Fields.Item(My.Resources.FiberViewResource.rs_modSubroutines_Data2).Value = strSystemEventText2


            'Update the recordset
            RequiredDataSet.Update()
            'Close the recordset
            RequiredDataSet.Close()

        Catch ex As Exception
            Try
                If RequiredDataSet IsNot Nothing Then RequiredDataSet.Close()
            Catch
                'Already closed
            End Try
        End Try

    End Sub

    ''' <summary>
    ''' Uses the same open-or-create pattern as OpenSystemEventLog, with an Alarms table holding
    ''' date, time, alarm number and meaning.
    ''' </summary>
    Sub OpenAlarmLog(ByVal strLaserName As String)

        Try
            'Open the log file
            AlarmLog = DAODBEngine_definst.OpenDatabase(strApplicationFileFolder & modLaserDefs.STR_LOGS_PATH & modLaserDefs.STR_ALARM_LOG_FILE_NAME)
        Catch ex As Exception
            'The database wasn't found so we will make one.
            Try
                'Open the log file

                AlarmLog = DAODBEngine_definst.CreateDatabase(strApplicationFileFolder & modLaserDefs.STR_LOGS_PATH & modLaserDefs.STR_ALARM_LOG_FILE_NAME, DAO.LanguageConstants.dbLangGeneral)

                'Create the required table definition.
                RequiredTable = AlarmLog.CreateTableDef("Alarms")

                'Create the date field.
                LogField = RequiredTable.CreateField(My.Resources.FiberViewResource.rs_modSubroutines_Date, 8)
                RequiredTable.Fields.Append(LogField)

                'Create the time field.
                LogField = RequiredTable.CreateField(My.Resources.FiberViewResource.rs_modSubroutines_Time, 8)
                RequiredTable.Fields.Append(LogField)

                'Create the alarm field.
                LogField = RequiredTable.CreateField(My.Resources.FiberViewResource.rs_modSubroutines_Alarm, 10)
                RequiredTable.Fields.Append(LogField)

                'Create the meaning field.
                LogField = RequiredTable.CreateField(My.Resources.FiberViewResource.rs_modSubroutines_Meaning, 10)
                RequiredTable.Fields.Append(LogField)

                'Now add the table definition to the database.
                AlarmLog.TableDefs.Append(RequiredTable)

            Catch
                'We've been unable to open or create the Alarm Log
            End Try
        End Try

    End Sub	'OpenAlarmLog

    Sub CloseAlarmLog(ByVal strLaserName As String)
        Try
            AlarmLog.Close()
        Catch
            'Already closed
        End Try

    End Sub

    ''' <summary>
    ''' Writes one Alarms row from shoAlarmNum and strAlarmText; any failure is swallowed and the
    ''' row is lost.
    ''' </summary>
    Sub LogAlarms()

        Dim RequiredDataSet As DAO.Recordset = Nothing
        Try
            RequiredTable = AlarmLog.TableDefs.Item("Alarms")
            'First we need to open the recordset
            RequiredDataSet = AlarmLog.OpenRecordset("Alarms")

            ' An empty string is replaced with a space for the same zero-length reason as in
            ' LogSystemEvents.
            If strAlarmText = "" Then
                strAlarmText = " "
            End If

            RequiredDataSet.AddNew()
            Dim dtmNow As Date = Date.Now
            RequiredDataSet.Fields.Item(My.Resources.FiberViewResource.rs_modSubroutines_Date).Value = dtmNow.Date
            RequiredDataSet.Fields.Item(My.Resources.FiberViewResource.rs_modSubroutines_Time).Value = dtmNow.ToString(("HH:mm:ss"))
            RequiredDataSet.Fields.Item(My.Resources.FiberViewResource.rs_modSubroutines_Alarm).Value = shoAlarmNum
            RequiredDataSet.Fields.Item(My.Resources.FiberViewResource.rs_modSubroutines_Meaning).Value = strAlarmText


            'Update the recordset
            RequiredDataSet.Update()
            'Close the recordset
            RequiredDataSet.Close()
        Catch ex As Exception
            Try
                If RequiredDataSet IsNot Nothing Then RequiredDataSet.Close()
            Catch
                'Already closed
            End Try
        End Try

    End Sub

    ''' <summary>
    ''' Same open-or-create pattern, with an AlarmData table that puts the alarm number first and
    ''' then the machine readings.
    ''' </summary>
    Sub OpenAlarmDataLog(ByVal strLaserName As String)

        Try
            'Open the log file
            AlarmDataLog = DAODBEngine_definst.OpenDatabase(strApplicationFileFolder & modLaserDefs.STR_LOGS_PATH & modLaserDefs.STR_ALARM_DATA_LOG_FILE_NAME)
        Catch ex As Exception
            'The database wasn't found so we will make one.
            Try
                'Open the log file

                AlarmDataLog = DAODBEngine_definst.CreateDatabase(strApplicationFileFolder & modLaserDefs.STR_LOGS_PATH & modLaserDefs.STR_ALARM_DATA_LOG_FILE_NAME, DAO.LanguageConstants.dbLangGeneral)

                'Create the required table definition.
                RequiredTable = AlarmDataLog.CreateTableDef("AlarmData")

                'Create the alarm field.
                LogField = RequiredTable.CreateField(My.Resources.FiberViewResource.rs_modSubroutines_Alarm, 10)
                ' Writes look up columns by name, so this column order does not affect
                ' LogAlarmData.
                RequiredTable.Fields.Append(LogField)

                'Create the date field.
                LogField = RequiredTable.CreateField(My.Resources.FiberViewResource.rs_modSubroutines_Date, 8)
                RequiredTable.Fields.Append(LogField)

                'Create the time field.
                LogField = RequiredTable.CreateField(My.Resources.FiberViewResource.rs_modSubroutines_Time, 8)
                RequiredTable.Fields.Append(LogField)

                'Create the power field.
                LogField = RequiredTable.CreateField(My.Resources.FiberViewResource.rs_modSubroutines_Power, 10)
                RequiredTable.Fields.Append(LogField)

                'Create the energy field.
                LogField = RequiredTable.CreateField(My.Resources.FiberViewResource.rs_modSubroutines_Energy, 10)
                RequiredTable.Fields.Append(LogField)

                'Create the laser state field.
                LogField = RequiredTable.CreateField(My.Resources.FiberViewResource.rs_modSubroutines_Laser_State, 10)
                RequiredTable.Fields.Append(LogField)

                'Create the parameter set field.
                LogField = RequiredTable.CreateField(My.Resources.FiberViewResource.rs_modSubroutines_Param_Set, 10)
                RequiredTable.Fields.Append(LogField)

                'Create the diode current 1 field.
                LogField = RequiredTable.CreateField(My.Resources.FiberViewResource.rs_modSubroutines_Diode_Current_1, 10)
                RequiredTable.Fields.Append(LogField)

                'Create the diode current 2 field.
                LogField = RequiredTable.CreateField(My.Resources.FiberViewResource.rs_modSubroutines_Diode_Current_2, 10)
                RequiredTable.Fields.Append(LogField)

                'Create the case temp field.
                LogField = RequiredTable.CreateField(My.Resources.FiberViewResource.rs_modSubroutines_Case_Temp, 10)
                RequiredTable.Fields.Append(LogField)

                'Create the diode temp 1 field.
                LogField = RequiredTable.CreateField(My.Resources.FiberViewResource.rs_modSubroutines_Diode_Temp_1, 10)
                RequiredTable.Fields.Append(LogField)

                'Create the diode temp 2 field.
                LogField = RequiredTable.CreateField(My.Resources.FiberViewResource.rs_modSubroutines_Diode_Temp_2, 10)
                RequiredTable.Fields.Append(LogField)

                'Create the tray temp field.
                LogField = RequiredTable.CreateField(My.Resources.FiberViewResource.rs_modSubroutines_Tray_Temp, 10)
                RequiredTable.Fields.Append(LogField)

                'Create the CMS temp field.
                LogField = RequiredTable.CreateField(My.Resources.FiberViewResource.rs_modSubroutines_CMS_Temp, 10)
                RequiredTable.Fields.Append(LogField)

                'Now add the table definition to the database.
                AlarmDataLog.TableDefs.Append(RequiredTable)

            Catch
                'We've been unable to open or create the Alarm Data Log
            End Try
        End Try

    End Sub

    'Close AlarmDataLog
    Sub CloseAlarmDataLog(ByVal strLaserName As String)
        Try
            AlarmDataLog.Close()
        Catch
            'Already closed
        End Try
    End Sub

    ''' <summary>
    ''' Records the readings as they are at the moment of the call. The only link from a row here to
    ''' an Alarms row is the alarm number and a date and time read separately, which can differ by a
    ''' second.
    ''' </summary>
    Sub LogAlarmData()

        Dim RequiredDataSet As DAO.Recordset = Nothing
        Try
            RequiredTable = AlarmDataLog.TableDefs.Item("AlarmData")
            'First we need to open the recordset
            RequiredDataSet = AlarmDataLog.OpenRecordset("AlarmData")

            RequiredDataSet.AddNew()
            RequiredDataSet.Fields.Item(My.Resources.FiberViewResource.rs_modSubroutines_Alarm).Value = shoAlarmNum
            Dim dtmNow As Date = Date.Now
            RequiredDataSet.Fields.Item(My.Resources.FiberViewResource.rs_modSubroutines_Date).Value = dtmNow.Date
            RequiredDataSet.Fields.Item(My.Resources.FiberViewResource.rs_modSubroutines_Time).Value = dtmNow.ToString(("HH:mm:ss"))
            RequiredDataSet.Fields.Item(My.Resources.FiberViewResource.rs_modSubroutines_Power).Value = clsLaserPower.objActual
            RequiredDataSet.Fields.Item(My.Resources.FiberViewResource.rs_modSubroutines_Energy).Value = clsLaserEnergy1.objActual
            ' The first true flag wins, so On outranks Off, Starting and Ready. If no flag is set,
            ' the laser state field is left empty.
            If booLaserON = True Then
                RequiredDataSet.Fields.Item(My.Resources.FiberViewResource.rs_modSubroutines_Laser_State).Value = My.Resources.FiberViewResource.rs_modSubroutines_On
            ElseIf booLaserOFF = True Then
                RequiredDataSet.Fields.Item(My.Resources.FiberViewResource.rs_modSubroutines_Laser_State).Value = My.Resources.FiberViewResource.rs_modSubroutines_Off
            ElseIf booLaserSTARTING = True Then
                RequiredDataSet.Fields.Item(My.Resources.FiberViewResource.rs_modSubroutines_Laser_State).Value = My.Resources.FiberViewResource.rs_modSubroutines_Starting
            ElseIf booLaserInStandby = True Then
                RequiredDataSet.Fields.Item(My.Resources.FiberViewResource.rs_modSubroutines_Laser_State).Value = My.Resources.FiberViewResource.rs_modSubroutines_Ready
            End If
            RequiredDataSet.Fields.Item(My.Resources.FiberViewResource.rs_modSubroutines_Param_Set).Value = clsActiveSet.objActual
            ' Modulator entries 1 and 2 fill the numbered columns. If either index is missing, the
            ' whole row is dropped.
            RequiredDataSet.Fields.Item(My.Resources.FiberViewResource.rs_modSubroutines_Diode_Current_1).Value = clsModulatorStatus(1).sinDiodeCurrent
            RequiredDataSet.Fields.Item(My.Resources.FiberViewResource.rs_modSubroutines_Diode_Current_2).Value = clsModulatorStatus(2).sinDiodeCurrent
            RequiredDataSet.Fields.Item(My.Resources.FiberViewResource.rs_modSubroutines_Case_Temp).Value = sinCaseTemperature
            RequiredDataSet.Fields.Item(My.Resources.FiberViewResource.rs_modSubroutines_Diode_Temp_1).Value = clsModulatorStatus(1).sinDiodeTemperature
            RequiredDataSet.Fields.Item(My.Resources.FiberViewResource.rs_modSubroutines_Diode_Temp_2).Value = clsModulatorStatus(2).sinDiodeTemperature
            ' The tray temperature column is filled from sinSpareTemperature.
            RequiredDataSet.Fields.Item(My.Resources.FiberViewResource.rs_modSubroutines_Tray_Temp).Value = sinSpareTemperature
            RequiredDataSet.Fields.Item(My.Resources.FiberViewResource.rs_modSubroutines_CMS_Temp).Value = sinCMSTemperature

            'Update the recordset
            RequiredDataSet.Update()
            'Close the recordset
            RequiredDataSet.Close()
        Catch ex As Exception
            Try
                If RequiredDataSet IsNot Nothing Then RequiredDataSet.Close()
            Catch
                'Already closed
            End Try
        End Try

    End Sub

    ''' <summary>
    ''' Same open-or-create pattern, with a Warnings table holding date, time, warning number and
    ''' meaning.
    ''' </summary>
    Sub OpenWarningLog(ByVal strLaserName As String)
        Try
            'Open the log file
            WarningLog = DAODBEngine_definst.OpenDatabase(strApplicationFileFolder & modLaserDefs.STR_LOGS_PATH & modLaserDefs.STR_WARNING_LOG_FILE_NAME)
        Catch ex As Exception
            'The database wasn't found so we will make one.

            Try
                'Open the log file

                WarningLog = DAODBEngine_definst.CreateDatabase(strApplicationFileFolder & modLaserDefs.STR_LOGS_PATH & modLaserDefs.STR_WARNING_LOG_FILE_NAME, DAO.LanguageConstants.dbLangGeneral)

                'Create the required table definition.
                RequiredTable = WarningLog.CreateTableDef("Warnings")

                'Create the date field.
                LogField = RequiredTable.CreateField(My.Resources.FiberViewResource.rs_modSubroutines_Date, 8)
                RequiredTable.Fields.Append(LogField)

                'Create the time field.
                LogField = RequiredTable.CreateField(My.Resources.FiberViewResource.rs_modSubroutines_Time, 8)
                RequiredTable.Fields.Append(LogField)

                'Create the warning field.
                LogField = RequiredTable.CreateField(My.Resources.FiberViewResource.rs_modSubroutines_Warning, 10)
                RequiredTable.Fields.Append(LogField)

                'Create the meaning field.
                LogField = RequiredTable.CreateField(My.Resources.FiberViewResource.rs_modSubroutines_Meaning, 10)
                RequiredTable.Fields.Append(LogField)

                'Now add the table definition to the database.
                WarningLog.TableDefs.Append(RequiredTable)

            Catch
                'We've been unable to open or create the Warning Log

            End Try

        End Try

    End Sub	'OpenWarningLog

    Sub CloseWarningLog(ByVal strLaserName As String)
        Try
            WarningLog.Close()
        Catch
            'Already closed
        End Try
    End Sub

    ''' <summary>
    ''' Writes one Warnings row from shoWarningNumber and strWarningText; any failure is swallowed
    ''' and the row is lost.
    ''' </summary>
    Sub LogWarnings()

        Dim RequiredDataSet As DAO.Recordset = Nothing
        Try
            RequiredTable = WarningLog.TableDefs.Item("Warnings")

            'First we need to open the recordset
            RequiredDataSet = WarningLog.OpenRecordset("Warnings")

            ' An empty string is replaced with a space for the same zero-length reason as in
            ' LogSystemEvents, and the shared variable keeps the space.
            If strWarningText = "" Then
                strWarningText = " "
            End If

            RequiredDataSet.AddNew()
            Dim dtmNow As Date = Date.Now
            RequiredDataSet.Fields.Item(My.Resources.FiberViewResource.rs_modSubroutines_Date).Value = dtmNow.Date
            RequiredDataSet.Fields.Item(My.Resources.FiberViewResource.rs_modSubroutines_Time).Value = dtmNow.ToString("HH:mm:ss")
            RequiredDataSet.Fields.Item(My.Resources.FiberViewResource.rs_modSubroutines_Warning).Value = shoWarningNumber
            RequiredDataSet.Fields.Item(My.Resources.FiberViewResource.rs_modSubroutines_Meaning).Value = strWarningText

            'Update the recordset
            RequiredDataSet.Update()
            'Close the recordset
            RequiredDataSet.Close()
        Catch ex As Exception
            Try
                If RequiredDataSet IsNot Nothing Then RequiredDataSet.Close()
            Catch
                'Already closed
            End Try
        End Try

    End Sub

End Module
