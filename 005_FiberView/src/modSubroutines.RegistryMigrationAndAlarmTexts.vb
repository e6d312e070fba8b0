' Copies settings and data folders from a legacy registry and data location to the current one,
' seeds registry defaults, and turns alarm, warning and event numbers into localized text. The
' alarm and warning lookups share one path: a resource lookup, an optional substitution for the
' SK11 laser variant, then a comma split chosen by laser style. The substitutions read
' module-level interlock flags and clsLaserSpec state, which must be current when text is
' requested. InitialiseRegistry writes an English language default only when none exists, so a
' language copied by MigrateRegistryAndData survives only if migration runs first.
Option Strict Off
Option Explicit On

Imports Microsoft.Win32
Imports System.ComponentModel
Imports System.IO.File
Imports System.Windows.Forms
Imports FiberViewClassLib.Ioctl
Imports FiberViewClassLib
Imports FLCONST2
Imports PRIRIVIK
Imports LaserData
Imports Common
Imports Microsoft.Win32.Registry
Imports FibreMCIF
Imports FLSIM2
Imports FiberView.My.Resources
Imports FiberView.My.Resources.FiberViewResource

Partial Module modSubroutines

#Region "RegistryAndDataMigration"
    ''' <summary>
    ''' The enum converters parse registry text into enum values through Enum parsing, so member
    ''' names are accepted; unrecognized text raises an exception that these helpers do not catch.
    ''' </summary>
    Private Function ConvertProgramDisplayModeStringToEnumValue(ByVal value As String) As eProgramDisplayModes
        Return CType(TypeDescriptor.GetConverter(GetType(eProgramDisplayModes)).ConvertFromString(value), eProgramDisplayModes)
    End Function
    Private Function ConvertProgramShutDownModeStringToEnumValue(ByVal value As String) As eProgramShutdownModes
        Return CType(TypeDescriptor.GetConverter(GetType(eProgramShutdownModes)).ConvertFromString(value), eProgramShutdownModes)
    End Function
    Private Function ConvertLanguageStringToEnumValue(ByVal value As String) As eLanguages
        Return CType(TypeDescriptor.GetConverter(GetType(eLanguages)).ConvertFromString(value), eLanguages)
    End Function
    Private Function ConvertKeyStingToKeyCode(ByVal value As String) As Keys
        Return CType(TypeDescriptor.GetConverter(GetType(Keys)).ConvertFromString(value), Keys)
    End Function
    ''' <summary>
    ''' Migration is triggered by a missing BaudRate value under the new Config key; after a copy
    ''' that includes BaudRate, later runs skip it.
    ''' </summary>
    Public Sub MigrateRegistryAndData()
        Dim key As String
        Dim userClassKey As RegistryKey
        Dim legacyKey As String
        Dim legacyUserClassKey As RegistryKey
        Dim legacyValueNames() As String
        Dim valueName As String
        ' Each key is built twice: the full hive path is used by My.Computer.Registry.GetValue and
        ' SetValue, and the path relative to CurrentUser is used by OpenSubKey.
        key = BrandString.BaseCurrentUserKey + "Config"
        userClassKey = Registry.CurrentUser.OpenSubKey(BrandString.SoftwareSubKey + "Config")
        If userClassKey IsNot Nothing Then userClassKey.Close()
        legacyKey = BrandString.BaseLegacyCurrentUserKey + "Config"
        legacyUserClassKey = Registry.CurrentUser.OpenSubKey(BrandString.LegacySoftwareSubKey + "Config")

        If My.Computer.Registry.GetValue(key, "BaudRate", Nothing) Is Nothing Then
            ' With no legacy Config key there is nothing to copy, and the data folders are not
            ' migrated either.
            If legacyUserClassKey Is Nothing Then Exit Sub
            legacyValueNames = legacyUserClassKey.GetValueNames
            For Each valueName In legacyValueNames
                ' Values that read back as Nothing are skipped so SetValue is never given a null
                ' value.
                If My.Computer.Registry.GetValue(legacyKey, valueName, Nothing) Is Nothing Then Continue For
                Dim Value As Object = My.Computer.Registry.GetValue(legacyKey, valueName, Nothing)
                My.Computer.Registry.SetValue(key, valueName, Value)
            Next
            ' Language is stored on the base key rather than under Config, so it is copied on its
            ' own.
            If Not My.Computer.Registry.GetValue(BrandString.BaseLegacyCurrentUserKey, "Language", Nothing) Is Nothing Then
                Dim languageValue As Object = My.Computer.Registry.GetValue(BrandString.BaseLegacyCurrentUserKey, "Language", Nothing)
                My.Computer.Registry.SetValue(BrandString.BaseCurrentUserKey, "Language", languageValue)
            End If
            ' Data folders are copied only in the same pass as the registry copy.
            MigrateLogsAndData()
        End If
        If legacyUserClassKey IsNot Nothing Then legacyUserClassKey.Close()
    End Sub
    Private Sub MigrateLogsAndData()
        CheckFileAndMigrate("\Logs")
        CheckFileAndMigrate("\ParameterSetData")
        CheckFileAndMigrate("\SimulationData")
        CheckFileAndMigrate("\MCIF")
        CheckFileAndMigrate("\SoakTests")
        CheckFileAndMigrate("\CycleTests")
    End Sub
    ''' <summary>
    ''' Copies one feature folder from the legacy brand directory (spelled FibreView) to the current
    ''' one under CommonApplicationData. For "\Logs", Source &amp; "\Logs" is copied into
    ''' Destination &amp; "\Logs". Same-named files are overwritten, and a missing source folder is
    ''' skipped silently.
    ''' </summary>
    Private Sub CheckFileAndMigrate(ByVal featureDir As String)
        Dim commonData As String = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData)
        Dim Destination As String = commonData & BrandString.GroupBrandDir & "\FiberView"
        Dim Source As String = commonData & BrandString.GroupLegacyBrandDir & "\FibreView"
        If Not FileIO.FileSystem.DirectoryExists(Source & featureDir) Then Exit Sub
        FileIO.FileSystem.CopyDirectory(Source & featureDir, Destination & featureDir, True)
    End Sub
