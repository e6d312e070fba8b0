' Holds one parameter set as a fixed group of DataRecord objects, one per setting, plus a
' last-updated time. The constructor gives every record property its own new DataRecord, so
' callers can read or set values on any record straight away without checking for Nothing. The
' properties are auto-implemented with public setters, so callers may still swap in another record
' or set one to Nothing. LastUpdated is never assigned in this class and stays at its default
' until a caller sets it.
Option Explicit On
Option Compare Binary
Option Strict On
Imports FLCONST2
Imports OBNENOR

''' <summary>
''' Parameter Set data store class
''' </summary>
''' <remarks>
''' Validation occurs in the individual DataRecord's property setters
''' </remarks>
Public Class ParameterSetData
    ''' <summary>
    ''' Each instance gets separate DataRecord objects, so changing one parameter set never touches
    ''' another; any new record property added below needs a matching line here or it starts as
    ''' Nothing.
    ''' </summary>
    Public Sub New()
        ' Auto initialise all DataRecords (can't dim and initialise each 
        ' instance except in a constructor until VS2010)
        Me.clsSaveName = New DataRecord
        Me.clsShapeLibraryID = New DataRecord
        Me.clsMeanPowerTarget = New DataRecord
        Me.clsPeakPowerTarget = New DataRecord
        Me.clsEnergyTarget = New DataRecord
        Me.clsMeanCurrentDemand = New DataRecord
        Me.clsPeakCurrentDemand = New DataRecord
        Me.clsModulationWidth = New DataRecord
        Me.clsModulationFrequency = New DataRecord
        Me.clsRampUpTime = New DataRecord
        Me.clsRampDownTime = New DataRecord
        Me.clsPeakPropGain = New DataRecord
        Me.clsPeakIntegGain = New DataRecord
        Me.clsPeakDerivGain = New DataRecord
        Me.clsMeanPropGain = New DataRecord
        Me.clsMeanIntegGain = New DataRecord
        Me.clsMeanDerivGain = New DataRecord
        Me.clsHighPowerTrip = New DataRecord
        Me.clsLowPowerTrip = New DataRecord
        Me.clsExternalVariMode = New DataRecord
        Me.clsExternalSimmerMode = New DataRecord
        Me.clsExternalPowerControlEnabled = New DataRecord
        Me.clsExternalTriggerEnabled = New DataRecord
        Me.clsVariMode = New DataRecord
        Me.clsSimmerMode = New DataRecord
        Me.clsExternalPowerControlMode = New DataRecord
        Me.clsExternalTriggerMode = New DataRecord
        Me.clsFibrePierceEnabled = New DataRecord
        Me.clsParameterSetChangeRampTime = New DataRecord
    End Sub

#Region " Public (to SCheM2) Properties"
    ''' <summary>
    ''' Any caller can replace these records, so two parameter sets can end up sharing one record if
    ''' a caller assigns the same object to both.
    ''' </summary>
    Property clsSaveName As DataRecord
    Property clsShapeLibraryID As DataRecord
    Property clsMeanPowerTarget As DataRecord
    Property clsPeakPowerTarget As DataRecord
    Property clsEnergyTarget As DataRecord
    Property clsMeanCurrentDemand As DataRecord
    Property clsPeakCurrentDemand As DataRecord
    Property clsModulationWidth As DataRecord
    Property clsModulationFrequency As DataRecord
    Property clsRampUpTime As DataRecord
    Property clsRampDownTime As DataRecord
    Property clsPeakPropGain As DataRecord
    Property clsPeakIntegGain As DataRecord
    Property clsPeakDerivGain As DataRecord
    Property clsMeanPropGain As DataRecord
    Property clsMeanIntegGain As DataRecord
    Property clsMeanDerivGain As DataRecord
    Property clsHighPowerTrip As DataRecord
    Property clsLowPowerTrip As DataRecord
    Property clsExternalVariMode As DataRecord
    Property clsExternalSimmerMode As DataRecord
    Property clsExternalPowerControlEnabled As DataRecord
    Property clsExternalTriggerEnabled As DataRecord
    Property clsVariMode As DataRecord
    Property clsSimmerMode As DataRecord
    Property clsExternalPowerControlMode As DataRecord
    Property clsExternalTriggerMode As DataRecord
    Property clsFibrePierceEnabled As DataRecord
    Property clsParameterSetChangeRampTime As DataRecord
#End Region

#Region " Properties to be hidden from SCheM2 "
    ''' <summary>
    ''' A plain DateTime rather than a DataRecord, so it is outside whatever checks DataRecord
    ''' applies and the constructor leaves it at the default value.
    ''' </summary>
    Property LastUpdated As DateTime
#End Region

End Class
