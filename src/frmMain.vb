''' <summary>
''' The program's MDI main window. Every screen opens inside it as an MDI child and navigates
''' to the others through its own bars.
''' </summary>
Public Class frmMain

    Private Sub tbGarmentType_ButtonClick(sender As Object, e As ToolBarButtonClickEventArgs) Handles tbGarmentType.ButtonClick
        ' Each button is named after the toolbar command GarmentToolbars runs for it.
        GarmentToolbars(e.Button.Name)
    End Sub

End Class
