Option Strict Off
Option Explicit On

Imports Scripting
Imports System.IO

Partial Module modSubroutines

    ''' <summary>
    ''' This builds the application folder tree under the common application data folder and stores
    ''' its root in strApplicationFileFolder. Any failure is reported as a permissions problem and
    ''' the start form is disposed.
    ''' </summary>
    Public Sub SetUpApplicationFolders()
        Dim FSO As New Scripting.FileSystemObject
        Dim CommonApplicationPath As String

        Try
            'Find the location of the Common Application Data Folder
            CommonApplicationPath = System.Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData)

            'Establish file interface
            FSO = CreateObject("Scripting.FileSystemObject")

            'If the brand group folder or its FiberView folder do not exist, create them
            If Not FSO.FolderExists(CommonApplicationPath & BrandString.GroupBrandDir) Then
                ' GetFolderPath returns the path with no trailing separator, so GroupBrandDir has
                ' to begin with one. CreateFolder does not create missing parents, so this folder
                ' must exist before the FiberView folder below it is made.
                FSO.CreateFolder(CommonApplicationPath & BrandString.GroupBrandDir)
            End If
            If Not FSO.FolderExists(CommonApplicationPath & BrandString.GroupBrandDir & "\FiberView") Then
                FSO.CreateFolder(CommonApplicationPath & BrandString.GroupBrandDir & "\FiberView")
            End If

            'UPGRADE_NOTE: Object FSO may not be destroyed until it is garbage collected.
            FSO = Nothing

            'Store the file applcation folder in a global variable
            strApplicationFileFolder = CommonApplicationPath & BrandString.GroupBrandDir & "\FiberView"

            ' A new FileSystemObject is taken for the subfolder checks, because the one above was
            ' released.
            FSO = CreateObject("Scripting.FileSystemObject")

            ' MkDir needs strApplicationFileFolder to exist already, which the steps above ensure.
            If Not FSO.FolderExists(strApplicationFileFolder & "\Logs") Then
                MkDir(strApplicationFileFolder & "\Logs")
            End If

            If Not FSO.FolderExists(strApplicationFileFolder & "\ParameterSetData") Then
                MkDir(strApplicationFileFolder & "\ParameterSetData")
            End If

            If Not FSO.FolderExists(strApplicationFileFolder & "\SimulationData") Then
                MkDir(strApplicationFileFolder & "\SimulationData")
            End If

            'UPGRADE_NOTE: Object FSO may not be destroyed until it is garbage collected.
            FSO = Nothing
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            ' This box offers only OK, so frmStart is always disposed after a folder error. The
            ' first box shows the raw exception text before this explanation.
            If MessageBox.Show(My.Resources.FiberViewResource.rs_modSubroutines_You_do_not_have_permission_to_write_to_the__C__Documents_and_Settings_All_Users_Application_Data__area_ & System.Environment.NewLine & My.Resources.FiberViewResource.rs_modSubroutines_Contact_your_computer_Administrator_and_ask_to_have_these_permissions_allocated_ & System.Environment.NewLine & My.Resources.FiberViewResource.rs_modSubroutines_FiberView_will_now_shut_down_ & ex.Message, My.Resources.FiberViewResource.rs_modSubroutines_FiberView___Folder_Permissions_Required, MessageBoxButtons.OK, MessageBoxIcon.Error) = Windows.Forms.DialogResult.OK Then
                frmStart.Dispose()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' The values are written one per line in a fixed order, and the file has no field names.
    ''' </summary>
    Public Sub SaveProductParameterSetFile(ByRef strFileNameAndPath As String, ByRef ParameterSet As FiberViewClassLib.clsParameterSet, ByRef CallingForm As System.Windows.Forms.Form)
        Try
            ' OpenMode.Output creates or overwrites the file. The line order below must match
            ' OpenProductParameterSetFile exactly, because the reader relies on position and the
            ' line count.
            FileOpen(1, strFileNameAndPath, OpenMode.Output)
            ' This header plus the 29 values makes the 30 lines that the reader uses to detect the
            ' simmer fields.
            PrintLine(1, My.Resources.FiberViewResource.rs_modSubroutines_Product_Parameter_Set_Data)

            'Save name of Product Parameter Set
            PrintLine(1, ParameterSet.clsSaveName.objActual)
            'Save Shape Library ID number associated with this Product Parameter Set
            PrintLine(1, ParameterSet.clsShapeLibraryID.objActual)
            'Save targets and drive currents
            PrintLine(1, ParameterSet.clsMeanPowerTarget.objActual)
            PrintLine(1, ParameterSet.clsPeakPowerTarget.objActual)
            PrintLine(1, ParameterSet.clsEnergyTarget.objActual)
            PrintLine(1, ParameterSet.clsMeanCurrentDemand.objActual)
            PrintLine(1, ParameterSet.clsPeakCurrentDemand.objActual)
            'Save the modulation width, modulation frequency, ramp up time and ramp down time
            PrintLine(1, ParameterSet.clsModulationWidth.objActual)
            PrintLine(1, ParameterSet.clsModulationFrequency.objActual)
            PrintLine(1, ParameterSet.clsRampUpTime.objActual)
            PrintLine(1, ParameterSet.clsRampDownTime.objActual)
            'Save the Peak gains
            PrintLine(1, ParameterSet.clsPeakPropGain.objActual)
            PrintLine(1, ParameterSet.clsPeakIntegGain.objActual)
            PrintLine(1, ParameterSet.clsPeakDerivGain.objActual)
            'Save the output power gains
            PrintLine(1, ParameterSet.clsMeanPropGain.objActual)
            PrintLine(1, ParameterSet.clsMeanIntegGain.objActual)
            PrintLine(1, ParameterSet.clsMeanDerivGain.objActual)
            'Save the high and low power trip points
            PrintLine(1, ParameterSet.clsHighPowerTrip.objActual)
            PrintLine(1, ParameterSet.clsLowPowerTrip.objActual)
            'Save the External Vari mode for this parameter set
            PrintLine(1, ParameterSet.clsExternalVariMode.objActual)
            'Save if the External Power Control is enabled for this parameter set
            PrintLine(1, ParameterSet.clsExternalPowerControlEnabled.objActual)
            'Save if the External Trigger is enabled for this parameter set
            PrintLine(1, ParameterSet.clsExternalTriggerEnabled.objActual)
            'Print the parameter set vari-mode
            PrintLine(1, ParameterSet.clsVariMode.objActual)
            'Print the external power control mode
            PrintLine(1, ParameterSet.clsExternalPowerControlMode.objActual)
            'Print the external trigger mode
            PrintLine(1, ParameterSet.clsExternalTriggerMode.objActual)
            'Print the Fibre Pierce Enabled Flags
            PrintLine(1, ParameterSet.clsFibrePierceEnabled.objActual)
            'Save the External Simmer mode for this paramter set
            PrintLine(1, ParameterSet.clsExternalSimmerMode.objActual)
            'Save the Simmer Mode Value
            PrintLine(1, ParameterSet.clsSimmerMode.objActual)
            'Save the Change Ramp Time Value
            PrintLine(1, ParameterSet.clsParameterSetChangeRampTime.objActual)
        Catch ex As Exception
            ' Err.Number is set from the caught exception, so it can be tested here.
            Select Case Err.Number
                ' Error 55 comes from FileOpen when file number 1 is already in use, here or in
                ' any other code using the same fixed number.
                Case 55   '  File Is Already Open
                    MessageBox.Show(CallingForm, My.Resources.FiberViewResource.rs_modSubroutines_The_requested_Product_Parameter_Set_file_is_already_open_, My.Resources.FiberViewResource.rs_modSubroutines_File_Save_Failed, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Case Else
                    MessageBox.Show(CallingForm, My.Resources.FiberViewResource.rs_modSubroutines_Error_ & Err.Number.ToString & My.Resources.FiberViewResource.rs_modSubroutines__occurred_while_attempting_to_save_the_Product_Parameter_Set_, My.Resources.FiberViewResource.rs_modSubroutines_File_Save_Failed, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End Select
        Finally
            ' This runs on both success and failure, so file number 1 is released even after an
            ' error partway through the writes.
            FileClose(1)
        End Try
    End Sub

    ''' <summary>
    ''' The set is rebuilt from the file by line position alone, so this order must stay the same as
    ''' SaveProductParameterSetFile.
    ''' </summary>
    Public Function OpenProductParameterSetFile(ByRef strFileNameAndPath As String, ByRef CallingForm As System.Windows.Forms.Form) As FiberViewClassLib.clsParameterSet
        Dim strString As String
        Dim ParameterSet As New FiberViewClassLib.clsParameterSet

        Try
            ' The file is counted before it is opened so that the simmer lines can be detected. A
            ' missing or unreadable file throws here, before file number 1 is opened.
            Dim FileLength As Object = IO.File.ReadAllLines(strFileNameAndPath).Length

            FileOpen(1, strFileNameAndPath, OpenMode.Input)

            strString = LineInput(1)    'Read the file header
            strString = LineInput(1)
            ' The first line is the header and is discarded without being checked. Values go into
            ' objDemand, while the save routine writes objActual, so a loaded set is only what
            ' gets saved after MakeActualEqualDemandForParameterSet.
            ParameterSet.clsSaveName.objDemand = CObj(strString)    'Read Set Name

            strString = LineInput(1)
            ' Val returns 0 for text with no leading number and reads only the leading number, so
            ' "12.5 W" gives 12.5. Val takes only "." as the decimal point, whatever the current
            ' culture, but PrintLine wrote the culture's own separator, so on the lines that can
            ' hold a fraction a comma is turned into "." first and files saved under either read.
            ParameterSet.clsShapeLibraryID.objDemand = Val(strString)   'Read Shape Library ID

            strString = LineInput(1)
            ParameterSet.clsMeanPowerTarget.objDemand = Val(strString.Replace(",", "."))   'Read Average Target

            strString = LineInput(1)
            ParameterSet.clsPeakPowerTarget.objDemand = Val(strString.Replace(",", "."))   'Read Peak Target

            strString = LineInput(1)
            ParameterSet.clsEnergyTarget.objDemand = Val(strString.Replace(",", "."))   'Read Energy Target

            strString = LineInput(1)
            ParameterSet.clsMeanCurrentDemand.objDemand = Val(strString.Replace(",", "."))   'Read Average Current

            strString = LineInput(1)
            ParameterSet.clsPeakCurrentDemand.objDemand = Val(strString.Replace(",", "."))   'Read Peak Current

            strString = LineInput(1)
            ParameterSet.clsModulationWidth.objDemand = Val(strString.Replace(",", "."))   'Read Modulation Width

            strString = LineInput(1)
            ParameterSet.clsModulationFrequency.objDemand = Val(strString.Replace(",", "."))   'Read Modulation Frequency

            strString = LineInput(1)
            ParameterSet.clsRampUpTime.objDemand = Val(strString.Replace(",", "."))   'Read RampUp Time

            strString = LineInput(1)
            ParameterSet.clsRampDownTime.objDemand = Val(strString.Replace(",", "."))   'Read RampDown Time

            strString = LineInput(1)
            ParameterSet.clsPeakPropGain.objDemand = Val(strString.Replace(",", "."))   'Read Peak Proportional Gain

            strString = LineInput(1)
            ParameterSet.clsPeakIntegGain.objDemand = Val(strString.Replace(",", "."))   'Read Peak Integrator Gain

            strString = LineInput(1)
            ParameterSet.clsPeakDerivGain.objDemand = Val(strString.Replace(",", "."))   'Read Peak Derivitive Gain

            strString = LineInput(1)
            ParameterSet.clsMeanPropGain.objDemand = Val(strString.Replace(",", "."))   'Read Average Proportional Gain

            strString = LineInput(1)
            ParameterSet.clsMeanIntegGain.objDemand = Val(strString.Replace(",", "."))   'Read Average Integrator Gain

            strString = LineInput(1)
            ParameterSet.clsMeanDerivGain.objDemand = Val(strString.Replace(",", "."))   'Read Average Derivative Gain

            strString = LineInput(1)
            ParameterSet.clsHighPowerTrip.objDemand = Val(strString.Replace(",", "."))   'Read High Power Trip Level

            strString = LineInput(1)
            ParameterSet.clsLowPowerTrip.objDemand = Val(strString.Replace(",", "."))   'Read Low Power Trip Level

            strString = LineInput(1)
            ParameterSet.clsExternalVariMode.objDemand = Val(strString)   'Read the External Vari mode

            strString = LineInput(1)
            ParameterSet.clsExternalPowerControlEnabled.objDemand = Val(strString)   'Read the External Power Control flag

            strString = LineInput(1)
            ParameterSet.clsExternalTriggerEnabled.objDemand = Val(strString)   'Read the External Trigger flag

            strString = LineInput(1)
            ParameterSet.clsVariMode.objDemand = Val(strString)   'Read the Vari-Mode

            strString = LineInput(1)
            ParameterSet.clsExternalPowerControlMode.objDemand = Val(strString)   'Read the external power control mode.

            strString = LineInput(1)
            ParameterSet.clsExternalTriggerMode.objDemand = Val(strString)   'Read the external trigger mode.

            strString = LineInput(1)
            ParameterSet.clsFibrePierceEnabled.objDemand = Val(strString)   'Read the Fibre Pierce Enabled flags

            'Only read the external simmer and simmer mode if the file length is 30
            If FileLength = 30 Then
                strString = LineInput(1)
                ParameterSet.clsExternalSimmerMode.objDemand = Val(strString)   'Read the external Simmer flags

                strString = LineInput(1)
                ParameterSet.clsSimmerMode.objDemand = Val(strString)   'Read the Simmer Mode
            End If

            strString = LineInput(1)
            ParameterSet.clsParameterSetChangeRampTime.objDemand = Val(strString.Replace(",", "."))   ' Read parameter set change Ramp time

            FileClose(1)
            Return ParameterSet
        Catch ex As Exception
            Select Case Err.Number
                Case 55   '  File Is Already Open
                    MessageBox.Show(CallingForm, My.Resources.FiberViewResource.rs_modSubroutines_The_requested_Product_Parameter_Set_file_is_already_open_, My.Resources.FiberViewResource.rs_modSubroutines_File_Open_Failed, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Case Else
                    MessageBox.Show(CallingForm, My.Resources.FiberViewResource.rs_modSubroutines_Error_ & Err.Number.ToString & My.Resources.FiberViewResource.rs_modSubroutines__occurred_while_attempting_to_open_the_Product_Parameter_Set_, My.Resources.FiberViewResource.rs_modSubroutines_File_Open_Failed, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End Select
        Finally
            ' On success FileClose(1) has already run, so this is a second close of the same
            ' number.
            FileClose(1)
        End Try

        ' This is reached only after an error, so the caller gets a set with default or partly
        ' read demand values, never Nothing.
        Return ParameterSet
    End Function

    ''' <summary>
    ''' intSetNumber must be a valid index into clsParameterSetData, or the first line throws. A
    ''' field added to the file format has to be added here as well, or its applied value never
    ''' changes.
    ''' </summary>
    Public Sub MakeActualEqualDemandForParameterSet(ByVal intSetNumber As Integer)
        'Based on the parameter set demand files create the parameter set actual files
        clsParameterSetData(intSetNumber).clsSaveName.objActual = clsParameterSetData(intSetNumber).clsSaveName.objDemand
        clsParameterSetData(intSetNumber).clsShapeLibraryID.objActual = clsParameterSetData(intSetNumber).clsShapeLibraryID.objDemand
        'Added the mean power target to this conversion
        clsParameterSetData(intSetNumber).clsMeanPowerTarget.objActual = clsParameterSetData(intSetNumber).clsMeanPowerTarget.objDemand
        'Added the peak power target to this conversion
        clsParameterSetData(intSetNumber).clsPeakPowerTarget.objActual = clsParameterSetData(intSetNumber).clsPeakPowerTarget.objDemand
        'Added the energy target to this conversion
        clsParameterSetData(intSetNumber).clsEnergyTarget.objActual = clsParameterSetData(intSetNumber).clsEnergyTarget.objDemand
        'Added the average current demand to this conversion
        clsParameterSetData(intSetNumber).clsMeanCurrentDemand.objActual = clsParameterSetData(intSetNumber).clsMeanCurrentDemand.objDemand
        'Added the peak current demand to this conversion
        clsParameterSetData(intSetNumber).clsPeakCurrentDemand.objActual = clsParameterSetData(intSetNumber).clsPeakCurrentDemand.objDemand
        'Added the modulation width to this conversion
        clsParameterSetData(intSetNumber).clsModulationWidth.objActual = clsParameterSetData(intSetNumber).clsModulationWidth.objDemand
        clsParameterSetData(intSetNumber).clsModulationFrequency.objActual = clsParameterSetData(intSetNumber).clsModulationFrequency.objDemand
        clsParameterSetData(intSetNumber).clsRampUpTime.objActual = clsParameterSetData(intSetNumber).clsRampUpTime.objDemand
        clsParameterSetData(intSetNumber).clsRampDownTime.objActual = clsParameterSetData(intSetNumber).clsRampDownTime.objDemand
        clsParameterSetData(intSetNumber).clsPeakPropGain.objActual = clsParameterSetData(intSetNumber).clsPeakPropGain.objDemand
        clsParameterSetData(intSetNumber).clsPeakIntegGain.objActual = clsParameterSetData(intSetNumber).clsPeakIntegGain.objDemand
        clsParameterSetData(intSetNumber).clsPeakDerivGain.objActual = clsParameterSetData(intSetNumber).clsPeakDerivGain.objDemand
        clsParameterSetData(intSetNumber).clsMeanPropGain.objActual = clsParameterSetData(intSetNumber).clsMeanPropGain.objDemand
        clsParameterSetData(intSetNumber).clsMeanIntegGain.objActual = clsParameterSetData(intSetNumber).clsMeanIntegGain.objDemand
        clsParameterSetData(intSetNumber).clsMeanDerivGain.objActual = clsParameterSetData(intSetNumber).clsMeanDerivGain.objDemand
        clsParameterSetData(intSetNumber).clsHighPowerTrip.objActual = clsParameterSetData(intSetNumber).clsHighPowerTrip.objDemand
        clsParameterSetData(intSetNumber).clsLowPowerTrip.objActual = clsParameterSetData(intSetNumber).clsLowPowerTrip.objDemand
        clsParameterSetData(intSetNumber).clsExternalVariMode.objActual = clsParameterSetData(intSetNumber).clsExternalVariMode.objDemand
        clsParameterSetData(intSetNumber).clsExternalPowerControlEnabled.objActual = clsParameterSetData(intSetNumber).clsExternalPowerControlEnabled.objDemand
        clsParameterSetData(intSetNumber).clsExternalTriggerEnabled.objActual = clsParameterSetData(intSetNumber).clsExternalTriggerEnabled.objDemand
        clsParameterSetData(intSetNumber).clsVariMode.objActual = clsParameterSetData(intSetNumber).clsVariMode.objDemand
        'Added the external power control mode
        clsParameterSetData(intSetNumber).clsExternalPowerControlMode.objActual = clsParameterSetData(intSetNumber).clsExternalPowerControlMode.objDemand
        'Addedd the external trigger mode
        clsParameterSetData(intSetNumber).clsExternalTriggerMode.objActual = clsParameterSetData(intSetNumber).clsExternalTriggerMode.objDemand
        'Added the fibre pierce enabled flags
        clsParameterSetData(intSetNumber).clsFibrePierceEnabled.objActual = clsParameterSetData(intSetNumber).clsFibrePierceEnabled.objDemand
        'Added the paramter set external simmer modes and simer mode
        clsParameterSetData(intSetNumber).clsExternalSimmerMode.objActual = clsParameterSetData(intSetNumber).clsExternalSimmerMode.objDemand
        clsParameterSetData(intSetNumber).clsSimmerMode.objActual = clsParameterSetData(intSetNumber).clsSimmerMode.objDemand
        'Added the paramter set change ramp times
        clsParameterSetData(intSetNumber).clsParameterSetChangeRampTime.objActual = clsParameterSetData(intSetNumber).clsParameterSetChangeRampTime.objDemand
    End Sub

End Module
