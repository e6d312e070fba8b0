''' <summary>
''' One parameter set as the server holds it, with the same records as FLSCTL2.ParameterSetData.
''' datLastUpdated is copied from the laser status when the set is read back.
''' </summary>
Public Class clsParameterSet
    ''' <summary>
    ''' Every record here is a clsLaserParameter created along with the set, so none is Nothing on a
    ''' new set and no two sets share a record. The set has no intUpdateDelay of its own, unlike
    ''' clsLibraryShape and clsProcessCycle, so each record's read-back hold counts down on its own.
    ''' </summary>
    Public Property clsSaveName As New clsLaserParameter
    Public Property clsShapeLibraryID As New clsLaserParameter
    Public Property clsMeanPowerTarget As New clsLaserParameter
    Public Property clsPeakPowerTarget As New clsLaserParameter
    Public Property clsEnergyTarget As New clsLaserParameter
    Public Property clsMeanCurrentDemand As New clsLaserParameter
    Public Property clsPeakCurrentDemand As New clsLaserParameter
    Public Property clsModulationWidth As New clsLaserParameter
    Public Property clsModulationFrequency As New clsLaserParameter
    Public Property clsRampUpTime As New clsLaserParameter
    Public Property clsRampDownTime As New clsLaserParameter
    Public Property clsPeakPropGain As New clsLaserParameter
    Public Property clsPeakIntegGain As New clsLaserParameter
    Public Property clsPeakDerivGain As New clsLaserParameter
    Public Property clsMeanPropGain As New clsLaserParameter
    Public Property clsMeanIntegGain As New clsLaserParameter
    Public Property clsMeanDerivGain As New clsLaserParameter
    Public Property clsHighPowerTrip As New clsLaserParameter
    Public Property clsLowPowerTrip As New clsLaserParameter
    Public Property clsExternalVariMode As New clsLaserParameter
    Public Property clsExternalSimmerMode As New clsLaserParameter
    Public Property clsExternalPowerControlEnabled As New clsLaserParameter
    Public Property clsExternalTriggerEnabled As New clsLaserParameter
    Public Property clsVariMode As New clsLaserParameter
    Public Property clsSimmerMode As New clsLaserParameter
    Public Property clsExternalPowerControlMode As New clsLaserParameter
    Public Property clsExternalTriggerMode As New clsLaserParameter
    Public Property clsFibrePierceEnabled As New clsLaserParameter
    ''' <summary>
    ''' Like the records above, its demand and actual are typed Object, so the stored type is
    ''' whatever the writer or the read-back puts there.
    ''' </summary>
    Public Property clsParameterSetChangeRampTime As New clsLaserParameter
    ''' <summary>
    ''' This is a Date value rather than a clsLaserParameter, so it has no demand, actual or update
    ''' delay, and it keeps the default Date value until the first read-back.
    ''' </summary>
    Public Property datLastUpdated As Date
End Class
