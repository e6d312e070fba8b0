Option Strict On
Option Explicit On

''' <summary>
''' Laser style numbers as the laser reports them (clsLaserSpecification.byLaserStyle).
''' Turbo, TurboAir and ERL are the styles that may come without shutters and then use the PSU
''' enable sequence (1 and 3 are the safety card styles, 129 the one that can be an FD88).
''' </summary>
Public Enum LaserStyle As Byte
	Turbo = 1
	TurboAir = 3
	ERL = 129
	FD10 = 130
End Enum
