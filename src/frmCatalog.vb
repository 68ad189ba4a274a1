''' <summary>
''' A catalog form that shows garment styles as an HTML page in a web browser control beside a
''' navigation bar of garment groups. On load it sets shared globals, builds the catalog HTML file
''' for the current garment type and navigates the browser to it. Clicking a group header rebuilds
''' the page for that garment type. Choosing a style, either from a navigation bar link or from page
''' script calling GetStyleName, maps the style name to a garment type and calls CreateStyle. State
''' is shared through globals such as gsFormFlag, giGarmentType, udtStyle and udtGlobal, and the
''' expand routines switch the page to all garment types when chkExpand is checked.
''' </summary>
<System.Runtime.InteropServices.ComVisible(True)>
<System.Security.Permissions.PermissionSet(System.Security.Permissions.SecurityAction.Demand, Name:="FullTrust")>
Public Class frmCatalog

    ''' <summary>
    ''' Stays True for the whole of Load so that chkExpand_CheckedChanged ignores the Checked value
    ''' set during load; the Finally block clears it even when load fails.
    ''' </summary>
    Private bIsLoading As Boolean = True
    ''' <summary>
    ''' Passed to GetHTMLFilePath during load, then used as the file the browser opens after each
    ''' call to GenerateCatalogStylesHTML.
    ''' </summary>
    Private sHTMLCatalog As String
    ''' <summary>
    ''' While True, both expand routines return at once and leave it set; a run that gets past the
    ''' check resets it to False.
    ''' </summary>
    Private bDoNotExpand As Boolean

    Private Sub frmCatalog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            bIsLoading = True
            Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            gsFormFlag = "frmCatalog"
            gbStyleSaved = False
            udtStyle.StyleName = ""
            InitializeStructures()

            SetBodyTypeName()
            GetDataSources()
            ' Setting Checked raises CheckedChanged, which returns early because bIsLoading is
            ' True, so ExpandNavBar is called directly on the next line.
            chkExpand.Checked = udtGlobal.OpenExpand
            ' If OpenExpand is True this already sets giGarmentType to 0 and builds and opens the
            ' all-types page before the rest of Load runs.
            ExpandNavBar()

            ' Captured after ExpandNavBar, so with OpenExpand True giTempGarmentType is saved as 0
            ' rather than the incoming type.
            giTempGarmentType = giGarmentType

            LoadCatalogNavBar()

            ' The path must be known before GenerateCatalogStylesHTML and the Navigate calls below
            ' use sHTMLCatalog.
            GetHTMLFilePath(sHTMLCatalog)

            ' set size of form if width is less than 1200 (1024 res)
            If udtDisplay.Width < 1200 Then
                Me.WindowState = FormWindowState.Maximized
                Me.ControlBox = False
            End If

            'call the routine that assembles the collections and styles to display
            GenerateCatalogStylesHTML()

            ' Exposing the form to page script lets the catalog HTML call public methods such as
            ' GetStyleName through window.external, which relies on the ComVisible attribute on
            ' the class; it is set before the first Navigate.
            webCatalog.ObjectForScripting = Me
            webCatalog.ScriptErrorsSuppressed = True
            ' If the file was not produced, the browser is left unchanged and no error is raised.
            If System.IO.File.Exists(sHTMLCatalog) Then
                webCatalog.Navigate(sHTMLCatalog)
            End If

            ' A saved chart name whose measurement record no longer exists is cleared and
            ' persisted through UpdateSettings, so the stale name is not shown again.
            If udtMeas.ChartName <> "" Then
                If CheckForMeasurementRecord() Then
                    txtChartName.Caption = "Chart Name: " & udtMeas.ChartName
                    txtChartName.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
                Else
                    txtChartName.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
                    udtMeas.ChartName = ""
                    UpdateSettings()
                End If
            Else
                txtChartName.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
            End If

            frmMain.Cursor = Cursors.Default
            udtStyle.StyleName = ""
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        Finally
            bIsLoading = False
            frmMain.Cursor = Cursors.Default
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Entry point for script in the catalog page, matching navbarGarments_LinkClicked: for example
    ''' "P1100-W" always gives garment type 6 whatever iGarmentType is, while any unlisted style
    ''' keeps the passed type. DoEvents lets pending window messages run before the style is built.
    ''' </summary>
    Public Sub GetStyleName(ByVal sStyleName As String, ByVal iGarmentType As Integer)
        Try
            Application.DoEvents()
            udtStyle.StyleName = sStyleName
            'set the garment type  - loading styles from the catalog uses internal styles 
            'therefore there is only one style selected for each garment type
            Select Case udtStyle.StyleName
                Case "T1100-W", "T1100-M"
                    giGarmentType = 2
                Case "P1100-W"
                    giGarmentType = 6
                Case "S1100-W"
                    giGarmentType = 8
                Case Else
                    giGarmentType = iGarmentType
            End Select
            frmMain.Cursor = Cursors.WaitCursor
            gbLoadStyle = True
            gbHideForm = False
            CreateStyle()
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' gsPrevFormLoadedFlag is taken before gsFormFlag is overwritten, and UnloadForm runs before
    ''' ShowForm is called with the new flag.
    ''' </summary>
    Private Sub btnChart_ItemClick(sender As System.Object, e As System.EventArgs) Handles tbCharts.ItemClick
        gbLoadStyle = True
        gbHideForm = False
        gbOpenStyle = False
        gsPrevFormLoadedFlag = gsFormFlag
        UnloadForm()
        gsFormFlag = "frmMeasure"
        ShowForm()
    End Sub

    Private Sub btnHelp_ItemClick(sender As System.Object, e As System.EventArgs) Handles tbHelp.ItemClick
        frmHelp.Show()
        frmHelp.BringToFront()
    End Sub

    Private Sub btnHome_ItemClick(sender As System.Object, e As System.EventArgs) Handles tbHome.ItemClick
        gsPrevFormLoadedFlag = gsFormFlag
        UnloadForm()
        gsFormFlag = "frmWelcome"
        ShowForm()
    End Sub

    ''' <summary>
    ''' Settings are saved first because End stops the program at once without further form events.
    ''' </summary>
    Private Sub btnExit_ItemClick(sender As System.Object, e As System.EventArgs) Handles tbExit.ItemClick
        UpdateSettings()
        End
    End Sub

    ''' <summary>
    ''' The clicked link's group Tag holds the numeric garment type and the item Tag holds the style
    ''' name; a non-numeric group Tag makes CInt throw, which is reported by GeneralError.
    ''' frmLoading is shown before the style is built.
    ''' </summary>
    Private Sub navbarGarments_LinkClicked(sender As Object, e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles navbarGarments.LinkClicked
        Try
            Application.DoEvents()
            frmLoading.Show()

            Dim iGarmentType As Integer = CInt(e.Link.Group.Tag)
            'set the style name based on the stylename tag property in the NavBar 
            udtStyle.StyleName = CStr(e.Link.Item.Tag)

            'set the garment type  - loading styles from the catalog uses internal styles 
            'therefore there is only one style selected for each garment type
            Select Case udtStyle.StyleName
                Case "T1100-W", "T1100-M"
                    giGarmentType = 2
                Case "P1100-W"
                    giGarmentType = 6
                Case "S1100-W"
                    giGarmentType = 8
                Case Else
                    giGarmentType = iGarmentType
            End Select

            frmMain.Cursor = Cursors.WaitCursor
            gbLoadStyle = True
            gbHideForm = False
            CreateStyle()
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Handles clicks on group headers: the header caption is turned into a garment type and the
    ''' catalog page is rebuilt for it. For example, with chkExpand unchecked the page shows only
    ''' that type, but with it checked ExpandNavBarByGarmentType resets giGarmentType to 0, so the
    ''' page shows all types. Errors are logged without a dialog.
    ''' </summary>
    Private Sub navbarGarments_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles navbarGarments.MouseDown
        Dim sGarmentName As String = ""
        Try
            Dim hi As DevExpress.XtraNavBar.NavBarHitInfo = navbarGarments.CalcHitInfo(e.Location)
            If hi.HitTest = DevExpress.XtraNavBar.NavBarHitTest.Group Then
                If hi.Group IsNot Nothing And hi.Group.Caption IsNot Nothing Then
                    sGarmentName = hi.Group.Caption
                End If
            End If
            If sGarmentName <> "" Then
                Dim sGarmentType As String = hi.Group.Caption
                giGarmentType = GetGarmentTypeFromString(sGarmentType)
                If hi.HitTest = DevExpress.XtraNavBar.NavBarHitTest.Group Then
                    ExpandNavBarByGarmentType()
                    'call the routine that assembles the collections and styles to display
                    GenerateCatalogStylesHTML()
                    If System.IO.File.Exists(sHTMLCatalog) Then
                        webCatalog.Navigate(sHTMLCatalog)
                    End If
                Else
                    'call the routine that assembles the collections and styles to display
                    GenerateCatalogStylesHTML()
                    If System.IO.File.Exists(sHTMLCatalog) Then
                        webCatalog.Navigate(sHTMLCatalog)
                    End If
                End If
            End If

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Saves the new choice in udtGlobal.OpenExpand so it is used as the starting state on the next
    ''' load.
    ''' </summary>
    Private Sub chkExpand_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkExpand.CheckedChanged
        If bIsLoading = True Then Exit Sub
        udtGlobal.OpenExpand = chkExpand.Checked
        ExpandNavBar()
    End Sub

    ''' <summary>
    ''' Sets the expanded state of the groups for the current body type: seven groups for body type
    ''' 1, eleven including infants for type 2, and eleven including foundation otherwise; groups
    ''' not listed keep their state.
    ''' </summary>
    Private Sub ExpandNavBar()
        If bDoNotExpand Then
            Exit Sub
        End If

        Select Case udtGlobal.BodyType
            Case 1
                barFitGarments.Expanded = udtGlobal.OpenExpand
                barBlouses.Expanded = udtGlobal.OpenExpand
                barJackets.Expanded = udtGlobal.OpenExpand
                barJumpsuits.Expanded = udtGlobal.OpenExpand
                barPants.Expanded = udtGlobal.OpenExpand
                barActivewear.Expanded = udtGlobal.OpenExpand
                barAccessory.Expanded = udtGlobal.OpenExpand
            Case 2
                barFitGarments.Expanded = udtGlobal.OpenExpand
                barBlouses.Expanded = udtGlobal.OpenExpand
                barDresses.Expanded = udtGlobal.OpenExpand
                barJackets.Expanded = udtGlobal.OpenExpand
                barJumpsuits.Expanded = udtGlobal.OpenExpand
                barPants.Expanded = udtGlobal.OpenExpand
                barSkirts.Expanded = udtGlobal.OpenExpand
                barInfants.Expanded = udtGlobal.OpenExpand
                barActivewear.Expanded = udtGlobal.OpenExpand
                barSwimwear.Expanded = udtGlobal.OpenExpand
                barAccessory.Expanded = udtGlobal.OpenExpand
            Case Else
                barFitGarments.Expanded = udtGlobal.OpenExpand
                barBlouses.Expanded = udtGlobal.OpenExpand
                barDresses.Expanded = udtGlobal.OpenExpand
                barJackets.Expanded = udtGlobal.OpenExpand
                barJumpsuits.Expanded = udtGlobal.OpenExpand
                barPants.Expanded = udtGlobal.OpenExpand
                barSkirts.Expanded = udtGlobal.OpenExpand
                barFoundation.Expanded = udtGlobal.OpenExpand
                barActivewear.Expanded = udtGlobal.OpenExpand
                barSwimwear.Expanded = udtGlobal.OpenExpand
                barAccessory.Expanded = udtGlobal.OpenExpand

        End Select


        ' Checked means the catalog shows every garment type (0); unchecked leaves giGarmentType
        ' and the current page as they are.
        If chkExpand.Checked = True Then
            'expand the catalog - set the giGarmentType to all
            giGarmentType = 0
            GenerateCatalogStylesHTML()
            If System.IO.File.Exists(sHTMLCatalog) Then
                webCatalog.Navigate(sHTMLCatalog)
            End If
        End If
        bDoNotExpand = False
    End Sub

    ''' <summary>
    ''' Unlike ExpandNavBar, applies OpenExpand to every group in the navigation bar, whatever the
    ''' body type.
    ''' </summary>
    Private Sub ExpandNavBarByGarmentType()
        Dim iCount As Integer

        If bDoNotExpand Then
            Exit Sub
        End If

        For iCount = 0 To navbarGarments.Groups.Count - 1
            navbarGarments.Groups.Item(iCount).Expanded = udtGlobal.OpenExpand
        Next iCount

        If chkExpand.Checked = True Then
            'expand the catalog - set the giGarmentType to all
            giGarmentType = 0
            GenerateCatalogStylesHTML()
            If System.IO.File.Exists(sHTMLCatalog) Then
                webCatalog.Navigate(sHTMLCatalog)
            End If
        End If
        bDoNotExpand = False
    End Sub
End Class
