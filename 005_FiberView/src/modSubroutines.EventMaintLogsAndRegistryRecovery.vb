#Region "Option Statements"
Option Strict Off
Option Explicit On
#End Region

Imports FLCONST2.LaserConstants
Partial Module modSubroutines
#Region "Module Level Declarations"

#End Region

    '===========================================================
    ' EVENT LOG SUBROUTINES
    '===========================================================

    Sub OpenEventLog(ByVal strLaserName As String)
        Try
            EventLog = DAODBEngine_definst.OpenDatabase(strApplicationFileFolder & STR_LOGS_PATH & STR_EVENT_LOG_FILE_NAME)
        Catch ex As Exception
			Try
				EventLog = DAODBEngine_definst.CreateDatabase(strApplicationFileFolder & STR_LOGS_PATH & STR_EVENT_LOG_FILE_NAME, ";LANGID=0x0409;CP=1252;COUNTRY=0")
				RequiredTable = EventLog.CreateTableDef("Events")
				LogField = RequiredTable.CreateField(My.Resources.FiberViewResource.rs_modSubroutines_Date, DAO.DataTypeEnum.dbDate)
				RequiredTable.Fields.Append(LogField)
				LogField = RequiredTable.CreateField(My.Resources.FiberViewResource.rs_modSubroutines_Time, DAO.DataTypeEnum.dbDate)
				RequiredTable.Fields.Append(LogField)
                LogField = RequiredTable.CreateField(My.Resources.FiberViewResource.rs_modSubroutines_Event, DAO.DataTypeEnum.dbText)
                RequiredTable.Fields.Append(LogField)
                LogField = RequiredTable.CreateField(My.Resources.FiberViewResource.rs_modSubroutines_Meaning, DAO.DataTypeEnum.dbText)
                RequiredTable.Fields.Append(LogField)
                EventLog.TableDefs.Append(RequiredTable)
            Catch
			End Try
        End Try
    End Sub
	Public Sub CloseEventLog(ByVal strLaserName As String)

		' this closes the event log
		Try
			EventLog.Close()
		Catch
			' swallow errors if there are any
		End Try
	End Sub
	Public Sub LogEvents()

		' this logs the events
		Dim Rec As DAO.Recordset = Nothing
		Try
			RequiredTable = EventLog.TableDefs("Events")
			Rec = EventLog.OpenRecordset("Events")
			Rec.AddNew()
			Dim dtmNow As Date = Date.Now
			Rec.Fields(My.Resources.FiberViewResource.rs_modSubroutines_Date).Value = dtmNow.Date
			Rec.Fields(My.Resources.FiberViewResource.rs_modSubroutines_Time).Value = dtmNow.ToString("HH:mm:ss")
			Rec.Fields(My.Resources.FiberViewResource.rs_modSubroutines_Event).Value = shoEventNum
			Rec.Fields(My.Resources.FiberViewResource.rs_modSubroutines_Meaning).Value = strEventText
			Rec.Update()
			Rec.Close()
		Catch ex As Exception
			' swallow errors if there any
			Try
				If Rec IsNot Nothing Then Rec.Close()
			Catch
				'Already closed
			End Try
		End Try
	End Sub
    '===========================================================

    '===========================================================
    ' MAINTENANCE LOG SUBROUTINES
    '===========================================================
    Sub OpenMaintLog(ByVal strLaserName As String)
        ' Try to open the log database
        Try
            MaintLog = DAODBEngine_definst.OpenDatabase(strApplicationFileFolder & STR_LOGS_PATH & STR_MAINT_LOG_FILE_NAME)
        Catch ex As Exception
			' The Maint.mdb file can not be opened (it does not exist) so create the
			' file then create a table named "Maint" and add three fields "Date(dbDate)",
			' "Time(dbDate)" and "Action(dbText)" to it.
            Try
                MaintLog = DAODBEngine_definst.CreateDatabase(strApplicationFileFolder & STR_LOGS_PATH & STR_MAINT_LOG_FILE_NAME, ";LANGID=0x0409;CP=1252;COUNTRY=0")
				RequiredTable = MaintLog.CreateTableDef("Maint")
				LogField = RequiredTable.CreateField(My.Resources.FiberViewResource.rs_modSubroutines_Date, DAO.DataTypeEnum.dbDate)
				RequiredTable.Fields.Append(LogField)
				LogField = RequiredTable.CreateField(My.Resources.FiberViewResource.rs_modSubroutines_Time, DAO.DataTypeEnum.dbDate)
				RequiredTable.Fields.Append(LogField)
                LogField = RequiredTable.CreateField(My.Resources.FiberViewResource.rs_modSubroutines_Action, DAO.DataTypeEnum.dbText)
                RequiredTable.Fields.Append(LogField)
                MaintLog.TableDefs.Append(RequiredTable)
            Catch
			End Try
		End Try

	End Sub
    Sub CloseMaintLog(ByVal strLaserName As String)
        ' This procesdure closes the maint log
        Try
            MaintLog.Close()
        Catch
            ' do nothing
        End Try

    End Sub
    Sub LogMaint()
        ' This procesdure adds an entry to the Maint log
        Dim Rec As DAO.Recordset = Nothing
        Try
            RequiredTable = MaintLog.TableDefs("Maint")
            Rec = MaintLog.OpenRecordset("Maint")
            If strMaintText = "" Then
                strMaintText = " "
            End If
            Rec.AddNew()
            Dim dtmNow As Date = Date.Now
            Rec.Fields(My.Resources.FiberViewResource.rs_modSubroutines_Date).Value = dtmNow.Date
            Rec.Fields(My.Resources.FiberViewResource.rs_modSubroutines_Time).Value = dtmNow.ToString("HH:mm:ss")
            Rec.Fields(My.Resources.FiberViewResource.rs_modSubroutines_Action).Value = strMaintText
            Rec.Update()
            Rec.Close()
        Catch ex As Exception
            ' swallow errors if there any
            Try
                If Rec IsNot Nothing Then Rec.Close()
            Catch
                'Already closed
            End Try
        End Try

    End Sub


