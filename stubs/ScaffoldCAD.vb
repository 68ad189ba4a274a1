' Temporary scaffold: empty outside types so that the trial build reaches method bodies.
' Replaced by the real stand-in.
Namespace CADEngine.NET
    Public Class CADControl : Inherits System.Windows.Forms.Control
        Public Event SelectObjectEvent()
    End Class
End Namespace
