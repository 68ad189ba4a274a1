' Temporary scaffold: empty outside types so that the trial build reaches method bodies.
' Replaced by the real stand-in.
Namespace System.Data.SqlServerCe
    Public Class SqlCeConnection : End Class
    Public Class SqlCeCommand : End Class
    Public Class SqlCeDataAdapter : End Class
    Public Class SqlCeException : Inherits Exception : End Class
End Namespace
