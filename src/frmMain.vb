''' <summary>
''' The program's MDI main window. Every screen opens inside it as an MDI child and navigates
''' to the others through its own bars.
''' </summary>
Public Class frmMain

End Class