#End Region
    ''' <summary>
    ''' Must run before eLanguage is used, because it sets eLanguage from the stored Language value.
    ''' </summary>
    Public Sub InitialiseRegistry()
        Dim userClassKey As String = BrandString.BaseCurrentUserKey

        'If the user class key does not exist just add defaults
        If My.Computer.Registry.GetValue(userClassKey, "Language", Nothing) Is Nothing Then
            My.Computer.Registry.SetValue(userClassKey, "Language", eLanguages.English)
        End If
        ' The last-run stamp is rewritten on every call, unlike Language.
        My.Computer.Registry.SetValue(BrandString.BaseCurrentUserKey, "Application Last Run", Now)

        ' If running FiberView then initialise program setting variables in case first time run
        'Language
        eLanguage = ConvertLanguageStringToEnumValue(CStr(My.Computer.Registry.GetValue(userClassKey, "Language", eLanguages.English)))
    End Sub
    ''' <summary>
    ''' Builds the resource id from the number, e.g. 1141 gives "rs_Alarm_1141". An id with no
    ''' resource returns an empty string.
    ''' </summary>
    Public Function GetAlarmText(ByVal shoAlarmNumber) As String
        Dim srsAlarmMessage             ' Resource string id.
        Dim strReturn As String         ' Alarm message.

        srsAlarmMessage = "rs_Alarm_" & shoAlarmNumber

        strReturn = ""
        Try
            strReturn = FiberViewResource.ResourceManager.GetString(srsAlarmMessage, FiberViewResource.Culture)
            If Not strReturn Is Nothing Then
                ' SK11 units and FD88 units get interlock-specific wording in place of the
                ' resource text.
                If IsCustomerSpecificSK11() _
                Or frmStart.LaserServerConnection.LaserData.isFd88 Then
                    strReturn = CustomerSpecificSK11Alarm(shoAlarmNumber, strReturn)
                ElseIf clsLaserSpec.vhpConfiguration > 0 Then
                    If shoAlarmNum = 1149 Then
                        strReturn = rs_FFSInterlock
                    End If
                End If
                ' Resource text may hold two variants separated by a comma. Styles 1, 3, 128, 129
                ' and 130 take the second, others the first, so "A,B" gives "B" for style 129 and
                ' "A" for style 2. Any text after a second comma is dropped.
                If strReturn.Contains(",") Then
                    If clsLaserSpec.byLaserStyle = 1 Or clsLaserSpec.byLaserStyle = 3 Or clsLaserSpec.byLaserStyle = 128 _
                    Or clsLaserSpec.byLaserStyle = 129 Or clsLaserSpec.byLaserStyle = 130 Then
                        Return strReturn.Split(",")(1)
                    Else
                        Return strReturn.Split(",")(0)
                    End If
                Else
                    Return strReturn
                End If
            Else
                Return ""
            End If

        Catch ex As Exception
            Return strReturn
        End Try


    End Function
    ''' <summary>
    ''' Follows the same steps as GetAlarmText, but a missing resource returns Nothing rather than
    ''' an empty string.
    ''' </summary>
    Public Function GetWarningText(ByVal shoWarningNumber) As String
        Dim strReturn As String         ' Warning message
        Dim srsWarningMessage           ' Resource string id.

        srsWarningMessage = "rs_Warning_" & shoWarningNumber.ToString()

        strReturn = ""
        Try
            strReturn = FiberViewResource.ResourceManager.GetString(srsWarningMessage, FiberViewResource.Culture)
            If Not strReturn Is Nothing Then
                If IsCustomerSpecificSK11() Or frmStart.LaserServerConnection.LaserData.isFd88 Then
                    strReturn = CustomerSpecificSK11Warning(shoWarningNumber, strReturn)
                ElseIf clsLaserSpec.vhpConfiguration > 0 Then
                    ' On VHP configurations, warning 1145 is replaced by the FFS interlock text.
                    If shoWarningNumber = 1145 Then strReturn = rs_FFSInterlock
                End If
                If strReturn.Contains(",") Then
                    If clsLaserSpec.byLaserStyle = 1 Or clsLaserSpec.byLaserStyle = 3 Or clsLaserSpec.byLaserStyle = 128 _
                    Or clsLaserSpec.byLaserStyle = 129 Or clsLaserSpec.byLaserStyle = 130 Then
                        Return strReturn.Split(",")(1)
                    Else
                        Return strReturn.Split(",")(0)
                    End If
                Else
                    Return strReturn
                End If
            Else
                Return strReturn
            End If
        Catch ex As Exception
            Return strReturn
        End Try
    End Function

    ''' <summary>
    ''' No exception handling or substitution; an unknown event number returns Nothing.
    ''' </summary>
    Public Function GetEventText(ByVal shoEventNumber) As String
        Dim srsEventMessage             ' Resource string id.

        srsEventMessage = "rs_Event_" & shoEventNumber.ToString()
        Return FiberViewResource.ResourceManager.GetString(srsEventMessage, FiberViewResource.Culture)
    End Function
    ''' <summary>
    ''' True only for laser style 129: with a "TC" name prefix it requires build configuration 0 or
    ''' 3; with any other name it follows the FD88 flag.
    ''' </summary>
    Function IsCustomerSpecificSK11()
        If clsLaserSpec.byLaserStyle = 129 Then
            If strLaserName.Substring(0, 2) = "TC" Then
                If clsLaserSpec.intBuildConfiguration = 3 Or clsLaserSpec.intBuildConfiguration = 0 Then
                    Return True
                End If
            Else
                Return frmStart.LaserServerConnection.LaserData.isFd88
            End If
        End If
        Return False
    End Function
    ''' <summary>
    ''' Parameters are untyped, so comparing number with "1141" relies on late-bound conversion and
    ''' works for Integer or String input. Other numbers return the text unchanged.
    ''' </summary>
    Function CustomerSpecificSK11Alarm(ByVal number, ByVal strReturn)
        Try
            If number = "1141" Then
                ' For 1141, a false channel 2 names the charge fault first. Only a false channel 1
                ' names cooling. When neither is false, both causes are joined with "or".
                If booExternalInterlockChannel2 = False Then
                    strReturn = rs_BulkPsuChargeFault
                ElseIf (booExternalInterlockChannel1 = False) Then
                    strReturn = rs_CabinetCoolingFault
                Else
                    strReturn = rs_BulkPsuChargeFault & " " & rs_or & " " & rs_CabinetCoolingFault
                End If
            ElseIf number = "1144" Then
                strReturn = rs_ACContactorOrDCRelayFault
            ElseIf number = "4112" Then
                'In case of BDI interlock display the failure reason
                If booBDIInterlockChannel1 = False Then
                    strReturn = rs_BulkPsuDischargeFault
                ElseIf (booBDIInterlockChannel2 = False) Then
                    strReturn = rs_CabinetNotReadyForStart
                Else
                    strReturn = rs_BulkPsuDischargeFault & " " & rs_or & " " & rs_CabinetNotReadyForStart
                End If
            End If
            Return strReturn
        Catch
            Return strReturn
        End Try
    End Function
    ''' <summary>
    ''' Channels are tested independently, so both can contribute. For 1147 with both channels
    ''' false, the result is the charge fault, a new line, then "1147 - " and the cooling fault.
    ''' With neither false, the resource text is kept.
    ''' </summary>
    Function CustomerSpecificSK11Warning(ByVal shoWarningNumber, ByVal strReturn)
        Try
            If shoWarningNumber = "1147" Then
                If booExternalInterlockChannel2 = False Then
                    strReturn = rs_BulkPsuChargeFault
                End If
                If booExternalInterlockChannel1 = False Then
                    If strReturn = rs_BulkPsuChargeFault Then
                        strReturn = strReturn & Environment.NewLine & shoWarningNumber.ToString & " - " & rs_CabinetCoolingFault
                    Else
                        strReturn = rs_CabinetCoolingFault
                    End If
                End If
            ElseIf shoWarningNumber = "1160" Then
                If booBDIInterlockChannel1 = False Then
                    strReturn = rs_BulkPsuDischargeFault
                End If
                If booBDIInterlockChannel2 = False Then
                    If strReturn = rs_BulkPsuDischargeFault Then
                        strReturn = strReturn & Environment.NewLine & shoWarningNumber.ToString & " - " & rs_CabinetNotReadyForStart
                    Else
                        strReturn = rs_CabinetNotReadyForStart
                    End If
                End If
            ElseIf shoWarningNumber = "1144" Then
                ' 1144 is substituted only while the cooler interlock flag is False.
                If Not booCoolerInterlock Then
                    strReturn = rs_ACContactorOrDCRelayFault
                End If
            End If
            Return strReturn
        Catch
            Return strReturn
        End Try
    End Function
    Public Sub UpdateProgressBar(ByVal pControlName As ProgressBar, ByVal intCurrAmt As Integer, ByVal intMaxAmt As Integer)
        ' Maximum is set before Value so the new value is checked against the new range; a value
        ' outside Minimum to Maximum still throws.
        pControlName.Maximum = intMaxAmt ' max number
        pControlName.Value = intCurrAmt
    End Sub

End Module
