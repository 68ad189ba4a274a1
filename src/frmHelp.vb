Imports System.IO

''' <summary>
''' The Help Center. modHelpTrees fills the seven trees; picking a node writes its page and shows
''' it in rtfHelp. The Contents, Index, Settings, Videos and Glossary nodes go to GenerateHelpHTML
''' with the node's Tag as the help module and its Text as the item. The Articles and Get Fit nodes
''' that have an article routine (modArticlesProgram, modArticlesGetFit, modEPMeasures) get that
''' article, written to gsArticleHTML; the others go to GenerateHelpHTML as well.
''' </summary>
Public Class frmHelp

    ''' <summary>
    ''' True while Load builds the trees, whose builders select a node in each tree.
    ''' </summary>
    Private bIsLoading As Boolean = True
    ''' <summary>
    ''' The page on show and its topic, which Print prints.
    ''' </summary>
    Private sPageFile As String = ""
    Private sTopic As String = ""

    Private Sub frmHelp_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            bIsLoading = True
            Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            LoadHelpControlArrays()
            SetContentsTree()
            SetIndexTree()
            SetStyleSettingsTree()
            SetArticlesTree()
            SetVideosTree()
            SetGlossaryTree()
            SetGetFitTree()
            bIsLoading = False
            ShowHelpItem(tvContents.Nodes(0))
        Catch excep As Exception
            Dim exError As Exception = excep
            Dim sRoutine As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sRoutine, exError)
        Finally
            bIsLoading = False
        End Try
    End Sub

    Private Sub tvHelp_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles tvContents.AfterSelect, tvIndex.AfterSelect, tvSettings.AfterSelect, tvVideos.AfterSelect, tvGlossary.AfterSelect
        If bIsLoading Then Exit Sub
        ShowHelpItem(e.Node)
    End Sub

    Private Sub tvArticles_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles tvArticles.AfterSelect, tvFit.AfterSelect
        If bIsLoading Then Exit Sub
        If GenerateArticleHTML(e.Node.Text.Trim) Then
            sTopic = e.Node.Text.Trim
            ShowPage(gsArticleHTML)
        Else
            ShowHelpItem(e.Node)
        End If
    End Sub

    ''' <summary>
    ''' The node's Tag names the help module (Measures, PRN, YC, SFS; any other value is the
    ''' general index) and its Text, spaces included, the item.
    ''' </summary>
    Private Sub ShowHelpItem(ByVal nodX As TreeNode)
        Try
            sTopic = nodX.Text.Trim
            GenerateHelpHTML(CStr(nodX.Tag), nodX.Text)
            ShowPage(gsHelpHTML)
        Catch excep As Exception
            Dim exError As Exception = excep
            Dim sRoutine As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sRoutine, exError)
        End Try
    End Sub

    ''' <summary>
    ''' Writes the article for sNode to gsArticleHTML, framed as GenerateHelpHTML frames a help
    ''' page. Returns False, writing nothing, when no article routine serves the node.
    ''' </summary>
    Private Function GenerateArticleHTML(ByVal sNode As String) As Boolean
        Dim sBodyText As String = String.Empty
        Dim sArticle As String = String.Empty

        Try
            Select Case sNode
                Case "Welcome" : WelcomeTozalvaNia(sArticle)
                Case "Common Error Messages" : ErrorsArticle(sArticle)
                Case "Get Fit" : GetFitArticle(sArticle)
                Case "Fit Garment Photos" : FitGarmentPhotosArticle(sArticle)
                Case "Picture Your Fit" : PictureYourFitArticle(sArticle)
                Case "Style Defaults" : SettingDefaultsArticle(sArticle)
                Case "Measurements" : Measurements(sArticle)
                Case "Intro to Measurements" : MeasuresIntroArticle(sArticle)
                Case "Marking the Body" : MarkBodyArticle(sArticle)
                Case "Bra Cup Size" : BraCupArticle(sArticle)
                Case "Taking Measurements"
                    ' The measuring article of the current body type.
                    Select Case udtGlobal.BodyType
                        Case 1 : MenMeasuresArticle(sArticle)
                        Case 2 : ChildrenMeasuresArticle(sArticle)
                        Case Else : WomenMeasuresArticle(sArticle)
                    End Select
                Case "Draft Fit Garments" : DraftFitGarments(sArticle)
                Case "Fitting Top" : FittingTopArticle(sArticle)
                Case "Fitting Pants" : FittingPantsArticle(sArticle)
                Case "Fit Guides" : FitGuides(sArticle)
                Case Else
                    Return False
            End Select

            InsertHTMLHeadHTML("zalvaNia Help", "css\help.css", sBodyText)
            PlaceLogoImageHTML(sBodyText)
            InsertTableHeadingHTML("zalvaNia Help", gsBlueDivider, "3", sBodyText)
            sBodyText &= sArticle
            EndHTMLTableHTML(sBodyText)
            InsertHelpFooterHTML(sBodyText)
            EndHTMLDoc(sBodyText)

            Using objWriter As New StreamWriter(gsArticleHTML, False)
                objWriter.WriteLine(sBodyText)
            End Using
            Return True
        Catch excep As Exception
            Dim exError As Exception = excep
            Dim sRoutine As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sRoutine, exError)
            Return False
        End Try
    End Function

    Private Sub ShowPage(ByVal sFile As String)
        sPageFile = sFile
        If File.Exists(sFile) Then
            rtfHelp.LoadDocument(sFile, DevExpress.XtraRichEdit.DocumentFormat.Html)
        End If
    End Sub

    Private Sub btnPrint_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnPrint.ItemClick
        If Not File.Exists(sPageFile) Then Exit Sub
        Try
            ' Another screen's loader may have taken the shared editor and print link meanwhile.
            LoadHelpControlArrays()
            RTFLoadDocument(sPageFile)
            SetRTFPageStyle()
            RTFAddPaginationFooter(sTopic, True)
            PrintRTFDocument(True)
        Catch excep As Exception
            Dim exError As Exception = excep
            Dim sRoutine As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sRoutine, exError)
        End Try
    End Sub

    Private Sub btnDone_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnDone.ItemClick
        Me.Close()
    End Sub

End Class
