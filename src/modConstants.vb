''' <summary>
''' Holds the numeric codes and a few HTML strings that the drafting, style-page and pattern code
''' compare with and store. The codes cover garment types, menu and tab flags, line and object
''' types, measurement indexes, style options for darts, necklines, sleeves, collars, closures, hems
''' and lengths, and accessory layer numbers. Every member is Friend, and members of a standard
''' module can be used without the module name, so any code in the assembly names them directly. A
''' value means something only inside its own group, since many groups restart at 0 or 1, and within
''' some groups several names share one value and are interchangeable. The divider strings and
''' BActionPleat are ordinary shared fields that can be assigned at run time, not constants.
''' </summary>
Module modConstants
    '========================================================
    '===Drafting defines constants to denote Master Nodes===
    '========================================================
    Friend Const welStyleCatalog As Integer = 1
    ''' <summary>
    ''' welYC and welSystem continue the master-node numbering that welStyleCatalog starts at 1,
    ''' giving three distinct codes from 1 to 3.
    ''' </summary>
    Friend Const welYC As Integer = 2
    Friend Const welSystem As Integer = 3
    ''' <summary>
    ''' SEWGEN and the six names after it all equal 100, the same value as colLayer0,
    ''' UCenterPrincess, BBackVent, BackButton, PleatedCol and the panel codes. A comparison with
    ''' any one of them is therefore true for all the others, and none can be told apart by value.
    ''' </summary>
    Friend Const SEWGEN As Integer = 100
    Friend Const WTD7 As Integer = 100
    Friend Const BLB8 As Integer = 100
    Friend Const KLB8 As Integer = 100
    Friend Const CLB8 As Integer = 100
    Friend Const MLB8 As Integer = 100
    Friend Const WLB8 As Integer = 100
    ''' <summary>
    ''' gtHistoric shares 14 with gtToddlers in the garment type group, so a garment type of 14
    ''' matches both names in any comparison.
    ''' </summary>
    Friend Const gtHistoric As Integer = 14
    ''' <summary>
    ''' gtCollections takes 15, the value directly after gtHistoric. It is the only code from 14 to
    ''' 22 that does not collide with another name or skip a number.
    ''' </summary>
    Friend Const gtCollections As Integer = 15
    ''' <summary>
    ''' The gtPMB series steps from 16 straight to 18, so 17 carries no name in this run.
    ''' </summary>
    Friend Const gtPMB05 As Integer = 16
    ''' <summary>
    ''' From gtPMB06 on, each name is one more than the one before it, ending at gtPMB10 with 22.
    ''' </summary>
    Friend Const gtPMB06 As Integer = 18
    Friend Const gtPMB07 As Integer = 19
    Friend Const gtPMB08 As Integer = 20
    Friend Const gtPMB09 As Integer = 21
    Friend Const gtPMB10 As Integer = 22
    '=======================================================
    '=========** Pattern Production Accessory Codes ******
    '=======================================================
    Friend Const HATS As Short = 1
    ''' <summary>
    ''' The accessory codes are declared As Short, unlike most codes here. Comparing one with an
    ''' Integer widens the Short, so a stored Integer 2 still matches BAGS.
    ''' </summary>
    Friend Const BAGS As Short = 2
    ''' <summary>
    ''' The accessory codes run 1 to 5 with no 0, so a Short left at its default value matches none
    ''' of them.
    ''' </summary>
    Friend Const WRAPS As Short = 3
    Friend Const FOOTWEAR As Short = 4
    Friend Const BELTS As Short = 5
    '=====================================
    '   ** measureForm List Box tabs **
    '=====================================
    Friend Const giFront As Integer = 1
    ''' <summary>
    ''' giFront is 1 and giBack is 2. No tab code is 0, so a default Integer selects neither tab.
    ''' </summary>
    Friend Const giBack As Integer = 2
    '========================================
    '====** Menu Flag Constants **==========
    '========================================
    Friend Const mnuFlagWelcome As Integer = 0
    ''' <summary>
    ''' The menu flags run without gaps from mnuFlagWelcome at 0 to mnuFlagCollections at 9, giving
    ''' ten distinct values. A default Integer of 0 reads as the welcome menu.
    ''' </summary>
    Friend Const mnuFlagPatterns As Integer = 1
    Friend Const mnuFlagUpdates As Integer = 2
    Friend Const mnuFlagSettings As Integer = 3
    ''' <summary>
    ''' mnuFlagWomen 4, mnuFlagMen 5 and mnuFlagChildren 6 keep the same women, men, children order
    ''' as figWomen 0, figMen 1 and figChildren 2, each shifted up by 4. They are still separate
    ''' codes and cannot be used in place of one another.
    ''' </summary>
    Friend Const mnuFlagWomen As Integer = 4
    Friend Const mnuFlagMen As Integer = 5
    Friend Const mnuFlagChildren As Integer = 6
    Friend Const mnuFlagAccessories As Integer = 7
    Friend Const mnuFlagYC As Integer = 8
    Friend Const mnuFlagCollections As Integer = 9
    '======================================================================
    '======================================================================
    '                     Line Type Name Constants
    '                    (Used in Pattern Piece Drawing)
    '======================================================================
    '======================================================================
    Friend Const LineDotted As Integer = 9
    ''' <summary>
    ''' The line type codes are neither consecutive nor ordered: 9, 18, 41, 26, 13. Each value is
    ''' distinct, so a stored line type names exactly one constant, but the codes cannot be stepped
    ''' through as a range.
    ''' </summary>
    Friend Const LineDashed As Integer = 18
    Friend Const LineDotDash As Integer = 41
    Friend Const LineDashed3 As Integer = 26
    ''' <summary>
    ''' LineSolidDashed at 13 is the lowest line type code after LineDotted at 9. Their order in the
    ''' file is not their numeric order.
    ''' </summary>
    Friend Const LineSolidDashed As Integer = 13
    '======================================================================
    '======================================================================
    '        MODULE ASSIGNMENTS Constants to define company and style
    '======================================================================
    '======================================================================
    Friend Const gtSloper As Integer = 1
    ''' <summary>
    ''' The garment type codes run 1 to 14 from gtSloper to gtToddlers without gaps. gtToddlers then
    ''' repeats the 14 of gtHistoric above.
    ''' </summary>
    Friend Const gtTop As Integer = 2
    Friend Const gtDress As Integer = 3
    Friend Const gtJacket As Integer = 4
    Friend Const gtJumpsuit As Integer = 5
    Friend Const gtPants As Integer = 6
    Friend Const gtSheath As Integer = 7
    ''' <summary>
    ''' gtSkirt 8, together with gtDress 3, gtActivewear 10 and gtSwimwear 11, gives the same
    ''' numbers as constUnderskirt, constDress, constKnitwear and constSwimwear further down. Either
    ''' set of names tests the same giGarmentType.
    ''' </summary>
    Friend Const gtSkirt As Integer = 8
    Friend Const gtInfants As Integer = 9
    Friend Const gtActivewear As Integer = 10
    Friend Const gtSwimwear As Integer = 11
    Friend Const gtAccessories As Integer = 12
    Friend Const gtFoundation As Integer = 13
    ''' <summary>
    ''' gtToddlers is 14, which is also gtHistoric. A garment type of 14 is therefore both names at
    ''' once, and code that branches on one catches the other too.
    ''' </summary>
    Friend Const gtToddlers As Integer = 14
    '==========================================================
    '==========================================================
    '     Drafting Constants named by the pattern modules
    '==========================================================
    '==========================================================
    ''' <summary>Entity handle -1: the entity just added, for SetLayer and SetColor.</summary>
    Friend Const CAD_ACTIVE_MAIN As Integer = -1
    ''' <summary>
    ''' ACTIVE_CAD repeats the -1 of CAD_ACTIVE_MAIN, so either name can be passed wherever the
    ''' entity just added is meant.
    ''' </summary>
    Friend Const ACTIVE_CAD As Integer = -1
    ''' <summary>Belted front or back (udtStyle.BeltedFront, BeltedBack).</summary>
    Friend Const gYES As Boolean = True
    ''' <summary>
    ''' gNO is False and gYES is True. Because they are Boolean constants, they can be assigned to
    ''' Boolean fields with no conversion.
    ''' </summary>
    Friend Const gNO As Boolean = False
    ''' <summary>Peplum waist arch by upper length (udtStyle.ULength): 3 empire, 4 drop.</summary>
    Friend Const cARCH_HIGH As Integer = 3
    ''' <summary>
    ''' cARCH_HIGH 3 and cARCH_LOW 4 carry the same values as EmpireLength and DropLength in the
    ''' waist front length group. A ULength of 0 to 2 or 5 matches neither arch.
    ''' </summary>
    Friend Const cARCH_LOW As Integer = 4
    ''' <summary>Fixed offset in inches.</summary>
    Friend Const CASING_HEIGHT As Double = 0.25
    ''' <summary>Raglan sheath side waist by waist fit (udtStyle.WaistFit).</summary>
    Friend Const FROMSIDE As Integer = 1
    ''' <summary>
    ''' FROMSIDE 1 and FROMARMDEPTH 2 are the only two waist fit codes named here. A WaistFit of any
    ''' other value, including a default 0, matches neither.
    ''' </summary>
    Friend Const FROMARMDEPTH As Integer = 2
    ''' <summary>Raglan sheath garment types (giGarmentType) and the long skirt length (udtStyle.ULength).</summary>
    Friend Const BLOUSE As Integer = 2
    ''' <summary>
    ''' GOWN 7 equals gtSheath and BLOUSE 2 equals gtTop, so giGarmentType gives the same result
    ''' whichever name of the pair it is compared with.
    ''' </summary>
    Friend Const GOWN As Integer = 7
    ''' <summary>
    ''' LEGSK is compared with the upper length rather than the garment type. As a garment type, 4
    ''' would read as gtJacket.
    ''' </summary>
    Friend Const LEGSK As Integer = 4
    ''' <summary>
    ''' Garment types (giGarmentType) of the skirt length calculations: dresses (3), the underskirt
    ''' of the skirts (8), knitwear (activewear, 10) and swimwear (11). The upper garments 1, 2, 4
    ''' and 7 take the lengths of the Case Else branches.
    ''' </summary>
    Friend Const constDress As Integer = 3
    ''' <summary>
    ''' Each of the four garment types named here equals a gt code: constDress is gtDress 3,
    ''' constUnderskirt is gtSkirt 8, constKnitwear is gtActivewear 10, and constSwimwear is
    ''' gtSwimwear 11.
    ''' </summary>
    Friend Const constUnderskirt As Integer = 8
    Friend Const constKnitwear As Integer = 10
    Friend Const constSwimwear As Integer = 11
    ''' <summary>Skirt hem shapes (udtStyle.HemShape) of the skirt length calculations.</summary>
    Friend Const constSWEEP As Integer = 2
    ''' <summary>
    ''' The hem shape codes start at 2: constSWEEP to constFishTail run 2 to 6 without gaps. No hem
    ''' shape here is 0 or 1, so those values fall through to any Case Else.
    ''' </summary>
    Friend Const constPanel As Integer = 3
    Friend Const constPegged As Integer = 4
    Friend Const constHighLow As Integer = 5
    ''' <summary>
    ''' constFishTail 6 is read from the hem shape. The mermaid variant is picked out by a separate
    ''' field, LStyle equal to constFishTailMermaid 5, so both checks are needed to tell the two
    ''' apart.
    ''' </summary>
    Friend Const constFishTail As Integer = 6
    ''' <summary>Lower style (udtStyle.LStyle) of the mermaid fishtail skirt.</summary>
    Friend Const constFishTailMermaid As Integer = 5
    ''' <summary>Body side (giFBodySide): 0 right, 1 left.</summary>
    Friend Const frRIGHT As Integer = 0
    ''' <summary>
    ''' frRIGHT 0 and frLEFT 1 number the sides the opposite way round from bodLeft 0 and bodRight 1
    ''' near the end of this module, so the two pairs cannot be swapped for one another.
    ''' </summary>
    Friend Const frLEFT As Integer = 1
    ''' <summary>Hemline sweep (udtStyle.HemlineSweep): 1 straight, 2 flared, 3 tapered (cone), 4 bubble.</summary>
    Friend Const blnStraight As Integer = 1
    ''' <summary>
    ''' blnFlared, constFLARED, CODE_FLAIRED and FLARE are four names for the hemline sweep value 2,
    ''' so a test written with any one of them accepts a sweep set through any other. blnFlared is
    ''' an Integer, so it compares with the sweep code and not with True or False.
    ''' </summary>
    Friend Const blnFlared As Integer = 2
    Friend Const constFLARED As Integer = 2
    Friend Const CODE_FLAIRED As Integer = 2
    Friend Const FLARE As Integer = 2
    ''' <summary>
    ''' CONE 3 and BUBBLE 4 follow the flared aliases. HemTapered 3 and HemFlared 2 among the train
    ''' hem options use the same numbers as CONE and FLARE.
    ''' </summary>
    Friend Const CONE As Integer = 3
    Friend Const BUBBLE As Integer = 4
    ''' <summary>Yoke style (udtStyle.YokeStyle): 2 curved yoke.</summary>
    Friend Const YOKE_YOKE As Integer = 2
    ''' <summary>
    ''' Slack codes: pants hemline 5 rolled cuff, lower closure 9 zipper fly, leg cut 2 tapered
    ''' (American), 3 wide (Shanghai), 4 straight, lower waist 10 drawstring casing, lower darts 2 pleats.
    ''' </summary>
    Friend Const cRolled As Integer = 5
    ''' <summary>
    ''' Each slack code equals a code elsewhere in this module. cRolled 5 is PantHemCuffs and
    ''' HemlineCuffs, cOnFly 9 is ZipperFly, cAmerican 2, cShanghai 3 and cStraight 4 are
    ''' TaperedCut, FlaredCut and StraightCut, and cCasing 10 is WaistDrawstring.
    ''' </summary>
    Friend Const cOnFly As Integer = 9
    Friend Const cAmerican As Integer = 2
    Friend Const cShanghai As Integer = 3
    Friend Const cStraight As Integer = 4
    Friend Const cCasing As Integer = 10
    ''' <summary>
    ''' cPleated and cAmerican are both 2. A 2 means pleats only when it comes from the lower darts
    ''' field, and a tapered cut only when it comes from the leg cut field.
    ''' </summary>
    Friend Const cPleated As Integer = 2
    '==========================================================
    '==========================================================
    '             Pattern Piece Generation Constants
    '==========================================================
    '==========================================================
    Friend Const patFront As Integer = 1
    ''' <summary>
    ''' From 1 to 12, each front piece is odd and its back is the next even number, as with
    ''' patYFront 9 and patYBack 10. The facings break this pattern: both front facings, 13 and 14,
    ''' come before both back facings, 15 and 16.
    ''' </summary>
    Friend Const patBack As Integer = 2
    Friend Const patCFront As Integer = 3
    Friend Const patCBack As Integer = 4
    Friend Const patSSFront As Integer = 5
    Friend Const patSSBack As Integer = 6
    Friend Const patSFront As Integer = 7
    Friend Const patSBack As Integer = 8
    Friend Const patYFront As Integer = 9
    Friend Const patYBack As Integer = 10
    Friend Const patYSFront As Integer = 11
    Friend Const patYSBack As Integer = 12
    Friend Const patFacingFront As Integer = 13
    Friend Const patSFacingFront As Integer = 14
    Friend Const patFacingBack As Integer = 15
    Friend Const patSFacingBack As Integer = 16
    '=============================================================================
    '=============================================================================
    '            	*********** File Cabinet Settings *****************
    '=============================================================================
    '=============================================================================
    Friend Const conPrintPatterns As Integer = 1
    ''' <summary>
    ''' The file cabinet codes run 1 to 4 with no 0, so an Integer left at its default value selects
    ''' none of the four actions.
    ''' </summary>
    Friend Const conSavzalvaNia As Integer = 2
    Friend Const conSaveSummary As Integer = 3
    Friend Const conPrintSummary As Integer = 4
    '=============================================================================
    '=============================================================================
    'Explorer Treeview Image Constants
    '=============================================================================
    '=============================================================================
    Friend Const tvRootImage As Integer = 0
    ''' <summary>
    ''' The treeview image codes start at 0 with the root image, unlike most groups here. A default
    ''' Integer of 0 is therefore a valid code and means tvRootImage.
    ''' </summary>
    Friend Const tvImage As Integer = 1
    Friend Const tvSelImage As Integer = 2
    Friend Const tvDisabledImage As Integer = 3
    '========================================================
    '========================================================
    'Stretch Factor Constants
    '========================================================
    '========================================================
    Friend Const stNoStretch As Integer = 0
    ''' <summary>
    ''' The stretch codes run 0 to 8 without gaps. stNoStretch is 0, so an Integer left at its
    ''' default reads as no stretch.
    ''' </summary>
    Friend Const stWoven As Integer = 1
    Friend Const stStable As Integer = 2
    Friend Const stModerate As Integer = 3
    Friend Const stStretchy As Integer = 4
    Friend Const stSuper As Integer = 5
    Friend Const stTwoWay As Integer = 6
    Friend Const stFourWay As Integer = 7
    Friend Const stRib As Integer = 8
    '======================================================================
    '======================================================================
    '      Bra Supplement Position Constants
    '======================================================================
    '======================================================================
    Friend Const braMinimizer As Integer = 0
    ''' <summary>
    ''' braMinimizer takes 0, so a default Integer reads as the minimizer position. braFlat to
    ''' braRoundest then run 1 to 4.
    ''' </summary>
    Friend Const braFlat As Integer = 1
    Friend Const braOval As Integer = 2
    Friend Const braRound As Integer = 3
    Friend Const braRoundest As Integer = 4
    '======================================================================
    '======================================================================
    '     Pattern Generation constants
    '======================================================================
    '======================================================================
    Friend Const PI As Double = 3.14159265358979
    ''' <summary>
    ''' PI above is written to 15 significant digits and differs from Math.PI by less than 1E-14.
    ''' Epsilon is a fixed Double tolerance of 0.005 in whatever units the compared values use.
    ''' </summary>
    Friend Const Epsilon As Double = 0.005
    ''' <summary>
    ''' spreadFlat is 0 and spreadFolded is 1, so a default Integer reads as a flat spread.
    ''' </summary>
    Friend Const spreadFlat As Integer = 0
    Friend Const spreadFolded As Integer = 1
    '========================================================
    '========================================================
    ' Message Box Constants
    '========================================================
    '========================================================
    'MsgBox Button Constants
    Friend Const MsgBoxOk As Integer = 1
    ''' <summary>
    ''' These button codes, 1 to 3, belong to this program and are not the MsgBoxStyle values of the
    ''' Visual Basic runtime, where OkOnly is 0 and YesNo is 4. Only YesNoCancel, at 3, has the same
    ''' number in both.
    ''' </summary>
    Friend Const MsgBoxYesNo As Integer = 2
    Friend Const MsgBoxYesNoCancel As Integer = 3
    'MsgBox Response Constants
    Friend Const MsgOk As Integer = 0
    ''' <summary>
    ''' The response codes are MsgOk 0, MsgNo 1, MsgYes 2 and MsgCancel 3. MsgBoxResult uses OK 1,
    ''' Cancel 2, Yes 6 and No 7, so comparing a raw MsgBoxResult with these names would not match
    ''' the same answer.
    ''' </summary>
    Friend Const MsgYes As Integer = 2
    Friend Const MsgNo As Integer = 1
    Friend Const MsgCancel As Integer = 3
    '=================================================================
    '=================================================================
    '               Control Constants
    '=================================================================
    '=================================================================
    Friend Const objArcs As Integer = 8
    Friend Const objCircles As Integer = 3
    ''' <summary>
    ''' objParabola 102 and objSpecs 103 fall inside the 100 to 112 range of the colLayer numbers.
    ''' An object type and a layer number therefore cannot share a field and stay distinct.
    ''' </summary>
    Friend Const objParabola As Integer = 102
    Friend Const objLines As Integer = 1
    Friend Const objPoints As Integer = 2
    Friend Const objRectangles As Integer = 4
    Friend Const objText As Integer = 7
    Friend Const objSymbols As Integer = 14
    Friend Const objSpecs As Integer = 103
    '====================================================================
    '====================================================================
    '      Equation Variable Index Constants
    '====================================================================
    '====================================================================
    Friend Const XIndex0 As Integer = 0
    ''' <summary>
    ''' Each XIndex name equals its own digit, so XIndex3 is 3. Together they index six equation
    ''' variables, counted from zero.
    ''' </summary>
    Friend Const XIndex1 As Integer = 1
    Friend Const XIndex2 As Integer = 2
    Friend Const XIndex3 As Integer = 3
    Friend Const XIndex4 As Integer = 4
    Friend Const XIndex5 As Integer = 5
    '=================================================================================
    '=================================================================================
    '	Pattern List Header Components Constants
    '=================================================================================
    '=================================================================================
    Friend Const figWomen As Integer = 0
    ''' <summary>
    ''' The figure codes run 0 to 5: women 0, men 1, children 2 and accessory 3, with girl 4 and boy
    ''' 5 placed after the accessory code.
    ''' </summary>
    Friend Const figMen As Integer = 1
    Friend Const figChildren As Integer = 2
    Friend Const figAccessory As Integer = 3
    Friend Const figGirl As Integer = 4
    Friend Const figBoy As Integer = 5
    '===================================================
    '===================================================
    '  Measurement Type Name Constants
    '===================================================
    '===================================================
    Friend Const mChest As Integer = 0
    ''' <summary>
    ''' The measurement indexes run without gaps from mChest at 0 to mBustRadius at 16, so any of
    ''' the seventeen can index a zero-based array of that length.
    ''' </summary>
    Friend Const mCb As Integer = 1
    Friend Const mBWidth As Integer = 2
    Friend Const mNeck As Integer = 3
    Friend Const mBicep As Integer = 4
    Friend Const mWaist As Integer = 5
    Friend Const mHip As Integer = 6
    Friend Const mCrotchLength As Integer = 7
    Friend Const mHeight As Integer = 8
    ''' <summary>
    ''' mBraSize 9 through mBustRadius 16 continue the same unbroken run from mHeight at 8.
    ''' </summary>
    Friend Const mBraSize As Integer = 9
    Friend Const mBraBust As Integer = 10
    Friend Const mBraBustPt As Integer = 11
    Friend Const mBustDepth As Integer = 12
    Friend Const mBustPt As Integer = 13
    Friend Const mBustMound As Integer = 14
    Friend Const mBustCurve As Integer = 15
    Friend Const mBustRadius As Integer = 16
    ''' <summary>
    ''' The numbering jumps from mBustRadius 16 to mCf 26, so 17 to 25 carry no name in this group.
    ''' mCf to mBSlope then run 26 to 29, and an array indexed by them needs at least 30 elements.
    ''' </summary>
    Friend Const mCf As Integer = 26
    Friend Const mFWidth As Integer = 27
    Friend Const mFSlope As Integer = 28
    Friend Const mBSlope As Integer = 29
    '============================================================================
    '============================================================================
    '                       Style option constants
    '     (Contained in the maStyleOption integer array of the styleForm curStyle)
    '============================================================================
    '============================================================================
    '====================================================================
    '        TYPE OF GARMENT 
    '====================================================================
    '====================================================================
    'MODULAR STYLING ASSIGNMENTS
    Friend Const TORSOFLAG As Integer = 1
    ''' <summary>
    ''' The modular styling flags run 1 to 7, one for each style area from torso to yoke. None is 0,
    ''' so a default Integer names no area.
    ''' </summary>
    Friend Const COLLARFLAG As Integer = 2
    Friend Const SLEEVEFLAG As Integer = 3
    Friend Const POCKETFLAG As Integer = 4
    Friend Const LOWERFLAG As Integer = 5
    Friend Const DEFAULTSFLAG As Integer = 6
    Friend Const YOKEFLAG As Integer = 7
    '========================================================
    '========================================================
    '   Pants and Shorts Style Options
    '========================================================
    '========================================================
    'Cut Types
    Friend Const SlackCut As Integer = 1
    ''' <summary>
    ''' The cut types run 1 to 4 from SlackCut to CulotteCut, with no 0.
    ''' </summary>
    Friend Const TrousersCut As Integer = 2
    Friend Const JeansCut As Integer = 3
    Friend Const CulotteCut As Integer = 4
    '============================================================================
    '============================================================================
    '              FRONT DART LOCATIONS
    '============================================================================
    ' Note: This depends on the Waistline Style option. Shirt only has a waist dart.
    ' Other tops have shoulder, neck, armscye and center darts.
    '============================================================================
    '============================================================================
    Friend Const FNoDart As Integer = 0
    ''' <summary>
    ''' The front dart codes 0 to 20 are all distinct. FNoDart is 0, so a default Integer means no
    ''' dart.
    ''' </summary>
    Friend Const USideDart As Integer = 1
    Friend Const UFrenchDart As Integer = 2
    Friend Const UWaistDart As Integer = 3
    Friend Const UShoulderDart As Integer = 4
    Friend Const UArmscyeDart As Integer = 5
    Friend Const UNecklineDart As Integer = 6
    Friend Const UCenterDart As Integer = 7
    Friend Const UShoulderPrincess As Integer = 8
    Friend Const UArmPrincess As Integer = 9
    Friend Const UPanelStyleline As Integer = 10
    Friend Const UGathers As Integer = 11
    Friend Const UNeckPrincess As Integer = 12
    Friend Const UPrincessPanel As Integer = 13
    Friend Const UAsymmetric As Integer = 14
    Friend Const UIntersecting As Integer = 15
    Friend Const USideWaistDart As Integer = 16
    Friend Const UIntersectingGathered As Integer = 18
    ''' <summary>
    ''' UCfWaistDart 17 is written after UIntersectingGathered 18, but the line order does not
    ''' change the values, and 17 and 18 stay unique.
    ''' </summary>
    Friend Const UCfWaistDart As Integer = 17
    Friend Const UThreeDart As Integer = 19
    ''' <summary>
    ''' UThreeDart 19 and UFourDart 20 are the highest front dart codes.
    ''' </summary>
    Friend Const UFourDart As Integer = 20
    '============================================================================
    '============================================================================
    '               BACK DART LOCATIONS
    '============================================================================
    '============================================================================
    Friend Const BNoDart As Integer = 0
    ''' <summary>
    ''' The back dart codes use 0 to 9 independently of the front codes. BShoulderDart 1 has the
    ''' same value as USideDart 1, so a dart value has meaning only against its own front or back
    ''' field.
    ''' </summary>
    Friend Const BShoulderDart As Integer = 1
    Friend Const BNeckDart As Integer = 2
    Friend Const BArmscyeDart As Integer = 3
    Friend Const BCenterDart As Integer = 4
    Friend Const BShoulderPrincess As Integer = 5
    Friend Const BArmPrincess As Integer = 6
    Friend Const BNeckPrincess As Integer = 7
    Friend Const BPrincessPanel As Integer = 8
    ''' <summary>
    ''' BArmscyeUnsewn 9 is the highest back dart code. BNoDart at 0 again stands for no dart.
    ''' </summary>
    Friend Const BArmscyeUnsewn As Integer = 9 ' Stop TOP Library code Here
    '============================================================================
    '============================================================================
    '            SKIRT, DRESS and COAT SPECIFIC GUSSET LOCATIONS
    '============================================================================
    '============================================================================
    Friend Const UShoulderGored As Integer = 1 ' Start of the FORMALS and Coats Library
    ''' <summary>
    ''' The gusset codes 1 to 6 overlap the dart codes; for example, UArmGored 2 equals UFrenchDart
    ''' 2. A value of 2 names a gored armhole only when it comes from a gusset location.
    ''' </summary>
    Friend Const UArmGored As Integer = 2
    Friend Const UNeckGored As Integer = 3 ' Probably never used!!
    Friend Const UCenterGored As Integer = 4
    ''' <summary>
    ''' UCenterPrincess and BBackVent below both sit at 100, outside the 1 to 6 gusset range and
    ''' equal to each other.
    ''' </summary>
    Friend Const UCenterPrincess As Integer = 100
    Friend Const BShoulderGored As Integer = 5
    Friend Const BArmGored As Integer = 6
    Friend Const BBackVent As Integer = 100
    '========================================================
    '========================================================
    '        WAIST FRONT LENGTHS
    '========================================================
    '========================================================
    Friend Const NoWaistline As Integer = 0
    ''' <summary>
    ''' The waist front lengths run 0 to 5. NoWaistline is 0, so a length left at the default
    ''' Integer means no waistline.
    ''' </summary>
    Friend Const WaistLength As Integer = 1
    Friend Const MidriffLength As Integer = 2
    Friend Const EmpireLength As Integer = 3
    Friend Const DropLength As Integer = 4
    Friend Const StraightRaised As Integer = 5
    '========================================================
    '========================================================
    '        ARMHOLE DROP CONSTANTS
    '========================================================
    '========================================================
    Friend Const ClassicArm As Integer = 1
    ''' <summary>
    ''' The armhole drop codes run 1 to 9 from ClassicArm to PeasantArm, with no 0.
    ''' </summary>
    Friend Const CasualArm As Integer = 2
    Friend Const TShirtArm As Integer = 3
    Friend Const SleevelessArm As Integer = 4
    Friend Const StraightArm As Integer = 5
    ''' <summary>
    ''' RaglanArm 6, DolmanArm 7, KimonoArm 8 and PeasantArm 9 correspond by name to the sleeve
    ''' heads RaglanSlv 21, DolmanSlv 22, KimonoSlv 23 and PeasantSlv 24 but have different numbers,
    ''' so an armhole code cannot be compared with a sleeve code directly.
    ''' </summary>
    Friend Const RaglanArm As Integer = 6
    Friend Const DolmanArm As Integer = 7
    Friend Const KimonoArm As Integer = 8
    Friend Const PeasantArm As Integer = 9
    '=============================================================================
    '=============================================================================
    '     Style Closures 
    '=============================================================================
    '=============================================================================
    Friend Const NoClosure As Integer = 0
    ''' <summary>
    ''' The front closure codes run from NoClosure 0 to SideGusset 22. The numbers 16 and 20 are
    ''' skipped here and taken by BLaceClosure and BackHooks in the back list, so those two back
    ''' codes collide with no front code.
    ''' </summary>
    Friend Const SingleBreasted As Integer = 1
    Friend Const DoubleBreasted As Integer = 2
    Friend Const FrontZipper As Integer = 3
    Friend Const LBackZipper As Integer = 4
    Friend Const SideZipper As Integer = 5
    Friend Const LBackButton As Integer = 6
    Friend Const HiddenPlacket As Integer = 7
    Friend Const ButtonPlacket As Integer = 8
    Friend Const ZipperFly As Integer = 9
    Friend Const ButtonFly As Integer = 10
    Friend Const VeeFront As Integer = 11
    Friend Const DiagonalClosure As Integer = 12
    Friend Const SurpliceClosure As Integer = 13
    Friend Const BandClosure As Integer = 14
    Friend Const FrontOpening As Integer = 15
    ''' <summary>
    ''' FLaceClosure at 17 follows FrontOpening 15 directly, skipping 16, which is BLaceClosure on
    ''' the back.
    ''' </summary>
    Friend Const FLaceClosure As Integer = 17
    Friend Const FrontHooks As Integer = 18
    Friend Const FrontClasp As Integer = 19
    ''' <summary>
    ''' SideButton at 21 follows FrontClasp 19, skipping 20, which is BackHooks on the back.
    ''' </summary>
    Friend Const SideButton As Integer = 21
    Friend Const SideGusset As Integer = 22
    'BACK CLOSURES
    Friend Const BBackZipper As Integer = 1
    ''' <summary>
    ''' BBackZipper to BOverlap take 1 to 4, the same numbers as SingleBreasted to LBackZipper.
    ''' These four are told apart from front codes only by the field they come from.
    ''' </summary>
    Friend Const BGusset As Integer = 2
    Friend Const BPlacket As Integer = 3
    Friend Const BOverlap As Integer = 4
    Friend Const BLaceClosure As Integer = 16
    Friend Const BackHooks As Integer = 20
    ''' <summary>
    ''' BackButton and BackOpening both equal 100, so they are equal to each other and to the other
    ''' 100 codes in this module.
    ''' </summary>
    Friend Const BackButton As Integer = 100       'stop BLB blouse
    Friend Const BackOpening As Integer = 100       'stop BLB blouse
    '=============================================================================
    '=============================================================================
    '     Neckline Constants [Front Neck Lines]
    '=============================================================================
    '=============================================================================
    Friend Const JewelNeck As Integer = 1
    ''' <summary>
    ''' The front neckline codes are listed mostly in ascending order from 1. CrewNeck 33 is written
    ''' before VictorianNeck 31 and AsianNeck 32, and 34 to 36 carry no name in this list.
    ''' </summary>
    Friend Const ScoopNeck As Integer = 2
    Friend Const VNeck As Integer = 3
    Friend Const BoatNeck As Integer = 4
    Friend Const SweetheartNeck As Integer = 5
    Friend Const SquareNeck As Integer = 6
    Friend Const FunnelNeck As Integer = 7
    Friend Const DrapedNeck As Integer = 8
    Friend Const TriangleNeck As Integer = 9
    Friend Const KeyholeNeck As Integer = 10
    Friend Const LapelNeck As Integer = 11
    Friend Const ShawlNeck As Integer = 12
    Friend Const SurpliceNeck As Integer = 13
    Friend Const BandNeck As Integer = 14
    Friend Const BuiltUpNeck As Integer = 15
    Friend Const CurvedVeeNeck As Integer = 16
    Friend Const VeeBoatNeck As Integer = 17
    Friend Const DiamondNeck As Integer = 18
    Friend Const HorseshoeNeck As Integer = 19
    Friend Const CowlNeck As Integer = 20
    Friend Const PleatedCowlNeck As Integer = 21
    Friend Const StraightNeck As Integer = 22
    Friend Const SabrinaNeck As Integer = 23
    Friend Const PleatedNeck As Integer = 24
    Friend Const ShirredNeck As Integer = 25
    Friend Const SteppedNeck As Integer = 26
    Friend Const TajNeck As Integer = 27
    Friend Const JeweledVeeNeck As Integer = 28
    Friend Const VeeFrontNeck As Integer = 29
    Friend Const DiagonalNeck As Integer = 30
    ''' <summary>
    ''' CrewNeck is 33 even though it appears between DiagonalNeck 30 and VictorianNeck 31. Only the
    ''' value matters, not where the line sits.
    ''' </summary>
    Friend Const CrewNeck As Integer = 33
    Friend Const VictorianNeck As Integer = 31
    Friend Const AsianNeck As Integer = 32
    Friend Const GatheredNeck As Integer = 37
    Friend Const ShelleyNeck As Integer = 38
    Friend Const SallyNeck As Integer = 39
    Friend Const BellNeck As Integer = 40
    Friend Const DoublePointedNeck As Integer = 41
    Friend Const InvertedTriangleNeck As Integer = 42
    Friend Const HeartNeck As Integer = 43
    Friend Const NotchedSquareNeck As Integer = 44
    Friend Const NotchedVeeNeck As Integer = 45
    Friend Const OvalNeck As Integer = 46
    Friend Const OpenSquareNeck As Integer = 47
    Friend Const PetalNeck As Integer = 48
    Friend Const PlungeNeck As Integer = 38
    Friend Const PointedNeck As Integer = 49
    Friend Const PointedSweetheartNeck As Integer = 50
    Friend Const PointedUpVeeNeck As Integer = 51
    Friend Const RoundedSquareNeck As Integer = 52
    Friend Const ScallopedNeck As Integer = 53
    Friend Const StarNeck As Integer = 54
    Friend Const TeardropNeck As Integer = 55
    Friend Const TunicNeck As Integer = 56
    Friend Const CurvedShelleyNeck As Integer = 57 ' Added 5-24-07
    Friend Const NotchedScoopNeck As Integer = 58 ' Added 5-17-07
    Friend Const DiagonalKeyholeNeck As Integer = 59 ' Added 10-13-07
    Friend Const BraTopNeck As Integer = 60  'added 06/06/2013
    ''' <summary>
    ''' ElasticNeck 61 and CutOnStandNeck 62 are the highest front neckline codes. CutOnStandNeck
    ''' shares 62 with BPlungeNeck in the back list.
    ''' </summary>
    Friend Const ElasticNeck As Integer = 61
    Friend Const CutOnStandNeck As Integer = 62
    '============================================================================
    '============================================================================
    '     Neckline Constants [Back Neck Lines]
    '============================================================================
    '============================================================================
    Friend Const BJewelNeck As Integer = 1
    ''' <summary>
    ''' The back neckline codes keep their own numbering. BJewelNeck to BCrewNeck run 1 to 17, the
    ''' rest use 22 to 47 in no order by name, and 18 to 21 carry no name in this list.
    ''' </summary>
    Friend Const BScoopNeck As Integer = 2
    Friend Const BVNeck As Integer = 3
    Friend Const BBoatNeck As Integer = 4
    Friend Const BCurvedVeeNeck As Integer = 5
    Friend Const BSquareNeck As Integer = 6
    Friend Const BDiamondNeck As Integer = 7
    Friend Const BCowlNeck As Integer = 8
    Friend Const BPleatedCowlNeck As Integer = 9
    Friend Const BFunnelNeck As Integer = 10
    Friend Const BBuiltUpNeck As Integer = 11
    Friend Const BVictorianNeck As Integer = 12
    Friend Const BSabrinaNeck As Integer = 13
    Friend Const BKeyHoleNeck As Integer = 14
    Friend Const RacerBack As Integer = 15
    Friend Const BStraightNeck As Integer = 16
    Friend Const BCrewNeck As Integer = 17
    ''' <summary>
    ''' BBellNeck is 41 while the front BellNeck is 40, so front and back codes for the same shape
    ''' differ and cannot be interchanged.
    ''' </summary>
    Friend Const BBellNeck As Integer = 41
    Friend Const BDoubleDiamondNeck As Integer = 22
    Friend Const BDoubleKeyholeNeck As Integer = 23
    Friend Const BDoublePointedNeck As Integer = 43
    Friend Const BDoubleTriangleNeck As Integer = 24
    Friend Const BHeartNeck As Integer = 30
    Friend Const BHorseshoeNeck As Integer = 26
    Friend Const BHexagonNeck As Integer = 25
    Friend Const BInvertedTriangleNeck As Integer = 27
    Friend Const BKnottedNeck As Integer = 44
    Friend Const BLacedNeck As Integer = 28
    Friend Const BOpenCowlNeck As Integer = 45
    Friend Const BOpenScallopNeck As Integer = 46
    Friend Const BOpenSquareNeck As Integer = 29
    Friend Const BOvalNeck As Integer = 40
    Friend Const BPetalNeck As Integer = 39
    Friend Const BPointedNeck As Integer = 31
    Friend Const BRoundedSquareNeck As Integer = 32
    Friend Const BScallopedNeck As Integer = 33
    Friend Const BStarNeck As Integer = 42
    Friend Const BSweetheartNeck As Integer = 34
    Friend Const BTeardropNeck As Integer = 35
    Friend Const BTunicNeck As Integer = 47
    Friend Const BTriangleNeck As Integer = 36
    Friend Const BWideDiamondNeck As Integer = 37
    Friend Const BWideVeeNeck As Integer = 38
    ''' <summary>
    ''' BPlungeNeck at 62 stands apart from the 1 to 47 range of the other back neckline codes.
    ''' </summary>
    Friend Const BPlungeNeck As Integer = 62
    ''=============================================================================
    ''=============================================================================
    ''     Sleeve Head Constants
    ''=============================================================================
    ''=============================================================================
    Friend Const FacingSlv As Integer = 1
    ''' <summary>
    ''' The sleeve head codes run 1 to 52 with no gaps and no 0, so a default Integer matches no
    ''' sleeve head.
    ''' </summary>
    Friend Const SetInSlv As Integer = 2
    Friend Const DartedCapSlv As Integer = 3
    Friend Const PetalSlv As Integer = 4
    Friend Const BellSlv As Integer = 5
    Friend Const SplitSlv As Integer = 6
    Friend Const CapSlv As Integer = 7
    Friend Const PuffSlv As Integer = 8
    Friend Const DartedSplitSlv As Integer = 9
    Friend Const CowlSlv As Integer = 10
    Friend Const PleatedSlv As Integer = 11
    Friend Const CircularSlv As Integer = 12
    Friend Const OffsetCircleSlv As Integer = 13
    Friend Const JulietSlv As Integer = 14
    Friend Const ShirredSlv As Integer = 15
    Friend Const TwoPieceSlv As Integer = 16
    Friend Const OverarmSeamSlv As Integer = 17
    Friend Const LegOMuttonSlv As Integer = 18
    Friend Const LanternSlv As Integer = 19
    Friend Const OversizedSlv As Integer = 20
    Friend Const RaglanSlv As Integer = 21
    Friend Const DolmanSlv As Integer = 22
    Friend Const KimonoSlv As Integer = 23
    Friend Const PeasantSlv As Integer = 24
    Friend Const RuffleSlv As Integer = 25
    Friend Const BishopSlv As Integer = 26
    Friend Const CutOnCapSlv As Integer = 27
    Friend Const HalfCircleSlv As Integer = 28
    Friend Const FlangeSlv As Integer = 29
    Friend Const FitFlareSlv As Integer = 30
    Friend Const ShortCapSlv As Integer = 31
    Friend Const TwoPcCurvedSlv As Integer = 32
    Friend Const ThreePcCurvedSlv As Integer = 33
    Friend Const FlaredGoredSlv As Integer = 34
    Friend Const JulietPointedSlv As Integer = 35
    Friend Const SlitSlv As Integer = 36
    Friend Const ShortFlangeSlv As Integer = 37
    Friend Const BindingSlv As Integer = 38
    Friend Const OffShoulderSlv As Integer = 39
    Friend Const DrapedSlv As Integer = 40
    Friend Const RuchedSlv As Integer = 41
    Friend Const FullOffShoulderSlv As Integer = 42
    Friend Const PuffedCapSlv As Integer = 43
    Friend Const CenterPlacketSlv As Integer = 44
    Friend Const CapeSlv As Integer = 45
    Friend Const ShapedTwoPcSlv As Integer = 46
    Friend Const MockTwoPcSlv As Integer = 47
    Friend Const CaftanSlv As Integer = 48
    Friend Const CutOnFlaredSlv As Integer = 49
    Friend Const CrescentSlv As Integer = 50
    Friend Const CapeletSlv As Integer = 51
    ''' <summary>
    ''' MondrianSlv at 52 is the highest sleeve head code, so a new sleeve head numbered 53 or above
    ''' would collide with none of these.
    ''' </summary>
    Friend Const MondrianSlv As Integer = 52  ' Added 05-12-07
    '=============================================================================
    '=============================================================================
    '     Sleeve CUFF Constants
    '=============================================================================
    '=============================================================================
    Friend Const BarrelCuffs As Integer = 1
    ''' <summary>
    ''' The cuff codes run 1 to 25 without gaps, from BarrelCuffs to FacedZipperCuffs. None is 0, so
    ''' a default Integer names no cuff.
    ''' </summary>
    Friend Const FrenchCuffs As Integer = 2
    Friend Const BandCuffs As Integer = 3
    Friend Const WesternCuffs As Integer = 4
    Friend Const FlounceCuffs As Integer = 5
    Friend Const OffsetFlounceCuffs As Integer = 6
    Friend Const RollUpCuffs As Integer = 7
    Friend Const RibCuffs As Integer = 8
    Friend Const WingCuffs As Integer = 9
    Friend Const HandkerchiefCuffs As Integer = 10
    Friend Const StandOutCuffs As Integer = 11
    Friend Const AngledCuffs As Integer = 12
    Friend Const TabCuffs As Integer = 13
    Friend Const MockFrenchCuffs As Integer = 14
    Friend Const PetalCuffs As Integer = 15
    Friend Const RuffleCuffs As Integer = 16
    Friend Const TieCuffs As Integer = 17
    Friend Const PleatedCuffs As Integer = 18
    Friend Const ShirtCuffs As Integer = 19
    Friend Const FacingCuffs As Integer = 20
    Friend Const BindingCuffs As Integer = 21
    Friend Const FoldBackCuffs As Integer = 22
    Friend Const MittenCuffs As Integer = 23
    Friend Const CasingCuffs As Integer = 24
    Friend Const FacedZipperCuffs As Integer = 25
    '=============================================================================
    '=============================================================================
    '     Collar Category Constants
    '=============================================================================
    '=============================================================================
    'Traditional Collars
    Friend Const Collarless As Integer = 0 '[no collar]
    ''' <summary>
    ''' Collarless is 0, so a default Integer reads as no collar. The traditional collars follow at
    ''' 1 to 9.
    ''' </summary>
    Friend Const ConvertibleCol As Integer = 1
    Friend Const ShirtCol As Integer = 2
    Friend Const DressShirtCol As Integer = 3
    Friend Const MandarinCol As Integer = 4
    Friend Const BandCol As Integer = 5
    Friend Const NehruCol As Integer = 6
    Friend Const WingTipCol As Integer = 7
    Friend Const KnitBandCol As Integer = 8
    Friend Const TurtleNeckCol As Integer = 9
    'Sport - Dressy Tailored Collars
    Friend Const BowTieCol As Integer = 10
    ''' <summary>
    ''' The sport and dressy collars continue the same sequence at 10 to 17. Collar codes carry on
    ''' across the sub-groups instead of restarting, so each value names one collar.
    ''' </summary>
    Friend Const TabCol As Integer = 11
    Friend Const RuffleCol As Integer = 12
    Friend Const FlatCol As Integer = 13
    Friend Const PeterPanCol As Integer = 14
    Friend Const SquareCol As Integer = 15
    Friend Const FittedHoodCol As Integer = 16
    Friend Const LooseHoodCol As Integer = 17
    'Soft Collars
    Friend Const VNeckCol As Integer = 18
    Friend Const SailorCol As Integer = 19
    Friend Const SailorInsetCol As Integer = 20
    Friend Const ItalianCol As Integer = 21
    Friend Const FlounceCol As Integer = 22
    Friend Const BellCol As Integer = 23
    Friend Const ScoopNeckCol As Integer = 24
    Friend Const SquareNeckCol As Integer = 25
    Friend Const NotchedCol As Integer = 26
    Friend Const ShawlCol As Integer = 27
    Friend Const RevereCol As Integer = 28
    Friend Const RibbingCol As Integer = 29
    Friend Const DartedCol As Integer = 30
    Friend Const InsetCowlCol As Integer = 31
    Friend Const WrappedTieCol As Integer = 32
    Friend Const DrapedCol As Integer = 33
    Friend Const BoatNeckCol As Integer = 34
    Friend Const GatheredCol As Integer = 35
    Friend Const StandFallCol As Integer = 36
    Friend Const SportCol As Integer = 37
    Friend Const BindingCol As Integer = 38
    'Sport-Dressy Draped Softies
    Friend Const PleatedDrapeCol As Integer = 39
    Friend Const FlaredCol As Integer = 40
    Friend Const CrossOverCol As Integer = 41
    Friend Const OffShoulderCol As Integer = 42
    Friend Const VeeRibbingCol As Integer = 43
    Friend Const MockCowlCol As Integer = 44
    Friend Const CowlCol As Integer = 45
    Friend Const SportHoodCol As Integer = 46
    Friend Const HenleyCol As Integer = 47
    ''' <summary>
    ''' MockTurtleneckCol to VeeCloverCol take 63 to 67. They come after ShoulderTiesCol 62 in the
    ''' cut-on band group, even though they are listed here with the draped collars.
    ''' </summary>
    Friend Const MockTurtleneckCol As Integer = 63
    Friend Const VeeNotchedCol As Integer = 64
    Friend Const VeeStarCol As Integer = 65
    Friend Const VeeWingCol As Integer = 66
    Friend Const VeeCloverCol As Integer = 67
    'Cut-on Bands
    Friend Const CutOnBandCol As Integer = 48
    ''' <summary>
    ''' ShapedHoodCol jumps to 51 after CutOnBandCol at 48, so 49 and 50 carry no collar name.
    ''' </summary>
    Friend Const ShapedHoodCol As Integer = 51
    Friend Const CapeCol As Integer = 52
    Friend Const BerthaCol As Integer = 53
    Friend Const SideDrapeCol As Integer = 54
    Friend Const WrappedConvertibleCol As Integer = 55
    Friend Const WrappedVeeCol As Integer = 56
    Friend Const WrappedFlatCol As Integer = 57
    Friend Const FlatJabotCol As Integer = 58
    Friend Const VeeJabotCol As Integer = 59
    Friend Const VeeTieCol As Integer = 60
    Friend Const FlatTieCol As Integer = 61
    Friend Const ShoulderTiesCol As Integer = 62
    ''' <summary>
    ''' PleatedCol and BackTieCol are both 100, equal to each other and outside the 0 to 67 collar
    ''' range.
    ''' </summary>
    Friend Const PleatedCol As Integer = 100
    Friend Const BackTieCol As Integer = 100
    '=============================================================================
    '=============================================================================
    '     Lapel Constants
    '=============================================================================
    '=============================================================================
    Friend Const TraditionalLapel As Integer = 1
    ''' <summary>
    ''' The lapel shapes run 1 to 3 from TraditionalLapel to SquaredLapel.
    ''' </summary>
    Friend Const PeakedLapel As Integer = 2
    Friend Const SquaredLapel As Integer = 3
    ''' <summary>
    ''' The notch codes restart at 1, so StraightNotch equals TraditionalLapel and CloverNotch
    ''' equals PeakedLapel. A value reads as a lapel or a notch only by the field it comes from.
    ''' </summary>
    Friend Const StraightNotch As Integer = 1
    Friend Const CloverNotch As Integer = 2
    '=============================================================================
    '=============================================================================
    '     Neck Finishing Constants [Facings, Bindings, ...]
    '=============================================================================
    '=============================================================================
    Friend Const NoNeckFacing As Integer = 0
    ''' <summary>
    ''' The neck finishing codes run 0 to 3. NoNeckFacing is 0, so a default Integer means no
    ''' facing.
    ''' </summary>
    Friend Const NeckFacing As Integer = 1
    Friend Const NeckFacingSlit As Integer = 2
    Friend Const NeckBinding As Integer = 3
    '=============================================================================
    '=============================================================================
    '    Leg Styles Constants [Lower Garments]
    '=============================================================================
    '=============================================================================
    Friend Const SlimCut As Integer = 1
    ''' <summary>
    ''' The leg styles run 1 to 5 from SlimCut to BootCut, with no 0.
    ''' </summary>
    Friend Const TaperedCut As Integer = 2
    Friend Const FlaredCut As Integer = 3
    Friend Const StraightCut As Integer = 4
    Friend Const BootCut As Integer = 5
    '=============================================================================
    '=============================================================================
    '     Waistline Style Constants [Lower Garments] - shown on FRONT
    '=============================================================================
    '=============================================================================
    Friend Const Waistband As Integer = 1
    ''' <summary>
    ''' WaistFacing to WaistPlacketTie continue from Waistband 1 up to 14 without gaps.
    ''' </summary>
    Friend Const WaistFacing As Integer = 2
    Friend Const WaistCasing As Integer = 3
    Friend Const WaistElasticBack As Integer = 4
    Friend Const WaistHighWaist As Integer = 5
    Friend Const WaistContoured As Integer = 6
    Friend Const WaistElasticFront As Integer = 7
    Friend Const WaistDartsElastic As Integer = 8
    Friend Const WaistYoked As Integer = 9
    Friend Const WaistDrawstring As Integer = 10
    Friend Const WaistFacedElastic As Integer = 11
    Friend Const WaistCurved As Integer = 12
    Friend Const WaistRibbing As Integer = 13
    Friend Const WaistPlacketTie As Integer = 14
    '=============================================================================
    '=============================================================================
    '	WAIST SILHOUETTE Constants [for SKIRTS, DRESSES and COATS]:
    '=============================================================================
    '=============================================================================
    Friend Const WaistFitted As Integer = 1
    ''' <summary>
    ''' The waist silhouette codes run 1 to 3 from WaistFitted to WaistUnfitted, with no 0.
    ''' </summary>
    Friend Const WaistSemiFitted As Integer = 2
    Friend Const WaistUnfitted As Integer = 3
    '=============================================================================
    '=============================================================================
    '    Hem Style Constants  [for TOPS]
    '=============================================================================
    '=============================================================================
    Friend Const HemStraight As Integer = 1
    ''' <summary>
    ''' The top hem styles run 1 to 12 from HemStraight to HemRoundSide without gaps. They are
    ''' separate from the bottom hem codes below, which reuse 1 to 12.
    ''' </summary>
    Friend Const HemShirtTail As Integer = 2
    Friend Const HemVFront As Integer = 3
    Friend Const HemWeskit As Integer = 4
    Friend Const HemVSide As Integer = 5
    Friend Const HemRoundFront As Integer = 6
    Friend Const HemVBack As Integer = 7
    Friend Const HemFishTail As Integer = 8
    Friend Const HemHighLow As Integer = 9
    Friend Const HemVFrontBack As Integer = 10
    Friend Const HemGores As Integer = 11
    Friend Const HemRoundSide As Integer = 12
    '=============================================================================
    '=============================================================================
    '        Hem Style Constants [for BOTTOMS]
    '=============================================================================
    '=============================================================================
    Friend Const HemlineStirrups As Integer = 1
    ''' <summary>
    ''' The bottom hem codes run 1 to 12 and match the PantHem codes of the same name one for one.
    ''' </summary>
    Friend Const HemlineBand As Integer = 2
    Friend Const HemlineGodets As Integer = 3
    Friend Const HemlineFlounce As Integer = 4
    Friend Const HemlineCuffs As Integer = 5
    Friend Const HemlineRuffles As Integer = 6
    Friend Const HemlineScallops As Integer = 7
    Friend Const HemlinePoints As Integer = 8
    Friend Const HemlineHandkerchief As Integer = 9 'Corrected spelling
    Friend Const HemlineRibbing As Integer = 10
    Friend Const HemlinePleats As Integer = 11
    Friend Const HemlineCurved As Integer = 12
    '=============================================================================
    '=============================================================================
    'Train Hem Options
    '=============================================================================
    '=============================================================================
    Friend Const HemFlared As Integer = 2
    ''' <summary>
    ''' HemFlared 2 and HemTapered 3 carry the same values as FLARE and CONE in the hemline sweep
    ''' group.
    ''' </summary>
    Friend Const HemTapered As Integer = 3
    ''' <summary>
    ''' TrainCutOn is also 2, like HemFlared, and is told apart only by the field it is read from.
    ''' </summary>
    Friend Const TrainCutOn As Integer = 2
    '=============================================================================
    '=============================================================================
    '    Sheath Length Constants
    '=============================================================================
    '=============================================================================
    Friend Const sheathLenShort As Integer = 1
    ''' <summary>
    ''' The sheath lengths run 1 to 6. Because sheathLenShort has no skirt counterpart, every later
    ''' sheath length sits one above the skirt length of the same name.
    ''' </summary>
    Friend Const sheathLenMini As Integer = 2
    Friend Const sheathLenKnee As Integer = 3
    Friend Const sheathLenMidi As Integer = 4
    Friend Const sheathLenMaxi As Integer = 5
    Friend Const sheathLenFloor As Integer = 6
    '=============================================================================
    '=============================================================================
    '      Skirt Length Constants
    '=============================================================================
    '=============================================================================
    Friend Const skirtLenMini As Integer = 1
    ''' <summary>
    ''' The skirt lengths start one lower than the sheath lengths: skirtLenMini is 1 where
    ''' sheathLenMini is 2, and skirtLenFloor is 5 where sheathLenFloor is 6. A length code
    ''' therefore has to be read against its own group.
    ''' </summary>
    Friend Const skirtLenKnee As Integer = 2
    Friend Const skirtLenMidi As Integer = 3
    Friend Const skirtLenMaxi As Integer = 4
    Friend Const skirtLenFloor As Integer = 5

    '=============================================================================
    '    Coat Length Constants
    '=============================================================================
    Friend Const ShortLength As Integer = 1
    ''' <summary>
    ''' The coat lengths run 1 to 3 from ShortLength to LongLength.
    ''' </summary>
    Friend Const KneeLength As Integer = 2
    Friend Const LongLength As Integer = 3

    '=============================================================================
    '    Coat Sleev Constants
    '=============================================================================
    Friend Const LappetSlv As Integer = 3
    ''' <summary>
    ''' The coat sleeve codes 3, 4, 5, 6, 8 and 9 overlap the sleeve head codes; LappetSlv 3 equals
    ''' DartedCapSlv and KirtleSlv 5 equals BellSlv. 1, 2 and 7 carry no coat sleeve name.
    ''' </summary>
    Friend Const HouppelandeSlv As Integer = 4
    Friend Const KirtleSlv As Integer = 5
    Friend Const ShapedSlv As Integer = 6
    Friend Const CutOutSlv As Integer = 8
    Friend Const TwoPcHouppelandeSlv As Integer = 9

    '=============================================================================
    '    Slv Length Constants
    '============================================================================= 
    Friend Const SlvLenShort As Integer = 1
    ''' <summary>
    ''' The sleeve lengths run 1 to 4 from SlvLenShort to SlvLenWrist, with no 0.
    ''' </summary>
    Friend Const SlvLenElbow As Integer = 2
    Friend Const SlvLenThreeQtr As Integer = 3
    Friend Const SlvLenWrist As Integer = 4

    '=============================================================================
    '    slv Seam Type Constants 
    '=============================================================================
    Friend Const slvSeamTapered As Integer = 1
    ''' <summary>
    ''' The sleeve seam types run 1 to 5 here and continue from 6 to 9 after the blank line. The
    ''' blank line does not restart the numbering.
    ''' </summary>
    Friend Const slvSeamStraight As Integer = 2
    Friend Const slvSeamCurved As Integer = 3
    Friend Const slvSeamWristDart As Integer = 4
    Friend Const slvSeamElbowDart As Integer = 5

    ''' <summary>
    ''' slvSeamFlared at 6 follows slvSeamElbowDart 5 directly.
    ''' </summary>
    Friend Const slvSeamFlared As Integer = 6
    Friend Const slvSeamCutOn As Integer = 7
    Friend Const slvSeamSewnOn As Integer = 8
    Friend Const slvSeamPinnedOn As Integer = 9

    '=============================================================================
    '    Slv Hem Type Constants 
    '=============================================================================
    Friend Const slvHemStraight As Integer = 1
    ''' <summary>
    ''' The sleeve hem types run 1 to 8 with no 0.
    ''' </summary>
    Friend Const slvHemCurved As Integer = 2
    Friend Const slvHemGathered As Integer = 3
    Friend Const slvHemPleated As Integer = 4
    Friend Const slvHemNotched As Integer = 5
    Friend Const slvHemPointed As Integer = 6
    ''' <summary>
    ''' slvHemWingTip 8 is written before slvHemGodet 7, but the values 1 to 8 are still all
    ''' distinct.
    ''' </summary>
    Friend Const slvHemWingTip As Integer = 8
    Friend Const slvHemGodet As Integer = 7
    '=============================================================================
    '=============================================================================
    '     Waist Lengths
    '=============================================================================
    '=============================================================================
    Friend Const waistStraight As Integer = 1
    ''' <summary>
    ''' waistPointedUp 2 and waistPointedDown 3 follow waistStraight 1.
    ''' </summary>
    Friend Const waistPointedUp As Integer = 2
    Friend Const waistPointedDown As Integer = 3

    'Pant and Short Lenght 
    Friend Const PantLenShorts As Integer = 1
    ''' <summary>
    ''' The pant lengths run 1 to 5 from PantLenShorts to PantLenAnkle, with no 0.
    ''' </summary>
    Friend Const PantLenBermuda As Integer = 2
    Friend Const PantLenKnee As Integer = 3
    Friend Const PantLenCapri As Integer = 4
    Friend Const PantLenAnkle As Integer = 5
    '=============================================================================
    '=============================================================================
    '   Hem style constants (same numbers as the Style Case number so we
    '   can build a filename based on those numbers) Applies to TOPS and BOTTOMS)
    '=============================================================================
    '=============================================================================
    Friend Const PantHemStirrups As Integer = 1
    ''' <summary>
    ''' The PantHem codes 1 to 12 equal the Hemline codes of the same name; PantHemCuffs and
    ''' HemlineCuffs are both 5. Either set therefore yields the same number for a file name, while
    ''' PantHemFooties 13 has no Hemline counterpart.
    ''' </summary>
    Friend Const PantHemBand As Integer = 2
    Friend Const PantHemGodets As Integer = 3
    Friend Const PantHemFlounce As Integer = 4
    Friend Const PantHemCuffs As Integer = 5
    Friend Const PantHemRuffles As Integer = 6
    Friend Const PantHemScallops As Integer = 7
    Friend Const PantHemPoints As Integer = 8
    Friend Const PantHemHandkerchief As Integer = 9
    Friend Const PantHemRibbing As Integer = 10
    Friend Const PantHemPleats As Integer = 11
    Friend Const PantHemCurved As Integer = 12
    Friend Const PantHemFooties As Integer = 13
    ''=============================================================================
    ''=============================================================================
    '   Hem style constants (same numbers as the Style Case number so we
    '   can build a filename based on those numbers) Applies to SHORTS slightly       
    ''=============================================================================
    Friend Const SkirtHemNone As Integer = 0
    ''' <summary>
    ''' The skirt hem codes use their own order starting at SkirtHemNone 0. SkirtHemFlounce is 2 and
    ''' SkirtHemPleats is 9, while HemlineFlounce is 4 and HemlinePleats is 11, so skirt and pant
    ''' hem numbers cannot be mixed.
    ''' </summary>
    Friend Const SkirtHemRuffles As Integer = 1
    Friend Const SkirtHemFlounce As Integer = 2
    Friend Const SkirtHemGraduated As Integer = 3
    Friend Const SkirtHemScallops As Integer = 4
    Friend Const SkirtHemPoints As Integer = 5 'Corrected spelling from Ponts
    Friend Const SkirtHemGodets As Integer = 6
    Friend Const SkirtHemHandkerchief As Integer = 7
    Friend Const SkirtHemRibbing As Integer = 8
    Friend Const SkirtHemPleats As Integer = 9
    ''' <summary>
    ''' SkirtHemBand at 10 is the highest skirt hem code; HemlineBand for bottoms is 2.
    ''' </summary>
    Friend Const SkirtHemBand As Integer = 10
    '=============================================================================
    '=============================================================================
    ' Dart Shape Constants
    '=============================================================================
    '=============================================================================
    Friend Const DartShapeStraight As Integer = 0
    ''' <summary>
    ''' DartShapeStraight is 0, so a default Integer reads as a straight dart. DartShapeGathers is
    ''' 2.
    ''' </summary>
    Friend Const DartShapeCurved As Integer = 1
    Friend Const DartShapeGathers As Integer = 2
    '=============================================================================
    ' Pocket Types
    '=============================================================================
    Friend Const pktZipPouch = 1
    ''' <summary>
    ''' The pocket codes have no As clause and take the Integer type of their literals. pktScoop 7
    ''' is written before pktWestern 6, and pktJeans 9 before pktSlash 8, but the values 1 to 11 are
    ''' all distinct.
    ''' </summary>
    Friend Const pktWelt = 2
    Friend Const pktInseam = 3
    Friend Const pktControl = 4
    Friend Const pktTrouser = 5
    Friend Const pktScoop = 7
    Friend Const pktWestern = 6
    Friend Const pktJeans = 9
    Friend Const pktSlash = 8
    Friend Const pktFrontHip = 10
    Friend Const pktInset = 11
    '=============================================================================
    'Yoke Style Constants
    '=============================================================================
    'Yoke Sty0le Constants
    Friend Const YokeSeamArmscye As Integer = 1
    ''' <summary>
    ''' The yoke seam positions run 1 to 5 from YokeSeamArmscye to YokeSeamTuxedo.
    ''' </summary>
    Friend Const YokeSeamShoulder As Integer = 2
    Friend Const YokeSeamChest As Integer = 3
    Friend Const YokeSeamNeck As Integer = 4
    Friend Const YokeSeamTuxedo As Integer = 5

    'Yoke Style Constants
    Friend Const YokeStyleStraight As Integer = 1
    ''' <summary>
    ''' YokeStyleCurved is 2, the same value as YOKE_YOKE. The yoke styles run 1 to 5.
    ''' </summary>
    Friend Const YokeStyleCurved As Integer = 2
    Friend Const YokeStyleVee As Integer = 3
    Friend Const YokeStyleTieFront As Integer = 4
    Friend Const YokeStyleWestern As Integer = 5

    ''' <summary>
    ''' StyleStraight to StyleBraTop reuse 1 to 4, so StyleVFront 2 equals YokeStyleCurved 2 and is
    ''' told apart only by the field that stores it.
    ''' </summary>
    Friend Const StyleStraight As Integer = 1
    Friend Const StyleVFront As Integer = 2
    Friend Const StyleSweetheart As Integer = 3
    Friend Const StyleBraTop As Integer = 4

    '=============================================================================
    'Leotard Style Constants
    '=============================================================================
    Friend Const leoHipCut As Integer = 1
    ''' <summary>
    ''' The leotard styles run 1 to 6 from leoHipCut to leoFlounced, with no 0.
    ''' </summary>
    Friend Const leoHighHipCut As Integer = 2
    Friend Const leoHighCut As Integer = 3
    Friend Const leoThighCut As Integer = 4
    Friend Const leoLittleBoy As Integer = 5
    Friend Const leoFlounced As Integer = 6

    '=============================================================================
    ' Skirt Wrap Style Constants
    '=============================================================================
    Friend Const sktWrapStraight As Integer = 1
    ''' <summary>
    ''' The skirt wrap styles run 1 to 6 from sktWrapStraight to sktWrapPetal.
    ''' </summary>
    Friend Const sktWrapDiagonal As Integer = 2
    Friend Const sktWrapRounded As Integer = 3
    Friend Const sktWrapCurved As Integer = 4
    Friend Const sktWrapScalloped As Integer = 5
    Friend Const sktWrapPetal As Integer = 6

    '=============================================================================
    ' Skirt Category Style Constants
    '=============================================================================
    Friend Const sktClassic As Integer = 1
    ''' <summary>
    ''' The skirt categories run 1 to 20 without gaps. sktWrap 18 is the category, separate from the
    ''' wrap style codes above.
    ''' </summary>
    Friend Const sktPleated As Integer = 2
    Friend Const sktCircle As Integer = 3
    Friend Const sktGathered As Integer = 4
    Friend Const sktGored As Integer = 5
    Friend Const sktYoked As Integer = 6
    Friend Const sktKnife As Integer = 7
    Friend Const sktSlinky As Integer = 8
    Friend Const sktALine As Integer = 9
    Friend Const sktInsetHem As Integer = 10
    Friend Const sktHandkerchief As Integer = 11
    Friend Const sktTiered As Integer = 12
    Friend Const sktChevron As Integer = 13
    Friend Const sktAsymmetrical As Integer = 14
    Friend Const sktEightPanel As Integer = 15
    Friend Const sktFlounced As Integer = 16
    Friend Const sktDraped As Integer = 17
    Friend Const sktWrap As Integer = 18
    Friend Const sktBoxPleats As Integer = 19
    Friend Const sktScarfHem As Integer = 20

    '=============================================================================
    '  Skirt Yoke Style Constants
    '=============================================================================
    Friend Const sktYokeStraight As Integer = 1
    ''' <summary>
    ''' The skirt yoke styles run 1 to 7 from sktYokeStraight to sktYokeCircle.
    ''' </summary>
    Friend Const sktYokeGathers As Integer = 2
    Friend Const sktYokeGored As Integer = 3
    Friend Const sktYokePleated As Integer = 4
    Friend Const sktYokeHandkerchief As Integer = 5
    Friend Const sktYokeDraped As Integer = 6
    Friend Const sktYokeCircle As Integer = 7
    '=============================================================================
    '  Zipper type constants:  these come from the real world.
    '=============================================================================
    Friend Const ZipTypeCentered As Integer = 0
    ''' <summary>
    ''' ZipTypeCentered is 0, so a default Integer reads as a centered zipper. The zipper types run
    ''' 0 to 4.
    ''' </summary>
    Friend Const ZipTypeLapped As Integer = 1
    Friend Const ZipTypeInvisible As Integer = 2
    Friend Const ZipTypeSeparating As Integer = 3
    Friend Const ZipTypeExposed As Integer = 4
    '=============================================================================
    '  Bra Closure constants
    '=============================================================================
    Friend Const braClosureBackHooks As Integer = 1
    ''' <summary>
    ''' The bra closures use their own numbers from 1 to 6. braClosureFrontHooks is 2 while the
    ''' style closure FrontHooks is 18.
    ''' </summary>
    Friend Const braClosureFrontHooks As Integer = 2
    Friend Const braClosureFrontClasp As Integer = 3
    Friend Const braClosureVelcro As Integer = 4
    Friend Const braClosureBackLacing As Integer = 5
    Friend Const braClosureFrontLacing As Integer = 6
    '=============================================================================
    ' Number of gore panels constants
    '=============================================================================
    Friend Const Gores8 As Integer = 1
    ''' <summary>
    ''' Gores10 is 2 and Gores8 is 1. The values are option codes rather than panel counts, so the
    ''' number of panels does not follow from the value as it stands.
    ''' </summary>
    Friend Const Gores10 As Integer = 2
    '=============================================================================
    ' Dress Style Constants
    '=============================================================================
    '=============================================================================
    ' Panel Constants
    '=============================================================================
    Friend Const dtPrincess As Integer = 100
    ''' <summary>
    ''' panelCrossed, panelInset, pnlScalloped, TrainDetached and dtPrincess all equal 100, so none
    ''' can be told apart from the others by value.
    ''' </summary>
    Friend Const panelCrossed As Integer = 100
    Friend Const panelInset As Integer = 100
    Friend Const pnlScalloped As Integer = 100
    Friend Const TrainDetached As Integer = 100
    '=============================================================================
    ' Coat Body Styles Constants
    '=============================================================================
    Friend Const bodClassic As Integer = 1
    ''' <summary>
    ''' The coat body styles run 1 to 4 from bodClassic to bodSquare.
    ''' </summary>
    Friend Const bodDolman As Integer = 2
    Friend Const bodHalter As Integer = 3
    Friend Const bodSquare As Integer = 4
    ''' <summary>
    ''' bodLeft, bodRight and bodRightFlipped restart at 0 and overlap the body styles, since
    ''' bodRight 1 equals bodClassic. Their left 0 and right 1 are the reverse of frRIGHT 0 and
    ''' frLEFT 1.
    ''' </summary>
    Friend Const bodLeft As Integer = 0
    Friend Const bodRight As Integer = 1
    Friend Const bodRightFlipped As Integer = 2

    '======================================================================
    '    *******************  NOTE CONSTANTS *******************
    ' The following table sets up must constants to present the notes that come
    'at the botom of many style pages. These have been formatted to make them go
    'better with The descriptiuon of the style. They are given a color based on which 
    '***********************************************************************************

    Friend gsBlueDivider As String = "<div class=""style-blue-dashed"">==================================================</div>"
    ''' <summary>
    ''' The dividers are Friend fields rather than Const, so any code in the assembly can reassign
    ''' them, and HTML built afterwards would change with them. Each is an HTML div whose class sets
    ''' the colour, and each doubled quote in the literal becomes one quote mark in the output.
    ''' </summary>
    Friend gsGreenDivider As String = "<div class=""style-green-dashed"">==================================================</div>"
    Friend gsRedDivider As String = "<div class=""style-red-dashed"">==================================================</div>"
    ''' <summary>
    ''' gsGoldDivider uses the style-orange-dashed class, so its colour comes from that CSS class.
    ''' </summary>
    Friend gsGoldDivider As String = "<div class=""style-orange-dashed"">==================================================</div>"
    ''' <summary>
    ''' gsGrayDivider uses the style-dk-gray-dashed class.
    ''' </summary>
    Friend gsGrayDivider As String = "<div class=""style-dk-gray-dashed"">==================================================</div>"
    ''' <summary>
    ''' The SM variants use the same classes as the full dividers but a shorter run of equals signs.
    ''' The text is the only difference.
    ''' </summary>
    Friend gsBlueDividerSM As String = "<div class=""style-blue-dashed"">===================================</div>"
    Friend gsGreenDividerSM As String = "<div class=""style-green-dashed"">===================================</div>"
    Friend gsRedDividerSM As String = "<div class=""style-red-dashed"">===================================</div>"
    Friend gsGoldDividerSM As String = "<div class=""style-orange-dashed"">===================================</div>"
    Friend gsGrayDividerSM As String = "<div class=""style-dk-gray-dashed"">===================================</div>"
    ''' <summary>
    ''' gsBlueDividerMeas has a shorter run again and is the only Meas divider declared.
    ''' </summary>
    Friend gsBlueDividerMeas As String = "<div class=""style-blue-dashed"">=====================</div>"

    '=============================================================================
    ' Accessory piece layers 100 to 112; their colours are modLayerConstants.colLayer0 to 12
    '=============================================================================
    Friend Const colLayer0 As Integer = 100
    ''' <summary>
    ''' Each layer number is 100 plus the colLayer suffix, from 101 for colLayer1 up to 112 for
    ''' colLayer12. colLayer0 at 100 shares its value with the other 100 codes in this module.
    ''' </summary>
    Friend Const colLayer1 As Integer = 101
    Friend Const colLayer2 As Integer = 102
    Friend Const colLayer3 As Integer = 103
    Friend Const colLayer4 As Integer = 104
    Friend Const colLayer5 As Integer = 105
    Friend Const colLayer6 As Integer = 106
    Friend Const colLayer7 As Integer = 107
    Friend Const colLayer8 As Integer = 108
    Friend Const colLayer9 As Integer = 109
    Friend Const colLayer10 As Integer = 110
    Friend Const colLayer11 As Integer = 111
    ''' <summary>
    ''' colLayer12 at 112 ends the accessory layer range. objParabola 102 and objSpecs 103 fall
    ''' inside the same 100 to 112 span but belong to the object type group.
    ''' </summary>
    Friend Const colLayer12 As Integer = 112

    '=============================================================================
    ' dartlegs Dart shape  new sctkGored
    Friend BActionPleat As Integer = 100

End Module
