''' <summary>
''' Holds two program-wide records of pattern-drafting settings: Defaults, reached through
''' udtDefault, and Shell, reached through udtShell. Both are structures, so each global is one
''' value that lasts for the whole run. Until code assigns them, every number in them is 0, every
''' Boolean is False and every String is Nothing. Because they are value types, assigning udtDefault
''' or udtShell to another variable copies every field, and edits to that copy never reach the
''' global. Code that means to change the shared settings must write through the module field
''' itself. Many field names appear in both structures, but the two are separate storage, so setting
''' one never changes the other.
''' </summary>
Module modDefaultGlobals
   ' Added for MeasureDefaults Form - Sep 2010
   Friend Structure Defaults
      ''' <summary>
      ''' A plain Integer, not the GarmentType enum, so it takes values from giGarmentType without a
      ''' cast and keeps numbers the enum has no member for.
      ''' </summary>
      Friend GarmentType As Integer
      Friend TummyAdj As Double
      Friend ChestEase As Double
      Friend WaistEase As Double
      Friend HipEase As Double
      Friend CrotchEase As Double
      Friend FTorsoDartPos As Double
      Friend DartWidth As Double
      Friend KneeDepth As Double
      Friend PantKneeDepth As Double
      Friend NeckWidth As Double
      Friend NeckPoint As Double
      Friend FNeckPoint As Double  ' Changed from integer to double to allow for decimals in setting inputs.
      Friend BNeckPoint As Double   ' Changed from integer to double to allow for decimals in setting inputs.
      Friend BustDepth As Double
      Friend BustApex As Double
      Friend ArmDrop As Double
      Friend ShoulderPoint As Double
      Friend ShoulderLength As Double
      Friend ShoulderHeight As Double
      Friend FChestLevel As Double
      Friend FChestWidth As Double
      Friend BChestLevel As Double
      Friend BChestWidth As Double
      Friend UFDartLength As Double
      Friend UBDartLength As Double
      Friend LFDartLength As Double
      Friend LBDartLength As Double
      Friend FDartPosition As Double
      Friend BDartPosition As Double
      Friend BTorsoDartPos As Double
      Friend DartOverride As Double
      Friend BShoulderDartLength As Double
      Friend SideArmPoint As Double
      Friend SideWaistPoint As Double
      Friend SideHipPoint As Double
      Friend NeckPieceType As Integer
      Friend PieceType As Integer  ' Added for Sleeve piece types
      Friend PantPieceType As Integer

      ' SE Shorts Vars
      Friend SSMove As Double
      ''' <summary>
      ''' Together with SSMove above, these shorts values have namesakes in Shell (SsMove, SsDrop,
      ''' CfDrop, CbDrop). VB names ignore case, so SSMove and SsMove spell the same member name,
      ''' but each lives in its own structure.
      ''' </summary>
      Friend SsDrop As Double
      Friend CfDrop As Double
      Friend CbDrop As Double

      ' Variables for Crotch tool on Shorts form shared with SE form
      Friend FCrotchExt As Double
      ''' <summary>
      ''' Besides the front and back extensions, this structure keeps a single CrotchExt value.
      ''' Shell carries only the front and back ones, so CrotchExt has no counterpart there.
      ''' </summary>
      Friend BCrotchExt As Double
      Friend CrotchExt As Double
      Friend FCrotchHeight As Double
      Friend FCrotchWidth As Double
      Friend BCrotchHeight As Double
      Friend BCrotchWidth As Double

      Friend LowWaist As Double
      Friend HipDepth As Double
      ''' <summary>
      ''' Starts False in a fresh udtDefault, like every Boolean field here.
      ''' </summary>
      Friend WildCut As Boolean
      Friend CfExtension As Double
      Friend CbExtension As Double
      Friend BraCupShape As Integer
      Friend BraBustDepth As Double
      ' Added Nov 2022
      Friend BraBustCir As Double
      Friend BraBustPt As Double ' Placement for bust point (inches between neck points not effected by neck extension or drop)
      Friend BustRadius As Double ' Caclulate as Bust Depth =(BraBustCir-frontchest*(1+StEase)-1 in for ShLstCupShape)+(BraBustCir-frontchest*(1+StEase)-3 in for UndShldCupShape)
      Friend BustMound As Double ' Shape of the bust at the tip or highest point
      Friend BustCurve As Double ' 1 in for ShLstCupShape, 3 in for UndShldCupShape for both Frnt and Back
      ' End of added items
      Friend CfLength As Double
      Friend PantHemMove As Double
      ''' <summary>
      ''' An Integer, unlike most measurements around it, so a finished length is held in whole
      ''' units and cannot keep a fraction.
      ''' </summary>
      Friend FinLength As Integer
      Friend FNeckDepth As Double
      Friend BNeckDepth As Double

      ' Top length vars
      Friend TopWaistLen As Integer
      Friend TopHighHipLen As Integer
      Friend TopHipLen As Integer
      Friend TopMidThighLen As Integer
      Friend TopKneeLen As Integer

      ' SE Skirt 
      Friend SheathShortLen As Integer
      Friend SheathMiniLen As Integer
      Friend SheathKneeLen As Integer
      Friend SheathMidiLen As Integer
      Friend SheathMaxiLen As Integer
      Friend SheathFloorLen As Integer
      Friend SheathLenOption As Integer
      Friend SheathFinLength As Integer
      Friend SheathLengthName As String
      Friend SkirtMiniLen As Integer
      Friend SkirtKneeLen As Integer
      Friend SkirtMidiLen As Integer
      Friend SkirtMaxiLen As Integer
      Friend SkirtFloorLen As Integer
      Friend SkirtLenOption As Integer  ' Added on 18 Aug 2002
      Friend SkirtLengthName As String

      ' Sleeve SE
      Friend SleeveShortLen As Double
      Friend SleeveShortHem As Double
      Friend SleeveElbowLen As Double
      Friend SleeveElbowHem As Double
      Friend SleeveThreeQtrLen As Double
      Friend SleeveThreeQtrHem As Double
      Friend SleeveWristLen As Double
      Friend SleeveWristHem As Double
      Friend SleeveUnderarmLength As Double
      Friend SleeveHemCir As Double
      Friend SleeveLengthOption As Integer  ' Added on 24 Aug 2002

      ' Pants SE
      Friend PantAnkleLen As Integer
      Friend PantAnkleHem As Double
      Friend PantBermudaLen As Integer
      Friend PantBermudaHem As Double
      Friend PantCapriLen As Integer
      Friend PantCapriHem As Double
      Friend PantKneeLen As Integer
      Friend PantKneeHem As Double
      Friend PantShortsLen As Integer
      Friend PantShortsHem As Double
      Friend PantLengthOption As Integer  ' Added on 18 Aug 2002
      Friend PantLengthName As String
      Friend PantsFinLength As Integer
      ''' <summary>
      ''' Shell names the matching field PantsHemCir, with an s, while this one is PantHemCir.
      ''' PantsFinLength, by contrast, is spelled the same in both structures.
      ''' </summary>
      Friend PantHemCir As Double
   End Structure

   ''' <summary>
   ''' Declared without New, which for a structure still gives a usable value with every field at
   ''' its default, so fields can be read or set at once.
   ''' </summary>
   Friend udtDefault As Defaults

   ' Holds defaults for measures
   Friend Structure Shell
      Friend FDarts As Integer
      Friend FShoulderPoint As Double  ' Changed from Integer
      Friend BShoulderPoint As Double  ' Changed from Integer
      Friend WaistFit As Integer
      Friend BraCupShape As Integer
      Friend BraBustDepth As Double
      Friend BraBustCir As Double
      Friend BraBustPt As Double
      Friend BustRadius As Double ' Caclulate as Bust Depth =(BraBustCir-frontchest*(1+StEase)-1 in for ShLstCupShape)+(BraBustCir-frontchest*(1+StEase)-3 in for UndShldCupShape)
      Friend BustMound As Double
      Friend BustCurve As Double ' 1 in for ShLstCupShape, 3 in for UndShldCupShape for both front and back
      Friend CrotchWidth As Double
      Friend CfLength As Double
      Friend ShoulderPoint As Double
      Friend ShoulderLength As Double
      Friend ShoulderHeight As Double
      Friend SleeveLength As Double
      Friend SleeveHem As Double
      Friend ChestEase As Double
      Friend WaistEase As Double
      Friend HipEase As Double
      Friend CrotchEase As Double
      ''' <summary>
      ''' Shell keeps pant-specific waist and hip ease next to the general WaistEase and HipEase.
      ''' Defaults has only the general ones.
      ''' </summary>
      Friend PantWaistEase As Double
      Friend PantHipEase As Double
      Friend FNeckDepth As Double
      Friend BNeckDepth As Double
      Friend NeckWidth As Double
      Friend FNeckPoint As Double
      Friend BNeckPoint As Double
      Friend NeckPoint As Double
      Friend BustDepth As Double
      Friend BustApex As Double
      ''' <summary>
      ''' ArmDropSetting and ArmDrop are separate fields, so setting one leaves the other unchanged.
      ''' </summary>
      Friend ArmDropSetting As Double
      Friend ArmDrop As Double
      Friend DartOverride As Double
      Friend UFDartLength As Double
      Friend UBDartLength As Double
      Friend LFDartLength As Double
      Friend LBDartLength As Double
      Friend BTorsoDartPosition As Double
      Friend FDartPosition As Double
      Friend BDartPosition As Double
      ''' <summary>
      ''' Dart counts start at 0 in a fresh udtShell.
      ''' </summary>
      Friend NumFTorsoDarts As Integer
      Friend NumBTorsoDarts As Integer
      Friend NumFWaistDarts As Integer
      Friend NumBWaistDarts As Integer
      Friend UpperBackDart As Integer
      Friend BShoulderDartLength As Double
      Friend FinLength As Integer
      Friend SkirtLength As Integer
      Friend LowWaist As Double
      Friend HipDepth As Double
      Friend KneeDepth As Double
      Friend PantKneeDepth As Double
      Friend KneeWidth As Double
      Friend PantsFinLength As Integer
      Friend PantsHemCir As Double
      Friend FChestLevel As Double
      Friend FChestWidth As Double
      Friend BChestLevel As Double
      Friend BChestWidth As Double
      ''' <summary>
      ''' The crotch curve fields are Integers, while the crotch heights, widths, extensions and
      ''' breaks further down are Doubles.
      ''' </summary>
      Friend FCrotchCurve As Integer
      Friend BCrotchCurve As Integer
      Friend WildCut As Boolean
      Friend LowHipDepth As Double
      Friend FCrotchHeight As Double
      Friend BCrotchHeight As Double
      Friend FCrotchWidth As Double
      Friend BCrotchWidth As Double
      Friend SsMove As Double
      Friend CfDrop As Double
      Friend CbDrop As Double
      Friend SsDrop As Double
      Friend FCrotchExt As Double
      Friend BCrotchExt As Double
      Friend FCrotchBreak As Double
      Friend BCrotchBreak As Double
      Friend FNeckHeight As Double
      Friend FNeckWidth As Double
      Friend BNeckHeight As Double
      Friend BNeckWidth As Double
      Friend SideArmPoint As Double
      Friend SideWaistPoint As Double
      Friend SideHipPoint As Double
      Friend SleeveCapHeight As Double
      Friend TummyAdj As Double
   End Structure

   ''' <summary>
   ''' For a structure, As New Shell runs only the built-in parameterless initialisation. The result
   ''' is the same all-default value that udtDefault gets without New.
   ''' </summary>
   Friend udtShell As New Shell
End Module
