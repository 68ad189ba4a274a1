' Declares private state fields for the partial module, with strict variable declaration.
Option Explicit On

Partial Module modMDrawings

    ''' <summary>
    ''' Private fields are visible across every part of this partial module.
    ''' </summary>
    Private bReturnVal As Boolean
    Private SymbolName As String
    Private dpP0 As modStructures.Point2d

End Module
