''' <summary>
''' Holds the program's shared state as module-level structure variables: display, layout, global,
''' print and text settings, the current style's option codes and draft measurements, the option
''' lists and display text that go with them, and two body measurement records. Each Friend field is
''' a single program-wide instance, so any code in the assembly reads and writes the same value
''' without passing it along. Every type here is a structure, which is a value type. Assigning one
''' of these fields to a local, or passing it ByVal, copies it, and changes to that copy are not
''' seen through the module field until it is assigned back. Several structures mirror each other by
''' member name: option codes, their text, their option lists, per-option Integers and show flags.
''' Code that moves data between them depends on those names lining up, and in places they do not.
''' </summary>
Module modStructures
    ''' <summary>
    ''' Nothing in this module assigns these fields. Until the program sets them, every member reads
    ''' as zero, False or Nothing, and Size, Point and Color members hold their empty defaults.
    ''' </summary>
    Friend udtDisplay As NewDisplayRes
    Friend udtLayout As NewLayoutSettings
    Friend udtGlobal As NewGlobalSetting
    Friend udtPrint As NewPrintSettings

    ''' <summary>
    ''' udtSetting (NewStyleSetting) and udtBaseSetting (NewBaseStyleSetting) are different types
    ''' even where member names match. One cannot be assigned to the other in a single statement, so
    ''' values pass between them member by member.
    ''' </summary>
    Friend udtSetting As NewStyleSetting
    Friend udtBaseSetting As NewBaseStyleSetting
    ''' <summary>
    ''' Holds the current style as Integer option codes, Boolean flags and strings. Code that writes
    ''' udtStyle.Member directly changes the shared value. Code that first copies udtStyle into a
    ''' local works on a private copy.
    ''' </summary>
    Friend udtStyle As NewStyle
    ''' <summary>
    ''' Text counterpart of udtStyle. Most members are Strings named like the Integer codes in
    ''' NewStyle, but not all names match: for example, LWaistline here pairs by meaning with
    ''' nothing of that exact name in NewStyle, which uses LWaist.
    ''' </summary>
    Friend udtStyleText As NewStyleText
    Friend udtText As NewTextSetting
    ''' <summary>
    ''' Boolean flags whose names repeat Integer codes in NewStyle, such as FDarts and ULength. Same
    ''' name does not mean same type, so a flag and a code cannot be assigned to each other without
    ''' conversion.
    ''' </summary>
    Friend udtShowOptions As NewShowStyleOptions
    Friend udtCount As NewStyleCount
    ''' <summary>
    ''' Every array member of udtOptions is Nothing until the program assigns or ReDims it. Reading
    ''' .Length or an element of an array that was never filled throws NullReferenceException.
    ''' </summary>
    Friend udtOptions As NewStyleOptions
    ''' <summary>
    ''' NewObjectSetting.Color starts as Color.Empty, whose IsEmpty is True, until a real colour is
    ''' assigned.
    ''' </summary>
    Friend Obj As NewObjectSetting
    ''' <summary>
    ''' New on a structure with no constructor gives the same all-zero, all-False value as a plain
    ''' declaration. This initializer therefore leaves udtAccess exactly as the default would.
    ''' </summary>
    Friend udtAccess As Accessories = New Accessories
    Friend udtImagePath As NewImagePath
    ''' <summary>
    ''' NewLength keeps its values in numbered members rather than an array, so code reaching
    ''' Length1 to Length10 or Width1 and Width2 has to name each one.
    ''' </summary>
    Friend udtLength As NewLength
    ''' <summary>
    ''' Every member of NewSummaryDetail is Boolean, so a freshly initialised udtSumDetails has
    ''' every flag False.
    ''' </summary>
    Friend udtSumDetails As NewSummaryDetail
    ''' <summary>
    ''' udtMeas and udtBaseMeas are separate Measures values. A statement such as udtMeas =
    ''' udtBaseMeas copies every member at that moment, and later edits to either one leave the
    ''' other unchanged.
    ''' </summary>
    Friend udtMeas As Measures = New Measures
    Friend udtBaseMeas As Measures = New Measures

    ''' <summary>
    ''' Draft settings whose members mostly share names with NewStyleSetting, but not entirely. Here
    ''' the neck depths are FrontNeckDepth and BackNeckDepth, where NewStyleSetting has FNeckDepth
    ''' and BNeckDepth. SktFinLength is a Double here and an Integer there. FCrotchBreak and
    ''' BCrotchBreak exist only here, while NewStyleSetting adds neck split, dart point, bust,
    ''' pocket and other members. Copying between the two has to map these by hand.
    ''' </summary>
    Friend Structure NewBaseStyleSetting
        Dim FrontNeckDepth As Double
        Dim BackNeckDepth As Double
        Dim NeckWidth As Double
        Dim NeckPoint As Double
        Dim FNeckWidth As Double
        Dim BNeckWidth As Double
        ''' <summary>
        ''' FinLength, SheathFinLength and PantsFinLength are Integer, so they hold whole numbers
        ''' only. A Double converted into them with CInt or implicitly rounds halves to even: 2.5
        ''' becomes 2 and 3.5 becomes 4.
        ''' </summary>
        Dim FinLength As Integer
        Dim SheathFinLength As Integer
        Dim PantsFinLength As Integer
        ''' <summary>
        ''' A Double here, so fractions are kept. Copying it into NewStyleSetting.SktFinLength,
        ''' which is an Integer, rounds the value by the same half-to-even rule.
        ''' </summary>
        Dim SktFinLength As Double
        Dim ShoulderPad As Double
        Dim ShoulderLength As Double
        Dim ShoulderHeight As Double
        Dim ShoulderPoint As Double
        Dim FShoulderPoint As Double
        Dim BShoulderPoint As Double
        Dim FYokeDepth As Double
        Dim BYokeDepth As Double
        Dim LYokeDepth As Double
        ''' <summary>
        ''' NumButtons and NumPleats are Integer counts. Every other measure in this block is a
        ''' Double, apart from a few flare, hem and panel values noted below.
        ''' </summary>
        Dim NumButtons As Integer
        Dim ButtonWidth As Double
        Dim NumPleats As Integer
        Dim CollarSpread As Double
        Dim CollarPoint As Double
        Dim CollarWidth As Double
        Dim NotchDepth As Double
        Dim NotchAngle As Double
        Dim NotchWidth As Double
        Dim PeakDepth As Double
        Dim LapelWidth As Double
        Dim LapelDepth As Double
        Dim LapelAngle As Double
        Dim NotchPoint As Double
        Dim Armdrop As Double
        Dim ArmDropSetting As Double
        Dim SleeveGathers As Double
        Dim SleeveHemCir As Double
        Dim SleeveLength As Double
        Dim SleeveCapHeight As Double
        Dim SleeveHemWidth As Double
        Dim SleeveElbowCir As Double
        Dim SleeveElbowDepth As Double
        Dim SleevePleatWidth As Double
        Dim SleeveCapEase As Double
        ''' <summary>
        ''' SleeveFlare is an Integer, unlike the Double sleeve values around it. Any fractional
        ''' flare is lost when it is stored here.
        ''' </summary>
        Dim SleeveFlare As Integer
        Dim SleeveCuffWidth As Double
        Dim SleeveCuffLength As Double
        Dim CfExtension As Double
        Dim CbExtension As Double
        Dim FDartPosition As Double
        Dim BDartPosition As Double
        Dim FTorsoDartPosition As Double
        Dim BTorsoDartPosition As Double
        Dim LFDartLength As Double
        Dim LBDartLength As Double
        Dim UFDartLength As Double
        Dim UBDartLength As Double
        Dim ShoulderDartPos As Double
        Dim BShoulderDartLength As Double
        Dim DartOverride As Double
        Dim SideArmPoint As Double
        Dim SideWaistPoint As Double
        Dim SideHipPoint As Double
        Dim SSMove As Double
        Dim SsDrop As Double
        Dim CfDrop As Double
        Dim CbDrop As Double
        Dim FChestWidth As Double
        Dim FChestLevel As Double
        Dim BChestWidth As Double
        Dim BChestLevel As Double
        Dim FNeckPoint As Double
        Dim BNeckPoint As Double
        Dim FNeckHeight As Double
        Dim FMidNeckWidth As Double
        Dim BNeckHeight As Double
        Dim BMidNeckWidth As Double
        Dim FCrotchBreak As Double
        Dim BCrotchBreak As Double
        Dim FCrotchExt As Double
        Dim BCrotchExt As Double
        Dim FCrotchHeight As Double
        Dim FCrotchWidth As Double
        Dim BCrotchHeight As Double
        Dim BCrotchWidth As Double
        Dim PktDepth As Double
        Dim PktOpen As Double
        Dim BagDepth As Double
        Dim LPocketHeight As Double
        Dim LPocketWidth As Double
        Dim UPocketHeight As Double
        Dim UPocketWidth As Double
        Dim LFlapHeight As Double
        Dim LFLapWidth As Double
        Dim UFLapHeight As Double
        Dim UFlapWidth As Double
        Dim PantCuffWidth As Double
        ''' <summary>
        ''' PantHemCir and PantFlare are Integer, and PantPanelWidth is a Long (64-bit). Moving
        ''' PantPanelWidth into an Integer is a narrowing conversion, and it overflows for values
        ''' beyond the Integer range.
        ''' </summary>
        Dim PantHemCir As Integer
        Dim KneeCir As Double
        Dim PantPanelWidth As Long
        Dim PantFlare As Integer
        Dim KneeDepth As Double
        Dim SkirtYokeDepth As Double
        Dim SkirtGathers As Double
        Dim HemFlare As Integer
        Dim WaistbandWidth As Double
        Dim ElasticWidth As Double
        Dim PleatWidth As Double
        Dim KickPleatHeight As Double
        Dim HipShape As Double
        Dim LowWaist As Double
        Dim HipDepth As Double
        ''' <summary>
        ''' FlareDepth, HemFlare and the hem depth and Blousing members below are Integer, so they
        ''' accept only whole numbers even though the neighbouring sizes are Double.
        ''' </summary>
        Dim FlareDepth As Integer
        Dim StrapWidth As Double
        Dim RuffleLength As Double
        Dim RuffleWidth As Double
        Dim RuffleGathers As Double
        Dim GodetHeight As Double
        Dim GodetWidth As Double
        Dim PointDepth As Double
        Dim FrontHemDepth As Integer
        Dim BackHemDepth As Integer
        Dim Blousing As Integer
        Dim RaiseWaist As Double
        Dim SeamAll As Double
        Dim FacingWidth As Double
        Dim HemWidth As Double
        Dim ChestEase As Double
        Dim WaistEase As Double
        Dim HipEase As Double
        Dim CrotchEase As Double
        Dim CfWaistDepth As Double
            Dim CbWaistDepth As Double
            Dim CasingWidth As Double
            Dim CollarBandWidth As Double
            Dim YokeGathers As Double
            ''' <summary>
            ''' The stretch type members are numbered rather than held in an array. BraStretchType0
            ''' to BraStretchType4 share their suffixes with BraStretchReduction0 to
            ''' BraStretchReduction4 below, and code pairing them has to name each one.
            ''' </summary>
            Dim PantyStretchType As Integer
            Dim BraStretchType0 As Integer
            Dim BraStretchType1 As Integer
            Dim BraStretchType2 As Integer
            Dim BraStretchType3 As Integer
            Dim BraStretchType4 As Integer
            Dim BraHeight As Double
            Dim BraCfWidth As Double
            Dim BraCfHeight As Double
            Dim BraCbHeight As Double
            Dim BraBand As Double
            Dim BraUnderarmHeight As Double
            Dim FStrapOffset As Double
            Dim BStrapOffset As Double
            Dim FStrapLength As Double
            Dim BStrapLength As Double

            ''' <summary>
            ''' StretchType and StretchReduction sit beside the four-way, panty and numbered bra
            ''' reductions as separate Doubles. Nothing in this structure keeps them in step with
            ''' one another.
            ''' </summary>
            Dim StretchType As Integer
            Dim StretchReduction As Double
            Dim FourWayStretchReduction As Double
            Dim PantyStretchReduction As Double
            Dim BraStretchReduction0 As Double
            Dim BraStretchReduction1 As Double
            Dim BraStretchReduction2 As Double
            Dim BraStretchReduction3 As Double
            Dim BraStretchReduction4 As Double

            ''' <summary>
            ''' CrotchWidth and CfLength also appear in NewStyleSetting and follow the same
            ''' per-member copying.
            ''' </summary>
            Dim CrotchWidth As Double
            Dim CfLength As Double

    End Structure

    ''' <summary>
    ''' Uses Public where the other structures use Dim. Inside a Structure both make the member
    ''' public, so access is the same. The flags bHeight, bLength, bWidth, bDepth and bCircum share
    ''' a stem with the Height, Length, Width, Depth and Circum sizes, while bDiameter, bOpenHeight
    ''' and bOpenWidth have no Double of the same stem here.
    ''' </summary>
    Friend Structure Accessories
        Public Length As Double
        Public Width As Double
        Public Height As Double
        Public Circum As Double
        Public Depth As Double
        Public SleeveOpen As Double
        Public BackWidth As Double
        Public SleeveLength As Double
        Public StrapWidth As Double
        Public StrapLength As Double
        Public AroundHead As Double
        Public bHeight As Boolean
        Public bLength As Boolean
        Public bWidth As Boolean
        Public bDiameter As Boolean
        Public bDepth As Boolean
        Public bCircum As Boolean
        Public bOpenHeight As Boolean
        Public bOpenWidth As Boolean
        ''' <summary>
        ''' HandleLength and the upper pocket sizes are stored here separately from the
        ''' UPocketHeight and UPocketWidth members of the style settings. Setting one copy does not
        ''' change the other.
        ''' </summary>
        Public HandleLength As Double
        Public UPocketHeight As Double
        Public UPocketWidth As Double
    End Structure

    ''' <summary>
    ''' Holds only two Integer dimensions, both 0 until assigned.
    ''' </summary>
    Friend Structure NewDisplayRes
        Dim Width As Integer
        Dim Height As Integer
    End Structure

    ''' <summary>
    ''' Holds program-wide strings, numeric settings, flags and saved window geometry. Its String
    ''' members are Nothing until set, and its Size and Point members start at (0, 0).
    ''' </summary>
    Friend Structure NewGlobalSetting
        Dim Program As String
        Dim SkinName As String
        Dim ProgramTitle As String
        Dim ProgramShortName As String
        Dim FileExt As String
        Dim LastUpdate As String
        ''' <summary>
        ''' BodyType is kept both as an Integer and, in sBodyType, as a String. Measures has its own
        ''' BodyType too, and nothing here keeps any of these values equal.
        ''' </summary>
        Dim BodyType As Integer
        Dim sBodyType As String
        Dim LicensedFree As Boolean
        Dim BackUpPath As String
        ''' <summary>
        ''' The units are held in four forms (Integer, Double and two Strings). No member derives
        ''' from another, so each one is assigned on its own.
        ''' </summary>
        Dim iUnits As Integer
        Dim dUnits As Double
        Dim sUnits As String
        Dim sUnitsAbr As String
        Dim sYdUnits As String
        Dim CurrPath As String
        ''' <summary>
        ''' ComputerID has an Integer form and an sComputerID String form. They are stored
        ''' independently, like the unit fields.
        ''' </summary>
        Dim ComputerID As Integer
        Dim sComputerID As String
        Dim LicenseID As Integer
        Dim LicensePW As String
        Dim SessionCode As String
        Dim ProgramFlag As Integer
        Dim Name As String
        Dim Email As String
        Dim Telephone As String
        Dim WindowState As Integer
        Dim RotateFlag As Boolean
        Dim LastOpenPath As String
        Dim LastSavePath As String
        Dim LaunchInstance As Boolean
        ''' <summary>
        ''' RoundUnits is an Integer setting and holds whole values only.
        ''' </summary>
        Dim RoundUnits As Integer
        Dim LayoutName As String
        Dim AutoUpdate As Boolean

        Dim OpenYC As Boolean
        Dim ShowSloper As Boolean
        Dim PrintSquare As Boolean
        Dim OpenExpand As Boolean
        Dim OpenStyleName As String
        Dim GetStartedTab As String
        Dim HomeNavExpand As Boolean
        Dim TouchMode As Boolean
        ''' <summary>
        ''' The form and text positions use System.Drawing.Size and Point, which are value types.
        ''' Reading formMainSize gives a copy, and changing its Width on that copy leaves the stored
        ''' size untouched.
        ''' </summary>
        Dim formMainSize As System.Drawing.Size
        Dim formMainPt As System.Drawing.Point
        Dim formHelpSize As System.Drawing.Size
        Dim formHelpPt As System.Drawing.Point
        Dim TextPt As System.Drawing.Point
        Dim formDockerPt As System.Drawing.Point
    End Structure

    ''' <summary>
    ''' Every member is a String and stays Nothing until the program assigns it.
    ''' </summary>
    Friend Structure NewImagePath
        Dim Settings As String
        Dim GuideSheets As String
        Dim ChartPhotos As String
        Dim WildStyle As String
        Dim Tech As String
        Dim Layouts As String
        Dim Temp As String
        Dim Summary As String
    End Structure

    ''' <summary>
    ''' Each layout size appears in two forms, FWidth with DisplayWidth, FLength with DisplayLength
    ''' and the selvages with their Display versions, and SpreadType is matched by the sSpread text.
    ''' Every one is a separate member, so nothing keeps a pair equal.
    ''' </summary>
    Friend Structure NewLayoutSettings
        Dim SpreadType As Integer
        Dim sSpread As String
        Dim FWidth As Double
        Dim FLength As Double
        Dim DisplayLength As Double
        Dim DisplayWidth As Double
        Dim TopSelvage As Double
        Dim BottomSelvage As Double
        Dim DisplayTopSelvage As Double
        Dim DisplayBottomSelvage As Double
        Dim Direction As Integer
        ''' <summary>
        ''' MaxX is a Double and OpenedExisting a Boolean. They start at 0 and False.
        ''' </summary>
        Dim MaxX As Double
        Dim OpenedExisting As Boolean
        Dim FabricDesc As String
    End Structure

    ''' <summary>
    ''' Numbered members cannot be indexed or looped over. A routine that needs, say, the fourth
    ''' length must name Length4 directly.
    ''' </summary>
    Friend Structure NewLength
        Dim Length1 As Double
        Dim Length2 As Double
        Dim Length3 As Double
        Dim Length4 As Double
        Dim Length5 As Double
        Dim Length6 As Double
        Dim Length7 As Double
        Dim Length8 As Double
        Dim Length9 As Double
        Dim Length10 As Double
        Dim Width1 As Double
        Dim Width2 As Double
    End Structure

    ''' <summary>
    ''' Layer, Style, Width and Type are Integer codes that start at 0, and Color starts as
    ''' Color.Empty.
    ''' </summary>
    Friend Structure NewObjectSetting
        Dim Layer As Integer
        Dim Color As System.Drawing.Color
        Dim Style As Integer
        Dim Width As Integer
        Dim Type As Integer
    End Structure

    ''' <summary>
    ''' PrintMarkStyle is a Short (16-bit), unlike the Integer scale and line width, so values
    ''' beyond -32768 to 32767 cannot be stored in it.
    ''' </summary>
    Friend Structure NewPrintSettings
        Dim PrintScale As Integer
        Dim AllToBlack As Boolean
        Dim LineWidth As Integer
        Dim PrintScaleOn As Boolean
        Dim TileSelectOn As Boolean
        Dim PieceSelectOn As Boolean
        Dim PrintMarkStyle As Short
        Dim PrintSetup As Boolean
        Dim PrintMarks As Boolean
    End Structure


    ''' <summary>
    ''' Every member is Boolean. Several names repeat Integer codes in NewStyle, so the flag and the
    ''' code are separate values that have to be set separately.
    ''' </summary>
    Friend Structure NewShowStyleOptions
        Dim FDarts As Boolean
        Dim BDarts As Boolean
        Dim WaistFit As Boolean
        Dim FTorsoDarts As Boolean
        Dim BTorsoDarts As Boolean
        Dim FWaistDarts As Boolean
        Dim BWaistDarts As Boolean
        Dim PantLegCut As Boolean
        Dim PantLenOption As Boolean
        Dim SleeveLenOption As Boolean
        Dim SheathLenOption As Boolean
        Dim SkirtLenOption As Boolean
        Dim ULength As Boolean
    End Structure

    ''' <summary>
    ''' Most option members are Integer codes that start at 0, alongside Boolean flags and String
    ''' descriptions. Many names have counterparts in NewStyleOptions, NewStyleText and
    ''' NewStyleCount, but not all: NotchShape, for instance, has a String in NewStyleText but no
    ''' options array.
    ''' </summary>
    Friend Structure NewStyle
        Dim StyleName As String

        ''' <summary>
        ''' StyleNum and DateEntered are plain Strings. Nothing here parses or checks the date.
        ''' </summary>
        Dim StyleNum As String
        Dim KnitStyle As Boolean
        Dim ShortDesc As String
        Dim FitGarment As Boolean
        Dim StyleType As Integer
        Dim DraftType As Integer
        Dim DateEntered As String
        Dim GarmentType As Integer
        Dim StyleActive As Boolean
        Dim Description As String
        Dim IsCollection As Boolean
        Dim Notes As String

        ''' <summary>
        ''' The view, swatch and fabric members are Strings and start as Nothing.
        ''' </summary>
        Dim FrontView As String
        Dim BackView As String
        Dim SideView As String
        Dim Swatch As String
        Dim Fabrics As String

        ''' <summary>
        ''' These Integer codes pair by name with the same-named String arrays in NewStyleOptions
        ''' and the Strings in NewStyleText.
        ''' </summary>
        Dim UStyle As Integer
        Dim LStyle As Integer
        Dim ULength As Integer
        Dim LWaist As Integer
        Dim FNeckline As Integer
        Dim BNeckline As Integer
        Dim UClosure As Integer
        Dim LClosure As Integer
        Dim UYoke As Integer
        Dim LYoke As Integer
        Dim NumFTorsoDarts As Integer
        Dim NumBTorsoDarts As Integer
        Dim NumFWaistDarts As Integer
        Dim NumBWaistDarts As Integer
        Dim FDarts As Integer
        Dim BDarts As Integer
        Dim LDarts As Integer
        ''' <summary>
        ''' The box pleat choices are Booleans for side, front and back, and SsBoxPleat further down
        ''' adds another. They are independent flags, so more than one can be True at once.
        ''' </summary>
        Dim SideBoxPleat As Boolean
        Dim CFBoxPleat As Boolean
        Dim CbBoxPleat As Boolean
        Dim FWaistStyle As Integer
        Dim BWaistStyle As Integer
        Dim FCrotchCurve As Integer
        Dim BCrotchCurve As Integer
        Dim CrotchCut As Integer
        Dim CollarStyleLine As Integer
        Dim CollarStyle As Integer
        Dim CollarRollType As Integer
        Dim ShawlType As Integer
        Dim NotchType As Integer
        Dim NotchShape As Integer
        Dim SleeveStyle As Integer
        Dim SleeveCuff As Integer
        Dim SleevePlacket As Integer
        Dim SleeveHemShape As Integer
        Dim SleeveGodetStyle As Integer
        Dim SleevePleat As Integer
        Dim SleeveSeam As Integer
        Dim RaglanStyle As Integer
        Dim SleeveDetachable As Boolean

        ''' <summary>
        ''' NumGores and NumTiers are Integer codes and start at 0.
        ''' </summary>
        Dim NumGores As Integer
        Dim NumTiers As Integer
        Dim SkirtLenOption As Integer
        Dim SheathLenOption As Integer
        Dim PantLenOption As Integer
        Dim SleeveLenOption As Integer
        Dim PeplumStyle As Integer
        Dim DartStyle As Integer
        Dim ArmholeType As Integer
        Dim Styleline As Integer
        Dim CbBackStyle As Integer
        Dim InsetPleats As Integer
        Dim UFlap As Integer
        Dim LFLap As Integer
            Dim UPocket As Integer
            Dim LPocket As Integer
            Dim HemlineTreatment As Integer
            Dim HemlineSweep As Integer
        ''' <summary>
        ''' The kick pleat flags are Booleans. The height that goes with them lives in the style
        ''' settings as KickPleatHeight.
        ''' </summary>
        Dim FKickPleat As Boolean
        Dim BKickPleat As Boolean
        ''' <summary>
        ''' This is a single HemShape, whereas NewStyleCount and NewStyleOptions split it into
        ''' FHemShape and BHemShape. Code mapping between them has to decide how one value relates
        ''' to the two.
        ''' </summary>
        Dim HemShape As Integer
        Dim GodetStyle As Integer
        ''' <summary>
        ''' Here the member is PantLegStyle. NewStyleCount and NewStyleOptions use LegCut, and
        ''' NewStyleText has both names.
        ''' </summary>
        Dim PantLegStyle As Integer
        Dim WildCut As Boolean
        ''' <summary>
        ''' Stored as an Integer, not as eHems. A value outside 0 to 11 is accepted without error
        ''' and simply matches no eHems member.
        ''' </summary>
        Dim PantsHemline As Integer
        Dim StrapStyle As Integer
        Dim TrainStyle As Integer
        Dim CasingStyle As Integer
        Dim BeltedFront As Boolean
        Dim BeltedBack As Boolean
        Dim FWaistPleats As Boolean
        Dim BWaistPleats As Boolean
        Dim SkirtWrapShape As Integer
        Dim SkirtFlounce As Integer
        ''' <summary>
        ''' A freshly initialised style holds 0 here, and 0 is not a member of enumLeotardLegStyle,
        ''' which starts at 1.
        ''' </summary>
        Dim LeotardLegStyle As Integer
        Dim Silhouette As Integer
        Dim Lining As Integer
        Dim MidriffStyle As Integer
        Dim BeltLoops As Boolean
        Dim KimonoStyle As Integer
        Dim SkortPanel As Boolean
        Dim YokeSeam As Integer
        Dim YokeStyle As Integer
        Dim FYoke As Boolean
        Dim BYoke As Boolean
        Dim CollarBand As Boolean
        Dim WaistFit As Integer

        ''' <summary>
        ''' The YC members repeat, by name, the width, length, top and bottom selvage and spread
        ''' type held in NewLayoutSettings. They are separate copies, so one set is not updated when
        ''' the other changes.
        ''' </summary>
        Dim YCWidth As Double
        Dim YCLength As Double
        Dim YCTopSelvage As Double
        Dim YCBotSelvage As Double
        Dim YCSpreadType As Integer

        ' Bra Styles
        Dim BraAccessibility As Integer
        ''' <summary>
        ''' Most bra members are Integer codes. Casing, CrotchPanel and the other Booleans below are
        ''' flags instead.
        ''' </summary>
        Dim BraCupCut As Integer
        Dim NumCupSeams As Integer
        Dim LowerBraBand As Integer
        Dim BraClosure As Integer
        Dim BraCupShape As Integer
        Dim UCupStyle As Integer
        Dim BraBackStyle As Integer
        ''' <summary>
        ''' Casing is a Boolean here but a String array in NewStyleOptions and a String in
        ''' NewStyleText.
        ''' </summary>
        Dim Casing As Boolean
        Dim PantyStyle As Integer
        Dim LeotardStyle As Integer
        ''' <summary>
        ''' CrotchPanel is a Boolean here, an Integer in NewStyleCount and a String array in
        ''' NewStyleOptions.
        ''' </summary>
        Dim CrotchPanel As Boolean
        Dim Ruching As Boolean
        Dim FitGarmentName As String
        Dim LacingAdj As Boolean
        Dim LappedShoulder As Boolean
        Dim Footies As Boolean
        Dim SnapCrotch As Boolean
        Dim PantGusset As Boolean
        Dim BClosure As Integer
        Dim SleeveGusset As Boolean
        Dim KneePleat As Boolean
        Dim ShoulderPlacket As Boolean
        Dim PanelStyle As Integer
        ''' <summary>
        ''' NumPleats is an Integer. The matching entry in NewStyleCount, NewStyleOptions and
        ''' NewStyleText is named Pleats.
        ''' </summary>
        Dim NumPleats As Integer
        Dim CollectionName As String
        Dim CorsetTabs As Integer
        Dim NeckFinish As Integer
        Dim DolmanSleeveStyle As Integer
        Dim IsCollectionStyle As Boolean

        ''' <summary>
        ''' The eight pocket codes are numbered members. Their suffixes match Pocket1 to Pocket8 in
        ''' NewStyleText and PktHeight1 to PktWidth8 in NewStyleSetting, so code working through
        ''' them names each one.
        ''' </summary>
        Dim Pocket1 As Integer
        Dim Pocket2 As Integer
        Dim Pocket3 As Integer
        Dim Pocket4 As Integer
        Dim Pocket5 As Integer
        Dim Pocket6 As Integer
        Dim Pocket7 As Integer
        Dim Pocket8 As Integer

        ''' <summary>
        ''' TrainWaist, TrainHemline and the two dart shapes are Integer codes. They have String
        ''' counterparts in NewStyleText but no arrays in NewStyleOptions.
        ''' </summary>
        Dim TrainWaist As Integer
        Dim TrainHemline As Integer
        Dim FDartShape As Integer
        Dim BDartShape As Integer

        Dim LapelShape As Integer
        Dim LapelStyle As Integer

        Dim SsBoxPleat As Boolean
        Dim CircleType As Integer

        ''' <summary>
        ''' ShelfBra is also a Boolean in NewStyleText. Gender is an Integer code, and NursingStyle
        ''' and Mastectomy are independent flags.
        ''' </summary>
        Dim ShelfBra As Boolean
            Dim Gender As Integer
            Dim NursingStyle As Boolean
            Dim Mastectomy As Boolean
        Dim InsetPanel As Integer
    End Structure

    ''' <summary>
    ''' Holds an Integer per option name, plus StyleName as a String. Its names mostly match
    ''' NewStyle, with some differences: LegCut, FHemShape and BHemShape, Pleats and FWaistDartStyle
    ''' appear here in place of, or without, a same-named NewStyle member.
    ''' </summary>
    Friend Structure NewStyleCount
        Dim StyleName As String
        Dim GarmentType As Integer
        Dim UStyle As Integer
        Dim LStyle As Integer
        Dim ULength As Integer
        Dim LWaist As Integer
        Dim FNeckline As Integer
        Dim BNeckline As Integer
        Dim UClosure As Integer
        Dim LClosure As Integer
        Dim BClosure As Integer
        Dim UYoke As Integer
        Dim LYoke As Integer
        Dim NumFTorsoDarts As Integer
        Dim NumBTorsoDarts As Integer
        Dim NumFWaistDarts As Integer
        Dim NumBWaistDarts As Integer
        Dim FDarts As Integer
        Dim BDarts As Integer
        Dim LDarts As Integer
        Dim FWaistStyle As Integer
        Dim BWaistStyle As Integer
        Dim FCrotchCurve As Integer
        Dim BCrotchCurve As Integer
        Dim CrotchCut As Integer
        Dim CollarStyleLine As Integer
        Dim CollarStyle As Integer
        Dim CollarRollType As Integer
        Dim ShawlType As Integer
        Dim NotchType As Integer
        Dim SleeveStyle As Integer
        Dim SleeveCuff As Integer
        Dim SleevePlacket As Integer
        Dim SleeveHemShape As Integer
        Dim SleeveGodetStyle As Integer
        Dim SleevePleat As Integer
        Dim SleeveSeam As Integer
        Dim RaglanStyle As Integer

        Dim NumGores As Integer
        Dim NumTiers As Integer
        Dim SkirtLenOption As Integer
        Dim SheathLenOption As Integer
        Dim PantLenOption As Integer
        Dim SleeveLenOption As Integer
        Dim PeplumStyle As Integer
        Dim DartStyle As Integer
        Dim ArmholeType As Integer
        Dim Styleline As Integer
        Dim CbBackStyle As Integer
        Dim InsetPleats As Integer
        Dim UFlap As Integer
        Dim LFLap As Integer
        Dim UPocket As Integer
        Dim LPocket As Integer
        Dim HemlineTreatment As Integer
        Dim HemlineSweep As Integer
        Dim FHemShape As Integer
        Dim BHemShape As Integer
        Dim GodetStyle As Integer
        Dim LegCut As Integer
        Dim PantsHemline As Integer
        Dim StrapStyle As Integer
        Dim TrainStyle As Integer
        ''' <summary>
        ''' No other structure in this module has a member called FWaistDartStyle.
        ''' </summary>
        Dim FWaistDartStyle As Integer
        Dim CasingStyle As Integer
        Dim SkirtWrapShape As Integer
        Dim SkirtFlounce As Integer
        Dim LeotardLegStyle As Integer
        Dim Silhouette As Integer
        Dim Lining As Integer
        Dim MidriffStyle As Integer
        Dim KimonoStyle As Integer
        Dim YokeSeam As Integer
        Dim YokeStyle As Integer
        Dim WaistFit As Integer

        ' Bra Styles
        Dim BraAccessibility As Integer
        Dim BraCupCut As Integer
        Dim NumCupSeams As Integer
        Dim LowerBraBand As Integer
        Dim BraClosure As Integer
        Dim BraCupShape As Integer
        Dim UCupStyle As Integer
        Dim BraBackStyle As Integer
        Dim PantyStyle As Integer
        Dim LeotardStyle As Integer
        ''' <summary>
        ''' CrotchPanel and Pleats are Integers here, while NewStyle holds CrotchPanel as a Boolean
        ''' and the count as NumPleats.
        ''' </summary>
        Dim CrotchPanel As Integer
        Dim Pleats As Integer

    End Structure

    ''' <summary>
    ''' Each member is a String array that stays Nothing until assigned or ReDimmed. Copying the
    ''' structure copies only the array references, so two copies share the same elements. A ReDim
    ''' on one copy gives that copy a new array and leaves the other untouched.
    ''' </summary>
    Friend Structure NewStyleOptions
        Dim UStyle() As String
        Dim LStyle() As String
        Dim ULength() As String
        Dim LWaist() As String
        Dim FNeckline() As String
        Dim BNeckline() As String
        Dim UClosure() As String
        Dim LClosure() As String
        Dim BClosure() As String
        Dim UYoke() As String
        Dim LYoke() As String
        Dim NumFTorsoDarts() As String
        Dim NumBTorsoDarts() As String
        Dim NumFWaistDarts() As String
        Dim NumBWaistDarts() As String
        Dim FDarts() As String
        Dim BDarts() As String
        Dim LDarts() As String
        Dim FWaistStyle() As String
        Dim BWaistStyle() As String
        Dim FCrotchCurve() As String
        Dim BCrotchCurve() As String
        Dim CrotchCut() As String
        Dim CollarStyleLine() As String
        Dim CollarStyle() As String
        Dim CollarRollType() As String
        Dim ShawlType() As String
        Dim NotchType() As String
        Dim SleeveStyle() As String
        Dim SleeveCuff() As String
        Dim SleevePlacket() As String
        Dim SleeveHemShape() As String
        Dim SleeveGodetStyle() As String
        Dim SleevePleat() As String
        Dim SleeveSeam() As String
        Dim RaglanStyle() As String
        Dim NumTiers() As String
        Dim NumGores() As String
        Dim SkirtLenOption() As String
        Dim SheathLenOption() As String
        Dim PantLenOption() As String
        Dim SleeveLenOption() As String
        Dim PeplumStyle() As String
        Dim DartStyle() As String
        Dim ArmholeType() As String
        Dim Styleline() As String
        Dim CbBackStyle() As String
        Dim InsetPleats() As String
        Dim UPocket() As String
        Dim LPocket() As String
        Dim UFlap() As String
        Dim LFlap() As String
        Dim HemlineTreatment() As String
        Dim HemlineSweep() As String
        Dim FHemShape() As String
        Dim BHemShape() As String
        Dim GodetStyle() As String
        Dim LegCut() As String
        Dim PantsHemline() As String
        Dim StrapStyle() As String
        Dim TrainStyle() As String
        Dim CasingStyle() As String
        Dim SkirtWrapShape() As String
        Dim SkirtFlounce() As String
        Dim LeotardLegStyle() As String
        Dim Silhouette() As String
        ''' <summary>
        ''' Casing is an array here, which matches NewStyleText.Casing but not the Boolean
        ''' NewStyle.Casing.
        ''' </summary>
        Dim Casing() As String
        Dim Lining() As String
        Dim MidriffStyle() As String
        Dim KimonoStyle() As String
        Dim YokeSeam() As String
        Dim YokeStyle() As String
        Dim WaistFit() As String

        ' Bra Styles
        Dim BraAccessibility() As String
        Dim BraCupCut() As String
        Dim NumCupSeams() As String
        Dim LowerBraBand() As String
        Dim BraClosure() As String
        Dim BraCupShape() As String
        Dim UCupStyle() As String
        Dim BraBackStyle() As String
        Dim PantyStyle() As String
        Dim LeotardStyle() As String
        ''' <summary>
        ''' CrotchPanel() and Pleats() end the bra and underwear lists. Like every array here, they
        ''' are Nothing until filled.
        ''' </summary>
        Dim CrotchPanel() As String
        Dim Pleats() As String
    End Structure

    ''' <summary>
    ''' Covers the same draft settings as NewBaseStyleSetting under mostly the same names, plus
    ''' members found only here. It uses FNeckDepth and BNeckDepth instead of FrontNeckDepth and
    ''' BackNeckDepth, and has no FCrotchBreak or BCrotchBreak.
    ''' </summary>
    Friend Structure NewStyleSetting
        Dim FNeckDepth As Double
        Dim BNeckDepth As Double
        Dim NeckWidth As Double
        Dim NeckPoint As Double
        Dim FNeckWidth As Double
        Dim BNeckWidth As Double
        ''' <summary>
        ''' FNeckSplit and BNeckSplit have no counterpart in NewBaseStyleSetting. Copying from the
        ''' base settings leaves them at whatever value they already held.
        ''' </summary>
        Dim FNeckSplit As Double
        Dim BNeckSplit As Double

        Dim FinLength As Integer
        Dim SheathFinLength As Integer
        Dim PantsFinLength As Integer
        ''' <summary>
        ''' SktFinLength is an Integer here. SkirtFinLength further down is another Integer, and
        ''' nothing here links the two.
        ''' </summary>
        Dim SktFinLength As Integer
        Dim ShoulderPad As Double
        Dim ShoulderLength As Double
        Dim ShoulderHeight As Double

        Dim ShoulderPoint As Double
        Dim FShoulderPoint As Double
        Dim BShoulderPoint As Double
        Dim FYokeDepth As Double
        Dim BYokeDepth As Double
        Dim LYokeDepth As Double
        Dim NumButtons As Integer
        Dim ButtonWidth As Double
        Dim NumPleats As Integer
        Dim CollarSpread As Double
        Dim CollarPoint As Double
        Dim CollarWidth As Double
        Dim NotchDepth As Double
        Dim NotchAngle As Double
        Dim NotchWidth As Double

        Dim PeakDepth As Double
        Dim LapelWidth As Double
        Dim LapelDepth As Double
        Dim LapelAngle As Double
        Dim NotchPoint As Double
        Dim Armdrop As Double
        Dim ArmDropSetting As Double
        Dim SleeveGathers As Double
        Dim SleeveHemCir As Double
        Dim SleeveLength As Double
        Dim SleeveCapHeight As Double
        Dim SleeveHemWidth As Double
        Dim SleeveElbowCir As Double
        Dim SleeveElbowDepth As Double
        Dim SleevePleatWidth As Double
        Dim SleeveCapEase As Double
        Dim SleeveFlare As Integer
        Dim SleeveCuffWidth As Double
        Dim SleeveCuffLength As Double
        Dim CfExtension As Double
        Dim CbExtension As Double
        Dim FDartPosition As Double
        Dim BDartPosition As Double
        Dim FTorsoDartPosition As Double
        Dim BTorsoDartPosition As Double
        Dim LFDartLength As Double
        Dim LBDartLength As Double
        Dim UFDartLength As Double
        Dim UBDartLength As Double
        Dim ShoulderDartPos As Double
        Dim BShoulderDartLength As Double
        Dim DartOverride As Double
        ''' <summary>
        ''' DartPtHorz and DartPtVert exist only in this structure.
        ''' </summary>
        Dim DartPtHorz As Double
        Dim DartPtVert As Double
        Dim SideArmPoint As Double
        Dim SideWaistPoint As Double
        Dim SideHipPoint As Double
        Dim SSMove As Double
        Dim SsDrop As Double
        Dim CfDrop As Double
        Dim CbDrop As Double
        Dim FChestWidth As Double
        Dim FChestLevel As Double
        Dim BChestWidth As Double
        Dim BChestLevel As Double
        Dim FNeckPoint As Double
        Dim BNeckPoint As Double
        Dim FNeckHeight As Double
        Dim FMidNeckWidth As Double
        Dim BNeckHeight As Double
        Dim BMidNeckWidth As Double
        Dim FCrotchExt As Double
        Dim BCrotchExt As Double
        Dim FCrotchHeight As Double
        Dim FCrotchWidth As Double
        Dim BCrotchHeight As Double
        Dim BCrotchWidth As Double
        Dim PktDepth As Double
        Dim PktOpen As Double
        Dim BagDepth As Double
        Dim LPocketHeight As Double
        Dim LPocketWidth As Double
        Dim UPocketHeight As Double
        Dim UPocketWidth As Double
        Dim LFlapHeight As Double
        Dim LFLapWidth As Double
        Dim UFLapHeight As Double
        Dim UFlapWidth As Double
        Dim PantCuffWidth As Double
        Dim PantHemCir As Integer
        Dim KneeCir As Double
        Dim PantPanelWidth As Long
        Dim PantFlare As Integer
        Dim KneeDepth As Double
        Dim SkirtYokeDepth As Double
        Dim SkirtGathers As Double
        Dim HemFlare As Integer
        Dim WaistbandWidth As Double
        Dim ElasticWidth As Double
        Dim PleatWidth As Double
        Dim KickPleatHeight As Double
        Dim HipShape As Double
        Dim LowWaist As Double
        Dim HipDepth As Double
        Dim FlareDepth As Integer
        Dim StrapWidth As Double
        Dim RuffleLength As Double
        Dim RuffleWidth As Double
        Dim RuffleGathers As Double
        Dim GodetHeight As Double
        Dim GodetWidth As Double
        Dim PointDepth As Double
        Dim FrontHemDepth As Integer
        Dim BackHemDepth As Integer
        Dim Blousing As Integer
        Dim RaiseWaist As Double
        Dim SeamAll As Double
        Dim FacingWidth As Double
        Dim HemWidth As Double
        Dim ChestEase As Double
        Dim WaistEase As Double
        Dim HipEase As Double
        Dim CrotchEase As Double
        Dim CfWaistDepth As Double
        Dim CbWaistDepth As Double
        Dim CasingWidth As Double
        Dim CollarBandWidth As Double
        Dim YokeGathers As Double
        Dim PantyStretchType As Integer
        Dim BraStretchType0 As Integer
        Dim BraStretchType1 As Integer
        Dim BraStretchType2 As Integer
        Dim BraStretchType3 As Integer
        Dim BraStretchType4 As Integer
        Dim BraHeight As Double
        Dim BraCfWidth As Double
        Dim BraCfHeight As Double
        Dim BraCbHeight As Double
        Dim BraBand As Double
        Dim BraUnderarmHeight As Double
        Dim FStrapOffset As Double
        Dim BStrapOffset As Double
        Dim FStrapLength As Double
        Dim BStrapLength As Double
        Dim StretchType As Integer
        Dim StretchReduction As Double
        Dim FourWayStretchReduction As Double
        Dim PantyStretchReduction As Double
        Dim BraStretchReduction0 As Double
        Dim BraStretchReduction1 As Double
        Dim BraStretchReduction2 As Double
        Dim BraStretchReduction3 As Double
        Dim BraStretchReduction4 As Double
        ''' <summary>
        ''' The bust members exist only here. Measures keeps its own BustRadius, which is a separate
        ''' value from the BustRadius in this block.
        ''' </summary>
        Dim BraBustPt As Double
        Dim BraBustCir As Double
        Dim BraBustDepth As Double
        Dim BustCurve As Double
        Dim BustMound As Double
        Dim BustRadius As Double
        Dim CrotchWidth As Double
        Dim CfLength As Double
        Dim TummyAdj As Double
        Dim DartWidth As Double
        Dim FootLength As Double
        ''' <summary>
        ''' TrainLength and SkirtFinLength are Integer, unlike the Double FootLength, BodiceGathers
        ''' and TorsoCir around them.
        ''' </summary>
        Dim TrainLength As Integer
        Dim SkirtFinLength As Integer
        Dim BodiceGathers As Double
        Dim TorsoCir As Double

        ''' <summary>
        ''' The numbered pocket sizes pair by suffix with Pocket1 to Pocket8 in NewStyle, for
        ''' example PktHeight3 and PktWidth3 with Pocket3.
        ''' </summary>
        Dim PktHeight1 As Double
        Dim PktWidth1 As Double
        Dim PktHeight2 As Double
        Dim PktWidth2 As Double
        Dim PktHeight3 As Double
        Dim PktWidth3 As Double
        Dim PktHeight4 As Double
        Dim PktWidth4 As Double
        Dim PktHeight5 As Double
        Dim PktWidth5 As Double
        Dim PktHeight6 As Double
        Dim PktWidth6 As Double
        Dim PktHeight7 As Double
        Dim PktWidth7 As Double
        Dim PktHeight8 As Double
        Dim PktWidth8 As Double
        Dim PantHemMove As Double
        Dim BeltWidth As Double
        Dim CollarBandHeight As Double
        Dim BustCupAdj As Double
        ''' <summary>
        ''' ZipperType is an Integer code and starts at 0.
        ''' </summary>
        Dim ZipperType As Integer
    End Structure

    ''' <summary>
    ''' Display text for the style, almost entirely Strings that start as Nothing. ShelfBra is the
    ''' one Boolean. Several names differ from NewStyle: LWaistline for LWaist, BraLowerBand for
    ''' LowerBraBand, BraNumCupSeams for NumCupSeams and BraUpperCupStyle for UCupStyle.
    ''' </summary>
    Friend Structure NewStyleText
        Dim UStyle As String
        Dim LStyle As String
        Dim FNeckline As String
        Dim BNeckline As String
        Dim UClosure As String
        Dim LClosure As String
        Dim FDarts As String
        Dim BDarts As String
        Dim LWaistline As String
        Dim LDarts As String
        Dim DartStyle As String
        Dim FDartShape As String
        Dim BDartShape As String
        Dim WaistDart As String
        Dim NumFTorsoDarts As String
        Dim NumBTorsoDarts As String
        Dim NumFWaistDarts As String
        Dim NumBWaistDarts As String
        Dim UPocket As String
        Dim LPocket As String
        Dim UFlap As String
        Dim LFlap As String
        Dim CollarStyle As String
        Dim CollarRollType As String
        Dim CollarStyleLine As String
        Dim ShawlType As String
        Dim NotchType As String
        Dim NotchShape As String
        Dim ULength As String
        Dim SkirtLenOption As String
        Dim SheathLenOption As String
        Dim PantLenOption As String
        Dim SleeveLenOption As String
        Dim HemlineSweep As String
        Dim HemlineTreatment As String
        Dim GodetStyle As String
        Dim InsetPleats As String
        Dim LegCut As String
        Dim UYoke As String
        Dim LYoke As String
        Dim SleeveStyle As String
        Dim SleeveCuff As String
        Dim SleeveGodetStyle As String
        Dim SleevePlacket As String
        Dim SleeveHemShape As String
        Dim RaglanStyle As String
        Dim SleevePleat As String
        Dim SleeveSeam As String
        Dim PantsHemline As String
        Dim NumTiers As String
        Dim NumGores As String
        Dim CbBackStyle As String
        Dim PeplumStyle As String
        Dim SkirtWrapShape As String
        Dim SkirtFlounce As String
        Dim LeotardLegStyle As String
        Dim Silhouette As String
        Dim Lining As String
        Dim MidriffStyle As String
        Dim KimonoStyle As String
        Dim FWaistStyle As String
        Dim BWaistStyle As String
        Dim CrotchCut As String
        Dim YokeSeam As String
        Dim YokeStyle As String
        ''' <summary>
        ''' StretchFactor, PantyStretch and BraStretch0 to BraStretch4 follow the numbering of the
        ''' stretch type members in the settings structures, but they are Strings.
        ''' </summary>
        Dim StretchFactor As String
        Dim WaistFit As String
        Dim PantyStretch As String
        Dim BraStretch0 As String
        Dim BraStretch1 As String
        Dim BraStretch2 As String
        Dim BraStretch3 As String
        Dim BraStretch4 As String
        Dim BraAccessibility As String
        Dim BraLowerBand As String
        Dim BraClosure As String
        Dim BraCupCut As String
        Dim StrapStyle As String
        Dim BraNumCupSeams As String
        Dim BraUpperCupStyle As String
        Dim BraBackStyle As String
        Dim Styleline As String
        Dim BraCupShape As String
        Dim Casing As String
        Dim PantyStyle As String
        Dim LeotardStyle As String
        Dim Pleats As String
        Dim BClosure As String
        Dim PanelStyle As String

        Dim Pocket1 As String
        Dim Pocket2 As String
        Dim Pocket3 As String
        Dim Pocket4 As String
        Dim Pocket5 As String
        Dim Pocket6 As String
        Dim Pocket7 As String
        Dim Pocket8 As String

        Dim CorsetTabs As String
        Dim HemShape As String
        Dim NeckFinish As String
        Dim DolmanSleeveStyle As String
        Dim PantLegStyle As String
        Dim TrainStyle As String
        Dim LapelShape As String
        Dim LapelStyle As String
        Dim TrainWaist As String
        Dim TrainHemline As String
        Dim CircleType As String
        ''' <summary>
        ''' ShelfBra is the only Boolean in this structure, and it matches the Boolean ShelfBra in
        ''' NewStyle.
        ''' </summary>
        Dim ShelfBra As Boolean
        ''' <summary>
        ''' BodiceStyle, TrimType and SleeveTreatment have no same-named member in NewStyle.
        ''' </summary>
        Dim BodiceStyle As String
        Dim TrimType As String
        Dim InsetPanel As String
        Dim SleeveTreatment As String
    End Structure

    ''' <summary>
    ''' Holds one Boolean per summary item, all False until set. The dart names run in a different
    ''' order from the settings: FLDartLength here, LFDartLength there.
    ''' </summary>
    Friend Structure NewSummaryDetail
        Dim UClosure As Boolean
        Dim BClosure As Boolean
        Dim HemSweep As Boolean
        Dim CorsetTabs As Boolean
        Dim FNeckline As Boolean
        Dim NeckFinish As Boolean
        Dim Collar As Boolean
        Dim Sleeve As Boolean
        Dim SleeveSeam As Boolean
        Dim SleeveCuff As Boolean
        Dim LacingAdj As Boolean
        Dim ArmShape As Boolean
        Dim NeckShape As Boolean

        Dim NumFWaistDarts As Boolean
        Dim NumBWaistDarts As Boolean
        Dim Waistline As Boolean
        Dim Seams As Boolean
        Dim Facings As Boolean
        Dim HemWidth As Boolean
        Dim ChestEase As Boolean
        Dim WaistEase As Boolean
        Dim HipEase As Boolean
        Dim CrotchEase As Boolean

        Dim FNeckDepth As Boolean
        Dim BNeckDepth As Boolean
        Dim NeckWidth As Boolean
        Dim CollarWidth As Boolean
        Dim ShoulderHeight As Boolean
        Dim ShoulderLength As Boolean
        Dim ShoulderPoint As Boolean
        Dim Armhole As Boolean
        Dim RaiseWaistline As Boolean
        Dim Button As Boolean
        Dim Waistband As Boolean
        Dim BodiceGathers As Boolean
        Dim SkirtGathers As Boolean

        Dim BodiceLength As Boolean
        Dim CfLength As Boolean
        Dim SkirtLength As Boolean
        Dim TrainLength As Boolean
        Dim LowWaist As Boolean
        Dim HipDepth As Boolean
        Dim YokeDepth As Boolean

        Dim Flare As Boolean
        Dim FlareDepth As Boolean
        Dim GodetHeight As Boolean
        Dim GodetWidth As Boolean
        Dim CfWaistDepth As Boolean
        Dim CbWaistDepth As Boolean

        Dim FLDartLength As Boolean
        Dim FUDartLength As Boolean
        Dim BUDartLength As Boolean
        Dim BLDartLength As Boolean
        Dim FDartPosition As Boolean
        Dim BDartPosition As Boolean
        Dim ShldBustPt As Boolean
        Dim BustPt As Boolean
        Dim CfDrop As Boolean
        Dim CbDrop As Boolean
        Dim SsDrop As Boolean
        Dim SsMove As Boolean

        Dim SleeveHemCir As Boolean
        Dim SleeveLength As Boolean
        Dim SleeveCuffWidth As Boolean
        Dim SleeveCuffLength As Boolean
        Dim SleeveCapHeight As Boolean
        Dim SleeveGathers As Boolean
        Dim SleeveFlare As Boolean
        Dim SleeveElbowCir As Boolean
        Dim SleeveElbowDepth As Boolean

        Dim RuffleWidth As Boolean
        Dim RuffleGathers As Boolean

        Dim PleatWidth As Boolean
        Dim NumPleats As Boolean
    End Structure

    ''' <summary>
    ''' TextColor starts as Color.Empty and FontName as Nothing. TextHeight and DimTextHeight are
    ''' separate Doubles, so changing one leaves the other as it was.
    ''' </summary>
    Friend Structure NewTextSetting
        Dim TextHeight As Double
        Dim TextAngle As Double
        Dim FontName As String
        Dim TextColor As System.Drawing.Color
        Dim DimTextHeight As Double
        Dim PrintText As Boolean
    End Structure

    ''' <summary>
    ''' One body measurement record, shared by udtMeas and udtBaseMeas. Size members are Double, and
    ''' ChartName, BraCupSize, Age, DateEntered, Notes and the photo members are Strings.
    ''' </summary>
    Friend Structure Measures
        Public ChartName As String
        Public ChestCir As Double
        Public BWidth As Double
        Public NeckCir As Double
        Public WaistCir As Double
        Public HipCir As Double
        Public CrotchLength As Double

        Public Height As Double
        Public Weight As Double
        Public BraCupSize As String

        Public Cf As Double
        Public FWidth As Double
        Public FSlope As Double
        Public ShLth As Double
        Public Cb As Double
        Public BSlope As Double
        Public Bicep As Double
        Public ShWrist As Double
        Public UnderBust As Double
        Public BustRadius As Double
        ''' <summary>
        ''' Age and DateEntered are Strings, so nothing in this structure checks or converts them as
        ''' numbers or dates.
        ''' </summary>
        Public Age As String
        Public DateEntered As String
        Public Notes As String
        Public ChartActive As Boolean
        ''' <summary>
        ''' Units and BodyType are held here separately from udtGlobal.iUnits and
        ''' udtGlobal.BodyType. A chart's values do not change the global ones unless the program
        ''' copies them across.
        ''' </summary>
        Public Units As Integer
        Public BodySide As Integer
        Public BodyType As Integer
        Public SeatedFigure As Boolean
        ''' <summary>
        ''' Photo1 to Photo3 are numbered Strings that start as Nothing.
        ''' </summary>
        Public Photo1 As String
        Public Photo2 As String
        Public Photo3 As String
    End Structure

    ''' <summary>Pants hemline (udtStyle.PantsHemline), in the order of the pants hem symbols.</summary>
    Friend Enum eHems
        ''' <summary>
        ''' Values run without gaps from 0 to 11. NoHem = 0 equals the default of an unset Integer,
        ''' so a newly initialised udtStyle.PantsHemline reads as NoHem.
        ''' </summary>
        NoHem = 0
        Stirrups = 1
        Band = 2
        Godet = 3
        Flounce = 4
        Cuffs = 5
        Ruffles = 6
        Scallops = 7
        Points = 8
        Handkerchief = 9
        Ribbing = 10
        Image21 = 11
    End Enum

    ''' <summary>Leotard leg style (udtStyle.LeotardLegStyle), codes of SetLeotardLegStyleOption.</summary>
    Friend Enum enumLeotardLegStyle
        ''' <summary>
        ''' The first member is 1, so 0 is not defined:
        ''' [Enum].IsDefined(GetType(enumLeotardLegStyle), 0) returns False, and a Select Case over
        ''' these members does not match an unset value.
        ''' </summary>
        Normal = 1
        HighHip = 2
        HighCut = 3
        ThighCut = 4
        LittleBoy = 5
    End Enum

    ''' <summary>
    ''' A pair of Double coordinates that starts at (0, 0). It keeps more precision than
    ''' System.Drawing.PointF, which uses Single.
    ''' </summary>
    Friend Structure Point2d
        Dim X As Double
        Dim Y As Double
    End Structure
End Module
