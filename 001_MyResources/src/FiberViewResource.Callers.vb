' The callers name this class from their own root namespaces; each name below is the one class
' Global.My.Resources.FiberViewResource, whose shared members it inherits.
Namespace FiberView.My.Resources
    Public Class FiberViewResource
        Inherits Global.My.Resources.FiberViewResource
    End Class
End Namespace

Namespace LibraryShapeDisplayPanel.My.Resources
    Public Class FiberViewResource
        Inherits Global.My.Resources.FiberViewResource
    End Class
End Namespace

Namespace Languages.My.Resources
    Public Class FiberViewResource
        Inherits Global.My.Resources.FiberViewResource
    End Class
End Namespace
