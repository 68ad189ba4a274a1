''' <summary>
''' Declares the program-wide state that forms and drawing code share: file locations under the
''' application folder, a document server for report files, status flags, and the measurements,
''' lengths and construction points handed from one pattern step to the next. Each field here is a
''' Friend member of a module, so all code in the assembly reads and writes the same single copy. A
''' value set by one screen therefore stays in place for the next until something overwrites it.
''' Initialisers run in declaration order before the module is first used, which is why gsSystemPath
''' and wordProcessor come before the fields built from them. Fields without initialisers start at
''' their type's default.
''' </summary>
Module modGlobals

   ''' <summary>
   ''' The folder of the running application, read once at initialisation. Each Contents path below
   ''' is built from it at that moment, so assigning gsSystemPath later does not move those paths.
   ''' </summary>
   Friend gsSystemPath As String = My.Application.Info.DirectoryPath
   ''' <summary>
   ''' The operating system's descriptive name, read once at startup. It is text, so any test on it
   ''' is a string comparison.
   ''' </summary>
   Friend gsWinVer As String = My.Computer.Info.OSFullName
   ''' <summary>
   ''' Has no initialiser, unlike the paths around it, so it stays Nothing until code sets it.
   ''' </summary>
   Friend gsDrawingsPath As String
   Friend gsPrintHelpHTML As String = gsSystemPath + "\Contents\HTML\PrintHelp.html"
   Friend gsMeasHelpHTML As String = gsSystemPath + "\Contents\HTML\MeasHelp.html"
   Friend gsMeasChartHTML As String = gsSystemPath + "\Contents\HTML\Chart.html"
   Friend gsHelpHTML As String = gsSystemPath + "\Contents\HTML\Help.html"
   Friend gsTempPatterns As String = gsSystemPath + "\Contents\Patterns.las"
   Friend gsArticleHTML As String = gsSystemPath + "\Contents\HTML\article.html"
   ''' <summary>
   ''' Both summary paths name .docx files under Contents\Summary, whatever their field names say.
   ''' </summary>
   Friend gsDefaultsRTF As String = gsSystemPath + "\Contents\Summary\defaults.docx"
   Friend gsSummaryRTF As String = gsSystemPath + "\Contents\Summary\summary.docx"
   ''' <summary>
   ''' One document server for the whole program, created during module initialisation. Code that
   ''' loads or edits through it works on the same document, so content stays there until it is
   ''' replaced or cleared.
   ''' </summary>
   Friend wordProcessor As New DevExpress.XtraRichEdit.RichEditDocumentServer()
   ''' <summary>
   ''' Captures wordProcessor.Document once, so it must be declared after wordProcessor. If
   ''' wordProcessor were later given a new server, doc would still refer to the old server's
   ''' document.
   ''' </summary>
   Friend doc As DevExpress.XtraRichEdit.API.Native.Document = wordProcessor.Document
   ''' <summary>
   ''' Unlike the file paths above, this is a folder and ends with a backslash, so a file name can
   ''' be appended directly.
   ''' </summary>
   Friend gsReprintsPath As String = gsSystemPath + "\Contents\Reprints\SE\"
   Friend gbCommaSep As Boolean
   Friend gbUseUSCulture As Boolean
   Friend gbSaveClickedFlag As Boolean
   Friend gbPrintDoc As Boolean
   Friend gbResetArrowColor As Boolean
   ''' <summary>
   ''' Includes the leading dot, so it is appended straight onto a base name.
   ''' </summary>
   Friend gsChartsExt As String = ".sdf"
   Friend gsChartsData As String
   Friend gsStylesData As String
   Friend gsPhotosData As String
   Friend gsPatternsConn As String
   ''' <summary>
   ''' A dynamic array with no bounds, so it is Nothing until ReDim or an assignment gives it one.
   ''' Reading its Length or an element before that throws a NullReferenceException.
   ''' </summary>
   Friend gsItemList() As String
   Friend gbShowAllFiles As Boolean
   Friend giPieceCounter As Integer

   ' Variables that hold dimensions for pattern pieces in Base Size
   Friend gsBaseSizeName As String
   Friend gdFacingLength As Double
   Friend gdFacingWidth As Double
   Friend gdpRollLineTop As Point2d
   Friend gdtummyAdjAngle As Double
   Friend gdSideButtonNeckLength As Double
   Friend gdAWidth As Double
   Friend gdALength As Double
   Friend gdADiameter As Double
   Friend gdAHeight As Double
   Friend gdADepth As Double
   Friend gdAroundHead As Double
   Friend gsHelpFlag As String
   Friend giMenuFlag As Integer

   ' Added for zalvaNia 8.0
   Friend gbPocketFile As Boolean
   Friend gbFullScreenFlag As Boolean
   ' End of added for zalvaNia 8.0
   Friend gsSendFlag As String
   Friend gdFKneeWidth As Double
   Friend gdBKneeWidth As Double
   Friend gdGussetLength As Double
   ''' <summary>
   ''' Declared without New, so each holds Point2d's default until assigned, which is Nothing if
   ''' Point2d is a class. The eight points declared with New below are built during initialisation
   ''' instead.
   ''' </summary>
   Friend gdpP1 As Point2d
   Friend gdpP2 As Point2d
   Friend gdpP3 As Point2d
   ' Added 20220901
   Friend gdpLBNeckPt As New Point2d
   Friend gdpLBShoulderPt As New Point2d
   Friend gdpLBArmDepth As New Point2d
   Friend gdpLBSideWaist As New Point2d
   Friend gdpCfWaistPt As New Point2d
   Friend gdpCbWaistPt As New Point2d
   Friend gdpCfHem As New Point2d
   Friend gdpCbHem As New Point2d
   ' End of additions
   Friend giStyleFlag As Integer
   Friend gbLayoutSet As Boolean
   Friend gbDrawingHasChanged As Boolean
   Friend gbSelectFlag As Boolean
   Friend gdpP0 As Point2d
   ''' <summary>
   ''' Like gsItemList, this has no bounds until sized, and indexing it before then fails.
   ''' </summary>
   Friend gTempEHandles() As Long
   Friend giEntityCount As Integer
   Friend giUndoLevel As Integer
   Friend glClickCount As Integer
   Friend gbShowUpdate As Boolean
   Friend gsReportDocLoad As String  ' Added for RichEdit Report
   Friend gsReportDocSave As String   ' Added for RichEdit Report
   Friend gbLandscapeMode As Boolean
   Friend gdCFLength As Double
   Friend gdCBLength As Double
   Friend gbShoulderGathers As Boolean
   Friend gbShoulderEase As Boolean
   Friend gbComboFacing As Boolean
   Friend gbSetFrontNeck As Boolean
   Friend gbSetBackNeck As Boolean
   Friend gbSetFrontClosure As Boolean
   Friend gbSetBackClosure As Boolean
   Friend gbSetFrontDarts As Boolean
   Friend gbSetBackDarts As Boolean
   Friend gbSetCollars As Boolean
   Friend gbSetHemShape As Boolean
   Friend gbSetHemTreatment As Boolean
   Friend gbResetShoulderLength As Boolean
   Friend gbStyleNameExists As Boolean
   Friend gbShowMovies As Boolean
   Friend gbShirtSleeve As Boolean
   Friend gbSaveStyle As Boolean
   Friend gbOpenStyle As Boolean
   Friend gbPrintStyle As Boolean
   Friend gsBodyShape As String
   Friend gsDifficultyLevel As String

   ' Arrays to hold pattern information
   Friend giGlossaryStepCounter As Integer
   Friend giNumPatterns As Integer
   ''' <summary>
   ''' Nothing here links giNumPatterns to the size of gsPatternNames. Each is set on its own, and
   ''' the array is Nothing until sized.
   ''' </summary>
   Friend gsPatternNames() As String
   Friend gbShowAllGlossaryEntries As Boolean    ' Flag to show all glossary entries
   Friend gbShowAllHandbookEntries As Boolean
   Friend gbShowAllMeasuresEntries As Boolean

   Friend giAccessoryType As Integer
   Friend giAccessory As Integer
   Friend gdpEmpireFSideWaist As Point2d
   Friend gdpEmpireBSideWaist As Point2d
   Friend gdSideFrontXOffset As Double
   Friend gdBellyAdjAngle As Double
   Friend gdCbIndent As Double
   Friend gdWristCir As Double ' Added for Sleeves
   Friend gdSideseam As Double
   Friend gdCfl As Double  ' Fabric CF length, b/c gdCFLength is used for BROThanks and Ruffles
   Friend gdCbl As Double  ' Fabric CB length, b/c gdCBLength is used for BROThanks and Ruffles
   Friend gdShWrist As Double
   Friend gdThighCir As Double
   Friend gdCrotchDepth As Double
   Friend gdFSlope As Double  ' Added to mimic zalvaNia 6 and indications on paper slopers
   Friend gdBSlope As Double  ' Added to mimic zalvaNia 6 and indications on paper slopers
   Friend gsFormFlag As String
   Friend gsPrevFormLoadedFlag As String
   Friend gbHideForm As Boolean
   Friend gbOpenChart As Boolean
   Friend gbReprint As Boolean
   ''' <summary>
   ''' An Integer, not the GarmentType enum. Comparing it with GarmentType.Skirt compares against 8,
   ''' and numbers with no enum member, such as 1 or 7, are stored without complaint. Left unset it
   ''' is 0, which matches GarmentType.Individual.
   ''' </summary>
   Friend giGarmentType As Integer
   Friend giTempGarmentType As Integer
   Friend giProgramFlag As Integer
   Friend gsUpdateLink As String
   Friend gbInternetConnection As Boolean
   Friend gbRetailMode As Boolean
   Friend giUpdateFields As Integer
   Friend gbReleaseMode As Boolean
   Friend giModuleFlag As Integer
   Friend gbShowHelp As Boolean
   Friend gbPrint As Boolean
   ''' <summary>
   ''' These hold references to CAD controls rather than controls of their own. They are Nothing
   ''' until assigned, and assigning one makes the field and its source refer to the same control
   ''' object.
   ''' </summary>
   Friend gsDrawFrontCAD As CADEngine.NET.CADControl
   Friend gsDrawBackCAD As CADEngine.NET.CADControl
   Friend giPrintMarks As Integer
   Friend giPrintSettings As Integer
   Friend gsUpdateSetting As String

   ''' <summary>
   ''' An Integer and a different field from the Boolean gbSaveClickedFlag, despite the similar
   ''' name. Setting one does not touch the other.
   ''' </summary>
   Friend iSaveClickedFlag As Integer
   Friend gsPathName As String
   Friend gsFileName As String
   Friend gsErrMsg As String
   Friend gsPieceName As String

   Friend gdWildCutAngle As Double
   Friend gdpCbPleatAtNeck As Point2d
   Friend gbTorsoFile As Boolean '  If CAD files exists
   Friend gbCollarFile As Boolean
   Friend gbSleeveFile As Boolean
   Friend gbLowerFile As Boolean
   Friend gbFacingFile As Boolean
   Friend gbUPocketFile As Boolean
   Friend gbLPocketFile As Boolean
   Friend gbStyleSaved As Boolean '   If on file, operator has saved style if ok to modify
   Friend gbPatternsSaved As Boolean
   Friend gbLoadCatalogStyle As Boolean
   Friend gbLoadStyle As Boolean
   Friend gbCalcMeasures As Boolean
   ''' <summary>
   ''' The picture file that the pattern screens save the front and back drawings to.
   ''' </summary>
   Friend gsImageName As String
   ''' <summary>
   ''' Set when a warning has been given for the current pattern; printing then stops quietly.
   ''' Nothing sets it yet, so it stays False.
   ''' </summary>
   Friend gbWarningFlag As Boolean

   ''' <summary>
   ''' Garment type (giGarmentType) as the guide sheets and knit patterns name it, and the body
   ''' type (udtGlobal.BodyType) of an individual's chart: 0 women. Kinds that are not a garment
   ''' type of the styles databases get codes from 100 up.
   ''' </summary>
   Friend Enum GarmentType
      ''' <summary>
      ''' Zero is also the default of any unassigned Integer, so an unset giGarmentType or
      ''' udtDefault.GarmentType reads as Individual.
      ''' </summary>
      Individual = 0
      Blouse = 2
      Dress = 3
      ''' <summary>
      ''' Shares the value 3 with Dress, as Vest, Coveralls, Pant, Aprons and Briefs share theirs.
      ''' Aliases compare equal, so a Select Case arm for one matches the other. Turning 3 back into
      ''' a name with ToString may return either alias.
      ''' </summary>
      DressCloth = 3
      Tailored = 4
      Vest = 4
      Jumpsuit = 5
      Coveralls = 5
      Pants = 6
      Pant = 6
      Skirt = 8
      intGown = 9
      Bodysuit = 10
      Accessories = 12
      Aprons = 12
      Bustier = 13
      Briefs = 13
      ''' <summary>
      ''' Values jump from 13 to 107, so a test such as value &lt;= 13 separates the styles-database
      ''' types from these two.
      ''' </summary>
      NightGown = 107
      DollClothes = 108
   End Enum

   ''' <summary>Hemline sweep (udtStyle.HemlineSweep): 1 straight, 2 flared.</summary>
   Friend Enum HemSweep
      ''' <summary>
      ''' No member has the value 0. A HemSweep variable that was never assigned holds 0 and so
      ''' matches neither Straight nor Flared.
      ''' </summary>
      Straight = 1
      Flared = 2
   End Enum

   ''' <summary>
   ''' Body side (giFBodySide, giBBodySide) a pattern half is drawn on: 0 the first half of the
   ''' front or back; 1 is the mirrored half.
   ''' </summary>
   Friend Enum eSides
      sFront = 0
      sBack = 0
   End Enum


   Friend giMeasIndex As Integer
   Friend giPrintSaveFlag As Integer
   Friend giShowWelcomeFlag As Integer
   Friend giMovieFlag As Integer
   Friend gbArmholeFlag As Boolean
   Friend gbNeckFlag As Boolean
   Friend gbCrotchToolFlag As Boolean
   Friend giComponentFlag As Integer
   Friend giTempComponentFlag As Integer
   Friend giTextChangeFlag As Integer
   Friend gbChartLoadedFlag As Boolean
   Friend gbFlareCf As Boolean
   Friend gbBackShoulderDart As Boolean
   Friend gbLengthChanged As Boolean
   Friend giArmPieceType As Integer
   Friend giNeckPieceType As Integer
   Friend giPantPieceType As Integer
   ''' <summary>
   ''' Plain Integers rather than the eSides enum, so any whole number can be stored in them.
   ''' </summary>
   Friend giFBodySide As Integer
   Friend giBBodySide As Integer

   'Meaurement variables
   Friend gdFrontChest As Double
   Friend gdBackChest As Double
   Friend gdFrontHip As Double
   Friend gdBackHip As Double
   Friend gdFrontWaist As Double
   Friend gdBackWaist As Double
   Friend gdFYokeLength As Double
   Friend gdBYokeLength As Double
   Friend gdBicepWidth As Double
   Friend gdFCrotchLength As Double
   Friend gdBCrotchLength As Double
   Friend gdSleeveOverarmLength As Double
   Friend gdFWaistLength As Double
   Friend gdBWaistLength As Double
   Friend gdFinWrist As Double
   Friend gdFNeckLength As Double
   Friend gdBNeckLength As Double
   Friend gdFCapLength As Double
   Friend gdBCapLength As Double
   Friend gdFLegLength As Double
   Friend gdBLegLength As Double

   '  Save options in Catalog dialog
   Friend gbSaveDefaults As Boolean
   Friend gbSaveSlopers As Boolean
   Friend gbSaveBlouses As Boolean
   Friend gbSaveDresses As Boolean
   Friend gbSaveJackets As Boolean
   Friend gbSaveJumpsuits As Boolean
   Friend gbSavePants As Boolean
   Friend gbSaveSheaths As Boolean
   Friend gbSaveSkirts As Boolean
   Friend gbSaveKnitTops As Boolean

   Friend gdpNeckTop As Point2d  ' Point for Neckline tool
   Friend gdpNeckBottom As Point2d  ' Point for Neckline tool

   'The following are left over from zalvaNia 7--I didn't delete them because the second 
   'form and its class don't use the pattern making tools or functions
   Friend gdpRightDartInt1 As Point2d
   Friend gdpLeftDartInt1 As Point2d
   Friend gdpRightDartInt2 As Point2d
   Friend gdpLeftDartInt2 As Point2d
   Friend gdpFSkirtDartPtHemInt As Point2d
   Friend gdpBSkirtDartPtHemInt As Point2d
   Friend gdpCfNeckPt As Point2d
   Friend gdpCenterTop As Point2d ' Point at the CF and the bodice top (placed after dart) 
   Friend gdpCenterBottom As Point2d ' Point at the CF and the bust line 
   Friend gdpFSideHem As Point2d
   Friend gdpBSideHem As Point2d
   Friend gdpCbNeck As Point2d
   Friend gdpBDartMidNeck As Point2d
   Friend gdpMidFSideWaist As Point2d
   Friend gdpMidBSideWaist As Point2d
   Friend gdpMidCbWaist As Point2d
   Friend gdpFSideWaist As Point2d
   Friend gdpBSideWaist As Point2d
   Friend gdpDrapedFNeckPt As Point2d
   Friend gdpLeftBackDt As Point2d
   Friend gdpRightBackDt As Point2d
   Friend gdpFShldPt As Point2d
   Friend gdpBShldPt As Point2d
   Friend gdpBShoulderDtPt As Point2d
   Friend gdpCfPleatAtNeck As Point2d
   Friend gdpFNeckPt As Point2d
   Friend gdpBNeckPt As Point2d
   Friend gdpEmpireFRDart As Point2d
   Friend gdpEmpireFLDart As Point2d
   Friend gdpEmpireBRDart As Point2d
   Friend gdpEmpireBLDart As Point2d
   Friend gdpMidFNeckPt As Point2d
   Friend gdpMidBNeckPt As Point2d
   Friend gdpMidFCenterPt As Point2d
   Friend giStretchFactor As Integer   '  For Bodice And Skirt
   Friend gdEmpireBWaistLen As Double
   Friend gdFSideseamLength As Double
   Friend gdEmpireSideLength As Double
   Friend gdFLowerSideLength As Double
   Friend gdEmpireFWaistLength As Double
   Friend gdEmpireBWaistLength As Double
   Friend gdEmpireSideseamLength As Double
   Friend gdEmpireBSideWaistLength As Double
   Friend gdUFWaistLength As Double
   Friend gdUBWaistLength As Double
   Friend gdFBottomBand As Double
   Friend gdTopElastic As Double
   Friend gdBottomElastic As Double
   Friend gdFLTopBand As Double
   Friend gdBLBottomBand As Double
   Friend gdBLTopBand As Double
   Friend gdBMidBottomBand As Double
   Friend gdBRTopBand As Double
   Friend gdBRBottomBand As Double
   Friend gdFLBottomBand As Double
   Friend gdFRBottomBand As Double
   Friend gdNecklineElastic As Double
   Friend gdFNeckBinding As Double
   Friend gdBNeckBinding As Double
   Friend gdFArmholeBinding As Double
   Friend gdBArmholeBinding As Double
   Friend gdRFNeckBinding As Double
   Friend gdRBNeckBinding As Double
   Friend gdLFNeckBinding As Double
   Friend gdLBNeckBinding As Double
   Friend gdBodyWidth As Double
   Friend gdDesignEase As Double
   Friend gdFStWaistLen As Double
   Friend gdBStWaistLen As Double
   Friend gdTempLength As Double
   Friend gdFHemlineExt As Double
   Friend gdBHemlineExt As Double
   ''' <summary>
   ''' Booleans placed among the hemline Doubles, both starting False.
   ''' </summary>
   Friend gbFDartHemInt As Boolean
   Friend gbBDartHemInt As Boolean
   Friend gdHemLength As Double
   Friend gdFHemline As Double
   Friend gdBHemline As Double
   Friend gdpFFlareAtHem As Point2d
   Friend gdpBFlareAtHem As Point2d
   Friend gdFCapDiff As Double
   Friend gdBCapDiff As Double
   Friend gdCapDiff As Double
   Friend gdBicepArmDrop As Double
   Friend gdCapIncrement As Double
   Friend gbCapEase As Boolean
   Friend gdF2DartPosition As Double
   Friend gdB2DartPosition As Double
   Friend gdDF2DartPosition As Double
   Friend gdDB2DartPosition As Double
   Friend gdF3DartPosition As Double
   Friend gdB3DartPosition As Double
   Friend gdDF3DartPosition As Double
   Friend gdDB3DartPosition As Double
   Friend gdpNotchPt1 As Point2d
   Friend gdpNotchPt2 As Point2d
   Friend gdpNotchPt3 As Point2d
   Friend gdFShLth As Double
   Friend gdBShldDiff As Double
   Friend gbAsymmetry As Boolean
   Friend gdStartButton As Double
   Friend gdBStartButton As Double
   Friend gdFinCFLength As Double
   Friend gdFinCBLength As Double
   Friend gdFCrotch As Double
   Friend gdBCrotch As Double
   Friend gdYokeLength As Double
   Friend gdYokeJeansWaist As Double
   Friend gdRuffleLength As Double
   Friend gdShirtTailExt As Double
   Friend gdPantSsLength As Double
   ''' <summary>
   ''' An Integer among Double lengths, so it holds only whole units.
   ''' </summary>
   Friend giInseam As Integer

   ' 20 SEP 2000 NOSLEEVER
   Friend gdpFArmscyeInt As Point2d
   Friend gdpBArmscyeInt As Point2d
   Friend gdFBodArcLen As Double
   Friend gdBBodArcLen As Double
   Friend gdBRaglanUpperLength As Double
   Friend gdBRaglanLowerLength As Double
   Friend gdFRaglanUpperLength As Double
   Friend gdFRaglanLowerLength As Double
   Friend gdRaglanBNeckLength As Double
   Friend gdRaglanFNeckLength As Double
   Friend gdpRaglanFMidNeck As Point2d
   Friend gdpRaglanFMidNeck2 As Point2d
   Friend gdpRaglanBMidNeck As Point2d
   Friend gdpRaglanBMidNeck2 As Point2d
   Friend gdpFMidNeck As Point2d
   Friend gdpBMidNeck As Point2d
   Friend gdpBArmDepth As Point2d
   Friend gdpBLowerArm As Point2d
   Friend gdpBMidArm As Point2d
   Friend gdpBMidChest As Point2d
   Friend gdpFArmDepth As Point2d
   Friend gdpFLowerArm As Point2d
   Friend gdpFMidArm As Point2d
   Friend gdpFMidChest As Point2d

   ' Sleeve SE
   Friend gdBLowerArmLength As Double
   Friend gdFLowerArmLength As Double
   Friend gdFUpperArmLength As Double
   Friend gdBUpperArmLength As Double
   Friend gdFArmLength As Double
   Friend gdBArmLength As Double
   Friend gdBArmTop As Double
   Friend gdFArmTop As Double
   Friend gdBArmBot As Double
   Friend gdFArmBot As Double
   Friend gdFArmLine As Double
   Friend gdBArmLine As Double

   '  Skirt And Shorts
   Friend gdSloperXOffset As Double
   Friend gdSloperYOffset As Double
   Friend gdSktSloperYOffset As Double
   Friend gdSloperFArmLength As Double
   Friend gdSloperBArmLength As Double
   Friend gdSloperBArmTop As Double
   Friend gdSloperFArmTop As Double
   Friend gdSloperBArmBot As Double
   Friend gdSloperFArmBot As Double
   Friend gdSloperFArmLine As Double
   Friend gdSloperBArmLine As Double
   Friend gdSleeveSloperXOffset As Double
   Friend gdSleeveSloperYOffset As Double
   Friend gdSloperBodyWidth As Double
   Friend gdBackXOffset As Double
   Friend gdSideBackXOffset As Double
   Friend gbConstPoints As Boolean
   Friend glToolID As Long
   Friend glCurrUserTool As Long
   ''' <summary>
   ''' The explicit 0 matches the default a Long would have anyway.
   ''' </summary>
   Friend glCurrZoomTool As Long = 0
   Friend glPrevUserTool As Long = 0
   ''' <summary>
   ''' Twenty-six slots, indexes 0 to 25, each starting at 0. An index outside that range throws
   ''' IndexOutOfRangeException.
   ''' </summary>
   Friend glPrevUndoTool(0 To 25) As Long
   ''' <summary>
   ''' The only Boolean in this module that starts True; every other one starts False.
   ''' </summary>
   Friend gbPrintImages As Boolean = True
   ''' <summary>
   ''' Both angles are computed once, during module initialisation, by calling DEG2RAD with 90 and
   ''' 45. Later code reads the stored results, and DEG2RAD runs before any other setup in the
   ''' program that uses them.
   ''' </summary>
   Friend gdRAngle As Double = DEG2RAD(90)
   Friend gd45Angle As Double = DEG2RAD(45)
   Friend glEHandle0 As Long
   Friend dpMin As Point2d
   Friend dpMax As Point2d
   Friend PlacePoint As Point2d
   Friend giOptClickedFlag As Integer
   Friend SidePanelFlag As Integer
   ''' <summary>
   ''' A control reference that is Nothing until assigned. Assigning it makes it refer to that same
   ''' control, not a copy.
   ''' </summary>
   Friend gActiveCAD As CADEngine.NET.CADControl
   Friend intMsgReturn As Integer  ' Used in msgbox to return action

End Module
