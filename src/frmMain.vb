''' <summary>
''' The program's MDI main window. Every screen opens inside it as an MDI child and navigates
''' to the others through its own bars.
''' </summary>
Public Class frmMain

    ''' <summary>
    ''' Takes the title and the window place, size and state that LoadSettings read and
    ''' UpdateSettings saves.
    ''' </summary>
    Private Sub frmMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = udtGlobal.ProgramTitle
        Me.Location = udtGlobal.formMainPt
        Me.Size = udtGlobal.formMainSize
        Me.WindowState = CType(udtGlobal.WindowState, FormWindowState)
    End Sub

    Private Sub tbGarmentType_ButtonClick(sender As Object, e As ToolBarButtonClickEventArgs) Handles tbGarmentType.ButtonClick
        ' Each button is named after the toolbar command GarmentToolbars runs for it.
        GarmentToolbars(e.Button.Name)
    End Sub

End Class