#Region "Registry Recovery Subroutines"
    Public Sub LoadSavedRegistrySettings(ByVal multipleInstances As Boolean)
        ' Reload relevant data from registry into variables
        '=================================================
        ' NOTE :
        ' +++++
        ' This routine can run before a laser has been selected
        ' by the user from the Connect form so the serial number
        ' will be an empty string.
        '==================================================

        Dim strKeyConfig As String

        strKeyConfig = BrandString.BaseCurrentUserKey & clsLaserSpec.strSerialNumber & "\Config"

        Try
            ' BaudRate -------------------------------
            ' -------------------------------------------------
            If My.Computer.Registry.GetValue(BrandString.BaseCurrentUserKey & "Config", "BaudRate", Nothing) Is Nothing Then
                ' Value does not exist - set to default value
                My.Computer.Registry.SetValue(BrandString.BaseCurrentUserKey & "Config", "BaudRate", "9600;57600")
            End If
            listSearchBaudRates = CStr(My.Computer.Registry.GetValue(BrandString.BaseCurrentUserKey & "Config", "BaudRate", "9600;57600"))

            ' SearchEthernetEnabled -------------------------------
            ' -------------------------------------------------
            If My.Computer.Registry.GetValue(BrandString.BaseCurrentUserKey & "Config", "SearchEthernetEnabled", Nothing) Is Nothing Then
                ' Value does not exist - set to default value
                My.Computer.Registry.SetValue(BrandString.BaseCurrentUserKey & "Config", "SearchEthernetEnabled", True)
            End If
            SearchEthernetEnabled = CBool(My.Computer.Registry.GetValue(BrandString.BaseCurrentUserKey & "Config", "SearchEthernetEnabled", True))

            ' AutoConnectEnabled -------------------------------
            ' -------------------------------------------------
            If My.Computer.Registry.GetValue(BrandString.BaseCurrentUserKey & "Config", "AutoConnectEnabled", Nothing) Is Nothing Then
                ' Value does not exist - set to default value
                My.Computer.Registry.SetValue(BrandString.BaseCurrentUserKey & "Config", "AutoConnectEnabled", True)
            End If
            AutoConnectEnabled = CBool(My.Computer.Registry.GetValue(BrandString.BaseCurrentUserKey & "Config", "AutoConnectEnabled", True))

            ' AutoConnectLastLaserEnabled -------------------------------
            ' -------------------------------------------------
            If My.Computer.Registry.GetValue(BrandString.BaseCurrentUserKey & "Config", "AutoConnectLastLaserEnabled", Nothing) Is Nothing Then
                ' Value does not exist - set to default value
                My.Computer.Registry.SetValue(BrandString.BaseCurrentUserKey & "Config", "AutoConnectLastLaserEnabled", False)
            End If
            AutoConnectLastLaserEnabled = CBool(My.Computer.Registry.GetValue(BrandString.BaseCurrentUserKey & "Config", "AutoConnectLastLaserEnabled", False))

            ' LastLaserDetails -------------------------------
            ' -------------------------------------------------
            If My.Computer.Registry.GetValue(BrandString.BaseCurrentUserKey & "Config", "LastLaserDetails", Nothing) Is Nothing Then
                ' Value does not exist - set to default value
                My.Computer.Registry.SetValue(BrandString.BaseCurrentUserKey & "Config", "LastLaserDetails", "NA")
            End If
            LastLaserDetails = CStr(My.Computer.Registry.GetValue(BrandString.BaseCurrentUserKey & "Config", "LastLaserDetails", "NA"))

            ' LockoutPassword -------------------------------
            ' -------------------------------------------------

            If My.Computer.Registry.GetValue(strKeyConfig, "LockoutPassword", Nothing) Is Nothing Then
                ' Value does not exist - set to default value
                My.Computer.Registry.SetValue(strKeyConfig, "LockoutPassword", "Lockout")
            End If
            strLockoutPassword = CStr(My.Computer.Registry.GetValue(strKeyConfig, "LockoutPassword", "Lockout"))
            ' OperatorPassword ------------------------------
            ' -------------------------------------------------
            If My.Computer.Registry.GetValue(strKeyConfig, "OperatorPassword", Nothing) Is Nothing Then
                ' Value does not exist - set to default value
                My.Computer.Registry.SetValue(strKeyConfig, "OperatorPassword", "Operator")
            End If
            strOperatorPassword = CStr(My.Computer.Registry.GetValue(strKeyConfig, "OperatorPassword", "Operator"))
            ' ProgrammerPassword ------------------------------
            ' -------------------------------------------------
            If My.Computer.Registry.GetValue(strKeyConfig, "ProgrammerPassword", Nothing) Is Nothing Then
                ' Value does not exist - set to default value
                My.Computer.Registry.SetValue(strKeyConfig, "ProgrammerPassword", "Programmer")
            End If
            strProgrammerPassword = CStr(My.Computer.Registry.GetValue(strKeyConfig, "ProgrammerPassword", "Programmer"))
            ' MaintenancePassword ------------------------------
            ' -------------------------------------------------
            If My.Computer.Registry.GetValue(strKeyConfig, "MaintenancePassword", Nothing) Is Nothing Then
                ' Value does not exist - set to default value
                My.Computer.Registry.SetValue(strKeyConfig, "MaintenancePassword", "Maintenance")
            End If
            strMaintenancePassword = CStr(My.Computer.Registry.GetValue(strKeyConfig, "MaintenancePassword", "Maintenance"))
            ' CurrentAccessLevel ----------------------------
            ' -------------------------------------------------
            ' NOTE: We have to assume that we have no idea of the access level
            ' to defaulting it to programmer requirese that on first run  after an
            ' install the user must use the access button and programmerrights in order to 
            ' be able to change parameters
            If My.Computer.Registry.GetValue(strKeyConfig, "CurrentAccessLevel", Nothing) Is Nothing Then
                ' Value does not exist - set to default value
                My.Computer.Registry.SetValue(strKeyConfig, "CurrentAccessLevel", 3)
            End If
            shoCurrentAccessLevel = CShort(My.Computer.Registry.GetValue(strKeyConfig, "CurrentAccessLevel", 3))
            ' LastSimulation ------------------------------
            ' -----------------------------------------------
            If My.Computer.Registry.GetValue(strKeyConfig, "LastSimulation", Nothing) Is Nothing Then
                ' Value does not exist - set to default value
                My.Computer.Registry.SetValue(strKeyConfig, "LastSimulation", "redPOWERCased")
            End If
            strLastSimulation = CStr(My.Computer.Registry.GetValue(strKeyConfig, "LastSimulation", "redPOWERCased"))
            ' SoundEnabled
            ' -----------------------------------------------
            If My.Computer.Registry.GetValue(strKeyConfig, "SoundEnabled", Nothing) Is Nothing Then
                ' Value does not exist - set to default value
                My.Computer.Registry.SetValue(strKeyConfig, "SoundEnabled", False)
            End If
            booSoundEnabled = CBool(My.Computer.Registry.GetValue(strKeyConfig, "SoundEnabled", False))
            ' AllowHotkeyOff
            ' -----------------------------------------------
            If My.Computer.Registry.GetValue(strKeyConfig, "AllowHotkeyOff", Nothing) Is Nothing Then
                ' Value does not exist - set to default value
                My.Computer.Registry.SetValue(strKeyConfig, "AllowHotkeyOff", False)
            End If
            booAllowHotkeyOff = CBool(My.Computer.Registry.GetValue(strKeyConfig, "AllowHotkeyOff", False))
            ' OffHotkey
            ' -----------------------------------------------
            If My.Computer.Registry.GetValue(strKeyConfig, "OffHotkey", Nothing) Is Nothing Then
                ' Value does not exist - set to default value
                My.Computer.Registry.SetValue(strKeyConfig, "OffHotkey", Keys.Space)
            End If
            keyOffHotkey = ConvertKeyStingToKeyCode(CStr(My.Computer.Registry.GetValue(strKeyConfig, "OffHotkey", Keys.Space)))
            ' VisionEnabled
            ' -----------------------------------------------
            If My.Computer.Registry.GetValue(strKeyConfig, "VisionEnabled", Nothing) Is Nothing Then
                ' Value does not exist - set to default value
                My.Computer.Registry.SetValue(strKeyConfig, "VisionEnabled", False)
            End If
            booVisionEnabled = CBool(My.Computer.Registry.GetValue(strKeyConfig, "VisionEnabled", False))
            ' VisionBrightness
            ' -----------------------------------------------
            If My.Computer.Registry.GetValue(strKeyConfig, "VisionBrightness", Nothing) Is Nothing Then
                ' Value does not exist - set to default value
                My.Computer.Registry.SetValue(strKeyConfig, "VisionBrightness", 128)
            End If
            shoVisionBrightness = CShort(My.Computer.Registry.GetValue(strKeyConfig, "VisionBrightness", 128))
            ' VisionContrast
            ' -----------------------------------------------
            If My.Computer.Registry.GetValue(strKeyConfig, "VisionContrast", Nothing) Is Nothing Then
                ' Value does not exist - set to default value
                My.Computer.Registry.SetValue(strKeyConfig, "VisionContrast", 128)
            End If
            shoVisionContrast = CShort(My.Computer.Registry.GetValue(strKeyConfig, "VisionContrast", 128))
            ' VisionXCalibrationPxPerMM
            ' -----------------------------------------------
            If My.Computer.Registry.GetValue(strKeyConfig, "VisionXCalibrationPxPerMM", Nothing) Is Nothing Then
                ' Value does not exist - set to default value
                My.Computer.Registry.SetValue(strKeyConfig, "VisionXCalibrationPxPerMM", 0)
            End If
            intVisionXCalibrationPxPerMM = CInt(My.Computer.Registry.GetValue(strKeyConfig, "VisionXCalibrationPxPerMM", 0))
            ' VisionYCalibrationPxPerMM
            ' -----------------------------------------------
            If My.Computer.Registry.GetValue(strKeyConfig, "VisionYCalibrationPxPerMM", Nothing) Is Nothing Then
                ' Value does not exist - set to default value
                My.Computer.Registry.SetValue(strKeyConfig, "VisionYCalibrationPxPerMM", 0)
            End If
            intVisionYCalibrationPxPerMM = CInt(My.Computer.Registry.GetValue(strKeyConfig, "VisionYCalibrationPxPerMM", 0))
            ' VisionFormat 
            ' -----------------------------------------------
            If My.Computer.Registry.GetValue(strKeyConfig, "VisionFormat", Nothing) Is Nothing Then
                ' Value does not exist - set to default value
                My.Computer.Registry.SetValue(strKeyConfig, "VisionFormat", 0)
            End If
            shoVisionFormat = CShort(My.Computer.Registry.GetValue(strKeyConfig, "VisionFormat", 0))
            ' DisplayVisionMeasurementsInMm
            ' -----------------------------------------------
            If My.Computer.Registry.GetValue(strKeyConfig, "DisplayVisionMeasurementsInMm", Nothing) Is Nothing Then
                ' Value does not exist - set to default value
                My.Computer.Registry.SetValue(strKeyConfig, "DisplayVisionMeasurementsInMm", False)
            End If
            booDisplayVisionMeasurementsInMm = CBool(My.Computer.Registry.GetValue(strKeyConfig, "DisplayVisionMeasurementsInMm", False))
            ' CrossWireHPosition
            ' -----------------------------------------------

            If My.Computer.Registry.GetValue(strKeyConfig, "CrossWireHPosition", Nothing) Is Nothing Then
                ' Value does not exist - set to default value
                My.Computer.Registry.SetValue(strKeyConfig, "CrossWireHPosition", 180)
            End If
            shoCrossWireHPosition = CShort(My.Computer.Registry.GetValue(strKeyConfig, "CrossWireHPosition", 180))
            ' CrossWireVPosition
            ' -----------------------------------------------

            If My.Computer.Registry.GetValue(strKeyConfig, "CrossWireVPosition", Nothing) Is Nothing Then
                ' Value does not exist - set to default value
                My.Computer.Registry.SetValue(strKeyConfig, "CrossWireVPosition", 235)
            End If
            shoCrossWireVPosition = CShort(My.Computer.Registry.GetValue(strKeyConfig, "CrossWireVPosition", 235))
            ' CrossWiresLocked
            ' -----------------------------------------------

            If My.Computer.Registry.GetValue(strKeyConfig, "CrossWiresLocked", Nothing) Is Nothing Then
                ' Value does not exist - set to default value
                My.Computer.Registry.SetValue(strKeyConfig, "CrossWiresLocked", False)
            End If
            bCrossWiresLocked = CBool(My.Computer.Registry.GetValue(strKeyConfig, "CrossWiresLocked", False))

            ' PowerUpInRemote
            ' -----------------------------------------------
            If My.Computer.Registry.GetValue(strKeyConfig, "PowerUpInRemote", Nothing) Is Nothing Then
                ' Value does not exist - set to default value
                My.Computer.Registry.SetValue(strKeyConfig, "PowerUpInRemote", False)
            End If
            booPowerUpInRemote = CBool(My.Computer.Registry.GetValue(strKeyConfig, "PowerUpInRemote", False))
            ' PowerUpInLastState
            ' -----------------------------------------------
            If My.Computer.Registry.GetValue(strKeyConfig, "PowerUpInLastState", Nothing) Is Nothing Then
                ' Value does not exist - set to default value
                My.Computer.Registry.SetValue(strKeyConfig, "PowerUpInLastState", False)
            End If
            booPowerUpInLastState = CBool(My.Computer.Registry.GetValue(strKeyConfig, "PowerUpInLastState", False))
            ' LastSimulationControlMode
            ' -----------------------------------------------
            If My.Computer.Registry.GetValue(strKeyConfig, "LastSimulationControlMode", Nothing) Is Nothing Then
                ' Value does not exist - set to default value
                My.Computer.Registry.SetValue(strKeyConfig, "LastSimulationControlMode", False)
            End If
            booLastSimulationControlMode = CBool(My.Computer.Registry.GetValue(strKeyConfig, "LastSimulationControlMode", False))
            ' ProgramDisplayMode
            ' -----------------------------------------------
            If My.Computer.Registry.GetValue(strKeyConfig, "ProgramDisplayMode", Nothing) Is Nothing Then
                ' Value does not exist - set to default value
                My.Computer.Registry.SetValue(strKeyConfig, "ProgramDisplayMode", eProgramDisplayModes.Advanced)
            End If
            eProgramDisplayMode = ConvertProgramDisplayModeStringToEnumValue(CStr(My.Computer.Registry.GetValue(strKeyConfig, "ProgramDisplayMode", eProgramDisplayModes.Advanced)))
            ' ProgramShutDownMode
            ' -----------------------------------------------
            If My.Computer.Registry.GetValue(strKeyConfig, "ProgramShutDownMode", Nothing) Is Nothing Then
                ' Value does not exist - set to default value
                My.Computer.Registry.SetValue(strKeyConfig, "ProgramShutDownMode", eProgramShutdownModes.ToDesktop)
            End If
            eProgramShutDownMode = ConvertProgramShutDownModeStringToEnumValue(CStr(My.Computer.Registry.GetValue(strKeyConfig, "ProgramShutDownMode", eProgramShutdownModes.ToDesktop)))
            ' DisableParameterEditingInRemote
            ' -----------------------------------------------
            If My.Computer.Registry.GetValue(strKeyConfig, "DisableParameterEditingInRemote", Nothing) Is Nothing Then
                ' Value does not exist - set to default value
                My.Computer.Registry.SetValue(strKeyConfig, "DisableParameterEditingInRemote", False)
            End If
            booDisableParameterEditingInRemote = CBool(My.Computer.Registry.GetValue(strKeyConfig, "DisableParameterEditingInRemote", False))
            ' VideoSource
            ' -----------------------------------------------
            If My.Computer.Registry.GetValue(strKeyConfig, "VideoSource", Nothing) Is Nothing Then
                ' Value does not exist - set to default value
                My.Computer.Registry.SetValue(strKeyConfig, "VideoSource", "None")
            End If
            strVideoSource = CStr(My.Computer.Registry.GetValue(strKeyConfig, "VideoSource", "None"))
            ' AllowUserToEnterParameterValues
            ' -----------------------------------------------
            If My.Computer.Registry.GetValue(strKeyConfig, "AllowUserToEnterParameterValues", Nothing) Is Nothing Then
                ' Value does not exist - set to default value
                My.Computer.Registry.SetValue(strKeyConfig, "AllowUserToEnterParameterValues", True)
            End If
            booAllowUserToEnterParameterValues = CBool(My.Computer.Registry.GetValue(strKeyConfig, "AllowUserToEnterParameterValues", True))
            ' CommsChecksumLoggingDisabled Errors
            ' -----------------------------------------------
            If My.Computer.Registry.GetValue(strKeyConfig, "CommsChecksumLoggingDisabled", Nothing) Is Nothing Then
                ' Value does not exist - set to default value
                My.Computer.Registry.SetValue(BrandString.BaseCurrentUserKey & clsLaserSpec.strSerialNumber & "\Config", "CommsChecksumLoggingDisabled", True)
            End If
            booCommsChecksumLoggingDisabled = CBool(My.Computer.Registry.GetValue(strKeyConfig, "CommsChecksumLoggingDisabled", True))

            ' CommsTimeoutLoggingDisabled Errors
            ' -----------------------------------------------
            If My.Computer.Registry.GetValue(strKeyConfig, "CommsTimeoutLoggingDisabled", Nothing) Is Nothing Then
                ' Value does not exist - set to default value
                My.Computer.Registry.SetValue(BrandString.BaseCurrentUserKey & clsLaserSpec.strSerialNumber & "\Config", "CommsTimeoutLoggingDisabled", True)
            End If
            booCommsTimeoutLoggingDisabled = CBool(My.Computer.Registry.GetValue(strKeyConfig, "CommsTimeoutLoggingDisabled", True))

            ' CommsErrorsLoggingDisabled Errors
            ' -----------------------------------------------
            If My.Computer.Registry.GetValue(strKeyConfig, "CommsErrorsLoggingDisabled", Nothing) Is Nothing Then
                ' Value does not exist - set to default value
                My.Computer.Registry.SetValue(BrandString.BaseCurrentUserKey & clsLaserSpec.strSerialNumber & "\Config", "CommsErrorsLoggingDisabled", True)
            End If
            booCommsErrorsLoggingDisabled = CBool(My.Computer.Registry.GetValue(strKeyConfig, "CommsErrorsLoggingDisabled", True))

            ' UseMeanCurrentResidues
            ' -----------------------------------------------
            If My.Computer.Registry.GetValue(strKeyConfig, "UseMeanCurrentResidues", Nothing) Is Nothing Then
                ' Value does not exist - set to default value
                My.Computer.Registry.SetValue(strKeyConfig, "UseMeanCurrentResidues", True)
            End If
            booUseResiduesWhenCalculatingMeanCurrentDemands = CBool(My.Computer.Registry.GetValue(strKeyConfig, "UseMeanCurrentResidues", True))
            ' UsePeakCurrentResidues
            ' -----------------------------------------------

            If My.Computer.Registry.GetValue(strKeyConfig, "UsePeakCurrentResidues", Nothing) Is Nothing Then
                ' Value does not exist - set to default value
                My.Computer.Registry.SetValue(strKeyConfig, "UsePeakCurrentResidues", True)
            End If
            booUseResiduesWhenCalculatingPeakCurrentDemands = CBool(My.Computer.Registry.GetValue(strKeyConfig, "UsePeakCurrentResidues", True))
            ' DisplayDodeLifeMeter
            ' -----------------------------------------------

            If My.Computer.Registry.GetValue(strKeyConfig, "DisplayDodeLifeMeter", Nothing) Is Nothing Then
                ' Value does not exist - set to default value
                My.Computer.Registry.SetValue(strKeyConfig, "DisplayDodeLifeMeter", False)
            End If
            booDisplayDiodeLifeMeter = CBool(My.Computer.Registry.GetValue(strKeyConfig, "DisplayDodeLifeMeter", False))
            ' LogKeyMetricsWhenAlarmsOccur
            ' -----------------------------------------------

            If My.Computer.Registry.GetValue(strKeyConfig, "LogKeyMetricsWhenAlarmsOccur", Nothing) Is Nothing Then
                ' Value does not exist - set to default value
                My.Computer.Registry.SetValue(strKeyConfig, "LogKeyMetricsWhenAlarmsOccur", True)
            End If
            booLogKeyMetricsWhenAlarmsOccur = CBool(My.Computer.Registry.GetValue(strKeyConfig, "LogKeyMetricsWhenAlarmsOccur", True))
            ' CurrentForm TextColour ------------------------------
            ' -------------------------------------------------
            Dim colDefaultFormForeColor As Color = SystemColors.Highlight
            Dim intRGBValue As Integer
            If My.Computer.Registry.GetValue(strKeyConfig, "TextColour", Nothing) Is Nothing Then
                ' Value does not exist - set to default value
                My.Computer.Registry.SetValue(strKeyConfig, "TextColour", colDefaultFormForeColor.ToArgb.ToString)
            End If
            intRGBValue = Integer.Parse(CStr(My.Computer.Registry.GetValue(strKeyConfig, "TextColour", colDefaultFormForeColor.ToArgb.ToString)))
            currentFormTextColor = Color.FromArgb(intRGBValue)

        Catch ex As Exception
            ' swallow errors if there any
        End Try


    End Sub
    Private Function ConvertConnectionMethodStringToEnumValue(value As String) As SerialInterfaceChannel

        Dim td As System.ComponentModel.TypeConverter
        Dim enumValue As SerialInterfaceChannel

        td = System.ComponentModel.TypeDescriptor.GetConverter(GetType(SerialInterfaceChannel))

        enumValue = CType(td.ConvertFromString(value), SerialInterfaceChannel)

        Return enumValue

    End Function
#End Region


End Module
