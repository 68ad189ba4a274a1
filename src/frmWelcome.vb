''' <summary>
''' The home screen. The body type (collection) and garment type picked here open the Style
''' Catalog of that body type and garment type, where the style picked opens its style screen (as
''' the Help's Home Screen page has it). The buttons open the other screens the way each screen's
''' Home button comes back here: record the current flag, unload, set the new flag and call
''' ShowForm. giMenuFlag keeps the menu picked (the mnuFlag constants), which frmSettings reads to
''' open on its Patterns tab.
''' </summary>
Public Class frmWelcome

    ''' <summary>
    ''' True while Load fills the two lists, so filling them opens no screen.
    ''' </summary>
    Private bIsLoading As Boolean = True

    Private Sub frmWelcome_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim iCount As Integer

        Try
            bIsLoading = True
            Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            gsFormFlag = "frmWelcome"
            giMenuFlag = mnuFlagWelcome

            ' Body types 0 to 3 in order, as SetBodyTypeName names them.
            cboCollection.Properties.Items.Clear()
            cboCollection.Properties.Items.Add("Women")
            cboCollection.Properties.Items.Add("Men")
            cboCollection.Properties.Items.Add("Children")
            cboCollection.Properties.Items.Add("Accessories")
            cboCollection.SelectedIndex = udtGlobal.BodyType

            ' Garment types 1 to 13 in order, so item n - 1 is garment type n.
            cboGarment.Properties.Items.Clear()
            For iCount = 1 To 13
                cboGarment.Properties.Items.Add(GetGarmentType(iCount))
            Next
            If giGarmentType >= 1 And giGarmentType <= 13 Then cboGarment.SelectedIndex = giGarmentType - 1

            frmMain.Cursor = Cursors.Default
        Catch excep As Exception
            Dim exError As Exception = excep
            Dim sRoutine As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sRoutine, exError)
        Finally
            bIsLoading = False
        End Try
    End Sub

    Private Sub cboCollection_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCollection.SelectedIndexChanged
        If bIsLoading Then Exit Sub
        udtGlobal.BodyType = cboCollection.SelectedIndex
        giMenuFlag = mnuFlagWomen + udtGlobal.BodyType
        SetBodyTypeName()
        ' The styles database and drawings folder follow the body type.
        GetDataSources()
        OpenScreen("frmCatalog")
    End Sub

    Private Sub cboGarment_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboGarment.SelectedIndexChanged
        If bIsLoading Then Exit Sub
        giGarmentType = cboGarment.SelectedIndex + 1
        OpenScreen("frmCatalog")
    End Sub

    Private Sub btnCatalog_Click(sender As Object, e As EventArgs) Handles btnCatalog.Click
        giMenuFlag = mnuFlagCollections
        OpenScreen("frmCatalog")
    End Sub

    Private Sub btnMeasure_Click(sender As Object, e As EventArgs) Handles btnMeasure.Click
        OpenScreen("frmMeasure")
    End Sub

    Private Sub btnReprint_Click(sender As Object, e As EventArgs) Handles btnReprint.Click
        OpenScreen("frmReprint")
    End Sub

    Private Sub btnYardage_Click(sender As Object, e As EventArgs) Handles btnYardage.Click
        giMenuFlag = mnuFlagYC
        OpenScreen("frmYardage")
    End Sub

    Private Sub btnSettings_Click(sender As Object, e As EventArgs) Handles btnSettings.Click
        giMenuFlag = mnuFlagSettings
        OpenScreen("frmSettings")
    End Sub

    Private Sub btnPatterns_Click(sender As Object, e As EventArgs) Handles btnPatterns.Click
        giMenuFlag = mnuFlagPatterns
        OpenScreen("frmSettings")
    End Sub

    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.Click
        frmHelp.Show()
        frmHelp.BringToFront()
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        ' End stops the process at once, so the settings are saved first.
        UpdateSettings()
        End
    End Sub

    ''' <summary>
    ''' Unloads this screen and shows the one sFormFlag names.
    ''' </summary>
    Private Sub OpenScreen(ByVal sFormFlag As String)
        gsPrevFormLoadedFlag = gsFormFlag
        UnloadForm()
        gsFormFlag = sFormFlag
        ShowForm()
    End Sub

End Class
