Option Strict On
Option Explicit On

''' <summary>
''' Registry keys, folder names and window title of the program. Constants, so they read the
''' same through an instance that was never created. Keys ending in "\" take a sub key name
''' ("Config", serial & "\Config"); folder names start with "\" and are appended to a base
''' folder. The Legacy members name where an older installation kept its settings and data.
''' </summary>
Public Class clsBrandingStrings

	Public Const FormHeader As String = "FiberView"

	Public Const GroupBrandDir As String = "\FiberViewGroup"
	Public Const GroupLegacyBrandDir As String = "\FibreViewGroup"

	Public Const SoftwareSubKey As String = "Software\FiberViewGroup\FiberView\"
	Public Const BaseCurrentUserKey As String = "HKEY_CURRENT_USER\" & SoftwareSubKey
	Public Const LegacySoftwareSubKey As String = "Software\FibreViewGroup\FibreView\"
	Public Const BaseLegacyCurrentUserKey As String = "HKEY_CURRENT_USER\" & LegacySoftwareSubKey

	Public Const SecuritySubKey As String = "Software\FiberViewGroup\Security\"
	Public Const CurrentUserSecurityKey As String = "HKEY_CURRENT_USER\" & SecuritySubKey

End Class
