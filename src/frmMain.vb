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

    ''' <summary>The screens that draft a style, whose commands the garment toolbar runs.</summary>
    Private ReadOnly sStyleScreens() As String = {"frmTops", "frmPants", "frmSkirts", "frmJumpsuits", "frmActivewear", "frmSwimwear", "frmInfants", "frmAccessories"}

    ''' <summary>
    ''' The garment toolbar's commands work on the style being drafted, so it shows only while a
    ''' style screen is in front.
    ''' </summary>
    Private Sub frmMain_MdiChildActivate(sender As Object, e As EventArgs) Handles Me.MdiChildActivate
        tbGarmentType.Visible = ActiveMdiChild IsNot Nothing AndAlso sStyleScreens.Contains(ActiveMdiChild.Name)
    End Sub

    Private Sub tbGarmentType_ButtonClick(sender As Object, e As ToolBarButtonClickEventArgs) Handles tbGarmentType.ButtonClick
        ' Each button is named after the toolbar command GarmentToolbars runs for it.
        GarmentToolbars(e.Button.Name)
    End Sub

End Class
