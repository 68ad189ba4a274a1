' Holds module-private shared fields; Option Strict Off permits implicit narrowing conversions and
' late binding.
Option Strict Off
Option Explicit On

Imports cyneRia.cCameo
Imports cyneRia.modStructures
Imports cyneRia.cSewOperation
Imports cyneRia.cPart
Imports System.Drawing.Drawing2D

Partial Module modPMVDrawings
    Dim iLength As Integer
    Dim SymbolName As String
    Dim dpP0 As Point2d
End Module
