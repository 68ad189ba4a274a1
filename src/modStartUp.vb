' Switches which child window the main window shows, and keeps the module-level state in step with
' that switch. gsFormFlag names the form to show, gsPrevFormLoadedFlag names the one being left,
' and the CAD reference globals point at controls on the active form. ChangeGarmentType runs the
' full path: it refreshes settings, draws for the body type, disposes the previous form, picks a
' style form from giGarmentType and hands off to ShowForm. HideForm, UnloadForm and UnloadForms
' act on the same string flags, so each form name must be spelled the same in every Select Case.
' The remaining functions turn numeric garment codes into singular names or into plural names
' chosen by body type, and turn names back into codes.
Option Explicit On
Module modStartUp


    ''' <summary>
    ''' The order of steps matters. Settings are refreshed before the body-type drawing. The
    ''' previous form is disposed while gsFormFlag still holds its old value. ShowForm runs last, so
    ''' it acts on the new flag.
    ''' </summary>
    Friend Sub ChangeGarmentType()
        gbHideForm = False
        '**E5.0.0.0 QMS Rel 3.0 Body Type = Both
        UpdateSettings()
        ' BodyType 1 calls DrawMen and 2 calls DrawChild. Any other value, including 0, falls
        ' through to DrawWomen.
        Select Case udtGlobal.BodyType
            Case Is = 1
                DrawMen()
            Case Is = 2
                DrawChild()
            Case Else
                DrawWomen()
        End Select

        'Unload the other form on this one
        UnloadPrevFormLoaded()

        ' The new form depends only on giGarmentType. A jumpsuit code (5) therefore still lands on
        ' frmTops here; see GetFormNameForCreateStyle.
        gsFormFlag = GetFormNameForCreateStyle()
        ShowForm()
    End Sub
    ''' <summary>
    ''' Returns True only when gsFormFlag names one of the four garment style screens.
    ''' frmAccessories, frmActivewear, frmSwimwear, frmInfants and every non-style form return
    ''' False.
    ''' </summary>
    Friend Function GetStyleScreenFlag() As Boolean
        Dim bGetStyleScreenFlag As Boolean
        bGetStyleScreenFlag = False
        Select Case gsFormFlag

            Case "frmTops", "frmJumpsuits", "frmPants", "frmSkirts"
                bGetStyleScreenFlag = True

        End Select

        Return bGetStyleScreenFlag
    End Function

    ''' <summary>
    ''' Applies the same four-name test as GetStyleScreenFlag, but to gsPrevFormLoadedFlag instead
    ''' of gsFormFlag.
    ''' </summary>
    Friend Function GetPreviousStyleScreenFlag() As Boolean
        Dim bPreviousStyleScreenFlag As Boolean
        bPreviousStyleScreenFlag = False
        Select Case gsPrevFormLoadedFlag
            Case "frmTops", "frmJumpsuits", "frmPants", "frmSkirts"
                bPreviousStyleScreenFlag = True

        End Select

        Return bPreviousStyleScreenFlag
    End Function
    ''' <summary>
    ''' Maps giGarmentType to the style form that ChangeGarmentType opens. Only 2, 6, 8 and 12 have
    ''' their own entries. Every other code falls back to frmTops, so giGarmentType = 10 (Activewear
    ''' in GetGarmentType) returns "frmTops".
    ''' </summary>
    Friend Function GetFormNameForCreateStyle() As String
        'Created
        'QMS Rel 2.2
        '13 MAR 13
        Dim sFormToLoad As String = ""
        Select Case giGarmentType
            Case 2
                sFormToLoad = "frmTops"
            Case 6
                sFormToLoad = "frmPants"
            Case 8
                sFormToLoad = "frmSkirts"
            Case 12
                sFormToLoad = "frmAccessories"
            Case Else
                sFormToLoad = "frmTops"
        End Select
        Return sFormToLoad
    End Function

    ''' <summary>
    ''' Disposes the form named by gsPrevFormLoadedFlag, treating "frmBlouses" as another name for
    ''' frmTops. Flags with no case here, such as frmActivewear, frmSwimwear, frmInfants, frmYardage
    ''' or frmDefaults, dispose nothing; UnloadForm covers a wider set.
    ''' </summary>
    Friend Sub UnloadPrevFormLoaded()
        Select Case gsPrevFormLoadedFlag
            'Add new forms

            Case "frmWelcome"
                frmWelcome.Dispose()
            Case "frmSettings"
                frmSettings.Dispose()
            Case "frmMeasure"
                frmMeasure.Dispose()
            Case "frmPrint"
                frmPrint.Dispose()
            Case "frmSave"
                frmSave.Dispose()
            Case "frmCatalog"
                frmCatalog.Dispose()
            Case "frmBlouses", "frmTops"
                frmTops.Dispose()
            Case "frmJumpsuits"
                frmJumpsuits.Dispose()
            Case "frmPants"
                frmPants.Dispose()
            Case "frmSkirts"
                frmSkirts.Dispose()
            Case "frmAccessories"
                frmAccessories.Dispose()

        End Select
    End Sub
    ''' <summary>
    ''' Turns a numeric garment code into its singular display name. Codes 1 to 13 each have a name.
    ''' Anything else, such as 0 or 14, returns "Fit Garment", the same as code 1, so the result
    ''' cannot tell an unknown code from 1.
    ''' </summary>
    Friend Function GetGarmentType(ByVal iGarmentType As Integer) As String

        '**E5.0.0.0
        'Impl of QMS Rel 3.0
        'Body Type = Both
        'Add Infants and Swimwear
        '14 JUL 11

        'Populate the Garment Type


        Select Case iGarmentType


            Case 1
                GetGarmentType = "Fit Garment"
            Case 2
                GetGarmentType = "Top"
            Case 3
                GetGarmentType = "Dress"
            Case 4
                GetGarmentType = "Jacket"
            Case 5
                GetGarmentType = "Jumpsuit"
            Case 6
                GetGarmentType = "Pants"
            Case 7
                GetGarmentType = "Sheath"
            Case 8
                GetGarmentType = "Skirt"
            Case 9
                GetGarmentType = "Infants"
            ' Each case tests a distinct value, so listing 13 before 10 does not change any
            ' result.
            Case 13
                GetGarmentType = "Foundation"
            Case 10
                GetGarmentType = "Activewear"
            Case 11
                GetGarmentType = "Swimwear"
            Case 12
                GetGarmentType = "Accessory"

            Case Else
                GetGarmentType = "Fit Garment"

        End Select
    End Function

    ''' <summary>
    ''' Returns a plural garment name from a list chosen by udtGlobal.BodyType, not by the code
    ''' alone. Body type 1 knows only codes 1, 2, 4, 5 and 6, and names code 2 "Shirts". Body type 2
    ''' adds dresses, skirts, infants, activewear, swimwear and accessories, and names code 2
    ''' "Blouses". Any other body type knows sheaths (7) and foundation (13) but not infants (9).
    ''' </summary>
    Friend Function GetGarmentTypeForSave(ByVal iGarmentType As Integer) As String

        '**E5.0.0.0
        'Add infants
        '2 AUG 2011

        'Populate the Garment Type


        Select Case udtGlobal.BodyType
            Case Is = 1

                Select Case iGarmentType
                    Case Is = 1
                        GetGarmentTypeForSave = "FitGarments"
                    Case Is = 2
                        GetGarmentTypeForSave = "Shirts"
                    Case Is = 4
                        GetGarmentTypeForSave = "Jackets"
                    Case Is = 5
                        GetGarmentTypeForSave = "Jumpsuits"
                    Case Is = 6
                        GetGarmentTypeForSave = "Pants"
                    ' Any code not listed falls back to "FitGarments". For example, BodyType 1
                    ' with code 8 returns "FitGarments", not "Skirts".
                    Case Else
                        GetGarmentTypeForSave = "FitGarments"
                End Select

            Case Is = 2

                Select Case iGarmentType
                    Case Is = 1
                        GetGarmentTypeForSave = "FitGarments"
                    Case Is = 2
                        GetGarmentTypeForSave = "Blouses"
                    Case Is = 3
                        GetGarmentTypeForSave = "Dresses"
                    Case Is = 4
                        GetGarmentTypeForSave = "Jackets"
                    Case Is = 5
                        GetGarmentTypeForSave = "Jumpsuits"
                    Case Is = 6
                        GetGarmentTypeForSave = "Pants"
                    Case Is = 8
                        GetGarmentTypeForSave = "Skirts"
                    Case Is = 9
                        GetGarmentTypeForSave = "Infants"
                    Case Is = 10
                        GetGarmentTypeForSave = "Activewear"
                    Case Is = 11
                        GetGarmentTypeForSave = "Swimwear"
                    Case Is = 12
                        GetGarmentTypeForSave = "Accessories"
                    Case Else
                        GetGarmentTypeForSave = "FitGarments"
                End Select

            ' Every body type other than 1 or 2, including 0, uses this list.
            Case Else
                Select Case iGarmentType
                    Case Is = 1
                        GetGarmentTypeForSave = "FitGarments"
                    Case Is = 2
                        GetGarmentTypeForSave = "Blouses"
                    Case Is = 3
                        GetGarmentTypeForSave = "Dresses"
                    Case Is = 4
                        GetGarmentTypeForSave = "Jackets"
                    Case Is = 5
                        GetGarmentTypeForSave = "Jumpsuits"
                    Case Is = 6
                        GetGarmentTypeForSave = "Pants"
                    Case Is = 7
                        GetGarmentTypeForSave = "Sheaths"
                    Case Is = 8
                        GetGarmentTypeForSave = "Skirts"

                    Case Is = 13
                        GetGarmentTypeForSave = "Foundation"
                    Case Is = 10
                        GetGarmentTypeForSave = "Activewear"
                    Case Is = 11
                        GetGarmentTypeForSave = "Swimwear"
                    Case Is = 12
                        GetGarmentTypeForSave = "Accessories"
                    ' Code 9 is not in this list, so BodyType 0 with code 9 gives "FitGarments".
                    Case Else
                        GetGarmentTypeForSave = "FitGarments"
                End Select

        End Select

    End Function

    ''' <summary>
    ''' Works in reverse of GetGarmentType and returns the numeric code for a name. It accepts
    ''' singular and plural spellings, plus combined labels such as "Blouses/Shirts/Tops". Unlike
    ''' GetGarmentType, an unmatched string returns 0 rather than the fit-garment code, which lets a
    ''' caller tell it apart from 1: "Fit Garment" gives 1, but "Coats" gives 0.
    ''' </summary>
    Friend Function GetGarmentTypeFromString(ByVal sGarmentType As String) As Integer

        '**E5.0.0.0
        'New Procedure returns the integer of the garment type (pre rel 3)
        'hacked 

        Select Case sGarmentType
            Case Is = "Fit Garment", "Fit Garments"
                GetGarmentTypeFromString = 1
            Case Is = "Blouse", "Blouses", "Blouses/Shirts/Tops", "Shirts/Tops"
                GetGarmentTypeFromString = 2
            Case Is = "Dress", "Dresses"
                GetGarmentTypeFromString = 3
            Case Is = "Jacket", "Jackets", "Jackets/Coats"
                GetGarmentTypeFromString = 4
            Case Is = "Jumpsuit", "Jumpsuits"
                GetGarmentTypeFromString = 5
            Case Is = "Pants"
                GetGarmentTypeFromString = 6
            Case Is = "Sheath", "Sheaths"
                GetGarmentTypeFromString = 7
            Case Is = "Skirt", "Skirts"
                GetGarmentTypeFromString = 8
            Case Is = "Foundation"
                GetGarmentTypeFromString = 13
            Case Is = "Activewear"
                GetGarmentTypeFromString = 10
            Case Is = "Swimwear"
                GetGarmentTypeFromString = 11
            Case Is = "Accessory", "Accessories"
                GetGarmentTypeFromString = 12
                'DEMO
            Case Is = "Infants"
                GetGarmentTypeFromString = 9
            ' Any unlisted spelling ends here with 0, which is not a code that GetGarmentType
            ' names.
            Case Else
                GetGarmentTypeFromString = 0
        End Select


    End Function

    ''' <summary>
    ''' Shows the form named by gsFormFlag as a maximized or normal child of frmMain. For the
    ''' garment style forms it first points the shared CAD globals at that form's controls and sets
    ''' giGarmentType. UpdateStyle is called only after all of that and after Show. A flag with no
    ''' case here shows nothing.
    ''' </summary>
    Friend Sub ShowForm()
        Select Case gsFormFlag

            Case "frmTops"
                ' frmTops leaves giGarmentType as it was, so after ChangeGarmentType it keeps the
                ' code that chose this form. That can be 2 or a fallback such as 10.
                gsFormFlag = "frmTops"
                gActiveCAD = frmTops.CAD1
                CAD1 = frmTops.CAD1
                'General
                CADSleeve = frmTops.CADSleeve
                CADCollar = frmTops.CADCollar

                gsDrawFrontCAD = frmTops.CAD2
                gsDrawBackCAD = frmTops.CAD3
                frmTops.MdiParent = frmMain
                'created 
                'QMS Rel 2.2
                '13 MAR 13
                frmTops.WindowState = FormWindowState.Maximized
                frmTops.Show()
                Call UpdateStyle()
            Case "frmJumpsuits"
                gsFormFlag = "frmJumpsuits"
                gActiveCAD = frmJumpsuits.CAD1
                gsDrawFrontCAD = frmJumpsuits.CAD2
                gsDrawBackCAD = frmJumpsuits.CAD3
                CAD1 = frmJumpsuits.CAD1
                'General
                CADSleeve = frmJumpsuits.CADSleeve
                CADCollar = frmJumpsuits.CADCollar
                'created 
                'QMS Rel 2.2
                '13 MAR 13
                giGarmentType = 5
                frmJumpsuits.MdiParent = frmMain
                frmJumpsuits.WindowState = FormWindowState.Maximized
                frmJumpsuits.Show()
                Call UpdateStyle()
            Case "frmPants"
                gsFormFlag = "frmPants"
                gActiveCAD = frmPants.CAD1
                gsDrawFrontCAD = frmPants.CAD2
                gsDrawBackCAD = frmPants.CAD3
                CAD1 = frmPants.CAD1
                'General
                CADUPocket = frmPants.CADUPocket
                CADLPocket = frmPants.CADLPocket

                'created 
                'QMS Rel 2.2
                '13 MAR 13
                giGarmentType = 6
                frmPants.MdiParent = frmMain
                frmPants.WindowState = FormWindowState.Maximized
                frmPants.Show()
                Call UpdateStyle()
            Case "frmSkirts"
                gsFormFlag = "frmSkirts"
                gActiveCAD = frmSkirts.CAD1
                gsDrawFrontCAD = frmSkirts.CAD2
                gsDrawBackCAD = frmSkirts.CAD3
                CAD1 = frmSkirts.CAD1
                'General
                CADUPocket = frmSkirts.CADUPocket
                CADLPocket = frmSkirts.CADLPocket

                'created 
                'QMS Rel 2.2
                '13 MAR 13
                giGarmentType = 8
                frmSkirts.MdiParent = frmMain
                frmSkirts.WindowState = FormWindowState.Maximized
                frmSkirts.Show()
                Call UpdateStyle()
            Case "frmActivewear"
                gsFormFlag = "frmActivewear"
                gActiveCAD = frmActivewear.CAD1
                gsDrawFrontCAD = frmActivewear.CAD2
                gsDrawBackCAD = frmActivewear.CAD3
                CAD1 = frmActivewear.CAD1
                'General
                CADSleeve = frmActivewear.CADSleeve
                CADCollar = frmActivewear.CADCollar


                'created 
                'QMS Rel 2.2
                '13 MAR 13
                'Added activewear
                '14 JUL 11
                giGarmentType = 10
                frmActivewear.MdiParent = frmMain
                frmActivewear.WindowState = FormWindowState.Maximized
                frmActivewear.Show()
                Call UpdateStyle()

            Case "frmSwimwear"
                gsFormFlag = "frmSwimwear"
                gActiveCAD = frmSwimwear.CAD1
                gsDrawFrontCAD = frmSwimwear.CAD2
                gsDrawBackCAD = frmSwimwear.CAD3
                CAD1 = frmSwimwear.CAD1
                'General
                CADSleeve = frmSwimwear.CADSleeve
                CADCollar = frmSwimwear.CADCollar


                'created 
                'QMS Rel 2.2
                '13 MAR 13
                'Added swimwear
                '14 JUL 11
                giGarmentType = 11
                frmSwimwear.MdiParent = frmMain
                frmSwimwear.WindowState = FormWindowState.Maximized
                frmSwimwear.Show()
                Call UpdateStyle()
            Case "frmInfants"
                gsFormFlag = "frmInfants"
                gActiveCAD = frmInfants.CAD1
                gsDrawFrontCAD = frmInfants.CAD2
                gsDrawBackCAD = frmInfants.CAD3
                CAD1 = frmInfants.CAD1
                'General
                CADSleeve = frmInfants.CADSleeve
                CADCollar = frmInfants.CADCollar

                giGarmentType = 9 'QMS Rel 2.2
                'DEMO
                frmInfants.MdiParent = frmMain
                frmInfants.WindowState = FormWindowState.Maximized
                frmInfants.Show()
                Call UpdateStyle()
            Case "frmAccessories"
                gsFormFlag = "frmAccessories"
                gActiveCAD = frmAccessories.CAD1
                ' Accessories sets only gActiveCAD and CAD1. gsDrawFrontCAD, gsDrawBackCAD and the
                ' sleeve, collar and pocket references keep their earlier targets.
                CAD1 = frmAccessories.CAD1
                'created 
                'QMS Rel 2.2
                '13 MAR 13
                giGarmentType = 12
                frmAccessories.MdiParent = frmMain
                frmAccessories.WindowState = FormWindowState.Maximized
                frmAccessories.Show()
                Call UpdateStyle()

            ' The remaining cases are non-garment screens. None of them calls UpdateStyle or
            ' changes giGarmentType, and only frmPrint retargets CAD globals.
            Case "frmFullScreen"
                frmFullScreen.MdiParent = frmMain
                frmFullScreen.WindowState = FormWindowState.Maximized
                frmFullScreen.Show()
            Case "frmGuideSheet"
                ' frmGuideSheet and frmReprint are left in their default window state; every other
                ' case here is maximized.
                frmGuideSheet.MdiParent = frmMain
                frmGuideSheet.Show()
            Case "frmCatalog"
                frmCatalog.MdiParent = frmMain
                frmCatalog.WindowState = FormWindowState.Maximized
                frmCatalog.Show()

            Case "frmDefaults"
                frmDefaults.MdiParent = frmMain
                frmDefaults.WindowState = FormWindowState.Maximized
                frmDefaults.Show()
            Case "frmMeasure"
                frmMeasure.MdiParent = frmMain
                frmMeasure.WindowState = FormWindowState.Maximized
                frmMeasure.Show()
            Case "frmPrint"
                ' gActiveCAD points at frmPrint's CADAll control, while front and back drawing use
                ' its CAD2 and CAD3 as on the garment forms. CAD1 is not reassigned.
                gActiveCAD = frmPrint.CADAll
                gsDrawFrontCAD = frmPrint.CAD2
                gsDrawBackCAD = frmPrint.CAD3

                frmPrint.MdiParent = frmMain
                frmPrint.WindowState = FormWindowState.Maximized
                frmPrint.Show()

            Case "frmReprint"
                frmReprint.MdiParent = frmMain
                frmReprint.Show()

            Case "frmSave"
                frmSave.MdiParent = frmMain
                frmSave.WindowState = FormWindowState.Maximized
                frmSave.Show()
            Case "frmSettings"
                frmSettings.MdiParent = frmMain
                frmSettings.WindowState = FormWindowState.Maximized
                frmSettings.Show()
            Case "frmYardage"
                frmYardage.MdiParent = frmMain
                frmYardage.WindowState = FormWindowState.Maximized
                frmYardage.Show()

            Case "frmWelcome"
                frmWelcome.MdiParent = frmMain
                frmWelcome.WindowState = FormWindowState.Maximized
                frmWelcome.Show()
        End Select
    End Sub

    ''' <summary>
    ''' Hides the form named by gsFormFlag without disposing it, so the same instance can be shown
    ''' again. frmDefaults and frmGuideSheet have no case here, so a flag naming them hides nothing.
    ''' </summary>
    Friend Sub HideForm()
        Select Case gsFormFlag

            Case "frmCatalog"
                frmCatalog.Hide()
            Case "frmFullScreen"
                frmFullScreen.Hide()
            Case "frmMeasure"
                frmMeasure.Hide()
            Case "frmPrint"
                frmPrint.Hide()
            Case "frmReprint"
                frmReprint.Hide()
            Case "frmSave"
                frmSave.Hide()
            Case "frmSettings"
                frmSettings.Hide()
            Case "frmWelcome"
                frmWelcome.Hide()
            Case "frmYardage"
                frmYardage.Hide()

            Case "frmTops"
                frmTops.Hide()
            Case "frmJumpsuits"
                frmJumpsuits.Hide()

            Case "frmPants"
                frmPants.Hide()
            Case "frmSkirts"
                frmSkirts.Hide()

            Case "frmActivewear"
                frmActivewear.Hide()
            Case "frmSwimwear"
                frmSwimwear.Hide()

            Case "frmInfants"
                frmInfants.Hide()

            Case "frmAccessories" 'created 
                'QMS Rel 2.2
                '13 MAR 13

                frmAccessories.Hide()
        End Select
    End Sub
    ''' <summary>
    ''' Disposes the form named by gsPrevFormLoadedFlag, like UnloadPrevFormLoaded but over a wider
    ''' set. That set includes frmFullScreen, frmReprint, frmDefaults, frmYardage, frmActivewear,
    ''' frmSwimwear and frmInfants, but not the "frmBlouses" name. gsPrevFormLoadedFlag is left
    ''' unchanged.
    ''' </summary>
    Friend Sub UnloadForm()
        'Move code from modUnLoad
        Select Case gsPrevFormLoadedFlag

            Case "frmCatalog"
                frmCatalog.Dispose()
            Case "frmFullScreen"
                frmFullScreen.Dispose()
            Case "frmMeasure"
                frmMeasure.Dispose()
            Case "frmPrint"
                frmPrint.Dispose()
            Case "frmReprint"
                frmReprint.Dispose()
            Case "frmSave"
                frmSave.Dispose()
            Case "frmSettings"
                frmSettings.Dispose()
            Case "frmDefaults"
                frmDefaults.Dispose()
            Case "frmWelcome"
                frmWelcome.Dispose()
            Case "frmYardage"
                frmYardage.Dispose()

            Case "frmTops"
                frmTops.Dispose()
            Case "frmJumpsuits"
                frmJumpsuits.Dispose()
            Case "frmPants"
                frmPants.Dispose()
            Case "frmSkirts"
                frmSkirts.Dispose()

            Case "frmActivewear"
                frmActivewear.Dispose()
            Case "frmSwimwear"
                frmSwimwear.Dispose()

            Case "frmInfants"
                frmInfants.Dispose()

            Case "frmAccessories" 'created 
                'QMS Rel 2.2
                '13 MAR 13

                frmAccessories.Dispose()
        End Select
    End Sub

    ''' <summary>
    ''' Tears down the current form. When the previous form was frmMeasure, it first draws for the
    ''' body type: 0 calls DrawWomen, 1 DrawMen and 2 DrawChild. Unlike ChangeGarmentType, a
    ''' BodyType outside 0 to 2 draws nothing here.
    ''' </summary>
    Friend Sub UnloadForms()
        '**E5.0.0.0 QMS Rel 3.0
        'Body Type = Both

        Select Case udtGlobal.BodyType 'created 
            'QMS Rel 2.2
            '13 MAR 13

            Case Is = 0
                If (gsPrevFormLoadedFlag = "frmMeasure") Then
                    DrawWomen()
                End If
            Case Is = 1
                If (gsPrevFormLoadedFlag = "frmMeasure") Then
                    DrawMen()
                End If
            Case Is = 2
                If (gsPrevFormLoadedFlag = "frmMeasure") Then
                    DrawChild()
                End If
        End Select
        ' frmDefaults and frmGuideSheet have no case here, so they stay undisposed, yet the flag
        ' is still cleared below.
        Select Case gsFormFlag

            Case "frmCatalog"
                frmCatalog.Dispose()
            Case "frmFullScreen"
                frmFullScreen.Dispose()
            Case "frmMeasure"
                frmMeasure.Dispose()
            Case "frmPrint"
                frmPrint.Dispose()
            Case "frmReprint"
                frmReprint.Dispose()
            Case "frmSave"
                frmSave.Dispose()
            Case "frmSettings"
                frmSettings.Dispose()
            Case "frmWelcome"
                frmWelcome.Dispose()
            Case "frmYardage"
                frmYardage.Dispose()

            Case "frmTops"
                frmTops.Dispose()
            Case "frmJumpsuits"
                frmJumpsuits.Dispose()
            Case "frmPants"
                frmPants.Dispose()
            Case "frmSkirts"
                frmSkirts.Dispose()

            Case "frmActivewear"
                frmActivewear.Dispose()
            Case "frmSwimwear"
                frmSwimwear.Dispose()

            Case "frmInfants"
                frmInfants.Dispose()
            Case "frmAccessories" 'created 
                'QMS Rel 2.2
                '13 MAR 13

                frmAccessories.Dispose()
        End Select
        ' The cleared flag matches no form name in ShowForm, HideForm, UnloadForms or
        ' GetStyleScreenFlag. Until gsFormFlag is set again, those calls do nothing or return
        ' False.
        gsFormFlag = ""
    End Sub


    ''' <summary>
    ''' Builds paths under the Contents\HTML folder for the summary, guide sheet and glossary pages
    ''' and for the temporary pattern, front and back images, and checks whether each file exists.
    ''' </summary>
    Friend Sub KillTempFiles()
        '**E5.0.0.14
        'Implemented Applying Waves changes for Single Colors and Riga:
        'Do not delete Temp_SC.cms or Temp_SC_R.cms file here 
        'since they are required to load back the original riga 
        'after entering the Riga screen of the wave when pattern is disabled
        'after applying a wave gets disabled


        Dim sPath As String
        Try
            ' gsSystemPath is joined with a leading backslash. A system path of X therefore gives
            ' X\Contents\, and each file below is looked up at X\Contents\HTML\<name>.
            sPath = gsSystemPath & "\Contents\"
            If System.IO.File.Exists(sPath & "HTML\Summary.html") Then
            End If
            If System.IO.File.Exists(sPath & "HTML\GuideSheet.html") Then
            End If
            If System.IO.File.Exists(sPath & "HTML\Glossary.html") Then
            End If
            If System.IO.File.Exists(sPath & "HTML\Temp_Patterns.png") Then
            End If
            If System.IO.File.Exists(sPath & "HTML\Temp_Front.png") Then
            End If
            If System.IO.File.Exists(sPath & "HTML\Temp_Back.png") Then
            End If
        Catch ex As Exception
            ' Reports the error through GeneralError, passing the exception along with this
            ' method's name, which is read by reflection rather than written out.
            Dim currentMaethod As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(currentMaethod, ex)
        End Try
    End Sub

End Module
