' Reads garment style definitions from a SQL Server Compact styles database into the shared
' globals udtStyle, udtStyleText, udtSetting and udtAccess, and builds the catalog form's
' navigation groups from the styles the user is licensed for. InitializeStructures has to run
' first: it binds navbarGarments to frmCatalog's control and seeds the defaults that the Load
' routines keep whenever a row or a column is missing. LoadCatalogStyleRecord is the main loader
' for a chosen style. It fills udtStyle from StyleOptions and applies overrides by style name,
' then calls LoadCatalogStyleSettings, which ends by calling LoadCatalogStyleSettings2, and
' finally calls LoadCatalogStyleText. Every style lookup is keyed on the current
' udtStyle.StyleName. Each querying routine catches its own exceptions and passes them to
' GeneralError, so callers only ever see default or partly updated values.
Imports DevExpress
Imports DevExpress.XtraEditors
Imports System.Data.SqlServerCe
Imports DevExpress.XtraNavBar

Friend Module modCatalogStyles
    ''' <summary>
    ''' Returns True when StyleOptions holds a row for the current udtStyle.StyleName. The SQL
    ''' filter narrows the rows, and the loop then compares each returned StyleName with the current
    ''' name after upper-casing both. It stops at the first equal pair. An empty result, no equal
    ''' row, or any exception all give False; an exception is first reported through GeneralError.
    ''' The caller must set udtStyle.StyleName beforehand, because LoadCatalogNavBar leaves it as an
    ''' empty string.
    ''' </summary>
    Friend Function CheckForCatalogStyleRecord() As Boolean
        Dim sSql As String
        Dim oCmd As SqlCeDataAdapter
        Dim conn As New SqlCeConnection(gsStylesData)
        Dim blnResponse As Boolean
        Dim oData As New DataTable
        Dim oDataRow As DataRow
        Dim iRow As Integer

        ' False is the starting answer, so every path that never reaches a match, including the
        ' Catch path, reports that there is no record.
        blnResponse = False

        Try
            ' SELECT * returns every column, but only StyleName is looked at. The check only needs
            ' to know whether a matching row exists.
            sSql = "SELECT * FROM StyleOptions WHERE StyleName = @StyleName"
            oCmd = New SqlCeDataAdapter(sSql, conn)
            ' If(…, "") sends an empty string when the name is Nothing, so the parameter always
            ' carries a string. The name travels as a parameter value and is never pasted into the
            ' SQL text.
            oCmd.SelectCommand.Parameters.AddWithValue("@StyleName", If(udtStyle.StyleName, ""))
            ' Fill opens the closed connection for the query and closes it again afterwards. That
            ' is why conn is never opened explicitly here or in the other loaders.
            oCmd.Fill(oData)

            For Each oDataRow In oData.Rows
                ' The loop variable is replaced by Rows(iRow). iRow advances only on a mismatch,
                ' and the loop exits on a match, so iRow always equals the enumerator's position
                ' and the same row is examined either way.
                oDataRow = oData.Rows(iRow)
                ' Upper-casing both sides makes the comparison ignore letter case for any row the
                ' query returns. CStr on a null StyleName would throw, but the WHERE equality
                ' already excludes null names.
                If CStr(oDataRow.Item("StyleName")).ToUpper = udtStyle.StyleName.ToUpper Then
                    blnResponse = True
                    Exit For
                Else
                    iRow = iRow + 1
                End If
            Next
        Catch excep As Exception
            ' Reflection supplies the method name so GeneralError can report where the failure
            ' happened. blnResponse stays False and is still returned after the Finally block.
            Dim ErrorIn As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(ErrorIn, excep)
        Finally
            oData.Dispose()
        End Try

        ' This runs after Finally, so the table is already disposed when the caller gets the
        ' answer.
        Return blnResponse

    End Function

    ''' <summary>
    ''' Rebuilds the catalog's garment groups from every StyleOptions row, in StyleName order, for
    ''' the current udtGlobal.BodyType. Every group is hidden first, and a group is shown again only
    ''' when at least one licensed style lands in it, so empty categories never appear. Each row
    ''' costs one IsLicensed call, which may run its own query. navbarGarments must already be bound
    ''' by InitializeStructures. On a normal return the current style selection is cleared, so any
    ''' style-keyed loader needs udtStyle.StyleName set again before it runs.
    ''' </summary>
    Friend Sub LoadCatalogNavBar()

        Dim sSql As String
        Dim conn As New SqlCeConnection(gsStylesData)
        Dim oData As New DataTable
        Dim oDataRow As DataRow
        Dim iRow As Integer
        Dim sStyleName As String
        Dim iGarmentType As Integer
        Dim oCmd As SqlCeDataAdapter
        Dim newButton As NavBarItem

        'Note giGarmentType is set to All
        'when calling LoadMenuDesigns form

        Try
            ' Removes the items built by an earlier call, so a reload starts from an empty control
            ' instead of adding every style a second time.
            navbarGarments.Items.Clear() '6-19-08

            ' Every group starts hidden, and the Select Case below makes a group visible the
            ' moment it receives an item. barFoundation is filled only for WomensMisses.
            ' barInfants is filled only for Children_Girls. barAccessory is filled only for
            ' Children_Girls and AccessoriesPatternalusion.
            frmCatalog.barFitGarments.Visible = False
            frmCatalog.barBlouses.Visible = False
            frmCatalog.barDresses.Visible = False
            frmCatalog.barJackets.Visible = False
            frmCatalog.barJumpsuits.Visible = False
            frmCatalog.barPants.Visible = False
            frmCatalog.barSkirts.Visible = False
            frmCatalog.barFoundation.Visible = False
            frmCatalog.barActivewear.Visible = False
            frmCatalog.barSwimwear.Visible = False
            frmCatalog.barInfants.Visible = False
            frmCatalog.barAccessory.Visible = False

            ' All styles are loaded, not only the licensed ones, because licensing is checked row
            ' by row below. ORDER BY fixes the order in which items are appended, so each group
            ' lists its styles sorted by name.
            sSql = "SELECT * FROM StyleOptions ORDER BY StyleName"
            oCmd = New SqlCeDataAdapter(sSql, conn)
            oCmd.Fill(oData)

            ' Each body type has its own loop with its own table mapping categories to groups. A
            ' body type not named here adds nothing and leaves every group hidden. A garment type
            ' with no case in a branch still gets a NavBarItem, but that item is linked to no
            ' group and never shows.
            Select Case udtGlobal.BodyType
                Case BodyTypes.WomensMisses
                    For Each oDataRow In oData.Rows
                        oDataRow = oData.Rows(iRow)
                        ' CStr and CInt throw on a null StyleName or GarmentType. Such an
                        ' exception ends the whole rebuild through the Catch, keeps the groups
                        ' filled so far, and skips the selection reset at the end.
                        sStyleName = CStr(oDataRow.Item("StyleName"))
                        iGarmentType = CInt(oDataRow.Item("GarmentType"))

                        ' Outside release mode IsLicensed passes every style, so the whole catalog
                        ' is listed.
                        If IsLicensed(sStyleName) Then
                            ' BeginUpdate and EndUpdate bracket each licensed item. They suspend
                            ' the control's redraw while the item is created and linked into its
                            ' group.
                            navbarGarments.BeginUpdate()
                            'need to include style description and style number
                            newButton = New NavBarItem(sStyleName & " - " & CStr(oDataRow.Item("ShortDesc")))
                            ' The image index is GarmentType minus one, so garment type 1 shows
                            ' image 0 and type 5 shows image 4. This ties the order of the image
                            ' list to the numeric GarmentType values.
                            newButton.SmallImageIndex = iGarmentType - 1

                            ' The caption mixes the name with the description, so the bare style
                            ' name is kept in Tag, where code handling the item can read it back.
                            newButton.Tag = sStyleName

                            ' Dresses and Robes share barDresses. Tops go to barBlouses, whose
                            ' caption is set each time a top is added. Because the group is only
                            ' visible when this rebuild added a top, its caption always matches
                            ' the current body type: 'Shirts/Tops' for Petites and
                            ' 'Blouses/Shirts/Tops' otherwise.
                            Select Case iGarmentType
                                Case GarmentCategory.Fit
                                    frmCatalog.barFitGarments.ItemLinks.Add(newButton)
                                    frmCatalog.barFitGarments.Visible = True
                                Case GarmentCategory.Shirts_Tops
                                    frmCatalog.barBlouses.Caption = "Blouses/Shirts/Tops"
                                    frmCatalog.barBlouses.ItemLinks.Add(newButton)
                                    frmCatalog.barBlouses.Visible = True
                                Case GarmentCategory.Dresses, GarmentCategory.Robes
                                    frmCatalog.barDresses.ItemLinks.Add(newButton)
                                    frmCatalog.barDresses.Visible = True
                                Case GarmentCategory.Jackets
                                    frmCatalog.barJackets.ItemLinks.Add(newButton)
                                    frmCatalog.barJackets.Visible = True
                                Case GarmentCategory.Jumpsuits
                                    frmCatalog.barJumpsuits.ItemLinks.Add(newButton)
                                    frmCatalog.barJumpsuits.Visible = True
                                Case GarmentCategory.Pants
                                    frmCatalog.barPants.ItemLinks.Add(newButton)
                                    frmCatalog.barPants.Visible = True
                                Case GarmentCategory.Skirts
                                    frmCatalog.barSkirts.ItemLinks.Add(newButton)
                                    frmCatalog.barSkirts.Visible = True
                                Case GarmentCategory.Foundation
                                    frmCatalog.barFoundation.ItemLinks.Add(newButton)
                                    frmCatalog.barFoundation.Visible = True
                                Case GarmentCategory.Activewear
                                    frmCatalog.barActivewear.ItemLinks.Add(newButton)
                                    frmCatalog.barActivewear.Visible = True
                                Case GarmentCategory.Swimwear
                                    frmCatalog.barSwimwear.ItemLinks.Add(newButton)
                                    frmCatalog.barSwimwear.Visible = True
                            End Select

                            ' EndUpdate balances the BeginUpdate above. Both sit inside the
                            ' licensed branch, so unlicensed rows never touch the control.
                            navbarGarments.EndUpdate()

                        End If  'If IsLicensed(sStyleName)
                        ' iRow advances on every row, licensed or not, which keeps Rows(iRow) in
                        ' step with the For Each enumerator.
                        iRow = iRow + 1
                    Next
                ' Petites have the shortest table. Dresses, Robes, Skirts, Foundation, Swimwear,
                ' Girls and Accessories have no case here, so such styles never appear for this
                ' body type even when licensed.
                Case BodyTypes.WomensPetites
                    For Each oDataRow In oData.Rows
                        oDataRow = oData.Rows(iRow)
                        sStyleName = CStr(oDataRow.Item("StyleName"))
                        iGarmentType = CInt(oDataRow.Item("GarmentType"))

                        If IsLicensed(sStyleName) Then
                            navbarGarments.BeginUpdate()
                            'need to include style description and style number
                            newButton = New NavBarItem(sStyleName & " - " & CStr(oDataRow.Item("ShortDesc")))
                            newButton.SmallImageIndex = iGarmentType - 1

                            newButton.Tag = sStyleName

                            Select Case iGarmentType
                                Case GarmentCategory.Fit
                                    frmCatalog.barFitGarments.ItemLinks.Add(newButton)
                                    frmCatalog.barFitGarments.Visible = True
                                Case GarmentCategory.Shirts_Tops
                                    frmCatalog.barBlouses.Caption = "Shirts/Tops"
                                    frmCatalog.barBlouses.ItemLinks.Add(newButton)
                                    frmCatalog.barBlouses.Visible = True
                                Case GarmentCategory.Jackets
                                    frmCatalog.barJackets.ItemLinks.Add(newButton)
                                    frmCatalog.barJackets.Visible = True
                                Case GarmentCategory.Jumpsuits
                                    frmCatalog.barJumpsuits.ItemLinks.Add(newButton)
                                    frmCatalog.barJumpsuits.Visible = True
                                Case GarmentCategory.Pants
                                    frmCatalog.barPants.ItemLinks.Add(newButton)
                                    frmCatalog.barPants.Visible = True
                                Case GarmentCategory.Activewear 'WORKOUT
                                    frmCatalog.barActivewear.ItemLinks.Add(newButton)
                                    frmCatalog.barActivewear.Visible = True
                            End Select

                            navbarGarments.EndUpdate()

                        End If  'If IsLicensed(sStyleName)
                        iRow = iRow + 1
                    Next
                ' Children_Girls uses the Misses table minus Foundation, plus two more cases:
                ' Girls goes to barInfants and Accessories goes to barAccessory.
                Case BodyTypes.Children_Girls
                    For Each oDataRow In oData.Rows
                        oDataRow = oData.Rows(iRow)
                        sStyleName = CStr(oDataRow.Item("StyleName"))
                        iGarmentType = CInt(oDataRow.Item("GarmentType"))

                        If IsLicensed(sStyleName) Then
                            navbarGarments.BeginUpdate()
                            'need to include style description and style number
                            newButton = New NavBarItem(sStyleName & " - " & CStr(oDataRow.Item("ShortDesc")))
                            newButton.SmallImageIndex = iGarmentType - 1

                            ' Tag is read from the row again instead of from sStyleName. Both hold
                            ' the same CStr of the StyleName column.
                            newButton.Tag = CStr(oDataRow.Item("StyleName"))

                            Select Case iGarmentType
                                Case GarmentCategory.Fit
                                    frmCatalog.barFitGarments.ItemLinks.Add(newButton)
                                    frmCatalog.barFitGarments.Visible = True
                                Case GarmentCategory.Shirts_Tops
                                    frmCatalog.barBlouses.Caption = "Blouses/Shirts/Tops"
                                    frmCatalog.barBlouses.ItemLinks.Add(newButton)
                                    frmCatalog.barBlouses.Visible = True
                                Case GarmentCategory.Dresses, GarmentCategory.Robes
                                    frmCatalog.barDresses.ItemLinks.Add(newButton)
                                    frmCatalog.barDresses.Visible = True
                                Case GarmentCategory.Jackets
                                    frmCatalog.barJackets.ItemLinks.Add(newButton)
                                    frmCatalog.barJackets.Visible = True
                                Case GarmentCategory.Jumpsuits
                                    frmCatalog.barJumpsuits.ItemLinks.Add(newButton)
                                    frmCatalog.barJumpsuits.Visible = True
                                Case GarmentCategory.Pants
                                    frmCatalog.barPants.ItemLinks.Add(newButton)
                                    frmCatalog.barPants.Visible = True
                                Case GarmentCategory.Skirts
                                    frmCatalog.barSkirts.ItemLinks.Add(newButton)
                                    frmCatalog.barSkirts.Visible = True
                                Case GarmentCategory.Girls '01-18-24
                                    frmCatalog.barInfants.ItemLinks.Add(newButton)
                                    frmCatalog.barInfants.Visible = True
                                Case GarmentCategory.Activewear
                                    frmCatalog.barActivewear.ItemLinks.Add(newButton)
                                    frmCatalog.barActivewear.Visible = True
                                Case GarmentCategory.Swimwear
                                    frmCatalog.barSwimwear.ItemLinks.Add(newButton)
                                    frmCatalog.barSwimwear.Visible = True
                                Case GarmentCategory.Accessories
                                    frmCatalog.barAccessory.ItemLinks.Add(newButton)
                                    frmCatalog.barAccessory.Visible = True
                            End Select

                            navbarGarments.EndUpdate()

                        End If  'If IsLicensed(sStyleName)
                        iRow = iRow + 1
                    Next
                ' For accessories, GarmentType does not choose the group: every licensed row goes
                ' to barAccessory, and GarmentType only picks the icon.
                Case BodyTypes.AccessoriesPatternalusion
                    For Each oDataRow In oData.Rows
                        oDataRow = oData.Rows(iRow)
                        sStyleName = CStr(oDataRow.Item("StyleName"))
                        iGarmentType = CInt(oDataRow.Item("GarmentType"))

                        If IsLicensed(sStyleName) Then
                            navbarGarments.BeginUpdate()
                            'need to include style description and style number
                            newButton = New NavBarItem(sStyleName & " - " & CStr(oDataRow.Item("ShortDesc")))
                            newButton.SmallImageIndex = iGarmentType - 1

                            newButton.Tag = sStyleName

                            frmCatalog.barAccessory.ItemLinks.Add(newButton)
                            frmCatalog.barAccessory.Visible = True

                            navbarGarments.EndUpdate()

                        End If  'If IsLicensed(sStyleName)
                        iRow = iRow + 1
                    Next
            End Select

            ' Clears the current selection after the rebuild: giGarmentType and
            ' udtStyle.GarmentType become Not_Selected and StyleName becomes empty. These resets
            ' sit inside the Try, so an exception during the rebuild skips them and the previous
            ' selection survives.
            giGarmentType = GarmentCategory.Not_Selected
            udtStyle.GarmentType = GarmentCategory.Not_Selected
            udtStyle.StyleName = ""

        Catch excep As Exception
            Dim ErrorIn As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(ErrorIn, excep)
        Finally
            oData.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Decides whether sStyleName may be listed. Outside release mode every style passes. In
    ''' release mode a few names pass by body type without any lookup. For every other name, the
    ''' first Licenses row for that name must match the name, udtGlobal.LicenseID and
    ''' udtGlobal.LicensePW all together. No row, a mismatch, or any exception gives False.
    ''' </summary>
    Friend Function IsLicensed(sStyleName As String) As Boolean

        'Runs a query against Licenses table to see if the style name is licensed
        'Returns TRUE - is licensed
        'Returns FALSE - not licensed
        'Mantis *16
        Dim sSql As String
        Dim oCmd As SqlCeDataAdapter
        ' gsPatternsConn, not gsStylesData: licenses are read through a different connection
        ' string from the one used for all the style tables in this module.
        Dim conn As New SqlCeConnection(gsPatternsConn)
        Dim oData As New DataTable
        Dim oDataRow As DataRow
        Dim iRowCount As Integer
        Dim bResponse As Boolean

        ' False is the default for every path that finds no license, including the Catch path.
        bResponse = False

        ' When gbReleaseMode is False, the function returns True before any database access.
        If Not gbReleaseMode Then
            bResponse = True
            Return bResponse
        End If

        Try
            ' These names pass without a lookup: T1100-W and P1100-W under WomensMisses, and
            ' T1100-M under WomensPetites. The same names under any other body type, and every
            ' other name, fall through to the Licenses query.
            Select Case udtGlobal.BodyType
                Case BodyTypes.WomensMisses
                    Select Case sStyleName
                        Case "T1100-W", "P1100-W" '3-8-24
                            bResponse = True
                            Return bResponse
                    End Select
                Case BodyTypes.WomensPetites
                    Select Case sStyleName
                        Case "T1100-M"
                            bResponse = True
                            Return bResponse
                    End Select
                ' Children_Girls and accessories have no names that pass without a lookup, so they
                ' always go to the Licenses table.
                Case Else 'Accessories
                    'Do nothing
            End Select

            sSql = "SELECT * FROM Licenses WHERE StyleName = @StyleName"
            oCmd = New SqlCeDataAdapter(sSql, conn)
            ' Nothing is sent as an empty string, so the parameter always carries a value.
            oCmd.SelectCommand.Parameters.AddWithValue("@StyleName", If(sStyleName, ""))
            oCmd.Fill(oData)

            iRowCount = oData.Rows.Count

            ' Only the first returned row is considered. Any later rows for the same name are not
            ' examined.
            If iRowCount > 0 Then
                oDataRow = oData.Rows(0)
                ' And, unlike AndAlso, evaluates all three tests. A null in any of the three
                ' columns therefore makes CStr or CInt throw even when an earlier test has already
                ' failed; the exception is reported and the result stays False. Example: a row
                ' with LicenseID 12 against udtGlobal.LicenseID 12, with equal name and password,
                ' gives True.
                If CStr(oDataRow("StyleName")) = sStyleName And
                    (CInt(oDataRow("LicenseID")) = udtGlobal.LicenseID) And
                     CStr(oDataRow("Password")) = udtGlobal.LicensePW Then
                    bResponse = True
                    Return bResponse
                End If
            End If
        Catch excep As Exception
            ' A fixed label is passed here instead of the reflected method name that most routines
            ' in this module use.
            GeneralError("Is Licensed", excep)
        Finally
            oData.Dispose()
        End Try

        Return bResponse

    End Function

    ''' <summary>
    ''' Scans every StyleOptions row for one whose StyleName equals sStyleName and whose
    ''' FitGarmentName is not null, and returns that FitGarmentName. The test also requires
    ''' udtStyle.FitGarment to be False. That flag belongs to the currently loaded style, set by
    ''' LoadCatalogStyleRecord, not to the row being scanned, so while a fit garment is loaded
    ''' nothing matches. Without a match the result is an empty string for Children_Girls and
    ''' accessories, and Nothing for the other body types. VB's = treats these two as equal, but
    ''' calling a String method on Nothing throws.
    ''' </summary>
    Friend Function GetFitGarmentName(sStyleName As String) As String
        'If style is an active wear garment, use the corresponding fit garment and return the name of the fit garment.
        Dim sSql As String
        Dim oData As New DataTable
        Dim oCmd As SqlCeDataAdapter
        Dim conn As New SqlCeConnection(gsStylesData)
        Dim oDataRow As DataRow
        Dim iRow As Integer

        'Step 2
        'Convert the style number to a Fit Garment number and return the garment name.
        GetFitGarmentName = vbNullString  '3-17-24 Added statment to clear the value
        Try
            ' The query has no filter; the name test is done in the loop below.
            sSql = "SELECT * FROM StyleOptions"
            oCmd = New SqlCeDataAdapter(sSql, conn)
            oCmd.Fill(oData)

            For Each oDataRow In oData.Rows
                ' iRow advances on every pass, so Rows(iRow) is the same row the enumerator just
                ' produced.
                oDataRow = oData.Rows(iRow)
                ' Both tests use And, so both are evaluated. A null StyleName makes CStr throw and
                ' ends the search through the Catch. A matching row whose FitGarmentName is null
                ' is skipped, and the scan goes on to the remaining rows.
                If CStr(oDataRow.Item("StyleName")) = sStyleName And
                        udtStyle.FitGarment = False Then
                    If Not DBNull.Value.Equals(oDataRow("FitGarmentName")) Then
                        GetFitGarmentName = CStr(oDataRow.Item("FitGarmentName"))
                        ' Exit Function inside the Try still runs the Finally block, so the table
                        ' is disposed on this early return too.
                        Exit Function
                    End If
                End If
                iRow = iRow + 1
            Next

            ' Reached only when no row produced a name. These two body types get an explicit empty
            ' string instead of the Nothing that the others are left with.
            If udtGlobal.BodyType = BodyTypes.Children_Girls Or udtGlobal.BodyType = BodyTypes.AccessoriesPatternalusion Then
                GetFitGarmentName = ""
                Exit Function
            End If

        Catch excep As Exception
            Dim ErrorIn As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(ErrorIn, excep)
        Finally
            oData.Dispose()
        End Try

    End Function

    ''' <summary>
    ''' Binds navbarGarments to frmCatalog's control, which LoadCatalogNavBar needs, then resets the
    ''' show options and the style defaults. The Load routines overwrite a field only when its
    ''' column is not null, so the values set here are what a style keeps for anything its rows
    ''' leave empty. Only the fields named here are reset. Every other udtStyle, udtStyleText and
    ''' udtSetting field keeps whatever an earlier style load left in it.
    ''' </summary>
    Friend Sub InitializeStructures()

        navbarGarments = frmCatalog.navbarGarments

        'Show Options
        udtShowOptions.FDarts = True
        ' Every show option starts True, and none of the routines in this module sets any of them
        ' False.
        udtShowOptions.BDarts = True
        udtShowOptions.WaistFit = True
        udtShowOptions.FTorsoDarts = True
        udtShowOptions.BTorsoDarts = True
        udtShowOptions.FWaistDarts = True
        udtShowOptions.BWaistDarts = True
        udtShowOptions.PantLegCut = True
        udtShowOptions.PantLenOption = True
        udtShowOptions.SleeveLenOption = True
        udtShowOptions.SheathLenOption = True
        udtShowOptions.SkirtLenOption = True
        udtShowOptions.ULength = True

        ' The crotch curves start at zero, and CrotchCut starts at 1, paired with the text 'Slack
        ' Cut' set below. A non-null CrotchCut column in StyleOptions or in StyleText replaces the
        ' number or the text independently of the other.
        udtStyle.FCrotchCurve = 0
        udtStyle.BCrotchCurve = 0
        udtStyle.CrotchCut = 1

        ' Display-text defaults follow. A non-empty string names the default option. An empty
        ' string stays empty unless LoadCatalogStyleText finds a non-null column for that field.
        udtStyleText.LWaistline = "Waistband"
        udtStyleText.LDarts = "Darts"

        'LStyle Options
        udtStyleText.LStyle = "Classic"

        udtStyleText.UClosure = "Back Zipper"
        udtStyleText.LClosure = ""
        udtStyleText.BClosure = "No Closure"
        udtStyleText.WaistFit = "Fitted"
        udtStyleText.LegCut = "Slim Cut"
        udtStyleText.WaistDart = ""
        udtStyleText.UPocket = "No Pocket"
        udtStyleText.LPocket = "No Pocket"
        udtStyleText.CollarStyle = "No Collar"
        udtStyleText.CollarRollType = ""
        udtStyleText.CollarStyleLine = ""
        udtStyleText.ULength = "Waist"
        udtStyleText.HemlineSweep = "Straight"
        udtStyleText.GodetStyle = ""
        udtStyleText.InsetPleats = ""
        udtStyleText.UYoke = ""
        udtStyleText.LYoke = ""
        udtStyleText.SleeveStyle = ""
        udtStyleText.SleeveCuff = "No Cuff"
        udtStyleText.SleeveGodetStyle = ""
        udtStyleText.SleeveSeam = "Tapered"
        udtStyleText.SleevePlacket = ""
        udtStyleText.SleevePleat = ""
        udtStyleText.PantsHemline = ""
        udtStyleText.NumTiers = ""
        udtStyleText.NumGores = ""
        udtStyleText.CbBackStyle = ""
        udtStyleText.PeplumStyle = ""
        udtStyleText.UFlap = ""
        udtStyleText.LFlap = ""
        udtStyleText.SkirtWrapShape = ""
        udtStyleText.SkirtFlounce = ""
        udtStyleText.LeotardLegStyle = "Hip Cut"
        udtStyleText.Casing = ""
        udtStyleText.Silhouette = "Maillot"
        udtStyleText.Lining = ""
        udtStyleText.MidriffStyle = ""
        udtStyleText.KimonoStyle = ""
        udtStyleText.CrotchCut = "Slack Cut"
        udtStyleText.HemShape = "Straight"
        udtStyleText.RaglanStyle = ""
        udtStyleText.ShawlType = ""
        udtStyleText.NotchType = ""

        udtStyleText.YokeStyle = ""
        udtStyleText.YokeSeam = ""
        ' All four dart-count texts default to '1 Dart'. The matching numeric dart counts in
        ' udtStyle are not set here; they change only through StyleOptions or a style override.
        udtStyleText.NumFTorsoDarts = "1 Dart"
        udtStyleText.NumBTorsoDarts = "1 Dart"
        udtStyleText.NumFWaistDarts = "1 Dart"
        udtStyleText.NumBWaistDarts = "1 Dart"
        udtStyleText.BraAccessibility = ""
        udtStyleText.BraCupCut = ""
        udtStyleText.BraNumCupSeams = ""
        udtStyleText.BraLowerBand = ""
        udtStyleText.BraClosure = ""
        udtStyleText.BraCupShape = ""
        udtStyleText.BraUpperCupStyle = ""
        udtStyleText.BraBackStyle = ""
        udtStyleText.PantyStyle = ""
        udtStyleText.LeotardStyle = ""
        udtStyleText.YokeStyle = ""
        udtStyleText.YokeSeam = ""
        udtStyleText.Pleats = ""

    End Sub

    ''' <summary>
    ''' Fills udtStyle for the style named in udtStyle.StyleName from its StyleOptions row. It then
    ''' applies hard-coded overrides by style name and calls LoadCatalogStyleSettings and
    ''' LoadCatalogStyleText. Each column is copied only when it is not null, so a missing row or a
    ''' null column keeps the earlier value, normally a default from InitializeStructures. An
    ''' exception stops the copying where it happened and also skips the overrides and both calls,
    ''' because all of them sit inside the Try.
    ''' </summary>
    Friend Sub LoadCatalogStyleRecord()

        Dim sSql As String
        Dim oCmd As SqlCeDataAdapter
        Dim conn As New SqlCeConnection(gsStylesData)
        Dim oData As New DataTable
        Dim oDataRow As DataRow

        Try
            sSql = "SELECT * FROM StyleOptions WHERE StyleName = @StyleName"
            oCmd = New SqlCeDataAdapter(sSql, conn)
            oCmd.SelectCommand.Parameters.AddWithValue("@StyleName", If(udtStyle.StyleName, ""))
            oCmd.Fill(oData)

            'Without a record the default values are used
            If oData.Rows.Count <> 0 Then
                ' Only the first row is used. If a name appears in several rows, its values come
                ' from whichever row the query returns first.
                oDataRow = oData.Rows(0)

                ' Each block copies one column: CInt for option codes, CBool for flags and CStr
                ' for text. A value that the conversion cannot handle throws and ends the load.
                ' Several columns feed a field with a different name, for example FrontDarts into
                ' FDarts, SFBoxPleat into SideBoxPleat, FWaistShape into FWaistStyle, LegCut into
                ' PantLegStyle and FHemShape into HemShape.
                If Not DBNull.Value.Equals(oDataRow("StyleType")) Then
                    udtStyle.StyleType = CInt(oDataRow("StyleType"))
                End If

                If Not DBNull.Value.Equals(oDataRow("GarmentType")) Then
                    udtStyle.GarmentType = CInt(oDataRow("GarmentType"))
                End If

                If Not DBNull.Value.Equals(oDataRow("DraftType")) Then
                    udtStyle.DraftType = CInt(oDataRow("DraftType"))
                End If

                ' The FitGarment flag set here is the one GetFitGarmentName tests before it
                ' returns a fit garment name.
                If Not DBNull.Value.Equals(oDataRow("FitGarment")) Then
                    udtStyle.FitGarment = CBool(oDataRow("FitGarment"))
                End If

                If Not DBNull.Value.Equals(oDataRow("KnitStyle")) Then
                    udtStyle.KnitStyle = CBool(oDataRow("KnitStyle"))
                End If

                If Not DBNull.Value.Equals(oDataRow("FitGarmentName")) Then
                    udtStyle.FitGarmentName = CStr(oDataRow("FitGarmentName"))
                End If

                If Not DBNull.Value.Equals(oDataRow("SheathLengthOption")) Then
                    udtStyle.SheathLenOption = CInt(oDataRow("SheathLengthOption"))
                End If

                If Not DBNull.Value.Equals(oDataRow("SkirtLengthOption")) Then
                    udtStyle.SkirtLenOption = CInt(oDataRow("SkirtLengthOption"))
                End If

                If Not DBNull.Value.Equals(oDataRow("SleeveLengthOption")) Then
                    udtStyle.SleeveLenOption = CInt(oDataRow("SleeveLengthOption"))
                End If

                If Not DBNull.Value.Equals(oDataRow("PantLengthOption")) Then
                    udtStyle.PantLenOption = CInt(oDataRow("PantLengthOption"))
                End If

                ' ShortDesc is the same column LoadCatalogNavBar shows after the style name in
                ' each item caption.
                If Not DBNull.Value.Equals(oDataRow("ShortDesc")) Then
                    udtStyle.ShortDesc = CStr(oDataRow("ShortDesc"))
                End If

                If Not DBNull.Value.Equals(oDataRow("DateEntered")) Then
                    udtStyle.DateEntered = CStr(oDataRow("DateEntered"))
                End If

                If Not DBNull.Value.Equals(oDataRow("Active")) Then
                    udtStyle.StyleActive = CBool(oDataRow("Active"))
                End If

                If Not DBNull.Value.Equals(oDataRow("UStyle")) Then
                    udtStyle.UStyle = CInt(oDataRow("UStyle"))
                End If

                If Not DBNull.Value.Equals(oDataRow("LStyle")) Then
                    udtStyle.LStyle = CInt(oDataRow("LStyle"))
                End If

                If Not DBNull.Value.Equals(oDataRow("ULength")) Then
                    udtStyle.ULength = CInt(oDataRow("ULength"))
                End If

                If Not DBNull.Value.Equals(oDataRow("LWaist")) Then
                    udtStyle.LWaist = CInt(oDataRow("LWaist"))
                End If

                If Not DBNull.Value.Equals(oDataRow("FNeckline")) Then
                    udtStyle.FNeckline = CInt(oDataRow("FNeckline"))
                End If

                If Not DBNull.Value.Equals(oDataRow("BNeckline")) Then
                    udtStyle.BNeckline = CInt(oDataRow("BNeckline"))
                End If

                If Not DBNull.Value.Equals(oDataRow("UClosure")) Then
                    udtStyle.UClosure = CInt(oDataRow("UClosure"))
                End If

                If Not DBNull.Value.Equals(oDataRow("LClosure")) Then
                    udtStyle.LClosure = CInt(oDataRow("LClosure"))
                End If

                If Not DBNull.Value.Equals(oDataRow("BClosure")) Then
                    udtStyle.BClosure = CInt(oDataRow("BClosure"))
                End If

                If Not DBNull.Value.Equals(oDataRow("UYoke")) Then
                    udtStyle.UYoke = CInt(oDataRow("UYoke"))
                End If

                If Not DBNull.Value.Equals(oDataRow("LYoke")) Then
                    udtStyle.LYoke = CInt(oDataRow("LYoke"))
                End If

                If Not DBNull.Value.Equals(oDataRow("YokeStyle")) Then
                    udtStyle.YokeStyle = CInt(oDataRow("YokeStyle"))
                End If

                If Not DBNull.Value.Equals(oDataRow("YokeSeam")) Then
                    udtStyle.YokeSeam = CInt(oDataRow("YokeSeam"))
                End If

                If Not DBNull.Value.Equals(oDataRow("NumFWaistDarts")) Then
                    udtStyle.NumFWaistDarts = CInt(oDataRow("NumFWaistDarts"))
                End If

                If Not DBNull.Value.Equals(oDataRow("NumBWaistDarts")) Then
                    udtStyle.NumBWaistDarts = CInt(oDataRow("NumBWaistDarts"))
                End If

                If Not DBNull.Value.Equals(oDataRow("NumFTorsoDarts")) Then
                    udtStyle.NumFTorsoDarts = CInt(oDataRow("NumFTorsoDarts"))
                End If

                If Not DBNull.Value.Equals(oDataRow("NumBTorsoDarts")) Then
                    udtStyle.NumBTorsoDarts = CInt(oDataRow("NumBTorsoDarts"))
                End If

                If Not DBNull.Value.Equals(oDataRow("FWaistPleats")) Then
                    udtStyle.FWaistPleats = CBool(oDataRow("FWaistPleats"))
                End If

                If Not DBNull.Value.Equals(oDataRow("BWaistPleats")) Then
                    udtStyle.BWaistPleats = CBool(oDataRow("BWaistPleats"))
                End If

                If Not DBNull.Value.Equals(oDataRow("FrontDarts")) Then
                    udtStyle.FDarts = CInt(oDataRow("FrontDarts"))
                End If

                If Not DBNull.Value.Equals(oDataRow("BackDarts")) Then
                    udtStyle.BDarts = CInt(oDataRow("BackDarts"))
                End If

                If Not DBNull.Value.Equals(oDataRow("LDarts")) Then
                    udtStyle.LDarts = CInt(oDataRow("LDarts"))
                End If

                If Not DBNull.Value.Equals(oDataRow("SFBoxPleat")) Then
                    udtStyle.SideBoxPleat = CBool(oDataRow("SFBoxPleat"))
                End If

                ' DataRow lookup by column name ignores letter case when no two columns differ
                ' only by case. 'CfBoxPleat' in the test and 'CFBoxPleat' in the copy therefore
                ' reach the same column, and the same holds for CollarStyleline further down.
                If Not DBNull.Value.Equals(oDataRow("CfBoxPleat")) Then
                    udtStyle.CFBoxPleat = CBool(oDataRow("CFBoxPleat")) '12-27-23
                End If

                If Not DBNull.Value.Equals(oDataRow("CbBoxPleat")) Then
                    udtStyle.CbBoxPleat = CBool(oDataRow("CbBoxPleat")) '12-27-23
                End If

                If Not DBNull.Value.Equals(oDataRow("FWaistShape")) Then
                    udtStyle.FWaistStyle = CInt(oDataRow("FWaistShape")) '11-6-23
                End If

                If Not DBNull.Value.Equals(oDataRow("BWaistShape")) Then
                    udtStyle.BWaistStyle = CInt(oDataRow("BWaistShape")) '11-6-23
                End If

                If Not DBNull.Value.Equals(oDataRow("CrotchCut")) Then
                    udtStyle.CrotchCut = CInt(oDataRow("CrotchCut"))
                End If

                If Not DBNull.Value.Equals(oDataRow("SkortPanel")) Then 'Mantis 18
                    udtStyle.SkortPanel = CBool(oDataRow("SkortPanel"))
                End If

                If Not DBNull.Value.Equals(oDataRow("CollarStyle")) Then
                    udtStyle.CollarStyle = CInt(oDataRow("CollarStyle"))
                End If

                If Not DBNull.Value.Equals(oDataRow("CollarBand")) Then
                    udtStyle.CollarBand = CBool(oDataRow("CollarBand"))
                End If

                If Not DBNull.Value.Equals(oDataRow("CollarStyleline")) Then
                    udtStyle.CollarStyleLine = CInt(oDataRow("CollarStyleLine"))
                End If

                If Not DBNull.Value.Equals(oDataRow("ShawlType")) Then
                    udtStyle.ShawlType = CInt(oDataRow("ShawlType"))
                End If

                If Not DBNull.Value.Equals(oDataRow("NotchType")) Then
                    udtStyle.NotchType = CInt(oDataRow("NotchType"))
                End If

                If Not DBNull.Value.Equals(oDataRow("CollarRollType")) Then '7-20-23
                    udtStyle.CollarRollType = CInt(oDataRow("CollarRollType"))
                End If

                If Not DBNull.Value.Equals(oDataRow("SleeveStyle")) Then
                    udtStyle.SleeveStyle = CInt(oDataRow("SleeveStyle"))
                End If

                If Not DBNull.Value.Equals(oDataRow("SleeveCuff")) Then
                    udtStyle.SleeveCuff = CInt(oDataRow("SleeveCuff"))
                End If

                If Not DBNull.Value.Equals(oDataRow("SleevePlacket")) Then
                    udtStyle.SleevePlacket = CInt(oDataRow("SleevePlacket"))
                End If

                If Not DBNull.Value.Equals(oDataRow("SleeveHemShape")) Then
                    udtStyle.SleeveHemShape = CInt(oDataRow("SleeveHemShape"))
                End If

                If Not DBNull.Value.Equals(oDataRow("SleeveGodetStyle")) Then
                    udtStyle.SleeveGodetStyle = CInt(oDataRow("SleeveGodetStyle"))
                End If

                If Not DBNull.Value.Equals(oDataRow("SleevePleat")) Then
                    udtStyle.SleevePleat = CInt(oDataRow("SleevePleat"))
                End If

                If Not DBNull.Value.Equals(oDataRow("SleeveSeam")) Then
                    udtStyle.SleeveSeam = CInt(oDataRow("SleeveSeam"))
                End If

                If Not DBNull.Value.Equals(oDataRow("RaglanStyle")) Then
                    udtStyle.RaglanStyle = CInt(oDataRow("RaglanStyle"))
                End If

                If Not DBNull.Value.Equals(oDataRow("Ruching")) Then
                    udtStyle.Ruching = CBool(oDataRow("Ruching"))
                End If

                If Not DBNull.Value.Equals(oDataRow("NumTiers")) Then
                    udtStyle.NumTiers = CInt(oDataRow("NumTiers"))
                End If

                If Not DBNull.Value.Equals(oDataRow("NumGores")) Then
                    udtStyle.NumGores = CInt(oDataRow("NumGores"))
                End If

                If Not DBNull.Value.Equals(oDataRow("SkirtWrapShape")) Then
                    udtStyle.SkirtWrapShape = CInt(oDataRow("SkirtWrapShape"))
                End If

                If Not DBNull.Value.Equals(oDataRow("SkirtFlounce")) Then
                    udtStyle.SkirtFlounce = CInt(oDataRow("SkirtFlounce"))
                End If

                If Not DBNull.Value.Equals(oDataRow("PeplumStyle")) Then
                    udtStyle.PeplumStyle = CInt(oDataRow("PeplumStyle"))
                End If

                If Not DBNull.Value.Equals(oDataRow("BeltFront")) Then
                    udtStyle.BeltedFront = CBool(oDataRow("BeltFront"))
                End If

                If Not DBNull.Value.Equals(oDataRow("BeltBack")) Then
                    udtStyle.BeltedBack = CBool(oDataRow("BeltBack"))
                End If

                If Not DBNull.Value.Equals(oDataRow("ArmholeType")) Then
                    udtStyle.ArmholeType = CInt(oDataRow("ArmholeType"))
                End If

                If Not DBNull.Value.Equals(oDataRow("Styleline")) Then
                    udtStyle.Styleline = CInt(oDataRow("Styleline"))
                End If

                If Not DBNull.Value.Equals(oDataRow("CbBackStyle")) Then
                    udtStyle.CbBackStyle = CInt(oDataRow("CbBackStyle"))
                End If

                If Not DBNull.Value.Equals(oDataRow("InsetPleats")) Then
                    udtStyle.InsetPleats = CInt(oDataRow("InsetPleats"))
                End If

                ' NumPleats is the only column in this routine that is copied into udtSetting
                ' instead of udtStyle.
                If Not DBNull.Value.Equals(oDataRow("NumPleats")) Then
                    'Not in StyleOptions catalog table, only in StylesBlouseDress
                    udtSetting.NumPleats = CInt(oDataRow("NumPleats"))
                End If

                If Not DBNull.Value.Equals(oDataRow("Lining")) Then
                    udtStyle.Lining = CInt(oDataRow("Lining"))
                End If

                If Not DBNull.Value.Equals(oDataRow("MidriffStyle")) Then
                    udtStyle.MidriffStyle = CInt(oDataRow("MidriffStyle"))
                End If

                If Not DBNull.Value.Equals(oDataRow("BeltLoops")) Then
                    udtStyle.BeltLoops = CBool(oDataRow("BeltLoops"))
                End If

                If Not DBNull.Value.Equals(oDataRow("KimonoStyle")) Then
                    udtStyle.KimonoStyle = CInt(oDataRow("KimonoStyle"))
                End If

                If Not DBNull.Value.Equals(oDataRow("LPocket")) Then '3-19-24 Changed from udtStyle.ULength
                    udtStyle.LPocket = CInt(oDataRow("LPocket"))
                End If

                If Not DBNull.Value.Equals(oDataRow("UPocket")) Then '3-19-24
                    udtStyle.UPocket = CInt(oDataRow("UPocket"))
                End If

                If Not DBNull.Value.Equals(oDataRow("LFlap")) Then
                    udtStyle.LFLap = CInt(oDataRow("LFlap"))
                End If

                If Not DBNull.Value.Equals(oDataRow("UFlap")) Then
                    udtStyle.UFlap = CInt(oDataRow("UFlap"))
                End If

                If Not DBNull.Value.Equals(oDataRow("HemlineSweep")) Then
                    udtStyle.HemlineSweep = CInt(oDataRow("HemlineSweep"))
                End If

                If Not DBNull.Value.Equals(oDataRow("HemlineTreatment")) Then
                    udtStyle.HemlineTreatment = CInt(oDataRow("HemlineTreatment"))
                End If

                If Not DBNull.Value.Equals(oDataRow("Silhouette")) Then
                    udtStyle.Silhouette = CInt(oDataRow("Silhouette"))
                End If

                If Not DBNull.Value.Equals(oDataRow("LeotardLegStyle")) Then
                    udtStyle.LeotardLegStyle = CInt(oDataRow("LeotardLegStyle"))
                End If

                If Not DBNull.Value.Equals(oDataRow("FKickPleat")) Then
                    udtStyle.FKickPleat = CBool(oDataRow("FKickPleat"))
                End If

                If Not DBNull.Value.Equals(oDataRow("BKickPleat")) Then
                    udtStyle.BKickPleat = CBool(oDataRow("BKickPleat"))
                End If

                If Not DBNull.Value.Equals(oDataRow("FHemShape")) Then
                    udtStyle.HemShape = CInt(oDataRow("FHemShape"))
                End If

                If Not DBNull.Value.Equals(oDataRow("GodetStyle")) Then
                    udtStyle.GodetStyle = CInt(oDataRow("GodetStyle"))
                End If

                If Not DBNull.Value.Equals(oDataRow("LegCut")) Then
                    udtStyle.PantLegStyle = CInt(oDataRow("LegCut"))
                End If

                If Not DBNull.Value.Equals(oDataRow("WildCut")) Then
                    udtStyle.WildCut = CBool(oDataRow("WildCut"))
                End If

                If Not DBNull.Value.Equals(oDataRow("PantsHemline")) Then
                    udtStyle.PantsHemline = CInt(oDataRow("PantsHemline"))
                End If

                If Not DBNull.Value.Equals(oDataRow("Description")) Then
                    udtStyle.Description = CStr(oDataRow("Description"))
                End If

                If Not DBNull.Value.Equals(oDataRow("WaistFit")) Then
                    udtStyle.WaistFit = CInt(oDataRow("WaistFit"))
                End If

                ' Bra columns are read only for WomensMisses. For other body types the bra fields
                ' keep their earlier values and these columns are never accessed, so their absence
                ' raises no error there.
                If udtGlobal.BodyType = BodyTypes.WomensMisses Then
                    If Not DBNull.Value.Equals(oDataRow("BraAccessibility")) Then
                        udtStyle.BraAccessibility = CInt(oDataRow("BraAccessibility"))
                    End If

                    If Not DBNull.Value.Equals(oDataRow("BraCupCut")) Then
                        udtStyle.BraCupCut = CInt(oDataRow("BraCupCut"))
                    End If

                    If Not DBNull.Value.Equals(oDataRow("NumCupSeams")) Then
                        udtStyle.NumCupSeams = CInt(oDataRow("NumCupSeams"))
                    End If

                    If Not DBNull.Value.Equals(oDataRow("LowerBraBand")) Then
                        udtStyle.LowerBraBand = CInt(oDataRow("LowerBraBand"))
                    End If

                    If Not DBNull.Value.Equals(oDataRow("BraClosure")) Then
                        udtStyle.BraClosure = CInt(oDataRow("BraClosure"))
                    End If

                    If Not DBNull.Value.Equals(oDataRow("BraCupShape")) Then
                        udtStyle.BraCupShape = CInt(oDataRow("BraCupShape"))
                    End If

                    If Not DBNull.Value.Equals(oDataRow("UCupStyle")) Then
                        udtStyle.UCupStyle = CInt(oDataRow("UCupStyle"))
                    End If

                    If Not DBNull.Value.Equals(oDataRow("BraBackStyle")) Then
                        udtStyle.BraBackStyle = CInt(oDataRow("BraBackStyle"))
                    End If

                    If Not DBNull.Value.Equals(oDataRow("StrapStyle")) Then
                        udtStyle.StrapStyle = CInt(oDataRow("StrapStyle"))
                    End If
                End If

                If Not DBNull.Value.Equals(oDataRow("Casing")) Then
                    udtStyle.Casing = CBool(oDataRow("Casing"))
                End If

                If Not DBNull.Value.Equals(oDataRow("KneePleat")) Then
                    udtStyle.KneePleat = CBool(oDataRow("KneePleat"))
                End If

                If Not DBNull.Value.Equals(oDataRow("PantGusset")) Then
                    udtStyle.PantGusset = CBool(oDataRow("PantGusset"))
                End If

                If Not DBNull.Value.Equals(oDataRow("SleeveGusset")) Then
                    udtStyle.SleeveGusset = CBool(oDataRow("SleeveGusset"))
                End If

                If Not DBNull.Value.Equals(oDataRow("ShoulderPlacket")) Then
                    udtStyle.ShoulderPlacket = CBool(oDataRow("ShoulderPlacket"))
                End If

                If Not DBNull.Value.Equals(oDataRow("PantyStyle")) Then
                    udtStyle.PantyStyle = CInt(oDataRow("PantyStyle"))
                End If

                If Not DBNull.Value.Equals(oDataRow("LeotardStyle")) Then
                    udtStyle.LeotardStyle = CInt(oDataRow("LeotardStyle"))
                End If

                If Not DBNull.Value.Equals(oDataRow("CrotchPanel")) Then
                    udtStyle.CrotchPanel = CBool(oDataRow("CrotchPanel"))
                End If
            End If

            ' These two assignments and the overrides by name run whether or not a row was found.
            ' FYoke is forced False for every style and set True only for T1106-W below. SeamAll
            ' is zeroed before the settings load, which does not read it.
            udtStyle.FYoke = False 'Not used for patterns
            udtSetting.SeamAll = 0# 'Not used in patterns
            ' Overrides by exact style name win over the table values just read. Example: for
            ' D1106-W, UClosure becomes No_Closure, BClosure Back_Zipper, LClosure Hook_and_Eye
            ' and LStyle Gathered, whatever StyleOptions held. Their display strings are set
            ' separately, at the end of LoadCatalogStyleText.
            Select Case udtStyle.StyleName
                Case "T1102-W", "T1105-M", "T1102-C"
                    ' The pleated sleeve hem text set here survives only if the StyleText row has
                    ' a null SleeveHemShape, because LoadCatalogStyleText runs afterwards and
                    ' copies non-null columns over it.
                    udtStyle.SleeveHemShape = HemShapes.Pleated
                    udtStyleText.SleeveHemShape = "Pleated"
                Case "T1104-W", "D1104-W", "D1104-C", "D1103-W", "D1110-C"
                    udtStyle.UClosure = FasteningType.No_Closure
                    udtStyle.BClosure = FasteningType.Back_Zipper
                    udtStyle.LClosure = FasteningType.Hook_and_Eye
                Case "D1106-W", "D1106-C"
                    udtStyle.UClosure = FasteningType.No_Closure
                    udtStyle.BClosure = FasteningType.Back_Zipper
                    udtStyle.LClosure = FasteningType.Hook_and_Eye
                    udtStyle.LStyle = LowerBodiceStyles.Gathered
                Case "T1105-W"
                    udtStyle.BClosure = FasteningType.No_Closure
                Case "T1106-W"
                    udtStyle.FYoke = True
                    udtStyle.YokeStyle = YokeStyle.Princess_Line
                Case "T1107-W"
                    ' The text overrides in this block, UStyle for T1107-W and LStyle for S1102-W,
                    ' hold only when the style's StyleText row leaves that column null.
                    ' LoadCatalogStyleText runs later and overwrites them otherwise.
                    udtStyleText.UStyle = "Twist"
                Case "D1108-W"
                    ' Zeroing overrules any torso dart counts read from the row. The '1 Dart' text
                    ' default is not changed by this.
                    udtStyle.NumFTorsoDarts = 0
                    udtStyle.NumBTorsoDarts = 0
                Case "S1102-W" '4-9-23
                    udtStyleText.LStyle = "A-Line"
                Case "S1106-W" '7-20-23
                    udtStyle.LClosure = FasteningType.Zipper_Fly '5-25-23
            End Select

            ' Order matters. Settings load after the overrides, and the text loads last, so the
            ' text overrides at the end of LoadCatalogStyleText are final.
            ' LoadCatalogStyleSettings itself ends by calling LoadCatalogStyleSettings2.
            LoadCatalogStyleSettings()
            LoadCatalogStyleText()

        Catch excep As Exception
            Dim ErrorIn As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(ErrorIn, excep)
        Finally
            oData.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Accessory counterpart of LoadCatalogStyleRecord. From the same StyleOptions row it copies
    ''' only the two descriptions and the accessory dimensions. It applies no overrides by name and
    ''' loads neither settings nor text. With no row it returns at once and leaves udtStyle and
    ''' udtAccess untouched. The Exit Sub sits inside the Try, so the Finally block still disposes
    ''' the table.
    ''' </summary>
    Friend Sub LoadAccessoryCatalogStyleRecord()

        Dim sSql As String
        Dim oCmd As SqlCeDataAdapter
        Dim conn As New SqlCeConnection(gsStylesData)
        Dim oData As New DataTable
        Dim oDataRow As DataRow

        Try
            sSql = "SELECT * FROM StyleOptions WHERE StyleName = @StyleName"
            oCmd = New SqlCeDataAdapter(sSql, conn)
            oCmd.SelectCommand.Parameters.AddWithValue("@StyleName", If(udtStyle.StyleName, ""))
            oCmd.Fill(oData)

            If oData.Rows.Count = 0 Then
                'No records, return and use default values
                Exit Sub
            End If

            oDataRow = oData.Rows(0)

            If Not DBNull.Value.Equals(oDataRow("Description")) Then
                udtStyle.Description = CStr(oDataRow("Description"))
            End If

            If Not DBNull.Value.Equals(oDataRow("ShortDesc")) Then
                udtStyle.ShortDesc = CStr(oDataRow("ShortDesc"))
            End If

            ' Dimensions are converted with CDbl, so fractional measurements are kept as stored. A
            ' non-numeric value throws and stops the remaining copies.
            If Not DBNull.Value.Equals(oDataRow("Length")) Then
                udtAccess.Length = CDbl(oDataRow("Length"))
            End If

            If Not DBNull.Value.Equals(oDataRow("Width")) Then
                udtAccess.Width = CDbl(oDataRow("Width"))
            End If

            If Not DBNull.Value.Equals(oDataRow("Height")) Then
                udtAccess.Height = CDbl(oDataRow("Height"))
            End If

            If Not DBNull.Value.Equals(oDataRow("Circum")) Then
                udtAccess.Circum = CDbl(oDataRow("Circum"))
            End If

            If Not DBNull.Value.Equals(oDataRow("Depth")) Then
                udtAccess.Depth = CDbl(oDataRow("Depth"))
            End If

            If Not DBNull.Value.Equals(oDataRow("StrapWidth")) Then
                udtAccess.StrapWidth = CDbl(oDataRow("StrapWidth"))
            End If

            If Not DBNull.Value.Equals(oDataRow("StrapLength")) Then
                udtAccess.StrapLength = CDbl(oDataRow("StrapLength"))
            End If

        Catch excep As Exception
            GeneralError("Load Catalog Style Record", excep)
        Finally
            oData.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Copies the StyleSettings row for udtStyle.StyleName into udtSetting, skipping null columns,
    ''' then derives Armdrop and calls LoadCatalogStyleSettings2. That call sits after the Try
    ''' block, so it runs even when this table has no row or the load failed part-way. Most columns
    ''' convert with CDbl. A few counts and flare values convert with CInt, which rounds halves to
    ''' the even neighbour: a stored 2.5 becomes 2 and 3.5 becomes 4.
    ''' </summary>
    Friend Sub LoadCatalogStyleSettings()
        Dim sSql As String
        Dim oCmd As SqlCeDataAdapter
        Dim conn As New SqlCeConnection(gsStylesData)
        Dim oData As New DataTable
        Dim oDataRow As DataRow

        Try
            sSql = "SELECT * FROM StyleSettings WHERE StyleName = @StyleName"
            oCmd = New SqlCeDataAdapter(sSql, conn)
            oCmd.SelectCommand.Parameters.AddWithValue("@StyleName", If(udtStyle.StyleName, ""))
            oCmd.Fill(oData)

            'Without a record the default values are used
            If oData.Rows.Count <> 0 Then
                oDataRow = oData.Rows(0)

                If Not DBNull.Value.Equals(oDataRow("FNeckDepth")) Then
                    udtSetting.FNeckDepth = CDbl(oDataRow("FNeckDepth"))
                End If

                If Not DBNull.Value.Equals(oDataRow("BNeckDepth")) Then
                    udtSetting.BNeckDepth = CDbl(oDataRow("BNeckDepth"))
                End If

                If Not DBNull.Value.Equals(oDataRow("NeckWidth")) Then
                    udtSetting.NeckWidth = CDbl(oDataRow("NeckWidth"))
                End If

                If Not DBNull.Value.Equals(oDataRow("FYokeDepth")) Then
                    udtSetting.FYokeDepth = CDbl(oDataRow("FYokeDepth"))
                End If

                If Not DBNull.Value.Equals(oDataRow("BYokeDepth")) Then
                    udtSetting.BYokeDepth = CDbl(oDataRow("BYokeDepth"))
                End If

                If Not DBNull.Value.Equals(oDataRow("ButtonWidth")) Then
                    ' ButtonWidth keeps its fraction, but NumButtons goes through CInt, so a
                    ' stored 4.5 gives 4 buttons and 5.5 gives 6.
                    udtSetting.ButtonWidth = CDbl(oDataRow("ButtonWidth"))
                End If

                If Not DBNull.Value.Equals(oDataRow("NumButtons")) Then
                    udtSetting.NumButtons = CInt(oDataRow("NumButtons"))
                End If

                If Not DBNull.Value.Equals(oDataRow("CollarSpread")) Then
                    udtSetting.CollarSpread = CDbl(oDataRow("CollarSpread"))
                End If

                If Not DBNull.Value.Equals(oDataRow("CollarPoint")) Then
                    udtSetting.CollarPoint = CDbl(oDataRow("CollarPoint"))
                End If

                If Not DBNull.Value.Equals(oDataRow("CollarWidth")) Then
                    udtSetting.CollarWidth = CDbl(oDataRow("CollarWidth"))
                End If

                If Not DBNull.Value.Equals(oDataRow("CollarBandWidth")) Then
                    udtSetting.CollarBandWidth = CDbl(oDataRow("CollarBandWidth"))
                End If

                If Not DBNull.Value.Equals(oDataRow("NotchDepth")) Then
                    udtSetting.NotchDepth = CDbl(oDataRow("NotchDepth"))
                End If

                If Not DBNull.Value.Equals(oDataRow("NotchAngle")) Then
                    udtSetting.NotchAngle = CDbl(oDataRow("NotchAngle"))
                End If

                If Not DBNull.Value.Equals(oDataRow("NotchWidth")) Then
                    udtSetting.NotchWidth = CDbl(oDataRow("NotchWidth"))
                End If

                If Not DBNull.Value.Equals(oDataRow("PeakDepth")) Then
                    udtSetting.PeakDepth = CDbl(oDataRow("PeakDepth"))
                End If

                If Not DBNull.Value.Equals(oDataRow("LapelWidth")) Then
                    udtSetting.LapelWidth = CDbl(oDataRow("LapelWidth"))
                End If

                If Not DBNull.Value.Equals(oDataRow("LapelDepth")) Then
                    udtSetting.LapelDepth = CDbl(oDataRow("LapelDepth"))
                End If

                If Not DBNull.Value.Equals(oDataRow("LapelAngle")) Then
                    udtSetting.LapelAngle = CDbl(oDataRow("LapelAngle"))
                End If

                If Not DBNull.Value.Equals(oDataRow("NotchPoint")) Then
                    udtSetting.NotchPoint = CDbl(oDataRow("NotchPoint"))
                End If

                If Not DBNull.Value.Equals(oDataRow("ShoulderLength")) Then
                    udtSetting.ShoulderLength = CDbl(oDataRow("ShoulderLength"))
                End If

                ' The ArmDepth column is stored as ArmDropSetting. The working Armdrop value is
                ' copied from it after the row has been read.
                If Not DBNull.Value.Equals(oDataRow("ArmDepth")) Then
                    udtSetting.ArmDropSetting = CDbl(oDataRow("ArmDepth"))
                End If

                If Not DBNull.Value.Equals(oDataRow("SleeveGathers")) Then
                    udtSetting.SleeveGathers = CDbl(oDataRow("SleeveGathers"))
                End If

                If Not DBNull.Value.Equals(oDataRow("SleeveHemCir")) Then
                    udtSetting.SleeveHemCir = CDbl(oDataRow("SleeveHemCir"))
                End If

                If Not DBNull.Value.Equals(oDataRow("SleeveCapHeight")) Then
                    udtSetting.SleeveCapHeight = CDbl(oDataRow("SleeveCapHeight"))
                End If

                If Not DBNull.Value.Equals(oDataRow("SleeveHemWidth")) Then
                    udtSetting.SleeveHemWidth = CDbl(oDataRow("SleeveHemWidth"))
                End If

                If Not DBNull.Value.Equals(oDataRow("SleeveFlare")) Then
                    udtSetting.SleeveFlare = CInt(oDataRow("SleeveFlare"))
                End If

                If Not DBNull.Value.Equals(oDataRow("SleeveCuffWidth")) Then
                    udtSetting.SleeveCuffWidth = CDbl(oDataRow("SleeveCuffWidth"))
                End If

                If Not DBNull.Value.Equals(oDataRow("SleeveCuffLength")) Then
                    udtSetting.SleeveCuffLength = CDbl(oDataRow("SleeveCuffLength"))
                End If

                If Not DBNull.Value.Equals(oDataRow("SleevePleatWidth")) Then
                    udtSetting.SleevePleatWidth = CDbl(oDataRow("SleevePleatWidth"))
                End If

                If Not DBNull.Value.Equals(oDataRow("SleeveCapEase")) Then
                    udtSetting.SleeveCapEase = CDbl(oDataRow("SleeveCapEase"))
                End If

                If Not DBNull.Value.Equals(oDataRow("SleeveElbowDepth")) Then
                    udtSetting.SleeveElbowDepth = CDbl(oDataRow("SleeveElbowDepth"))
                End If

                If Not DBNull.Value.Equals(oDataRow("SleeveElbowCir")) Then
                    udtSetting.SleeveElbowCir = CDbl(oDataRow("SleeveElbowCir"))
                End If

                If Not DBNull.Value.Equals(oDataRow("CfDrop")) Then
                    udtSetting.CfDrop = CDbl(oDataRow("CfDrop"))
                End If

                If Not DBNull.Value.Equals(oDataRow("CbDrop")) Then
                    udtSetting.CbDrop = CDbl(oDataRow("CbDrop"))
                End If

                If Not DBNull.Value.Equals(oDataRow("SsDrop")) Then
                    udtSetting.SsDrop = CDbl(oDataRow("SsDrop"))
                End If

                If Not DBNull.Value.Equals(oDataRow("PantCuffWidth")) Then
                    udtSetting.PantCuffWidth = CDbl(oDataRow("PantCuffWidth"))
                End If

                ' PantHemCir and PantPanelWidth use CInt while KneeCir beside them uses CDbl, so
                ' these two lose fractions: a PantHemCir of 14.75 becomes 15.
                If Not DBNull.Value.Equals(oDataRow("PantHemCir")) Then
                    udtSetting.PantHemCir = CInt(oDataRow("PantHemCir"))
                End If

                If Not DBNull.Value.Equals(oDataRow("KneeCir")) Then
                    udtSetting.KneeCir = CDbl(oDataRow("KneeCir"))
                End If

                If Not DBNull.Value.Equals(oDataRow("PantPanelWidth")) Then
                    udtSetting.PantPanelWidth = CInt(oDataRow("PantPanelWidth"))
                End If

                If Not DBNull.Value.Equals(oDataRow("PantFlare")) Then
                    udtSetting.PantFlare = CInt(oDataRow("PantFlare"))
                End If

                If Not DBNull.Value.Equals(oDataRow("SkirtYokeDepth")) Then
                    udtSetting.SkirtYokeDepth = CDbl(oDataRow("SkirtYokeDepth"))
                End If

                If Not DBNull.Value.Equals(oDataRow("SkirtGathers")) Then
                    udtSetting.SkirtGathers = CDbl(oDataRow("SkirtGathers"))
                End If

                If Not DBNull.Value.Equals(oDataRow("HemFlare")) Then
                    udtSetting.HemFlare = CInt(oDataRow("HemFlare"))
                End If

                If Not DBNull.Value.Equals(oDataRow("WaistbandWidth")) Then
                    udtSetting.WaistbandWidth = CDbl(oDataRow("WaistbandWidth"))
                End If

                If Not DBNull.Value.Equals(oDataRow("Elastic")) Then
                    udtSetting.ElasticWidth = CDbl(oDataRow("Elastic"))
                End If

                If Not DBNull.Value.Equals(oDataRow("PleatWidth")) Then
                    udtSetting.PleatWidth = CDbl(oDataRow("PleatWidth"))
                End If

                If Not DBNull.Value.Equals(oDataRow("KickPleatHeight")) Then
                    udtSetting.KickPleatHeight = CDbl(oDataRow("KickPleatHeight"))
                End If

                If Not DBNull.Value.Equals(oDataRow("FlareDepth")) Then
                    udtSetting.FlareDepth = CInt(oDataRow("FlareDepth"))
                End If

                If Not DBNull.Value.Equals(oDataRow("StrapWidth")) Then
                    udtSetting.StrapWidth = CDbl(oDataRow("StrapWidth"))
                End If

                If Not DBNull.Value.Equals(oDataRow("GodetHeight")) Then
                    udtSetting.GodetHeight = CDbl(oDataRow("GodetHeight"))
                End If

                If Not DBNull.Value.Equals(oDataRow("RuffleWidth")) Then
                    udtSetting.RuffleWidth = CDbl(oDataRow("RuffleWidth"))
                End If

                If Not DBNull.Value.Equals(oDataRow("RuffleGathers")) Then
                    udtSetting.RuffleGathers = CDbl(oDataRow("RuffleGathers"))
                End If

                If Not DBNull.Value.Equals(oDataRow("PointDepth")) Then
                    udtSetting.PointDepth = CDbl(oDataRow("PointDepth"))
                End If

                If Not DBNull.Value.Equals(oDataRow("FrontHemDepth")) Then
                    udtSetting.FrontHemDepth = CInt(oDataRow("FrontHemDepth")) '12-27-23
                End If

                If Not DBNull.Value.Equals(oDataRow("RaiseWaist")) Then
                    udtSetting.RaiseWaist = CDbl(oDataRow("RaiseWaist"))
                End If

                If Not DBNull.Value.Equals(oDataRow("Blousing")) Then
                    udtSetting.Blousing = CInt(oDataRow("Blousing"))
                End If

                If Not DBNull.Value.Equals(oDataRow("ChestEase")) Then
                    udtSetting.ChestEase = CDbl(oDataRow("ChestEase"))
                End If

                If Not DBNull.Value.Equals(oDataRow("WaistEase")) Then
                    udtSetting.WaistEase = CDbl(oDataRow("WaistEase"))
                End If

                If Not DBNull.Value.Equals(oDataRow("HipEase")) Then
                    udtSetting.HipEase = CDbl(oDataRow("HipEase"))
                End If

                If Not DBNull.Value.Equals(oDataRow("CrotchEase")) Then
                    udtSetting.CrotchEase = CDbl(oDataRow("CrotchEase"))
                End If

                If Not DBNull.Value.Equals(oDataRow("CfWaistDepth")) Then
                    udtSetting.CfWaistDepth = CDbl(oDataRow("CfWaistDepth"))
                End If

                If Not DBNull.Value.Equals(oDataRow("CbWaistDepth")) Then
                    udtSetting.CbWaistDepth = CDbl(oDataRow("CbWaistDepth"))
                End If

                If Not DBNull.Value.Equals(oDataRow("StretchType")) Then
                    udtSetting.StretchType = CInt(oDataRow("StretchType"))
                End If

                If Not DBNull.Value.Equals(oDataRow("YokeGathers")) Then
                    udtSetting.YokeGathers = CDbl(oDataRow("YokeGathers"))
                End If

                If Not DBNull.Value.Equals(oDataRow("CrotchWidth")) Then
                    udtSetting.CrotchWidth = CDbl(oDataRow("CrotchWidth"))
                End If

                ' FootLength is read only for Children_Girls. For other body types the field keeps
                ' its previous value and the column is never accessed.
                If udtGlobal.BodyType = BodyTypes.Children_Girls Then
                    'Only needed for Children/Girls garments
                    If Not DBNull.Value.Equals(oDataRow("FootLength")) Then
                        udtSetting.FootLength = CDbl(oDataRow("FootLength"))
                    End If
                End If
            End If

            ' Armdrop always takes ArmDropSetting, even when no row was found, in which case it
            ' equals whatever ArmDropSetting already held. It is inside the Try, so an exception
            ' earlier in the row skips it.
            udtSetting.Armdrop = udtSetting.ArmDropSetting

        Catch excep As Exception
            GeneralError(Reflection.MethodBase.GetCurrentMethod().Name, excep)
        Finally
            oData.Dispose()
        End Try

        ' Called after Try/Finally has finished and the table is disposed, so the pocket and bra
        ' settings load whatever happened above.
        LoadCatalogStyleSettings2()

    End Sub

    ''' <summary>
    ''' Second half of the settings load, reading StyleSettings2 for the current style. It copies
    ''' pocket and flap sizes and the pocket opening, depth and bag depth into udtSetting, plus bra
    ''' measurements for WomensMisses only. LoadCatalogStyleSettings calls it as its last step. With
    ''' no row it returns at once, and every field keeps its prior value.
    ''' </summary>
    Friend Sub LoadCatalogStyleSettings2()
        Dim sSql As String
        Dim oCmd As SqlCeDataAdapter
        Dim conn As New SqlCeConnection(gsStylesData)
        Dim oData As New DataTable
        Dim oDataRow As DataRow

        Try
            sSql = "SELECT * FROM StyleSettings2 WHERE StyleName = @StyleName"
            oCmd = New SqlCeDataAdapter(sSql, conn)
            oCmd.SelectCommand.Parameters.AddWithValue("@StyleName", If(udtStyle.StyleName, ""))
            oCmd.Fill(oData)

            If oData.Rows.Count = 0 Then
                'No records, return and use default values
                Exit Sub
            End If
            oDataRow = oData.Rows(0)

            If Not DBNull.Value.Equals(oDataRow("LPocketHeight")) Then
                udtSetting.LPocketHeight = CDbl(oDataRow("LPocketHeight"))
            End If

            If Not DBNull.Value.Equals(oDataRow("LPocketWidth")) Then
                udtSetting.LPocketWidth = CDbl(oDataRow("LPocketWidth"))
            End If

            If Not DBNull.Value.Equals(oDataRow("UPocketHeight")) Then
                udtSetting.UPocketHeight = CDbl(oDataRow("UPocketHeight"))
            End If

            If Not DBNull.Value.Equals(oDataRow("UPocketWidth")) Then
                udtSetting.UPocketWidth = CDbl(oDataRow("UPocketWidth"))
            End If

            If Not DBNull.Value.Equals(oDataRow("UFlapHeight")) Then
                udtSetting.UFLapHeight = CDbl(oDataRow("UFlapHeight"))
            End If

            If Not DBNull.Value.Equals(oDataRow("UFlapWidth")) Then
                udtSetting.UFlapWidth = CDbl(oDataRow("UFlapWidth"))
            End If

            If Not DBNull.Value.Equals(oDataRow("LFlapHeight")) Then
                udtSetting.LFlapHeight = CDbl(oDataRow("LFlapHeight"))
            End If

            If Not DBNull.Value.Equals(oDataRow("LFlapWidth")) Then
                udtSetting.LFLapWidth = CDbl(oDataRow("LFlapWidth"))
            End If

            If Not DBNull.Value.Equals(oDataRow("PktOpen")) Then
                udtSetting.PktOpen = CDbl(oDataRow("PktOpen"))
            End If

            If Not DBNull.Value.Equals(oDataRow("PktDepth")) Then
                udtSetting.PktDepth = CDbl(oDataRow("PktDepth"))
            End If

            ' The PktBag column feeds udtSetting.BagDepth.
            If Not DBNull.Value.Equals(oDataRow("PktBag")) Then
                udtSetting.BagDepth = CDbl(oDataRow("PktBag"))
            End If

            ' This bra gate matches the WomensMisses gates in LoadCatalogStyleRecord and
            ' LoadCatalogStyleText, so all three bra loads are skipped together for other body
            ' types.
            If udtGlobal.BodyType = BodyTypes.WomensMisses Then
                If Not DBNull.Value.Equals(oDataRow("BraHeight")) Then
                    udtSetting.BraHeight = CDbl(oDataRow("BraHeight"))
                End If

                If Not DBNull.Value.Equals(oDataRow("BraCfWidth")) Then
                    udtSetting.BraCfWidth = CDbl(oDataRow("BraCfWidth"))
                End If

                If Not DBNull.Value.Equals(oDataRow("BraCfHeight")) Then
                    udtSetting.BraCfHeight = CDbl(oDataRow("BraCfHeight"))
                End If

                If Not DBNull.Value.Equals(oDataRow("BraCbHeight")) Then
                    udtSetting.BraCbHeight = CDbl(oDataRow("BraCbHeight"))
                End If

                If Not DBNull.Value.Equals(oDataRow("BraBand")) Then
                    udtSetting.BraBand = CDbl(oDataRow("BraBand"))
                End If

                If Not DBNull.Value.Equals(oDataRow("BraUnderarmHeight")) Then
                    udtSetting.BraUnderarmHeight = CDbl(oDataRow("BraUnderarmHeight"))
                End If

                If Not DBNull.Value.Equals(oDataRow("FStrapOffset")) Then
                    udtSetting.FStrapOffset = CDbl(oDataRow("FStrapOffset"))
                End If

                If Not DBNull.Value.Equals(oDataRow("BStrapOffset")) Then
                    udtSetting.BStrapOffset = CDbl(oDataRow("BStrapOffset"))
                End If
            End If

        Catch excep As Exception
            GeneralError(Reflection.MethodBase.GetCurrentMethod().Name, excep)
        Finally
            oData.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Last step of LoadCatalogStyleRecord. It copies non-null StyleText columns for the current
    ''' style into udtStyleText as strings, then applies text overrides by style name. These
    ''' overrides run last, so they win over both the StyleText row and any text set earlier in
    ''' LoadCatalogStyleRecord. Some columns feed fields with other names: Collar into CollarStyle,
    ''' SkirtLength into SkirtLenOption, Stretch into StretchFactor, PantLegCut into LegCut and
    ''' CasingStyle into Casing.
    ''' </summary>
    Friend Sub LoadCatalogStyleText()

        'Loads the udtStyleText array with the name of the style options
        '1-90
        '1-94
        '7-18-23 File manager STYLE

        Dim sSql As String
        Dim oCmd As SqlCeDataAdapter
        Dim conn As New SqlCeConnection(gsStylesData)
        Dim oData As New DataTable
        Dim oDataRow As DataRow

        Try
            sSql = "SELECT * FROM StyleText WHERE StyleName = @StyleName"
            oCmd = New SqlCeDataAdapter(sSql, conn)
            oCmd.SelectCommand.Parameters.AddWithValue("@StyleName", If(udtStyle.StyleName, ""))
            oCmd.Fill(oData)

            'Without a record the default values are used
            If oData.Rows.Count <> 0 Then
                ' Only the first returned row is read. A missing row leaves every text at its
                ' earlier value, normally the InitializeStructures default.
                oDataRow = oData.Rows(0)

                If Not DBNull.Value.Equals(oDataRow("UStyle")) Then
                    udtStyleText.UStyle = CStr(oDataRow("UStyle"))
                End If

                If Not DBNull.Value.Equals(oDataRow("LStyle")) Then
                    udtStyleText.LStyle = CStr(oDataRow("LStyle"))
                End If

                If Not DBNull.Value.Equals(oDataRow("FNeckline")) Then
                    udtStyleText.FNeckline = CStr(oDataRow("FNeckline"))
                End If

                If Not DBNull.Value.Equals(oDataRow("BNeckline")) Then
                    udtStyleText.BNeckline = CStr(oDataRow("BNeckline"))
                End If

                If Not DBNull.Value.Equals(oDataRow("UClosure")) Then
                    udtStyleText.UClosure = CStr(oDataRow("UClosure"))
                End If

                If Not DBNull.Value.Equals(oDataRow("LClosure")) Then
                    udtStyleText.LClosure = CStr(oDataRow("LClosure"))
                End If

                If Not DBNull.Value.Equals(oDataRow("BClosure")) Then
                    udtStyleText.BClosure = CStr(oDataRow("BClosure"))
                End If

                If Not DBNull.Value.Equals(oDataRow("FrontDarts")) Then
                    udtStyleText.FDarts = CStr(oDataRow("FrontDarts"))
                End If

                If Not DBNull.Value.Equals(oDataRow("BackDarts")) Then
                    udtStyleText.BDarts = CStr(oDataRow("BackDarts"))
                End If

                If Not DBNull.Value.Equals(oDataRow("LWaistline")) Then
                    udtStyleText.LWaistline = CStr(oDataRow("LWaistline"))
                End If

                If Not DBNull.Value.Equals(oDataRow("LDarts")) Then
                    udtStyleText.LDarts = CStr(oDataRow("LDarts"))
                End If

                If Not DBNull.Value.Equals(oDataRow("WaistDart")) Then
                    udtStyleText.WaistDart = CStr(oDataRow("WaistDart"))
                End If

                If Not DBNull.Value.Equals(oDataRow("NumFWaistDarts")) Then
                    udtStyleText.NumFWaistDarts = CStr(oDataRow("NumFWaistDarts"))
                End If

                If Not DBNull.Value.Equals(oDataRow("NumBWaistDarts")) Then
                    udtStyleText.NumBWaistDarts = CStr(oDataRow("NumBWaistDarts"))
                End If

                If Not DBNull.Value.Equals(oDataRow("NumFTorsoDarts")) Then
                    udtStyleText.NumFTorsoDarts = CStr(oDataRow("NumFTorsoDarts"))
                End If

                If Not DBNull.Value.Equals(oDataRow("NumBTorsoDarts")) Then
                    udtStyleText.NumBTorsoDarts = CStr(oDataRow("NumBTorsoDarts"))
                End If

                If Not DBNull.Value.Equals(oDataRow("LPocket")) Then
                    udtStyleText.LPocket = CStr(oDataRow("LPocket"))
                End If

                If Not DBNull.Value.Equals(oDataRow("UPocket")) Then
                    udtStyleText.UPocket = CStr(oDataRow("UPocket"))
                End If

                If Not DBNull.Value.Equals(oDataRow("LFlap")) Then
                    udtStyleText.LFlap = CStr(oDataRow("LFlap"))
                End If

                If Not DBNull.Value.Equals(oDataRow("UFlap")) Then
                    udtStyleText.UFlap = CStr(oDataRow("UFlap"))
                End If

                If Not DBNull.Value.Equals(oDataRow("Collar")) Then
                    udtStyleText.CollarStyle = CStr(oDataRow("Collar"))
                End If

                If Not DBNull.Value.Equals(oDataRow("CollarRollType")) Then
                    udtStyleText.CollarRollType = CStr(oDataRow("CollarRollType"))
                End If

                ' The test names 'CollarStyleline' and the copy names 'CollarStyleLine'. DataRow
                ' lookup ignores case, so both refer to one column.
                If Not DBNull.Value.Equals(oDataRow("CollarStyleline")) Then
                    udtStyleText.CollarStyleLine = CStr(oDataRow("CollarStyleLine"))
                End If

                If Not DBNull.Value.Equals(oDataRow("NotchType")) Then
                    udtStyleText.NotchType = CStr(oDataRow("NotchType"))
                End If

                If Not DBNull.Value.Equals(oDataRow("ShawlType")) Then
                    udtStyleText.ShawlType = CStr(oDataRow("ShawlType"))
                End If

                If Not DBNull.Value.Equals(oDataRow("ULength")) Then
                    udtStyleText.ULength = CStr(oDataRow("ULength"))
                End If

                If Not DBNull.Value.Equals(oDataRow("SkirtLength")) Then
                    udtStyleText.SkirtLenOption = CStr(oDataRow("SkirtLength"))
                End If

                If Not DBNull.Value.Equals(oDataRow("SheathLength")) Then
                    udtStyleText.SheathLenOption = CStr(oDataRow("SheathLength"))
                End If

                If Not DBNull.Value.Equals(oDataRow("PantLength")) Then
                    udtStyleText.PantLenOption = CStr(oDataRow("PantLength"))
                End If

                If Not DBNull.Value.Equals(oDataRow("SleeveLength")) Then
                    udtStyleText.SleeveLenOption = CStr(oDataRow("SleeveLength"))
                End If

                If Not DBNull.Value.Equals(oDataRow("FHemShape")) Then
                    udtStyleText.HemShape = CStr(oDataRow("FHemShape"))
                End If

                If Not DBNull.Value.Equals(oDataRow("HemlineTreatment")) Then '10-29-19
                    udtStyleText.HemlineTreatment = CStr(oDataRow("HemlineTreatment"))
                End If

                If Not DBNull.Value.Equals(oDataRow("HemlineSweep")) Then '10-29-19
                    udtStyleText.HemlineSweep = CStr(oDataRow("HemlineSweep"))
                End If

                If Not DBNull.Value.Equals(oDataRow("GodetStyle")) Then
                    udtStyleText.GodetStyle = CStr(oDataRow("GodetStyle"))
                End If

                If Not DBNull.Value.Equals(oDataRow("InsetPleats")) Then
                    udtStyleText.InsetPleats = CStr(oDataRow("InsetPleats"))
                End If

                If Not DBNull.Value.Equals(oDataRow("PantLegCut")) Then
                    udtStyleText.LegCut = CStr(oDataRow("PantLegCut"))
                End If

                If Not DBNull.Value.Equals(oDataRow("UYoke")) Then
                    udtStyleText.UYoke = CStr(oDataRow("UYoke"))
                End If

                If Not DBNull.Value.Equals(oDataRow("LYoke")) Then
                    udtStyleText.LYoke = CStr(oDataRow("LYoke"))
                End If

                If Not DBNull.Value.Equals(oDataRow("SleeveStyle")) Then
                    udtStyleText.SleeveStyle = CStr(oDataRow("SleeveStyle"))
                End If

                If Not DBNull.Value.Equals(oDataRow("SleeveCuff")) Then
                    udtStyleText.SleeveCuff = CStr(oDataRow("SleeveCuff"))
                End If

                If Not DBNull.Value.Equals(oDataRow("SleeveGodetStyle")) Then
                    udtStyleText.SleeveGodetStyle = CStr(oDataRow("SleeveGodetStyle"))
                End If

                If Not DBNull.Value.Equals(oDataRow("SleevePlacket")) Then
                    udtStyleText.SleevePlacket = CStr(oDataRow("SleevePlacket"))
                End If

                If Not DBNull.Value.Equals(oDataRow("SleeveSeam")) Then
                    udtStyleText.SleeveSeam = CStr(oDataRow("SleeveSeam"))
                End If

                If Not DBNull.Value.Equals(oDataRow("SleevePleat")) Then
                    udtStyleText.SleevePleat = CStr(oDataRow("SleevePleat"))
                End If

                If Not DBNull.Value.Equals(oDataRow("SleeveHemShape")) Then
                    udtStyleText.SleeveHemShape = CStr(oDataRow("SleeveHemShape"))
                End If

                If Not DBNull.Value.Equals(oDataRow("RaglanStyle")) Then
                    udtStyleText.RaglanStyle = CStr(oDataRow("RaglanStyle"))
                End If

                If Not DBNull.Value.Equals(oDataRow("NumTiers")) Then
                    udtStyleText.NumTiers = CStr(oDataRow("NumTiers"))
                End If

                If Not DBNull.Value.Equals(oDataRow("NumGores")) Then
                    udtStyleText.NumGores = CStr(oDataRow("NumGores"))
                End If

                If Not DBNull.Value.Equals(oDataRow("SkirtWrapShape")) Then
                    udtStyleText.SkirtWrapShape = CStr(oDataRow("SkirtWrapShape"))
                End If

                If Not DBNull.Value.Equals(oDataRow("SkirtFlounce")) Then
                    udtStyleText.SkirtFlounce = CStr(oDataRow("SkirtFlounce"))
                End If

                If Not DBNull.Value.Equals(oDataRow("CrotchCut")) Then
                    udtStyleText.CrotchCut = CStr(oDataRow("CrotchCut"))
                End If

                If Not DBNull.Value.Equals(oDataRow("PantsHemline")) Then
                    udtStyleText.PantsHemline = CStr(oDataRow("PantsHemline"))
                End If

                If Not DBNull.Value.Equals(oDataRow("CbBackStyle")) Then
                    udtStyleText.CbBackStyle = CStr(oDataRow("CbBackStyle"))
                End If

                If Not DBNull.Value.Equals(oDataRow("PeplumStyle")) Then
                    udtStyleText.PeplumStyle = CStr(oDataRow("PeplumStyle"))
                End If

                If Not DBNull.Value.Equals(oDataRow("Lining")) Then
                    udtStyleText.Lining = CStr(oDataRow("Lining"))
                End If

                If Not DBNull.Value.Equals(oDataRow("MidriffStyle")) Then
                    udtStyleText.MidriffStyle = CStr(oDataRow("MidriffStyle"))
                End If

                If Not DBNull.Value.Equals(oDataRow("KimonoStyle")) Then
                    udtStyleText.KimonoStyle = CStr(oDataRow("KimonoStyle"))
                End If

                If Not DBNull.Value.Equals(oDataRow("LeotardLegStyle")) Then
                    udtStyleText.LeotardLegStyle = CStr(oDataRow("LeotardLegStyle"))
                End If

                If Not DBNull.Value.Equals(oDataRow("Silhouette")) Then
                    udtStyleText.Silhouette = CStr(oDataRow("Silhouette"))
                End If

                If Not DBNull.Value.Equals(oDataRow("WaistFit")) Then
                    udtStyleText.WaistFit = CStr(oDataRow("WaistFit"))
                End If

                If Not DBNull.Value.Equals(oDataRow("Stretch")) Then
                    udtStyleText.StretchFactor = CStr(oDataRow("Stretch"))
                End If

                If Not DBNull.Value.Equals(oDataRow("YokeStyle")) Then
                    udtStyleText.YokeStyle = CStr(oDataRow("YokeStyle"))
                End If

                If Not DBNull.Value.Equals(oDataRow("YokeSeam")) Then
                    udtStyleText.YokeSeam = CStr(oDataRow("YokeSeam"))
                End If

                ' Bra texts are read for WomensMisses only. NumCupSeams and UCupStyle feed
                ' BraNumCupSeams and BraUpperCupStyle.
                If udtGlobal.BodyType = BodyTypes.WomensMisses Then
                    If Not DBNull.Value.Equals(oDataRow("BraAccessibility")) Then
                        udtStyleText.BraAccessibility = CStr(oDataRow("BraAccessibility"))
                    End If

                    If Not DBNull.Value.Equals(oDataRow("BraCupCut")) Then
                        udtStyleText.BraCupCut = CStr(oDataRow("BraCupCut"))
                    End If

                    If Not DBNull.Value.Equals(oDataRow("NumCupSeams")) Then
                        udtStyleText.BraNumCupSeams = CStr(oDataRow("NumCupSeams"))
                    End If

                    If Not DBNull.Value.Equals(oDataRow("LowerBraBand")) Then
                        udtStyleText.BraLowerBand = CStr(oDataRow("LowerBraBand"))
                    End If

                    If Not DBNull.Value.Equals(oDataRow("BraClosure")) Then
                        udtStyleText.BraClosure = CStr(oDataRow("BraClosure"))
                    End If

                    If Not DBNull.Value.Equals(oDataRow("BraCupShape")) Then
                        udtStyleText.BraCupShape = CStr(oDataRow("BraCupShape"))
                    End If

                    If Not DBNull.Value.Equals(oDataRow("UCupStyle")) Then
                        udtStyleText.BraUpperCupStyle = CStr(oDataRow("UCupStyle"))
                    End If

                    If Not DBNull.Value.Equals(oDataRow("BraBackStyle")) Then
                        udtStyleText.BraBackStyle = CStr(oDataRow("BraBackStyle"))
                    End If
                End If

                If Not DBNull.Value.Equals(oDataRow("PantyStyle")) Then
                    udtStyleText.PantyStyle = CStr(oDataRow("PantyStyle"))
                End If

                If Not DBNull.Value.Equals(oDataRow("LeotardStyle")) Then
                    udtStyleText.LeotardStyle = CStr(oDataRow("LeotardStyle"))
                End If

                If Not DBNull.Value.Equals(oDataRow("CasingStyle")) Then 'Mantis 296
                    udtStyleText.Casing = CStr(oDataRow("CasingStyle"))
                End If

                If Not DBNull.Value.Equals(oDataRow("Pleats")) Then 'Mantis 126
                    udtStyleText.Pleats = CStr(oDataRow("Pleats"))
                End If
            End If

            ' These overrides by name run even when no StyleText row exists. Example: for D1106-C,
            ' the LStyle text becomes 'Classic' and the closure texts read No Closure, Back Zipper
            ' and Back Zipper whatever the row said. udtStyle keeps the Gathered and Hook_and_Eye
            ' codes set in LoadCatalogStyleRecord.
            Select Case udtStyle.StyleName
                Case "D1106-W", "D1106-C"
                    udtStyleText.UClosure = "No Closure"
                    udtStyleText.BClosure = "Back Zipper"
                    udtStyleText.LClosure = "Back Zipper"
                    udtStyleText.LStyle = "Classic"
                Case "D1103-W" 'Mantis 191
                    udtStyleText.LStyle = "Gored"
                ' BodiceStyle is not read from StyleText here, so within this module these three
                ' overrides are its only source.
                Case "W1100-W"
                    udtStyleText.BodiceStyle = "Tank"
                Case "W1102-W"
                    udtStyleText.BodiceStyle = "String"
                Case "W1101-W" '7-27-20
                    udtStyleText.BodiceStyle = "Halter"
                ' For I1103-C and I1108-C both the sleeve and collar texts become 'Binding',
                ' replacing any StyleText values.
                Case "I1103-C", "I1108-C" 'Mantis 20 1-4-22
                    udtStyleText.SleeveStyle = "Binding"
                    udtStyleText.CollarStyle = "Binding"
                Case Else
                    'Do nothing
            End Select

        Catch excep As Exception
            GeneralError(Reflection.MethodBase.GetCurrentMethod().Name, excep)
        Finally
            oData.Dispose()
        End Try

    End Sub

End Module
