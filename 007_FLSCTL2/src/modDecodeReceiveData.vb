' Holds a public download-state flag shared across the program, and a private debug switch that
' starts off.
Option Strict Off
Option Explicit On

Imports FLCONST2.modCONST102

Partial Module modDecodeReceiveData

    Public DownloadFunctionActiveState As Boolean
    Private debugEnabled As Boolean = False


End Module
