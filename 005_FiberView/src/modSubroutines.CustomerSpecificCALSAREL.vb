Partial Module modSubroutines

    ''' <summary>
    ''' A laser built for this customer carries the customer's name in its laser name. Its external,
    ''' BDI and cooler interlock inputs report the cabinet's own faults (see BuildInterlockStatusString).
    ''' </summary>
    Function IsCustomerSpecificCALSAREL() As Boolean
        Return strLaserName IsNot Nothing AndAlso strLaserName.ToUpperInvariant().Contains("CALSAREL")
    End Function

End Module
