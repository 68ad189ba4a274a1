''' <summary>
''' The enumerations of the style codes. Each one names the codes of one field: the udtStyle
''' fields hold the numbers that the style tree setters in modStyleOptions store (SetFNeckline,
''' SetSleeves, SetCollars, SetClosures, SetLWaist and the rest) and that the style databases
''' keep; giGarmentType holds the StyleOptions garment type, 1 fit garment to 13 foundation.
''' Where several enumerations name the same field, their members agree on the numbers. Options
''' that no setter knows follow on after the setter's highest code, and garment kinds that are
''' not a garment type of this program get codes from 100 up, which no style row carries.
''' </summary>
Module modEnumerations

    ''' <summary>Sleeve length option (udtStyle.SleeveLenOption), as SetSleeveLenOption stores it.</summary>
    Friend Enum enumLen
        [Short] = 1
        Elbow = 2
        Med = 3
        [Long] = 4
    End Enum

    ''' <summary>Sleeve seam (udtStyle.SleeveSeam): 4 wrist dart, 5 elbow dart, 6 flared (blind) seam.</summary>
    Friend Enum enumSeam
        Blind = 6
    End Enum

    ''' <summary>Sleeve style (udtStyle.SleeveStyle), codes of SetSleeves; styles it has no node for follow on.</summary>
    Friend Enum enumSleeve
        None = 0
        Sleeveless = 0
        SetInLS = 2
        CapLS = 7
        PuffBishop = 8
        PleatedLS = 11
        TShirt = 16
        RaglanLS = 21
        KimonoLS = 23
        BishopLS = 26
        ShortCapSleeve = 31
        FlaredShort = 49
        FlaredElbow = 50
        ShirtLS = 51
        ShortShirtLS = 52
        Raglan3QSL = 53
    End Enum

    ''' <summary>Sleeve cuff (udtStyle.SleeveCuff), codes of SetSleeveCuffs.</summary>
    Friend Enum enumSleeveCuff
        None = 0
        Cuffless = 0
        BarrelCuff = 1
        FrenchCuff = 2
        Rib = 3
        WesternCuff = 4
        RollUpCuff = 7
        WingCuff = 9
        StraightCuff = 19
        Band = 20
        BandCasual = 21
        StraightBandCasual = 22
    End Enum

    ''' <summary>Armhole type (udtStyle.ArmholeType): 1 classic, 2 casual, 3 low.</summary>
    Friend Enum enumPattern
        Sloper = 1
        Casual = 2
        Vent = 3
    End Enum

    ''' <summary>Hem shapes (udtStyle.SleeveHemShape 3 gathers; udtStyle.HemShape for the knit skirts).</summary>
    Friend Enum enumHemShape
        Gathers = 3
        V = 4
        HemPoint = 6
    End Enum

    ''' <summary>Waist fit (udtStyle.WaistFit), codes of SetWaistFit: 1 fitted, 2 semi-fitted, 3 unfitted.</summary>
    Friend Enum WaistFittingMethod
        BASICFIT = 1
        FITTEDNEW = 2
    End Enum

    ''' <summary>Lower waistline (udtStyle.LWaist), codes of SetLWaist.</summary>
    Friend Enum LWaistStyle
        WAISTBAND = 1
        FLAT = 2
        ELASTIC = 3
        FULL_ELASTIC = 4
        HIGH_CURVED = 5
        TWO_POINT_NOTCH = 6
        ARC_GATHERED = 7
        TWO_BOX_PLEAT = 8
        ONE_POINT_NOTCH = 9
        POLO = 10
    End Enum

    ''' <summary>Closures (udtStyle.UClosure, LClosure, BClosure), codes of SetClosures (back closures: 1 zipper, 3 buttons); a number in the name is its code.</summary>
    Friend Enum Closure
        cloNone = 0
        CFNone = 0
        cloNoneOpenBack = 0
        cloButtonFront = 1
        cloBackZip = 1
        Zipper22CB = 1
        cloButtonOpenBack = 3
        cloFrontZip = 3
        CFZipperOL = 3
        cloZipper_4 = 4
        cloSideZip = 5
        cloTabClosure = 7
        cloButtonFly_8 = 8
        cloFlyZip = 9
        cloZipperFly = 9
        FlyFront = 9
        cloButtonFly = 10
        CFZipperInvVL = 11
        cloWrapFront = 13
        HalfLapFLPCF = 13
        cloWrapAcrossFront_15 = 15
        cloStraightAcrossFront = 16
        cloTwistAcrossFront = 17
        cloStraightAcrossBack = 18
        cloOpenBack = 19
        cloSpaghettiTieBack = 20
        RollFg = 21
        CFZipperUL = 22
        CFZipperStrap = 23
    End Enum

    ''' <summary>Sleeve length option (udtStyle.SleeveLenOption).</summary>
    Friend Enum SEC_LEN
        SLVSH = 1
        SLVEL = 2
        SLVTQ = 3
        SLVLG = 4
    End Enum

    ''' <summary>Sleeve length option (udtStyle.SleeveLenOption).</summary>
    Friend Enum eStyleLenOption
        Shrt = 1
        Elbow = 2
        ThreeQtr = 3
        [Long] = 4
    End Enum

    ''' <summary>Sleeve style (udtStyle.SleeveStyle), codes of SetSleeves.</summary>
    Friend Enum SEC_ST
        NONE = 0
        SLV_LS = 2
        SLV_DRT_CP = 3
        SLV_PTL_BK = 4
        SLV_BELL = 5
        SltdSLV = 6
        SLVCP = 7
        SltdPf = 8
        SLV_BELL_DRT = 9
        COWL = 10
        SLV_BR41_CIR = 12
        SLV_BR42_CIR = 13
        SLV_Slvd13 = 55
        SLV_JU = 14
        SLV_SHIRR_EL = 15
        SLV_2PC_TOP = 16
        SLVRLN_Slvd1718 = 17
        SLV_LEG_O = 18
        SLV_LAN = 19
        SLVBUFFLONGSL = 20
        SLVRLN = 21
        SLVKIMSH = 22
        SLVKIM = 23
        SLVPEAS = 24
        SLV_RUF = 25
        SLV_BISHOP = 26
        SLV_CP_CUT = 27
        SLVH_CIR = 28
        SlvLsFlange = 29
        SLVKIMDRT = 30
        SLV_Short_Cap = 31
        SLV_2PC_RAG_SP = 32
        SLV_2PCRAG_SP = 33
        SLV_GORED = 34
        SLV_JU_CH = 35
        SLV_SLT = 36
        SLV_SH_FLG = 37
        SLVSH = 41
        SLVSWING = 49
        SLVKIMSL = 50
        SLVPRAGSH = 51
        SLVBUFFPEAS = 52
        SLVTPC_LS = 53
        SLVRLN_LS = 54
    End Enum

    ''' <summary>Sleeve seam (udtStyle.SleeveSeam): 4 wrist dart, 5 elbow dart, 6 flared.</summary>
    Friend Enum SEC_SEAM
        SlvSeamDRT_W = 4
        SlvSeamBCK = 5
        SlvSeamLS = 6
    End Enum

    ''' <summary>Armhole type (udtStyle.ArmholeType): 1 classic, 2 casual, 3 dropped.</summary>
    Friend Enum SEC_ARM
        ClassicArmHole = 1
        CasualArmHole = 2
        DroppedArmHole = 3
    End Enum

    ''' <summary>Sleeve hem shape (udtStyle.SleeveHemShape): 3 gathered, 5 notched, 6 pointed, 7 pleated.</summary>
    Friend Enum SEC_HMSH
        SlvGathHem = 3
        SlvNotchHem = 5
        SlvPntHem = 6
        SlvPletHem = 7
    End Enum

    ''' <summary>Sleeve cuff (udtStyle.SleeveCuff), codes of SetSleeveCuffs.</summary>
    Friend Enum SEC_CUFF
        SLVBarrCf = 1
        SLVSSCF = 2
        SLVCONV = 14
        RIBBAND = 3
        SLVWRCF = 4
        SLVFlCf = 5
        SLVLRUF = 16
        RLUPSLV = 7
        SLVFITF = 8
        SLVFITF2 = 11
        SLVHNDKRFCF = 10
        SLVSTCF = 12
        SLVCUFLAP = 13
        TIEONSLV = 17
        PLTDCUFF = 18
        PLTDSLV = 15
        SLVREGCUF = 19
        SLVTUCKED = 20
        SLVGTRSF = 21
    End Enum

    ''' <summary>Sleeve style (udtStyle.SleeveStyle), codes of SetSleeves.</summary>
    Friend Enum SleeveStyle
        None = 0
        Sleeveless = 0
        SetIn = 2
        DartedCap = 3
        BackPetal = 4
        Bell = 5
        DoubleSlit = 6
        Cap = 7
        Puff = 8
        DartedFlaredCap = 9
        Cowl = 10
        FoldedArms = 11
        MagicCircle = 12
        HalfCirclePetal = 13
        Juliet = 14
        ShirredSleeve = 15
        TwoPcFoldArms = 16
        LegOMutton = 18
        Lantern = 19
        Dolman = 22
        Kimono = 23
        Peasant = 24
        Ruffle = 25
        Bishop = 26
        CutOnCap = 27
        HalfCircleSleeve = 28
        PivotedFlange = 29
        CapShort = 31
        GoredFlaredSleeve = 34
        JulietPetal = 35
        JetSleeve = 36
        ShortFlange = 37
        SetInFlare = 49
        SetInPuff = 50
        Shrug = 51
        TunicBoyAMag = 52
        TunicBoyB = 53
        DoubleTieSlv = 54
    End Enum

    ''' <summary>Sleeve seam (udtStyle.SleeveSeam): 4 wrist dart, 5 elbow dart, 6 flared.</summary>
    Friend Enum eSlvSeam
        WristDart = 4
        ElbowDart = 5
        Flare = 6
    End Enum

    ''' <summary>Sleeve cuff (udtStyle.SleeveCuff), codes of SetSleeveCuffs.</summary>
    Friend Enum eSlvCuff
        None = 0
        Barrel = 1
        French = 2
        KnitCuff = 3
        Western = 4
        Flounce = 5
        RollUp = 7
        Wing = 9
        Handkerchief = 10
        StandingCollar = 11
        Tab = 13
        Ruffle = 16
        Tied = 17
        Pleated = 18
        Band = 20
        Shp2TowelHem = 21
        Shp3ScoopCutHem = 22
        Shp4FullTowelHem = 23
        Under = 24
        Snap = 25
    End Enum

    ''' <summary>Armhole type (udtStyle.ArmholeType): 1 classic, 2 casual, 3 dropped.</summary>
    Friend Enum eStyArmhole
        ClassicArmhole = 1
        CasualArmhole = 2
        DroppedArmhole = 3
    End Enum

    ''' <summary>Sleeve hem shape (udtStyle.SleeveHemShape): 3 gathered, 5 notched, 6 pointed, 7 pleated.</summary>
    Friend Enum eSlvHem
        Gathered = 3
        Notched = 5
        Pointed = 6
        Pleated = 7
    End Enum

    ''' <summary>Armhole type (udtStyle.ArmholeType) as the lantern sleeve reads it: 2 casual (sloped), 3 dropped.</summary>
    Friend Enum e
        Sloped = 2
        Dropped = 3
        HalfDropped = 5
    End Enum

    ''' <summary>Armhole type (udtStyle.ArmholeType): 1 classic, 2 casual, 3 low, 4 sleeveless, 5 straight.</summary>
    Friend Enum enumArmholeType
        Classic = 1
        Casual = 2
        LowArmhole = 3
        Sleeveless = 4
        StraightArm = 5
    End Enum

    ''' <summary>Armhole type (udtStyle.ArmholeType): 1 classic (fitted), 2 casual (standard).</summary>
    Friend Enum ArmholeType
        Fitted = 1
        Standard = 2
        Princess = 4
    End Enum

    ''' <summary>Sleeve style (udtStyle.SleeveStyle): 27 the cap cut on with the bodice, whose
    ''' armhole runs out past the shoulder and which gets no separate sleeve (DrawBlouse).</summary>
    Friend Enum eSleeveStyle
        ClassicSet = 27
    End Enum

    ''' <summary>Sleeve style (udtStyle.SleeveStyle), codes of SetSleeves.</summary>
    Friend Enum SleeveStylesTwo
        PetalCap = 4
        PuffSleeve = 8
    End Enum

    ''' <summary>Sleeve style (udtStyle.SleeveStyle): 0 none; the others have no node.</summary>
    Friend Enum StyleSleeveType
        stNone = 0
        stStrapless = 38
        stWesternCuirs = 60
        stDutchBoy = 61
    End Enum

    ''' <summary>Sleeve cuff (udtStyle.SleeveCuff): 0 no cuff.</summary>
    Friend Enum SleeveCuff
        None = 0
    End Enum

    ''' <summary>Sleeve placket (udtStyle.SleevePlacket): 0 no placket.</summary>
    Friend Enum SleevePlacket
        None = 0
    End Enum

    ''' <summary>Sleeve cuff (udtStyle.SleeveCuff): 0 no cuff, 20 bound edge.</summary>
    Friend Enum TopsSleeveCuff
        NoSleeveCuff = 0
        BoundEdge = 20
    End Enum

    ''' <summary>Sleeve hem shape (udtStyle.SleeveHemShape): 7 pleated.</summary>
    Friend Enum HemShapes
        Pleated = 7
    End Enum
    ''' <summary>Collar style (udtStyle.CollarStyle), codes of SetCollars; collars it has no node for follow on from 44.</summary>
    Friend Enum enumCollarStyle
        CollarNone = 0
        NoCollarStyle = 0
        Convertible = 1
        Convertible_BandType = 2
        ClassicCollar = 2
        DressShirt = 3
        Mandarin = 4
        BandCollar = 5
        CollarBand = 5
        Nehru = 6
        LadiesWingTip = 7
        WingCollar = 7
        KnitBand = 8
        TurtleNeck = 9
        MockTurtle = 9
        Tie = 10
        Tab = 11
        TabToCollar = 11
        FolkRuffle = 12
        Ruffle = 12
        FlatCollar = 13
        MockFlat = 13
        MockFlatCollar = 13
        PeterPan = 14
        RoundCollar = 61
        PetersonCollar = 14
        SquareCollar = 15
        FittedHood = 16
        DrapedHood = 17
        VneckFacing = 18
        VNeckCollar = 18
        ItalianCollar = 21
        BellCollar = 23
        SquareNeckCollar = 25
        Sailor = 19
        SailorCollar = 19
        InsetSailor = 20
        Flounce = 22
        ScoopCollar = 24
        ClosureLapel = 26
        LapelCollar = 26
        ClosureShawl = 27
        ClosureRevere = 28
        ReverseCollar = 28
        Ribbing = 29
        Darted = 30
        InsetCowl = 31
        MockCowl = 31
        WrappedTieCollar = 32
        BackWrapTieCollar = 32
        TriangleDrape = 33
        ClassicBoatNeck = 34
        Gathered = 35
        StandFall = 36
        Sport = 37
        SportCollar = 37
        Flared = 44
        BigHoleCollar = 45
        BigHoleProtector = 46
        LapelCollar_2 = 47
        SnapCollar = 48
        FlatBuiltUpCollar = 49
        BuiltUpCollar = 50
        MockBandCollar = 51
        Brim = 52
        MockAscot = 53
        ThinClassicCollar = 54
        BevelCollar = 55
        ThickWingClassicCollar = 56
        TurtleNeckShoulderInterface = 57
        JewelNeckStandCollar = 58
        MockFrenchTab = 59
        OpenBackPostMan = 60
    End Enum

    ''' <summary>Collar style (udtStyle.CollarStyle), codes of SetCollars; collars it has no node for follow on from 44.</summary>
    Friend Enum eCollarStyle
        csNoStyle = 0
        csConvertible = 1
        csFold = 2
        csMandarin = 4
        csBand = 5
        csNehru = 6
        csWingTip = 7
        csKnitBand = 8
        csTurtleNeck = 9
        csTieCollar = 10
        csTabCollar = 11
        csFittedHood = 16
        csVNeck = 18
        csSailor = 19
        csSailorInset = 20
        csItalian = 21
        csScoop = 24
        csLapel = 26
        csShawl = 27
        csRevere = 28
        csStandFall = 36
        csBoundByTapeYoke = 38
        csWing = 44
        csCitation = 45
        csBerthaUShape = 46
        csBibOutline = 47
        csSquareShape = 48
        csCurvedCorners = 49
        csBolero = 50
        csTextured = 51
        csFitNCrumple = 52
        csTulipPetal = 53
        csRabbet = 54
        csSmallScoop = 55
        csModifiedRabbet = 56
        csTombstone = 57
    End Enum

    ''' <summary>Collar style (udtStyle.CollarStyle) as the guide sheets name it; codes of SetCollars where it has the node; 34 and 52 to 54 are the collars the guide sheets test by number, 60 the funnel.</summary>
    Friend Enum cboCollar
        None = 0
        Convertible = 1
        Mao = 4
        Band = 5
        Chinese = 6
        YogaRib = 8
        Ruffle = 12
        PeterPan = 14
        Hooded = 16
        Lapel = 26
        Shawl = 27
        Revere = 28
        ScoopRib = 29
        Cowl = 31
        Bias = 38
        CrossFront = 41
        FoldOverRib = 43
        LeatherBias = 44
        ShallowRib = 45
        RuffleRib = 46
        CowlNeck = 47
        DblCowl = 48
        OneFacing = 49
        NoOpeningFacing = 50
        BoundNoOpening = 51
        TabPlacket = 55
        Bateau = 56
        Boat = 57
        DiamondNeck = 58
        Surplice = 59
        Funnel = 60
        WideFacing = 61
        Amy = 62
        FL = 63
        FR = 64
        SFL = 65
        ColoniaL = 66
    End Enum

    ''' <summary>Shawl collar shape (udtStyle.ShawlType).</summary>
    Friend Enum eShawlType
        ShawlNotch = 1
        ShawlRolled = 2
        ShawlWing = 3
        ShawlScallop = 4
    End Enum

    ''' <summary>Lapel notch shape (udtStyle.NotchType).</summary>
    Friend Enum eNotchType
        NotchLapel = 1
        NotchVee = 2
        NotchSquare = 3
        NotchRound = 4
        LapelClover = 5
        LapelPeaked = 6
    End Enum

    ''' <summary>Front neckline (udtStyle.FNeckline), codes of SetFNeckline; the two shapes it has no node for follow on.</summary>
    Friend Enum enumNeckline
        NecklineJewel = 1
        ScoopNeck = 2
        NecklineScoop = 2
        VNeck = 3
        NecklineVee = 3
        NecklineBoat = 4
        SweetHt = 5
        NecklineSweetheart = 5
        Square = 6
        NecklineSquare = 6
        NecklineFunnel = 7
        NecklineDraped = 8
        NecklineTriangle = 9
        NecklineKeyhole = 10
        Lapels = 11
        NecklineLapel = 11
        NecklineShawl = 12
        NecklineBuiltUp = 15
        CvdVNeck = 16
        NecklineCurvedVee = 16
        NecklineVeeBoat = 17
        NecklineDiamond = 18
        NecklineHorseshoe = 19
        NecklineStraight = 22
        NecklineSabrina = 23
        NecklineStepped = 26
        NecklineTaj = 27
        NecklineJeweledVee = 28
        NecklineOffset = 29
        NecklineRevere = 34
        NecklineOffsetShoulder = 35
        VNeckY = 36
    End Enum

    ''' <summary>Back neckline (udtStyle.BNeckline), codes of SetBNeckline.</summary>
    Friend Enum enumBNeckline
        BJewelNeck = 1
        BScoopNeck = 2
        BVNeck = 3
        BBoatNeck = 4
        BCurvedVNeck = 5
        BSquareNeck = 6
        BBuiltUp = 11
        ShortBBuiltUp = 12
    End Enum

    ''' <summary>Front neckline (udtStyle.FNeckline) for the collar drawings: the stand-collar necklines follow on after SetFNeckline's codes.</summary>
    Friend Enum enumFNeckline
        FClassicCollar = 34
        ShortFClassicCollar = 35
        FStandCollar = 36
    End Enum

    ''' <summary>Front neckline (udtStyle.FNeckline) of the knit bodies; the shapes have no node and follow on after SetFNeckline's codes.</summary>
    Friend Enum eFNeckline
        Off_Shoulder = 34
        Off_Shoulder_1 = 35
        One_Shoulder = 36
        One_Shoulder_1 = 37
        Halter = 38
        Bustier = 39
        Fitted_Scoop = 40
        Supported_Scoop = 41
        Root_Supported_Scoop = 42
        Firm_Up = 43
        Placket_2_Button_One_Piece = 44
    End Enum

    ''' <summary>Front neckline (udtStyle.FNeckline) of the draped bodies; the cowls are codes of
    ''' SetFNeckline, the draped shapes (drawn from gdpDrapedFNeckPt) have no node and follow on
    ''' after the knit bodies' codes.</summary>
    Friend Enum eNeckline
        Scoop_Round_Neckline = 48
        VNeckCF = 49
        Cowl1 = 20
        Cowl2 = 21
        FPleatsFoldUP = 50
        OffTheShoulderStyle = 34
        StrapLess_V_Neckline = 45
        TrapezeStyle = 46
        BackNeckScoop = 47
    End Enum

    ''' <summary>Back neckline (udtStyle.BNeckline) of the draped bodies, none a code of SetBNeckline.</summary>
    Friend Enum eBackNeckline
        BackNeckScoop = 47
        OffTheShoulderStyle = 34
        StrapLess_V_Neckline = 45
        BackNeckScoopPleatsFoldUP = 48
    End Enum

    ''' <summary>Back neckline (udtStyle.BNeckline), codes of SetBNeckline.</summary>
    Friend Enum eBNeckline
        Scoop = 2
        VNeck = 3
        Vee = 5
        Square = 6
    End Enum

    ''' <summary>Front neckline (udtStyle.FNeckline) of the shirts; codes of SetFNeckline where it has the node.</summary>
    Friend Enum NecklineShapeF
        Normal = 1
        Scoop = 2
        Oval = 2
        BoatNeck = 4
        SweetHeart = 5
        Square = 6
        Surplice = 13
        ScoopSquare = 49
        Oversized = 50
        YokeJewel = 51
        YokeSquared = 52
        TurtleMock = 53
        BarBoat = 54
        BarBoatOff = 55
        TurtleExtended = 56
        HalterType = 57
        StrapNeck = 58
        OverNeckline = 59
        OverNeckModeCowl = 60
        OverNeckCowl = 61
        BoatOffShoulder = 62
        BoatPoint = 63
        BoatOvalT = 64
        BoatDip = 65
    End Enum

    ''' <summary>Necklines (udtStyle.FNeckline and BNeckline) of the children's guide sheets; the number in each name is its code.</summary>
    Friend Enum Neckline
        neTuxedoNeck_8 = 8
        neScoopNeck_9 = 9
        neTuxedoSC_9 = 9
        neOffShoulder_10 = 10
        neJewelNeck_13 = 13
        neNoNeckline_14 = 14
        neCowlNeck_14 = 14
        neSqueezeTuckFront_15 = 15
        neVNeck_18 = 18
        neBoatNeck_20 = 20
        neVHighNeck_29 = 29
        neVandAlineNeck_30 = 30
    End Enum

    ''' <summary>Front neckline (udtStyle.FNeckline) of the sheath facings: 3 vee, 6 square.</summary>
    Friend Enum FrontNeck
        VFNeck = 3
        SquareFNeck = 6
    End Enum

    ''' <summary>Front neckline (udtStyle.FNeckline) of the halter swimwear; no node, codes follow on.</summary>
    Friend Enum FrontNeckLine
        Halter = 38
        NotchedHalter = 66
        Plunge = 67
    End Enum

    ''' <summary>Front neckline (udtStyle.FNeckline) of the halter swimwear; no node, codes follow on.</summary>
    Friend Enum iFN
        ReverseHalter = 68
        FivePointHalterWithNotch = 69
        ScallopedHalter = 70
    End Enum

    ''' <summary>Back neckline (udtStyle.BNeckline) of the swimwear: a full vee.</summary>
    Friend Enum iBN
        FullBackV = 3
    End Enum

    ''' <summary>Front neckline (udtStyle.FNeckline) of the asymmetric tops; no node, codes follow on.</summary>
    Friend Enum NecklineStyle
        UAsymmetrical = 71
        UConcaveFront = 72
        UConcaveV = 73
    End Enum

    ''' <summary>Back neckline (udtStyle.BNeckline) of the cowl bodices.</summary>
    Friend Enum NecklineStyles
        CowlDrape = 20
        CowlIdaho = 21
    End Enum
    ''' <summary>Closures (udtStyle.UClosure and LClosure), codes of SetClosures; closures it has no node for follow on from 14.</summary>
    Friend Enum enumClosures
        None = 0
        NonClosure = 17
        Pull_on = 18
        ClosureNone = 0
        Button = 1
        ClosureSingleBtn = 1
        ClosureDoubleBtn = 2
        Zipper = 3
        Exposed = 3
        ClosureZipper = 3
        Invisible = 5
        ClosureTopButton = 6
        ClosureHidden = 7
        Fly = 9
        ClosureZipperVee = 11
        ClosureDiagonal = 12
        Wrap = 13
        ClosureSurplice = 13
        Lace = 14
        Hook = 15
        FoldOver = 16
    End Enum

    ''' <summary>Front closure (udtStyle.UClosure), codes of SetClosures.</summary>
    Friend Enum eFrontBodyClosures
        None = 0
        CenterFrontZipper = 3
        SurplicePointedUnlined = 13
    End Enum

    ''' <summary>Lower closure (udtStyle.LClosure), codes of SetClosures.</summary>
    Friend Enum eBttmClosures
        CenterFrontZipper = 3
        CenterBackZipper = 4
        SideSeamZipper = 5
    End Enum

    ''' <summary>Back closure (udtStyle.BClosure), codes of SetClosures: 1 back zipper.</summary>
    Friend Enum eBackBodyClosures
        BackZipper = 1
    End Enum

    ''' <summary>Front closure (udtStyle.UClosure) of the swimwear guide sheets; 0 no opening, the others follow on from 14.</summary>
    Friend Enum cboUClosure
        NoOpening = 0
        CenterSeam = 14
        CenterFront = 15
        CenterFrontStarter = 16
        NoBindingAntique = 17
        FalseBindingModern = 18
    End Enum

    ''' <summary>Back closure (udtStyle.BClosure) of the swimwear guide sheets: 1 back zipper, the others follow on.</summary>
    Friend Enum CBCU
        Zipper = 1
        CenterBackStarter = 4
        NoBindingAntique = 5
    End Enum

    ''' <summary>Back closure (udtStyle.BClosure) of the swimwear guide sheets: 0 none, the others follow on.</summary>
    Friend Enum cboBClosure
        NoClosure = 0
        NoOpening = 6
        CenterSeam = 7
    End Enum

    ''' <summary>Front closure (udtStyle.UClosure): 0 none, 1 front buttons.</summary>
    Friend Enum U_CLOSURE
        NONE = 0
        FRONT = 1
    End Enum

    ''' <summary>Back closure (udtStyle.BClosure): 1 back zipper, 3 back buttons, the others follow on.</summary>
    Friend Enum B_CLOSURE
        CENTER_BACK = 1
        FULL = 2
        BACK_OPEN = 3
        SIDE_ZIPPER = 5
        TIES2 = 8
    End Enum

    ''' <summary>Lower closure (udtStyle.LClosure), codes of SetClosures.</summary>
    Friend Enum ModLClosure
        NoClosures = 0
        FrontButtons = 1
        FrontZipper = 3
        BackZipper = 4
        SideZipper = 5
        OnSideZipper = 6
    End Enum

    ''' <summary>Front closure (udtStyle.UClosure) of the shirts; codes of SetClosures, hooks and extensions follow on.</summary>
    Friend Enum ClosureTypeU
        No = 0
        Button = 1
        Zip = 3
        Hook = 15
        Extension = 17
    End Enum

    ''' <summary>Front closure (udtStyle.UClosure) of the hemline guide sheets; none 0, the side openings follow on from 14.</summary>
    Friend Enum eUClosure
        NoClosure = 0
        RightSideZip = 19
        LeftSideZip = 20
        BackLeftSideZip = 21
        RightSideButtonOpening = 22
        Drawstring = 23
    End Enum

    ''' <summary>Back closure (udtStyle.BClosure) of the hemline guide sheets, as eUClosure numbers them.</summary>
    Friend Enum eBClosure
        RightSideZip = 19
        Drawstring = 23
    End Enum

    ''' <summary>Lower closure (udtStyle.LClosure) of the pants guide sheets.</summary>
    Friend Enum eLClos
        Buttons = 1
        BackZipper = 4
        SideZipper = 5
        SideZipperWBs = 6
        Elastic = 24
    End Enum

    ''' <summary>Front closure (udtStyle.UClosure) of the knit bodies, codes of SetClosures; zippers it has no node for follow on.</summary>
    Friend Enum eClosureType
        RegularBlouse = 1
        YKKCenter = 3
        HiddenPlacket = 7
        ButtonPlacket = 8
        VeeFront = 11
        Diagonal = 12
        Surplice = 13
        Loop_Lap_Zip = 25
        Beak_Zip = 26
        Side_Kick_Zip = 27
    End Enum

    ''' <summary>Front closure (udtStyle.UClosure) of the collars, codes of SetClosures.</summary>
    Friend Enum UClosureStyle
        Button = 1
        DoubleBreasted = 2
        Overlap = 13
        NotchedOverlap = 28
    End Enum

    ''' <summary>Lower closure (udtStyle.LClosure) of the yoked skirts, codes of SetClosures where it has the node.</summary>
    Friend Enum LClosureStyle
        FINISHEDEDGE = 0
        BUTTONS_OPEN_LEFT = 1
        FORMAL = 2
        ZIPPER = 3
        ZIPPER_OPEN_RIGHT = 4
        ZIPPER_OPEN_LEFT = 5
        ONEBUTTON = 6
        BUTTONS_OPEN_RIGHT = 8
        ZIPPER_JACKET = 9
        RAW_SEAM = 29
        RAW_ZERO_SEAM = 30
    End Enum

    ''' <summary>Back closure (udtStyle.BClosure): 0 plain, 3 back buttons.</summary>
    Friend Enum BClosureStyle
        Plain = 0
        BUTTONS = 3
        BUTTONS_OPEN_LEFT = 31
    End Enum

    ''' <summary>Closures set for the catalog's default styles (UClosure, BClosure, LClosure).</summary>
    Friend Enum FasteningType
        No_Closure = 0
        Back_Zipper = 1
        Hook_and_Eye = 15
        Zipper_Fly = 9
    End Enum

    ''' <summary>Back closure (udtStyle.BClosure) of the collar drawings: 1 back zipper.</summary>
    Friend Enum enumClosure
        ZipperOpen = 1
        LapZip = 32
    End Enum

    ''' <summary>Back closure (udtStyle.BClosure) of the dropped-waist skirts; the pleats follow on.</summary>
    Friend Enum eBackClosures
        CenterBackPleat = 33
        CenterBackKickPleat = 34
    End Enum

    ''' <summary>Lower closure (udtStyle.LClosure): 3 zipper.</summary>
    Friend Enum ClosureOptions
        Zipper = 3
    End Enum
    ''' <summary>Garment type (giGarmentType, StyleOptions.GarmentType): 1 fit garment, 2 top, 3 dress, 4 jacket, 5 jumpsuit, 6 pants, 7 sheath, 8 skirt, 9 infants, 10 activewear, 11 swimwear, 12 accessory, 13 foundation; kinds with no type of their own follow on from 100.</summary>
    Friend Enum eGarmentType
        Tops = 2
        Blouse = 2
        Dress_Shirt = 2
        Tunic = 115
        Ponso = 2
        Dress = 3
        DressDrop = 3
        OuterWear = 4
        Jumpsuit = 5
        Overall = 5
        RompersOveralls = 5
        Pants = 6
        Chepcaw_Pants = 6
        Shorts = 111
        Sheath = 7
        Chemise = 7
        Skirt = 8
        PantSkirt = 110
        Activewear = 10
        Leotard = 10
        Body = 10
        Swimwear = 11
        Swim_Suit = 11
        Swimsuit = 11
        One_Piece = 11
        Two_Piece = 11
        Bag = 12
        Foundation = 13
        Lingerie = 13
        eBrassiere = 13
        eCamisole = 13
        Corset = 13
        Post_Modern_Fashion = 100
        DesignsOnPaper = 101
    End Enum

    ''' <summary>Garment type (giGarmentType), as eGarmentType numbers it.</summary>
    Friend Enum GarmentTypes
        enumShirt = 2
        enumDress = 3
        enumJacket = 4
        enumJumpsuit = 5
        enumRomper = 113
        enumPants = 6
        enumSkirt = 8
        enumSleeper = 9
        enumSleeveless = 10
        enumCorset = 13
        enumCamisole = 13
        enumBra = 13
        enumSlipPajamas = 114
    End Enum

    ''' <summary>Garment type (giGarmentType), as eGarmentType numbers it; Skirt2 and Skirt3 are the side-front and side-back skirt layers.</summary>
    Friend Enum eGarment
        Bodice = 1
        Blouse = 2
        Dress = 3
        Jacket = 4
        Jumpsuit = 5
        Pants = 6
        Shorts = 111
        Sheath = 7
        Skirt = 8
        Belt = 12
        Accessories = 12
        Skirt2 = 110
        Skirt3 = 114
    End Enum

    ''' <summary>Garment type (giGarmentType), as eGarmentType numbers it.</summary>
    Friend Enum iFT
        FittingTops = 1
        Tops = 2
        Jumpsuits = 5
        Bottoms = 6
        Skirts = 8
        Activewear = 10
        Swimwear = 11
        Accessories = 12
        Foundation = 13
    End Enum

    ''' <summary>Garment type (StyleOptions.GarmentType) as the catalog groups it; 0 none chosen.</summary>
    Friend Enum GarmentCategory
        Not_Selected = 0
        Fit = 1
        Shirts_Tops = 2
        Dresses = 3
        Jackets = 4
        Jumpsuits = 5
        Pants = 6
        Robes = 7
        Skirts = 8
        Girls = 9
        Activewear = 10
        Swimwear = 11
        Accessories = 12
        Foundation = 13
    End Enum

    ''' <summary>Garment type (giGarmentType) as the waistbands group it.</summary>
    Friend Enum ModGarmentType
        GtTops = 2
        GtTiers = 3
        GTCoats = 4
        GtPajama = 5
        GtTopsCornerFolds = 6
        GtSkirt = 8
    End Enum

    ''' <summary>Garment type (giGarmentType) of the knit skirts.</summary>
    Friend Enum enumGarment
        Pants = 6
        [Short] = 6
        Skirt = 8
        Scrub = 10
    End Enum

    ''' <summary>Garment type (giGarmentType) of the sheath facings.</summary>
    Friend Enum GarmentClass
        Dress = 3
        Jumpsuit = 5
        Pants = 6
    End Enum

    ''' <summary>Garment type (giGarmentType) of the lower-dart guide sheets; the costumes have no type of their own.</summary>
    Friend Enum enumGarments
        gkJacket = 4
        gkPants = 6
        gkEastEuroCostume = 102
        gkEthnicCostume = 103
    End Enum

    ''' <summary>Garment type (giGarmentType) of the dress bodices.</summary>
    Friend Enum GType
        dress = 3
        skirt = 8
    End Enum

    ''' <summary>Garment type (giGarmentType) set when a pattern screen opens.</summary>
    Friend Enum ePattern
        eSkirt = 8
    End Enum

    ''' <summary>Garment type (giGarmentType); a cape has no type of its own.</summary>
    Friend Enum enumGarmentTypes
        Cape = 104
    End Enum

    ''' <summary>Body type (udtGlobal.BodyType: 0 women, 1 men, 2 children, 3 accessories) and the garment types (giGarmentType) the children's guide sheets name.</summary>
    Friend Enum BodyTypes
        WomensMisses = 0
        Misses = 0
        Female = 0
        StandardSizes = 0
        WomensPetites = 1
        Children_Girls = 2
        AccessoriesPatternalusion = 3
        Lansarel = 3
        bdySloper = 1
        bdyBlouse = 2
        bdyDress = 3
        bdyJacket = 4
        bdyJumpsuit = 5
        bdyPants = 6
        bdyPantyhose = 112
        bdySkirt = 8
        bdyInfants = 9
        bdyToddlers = 14
        bdySwimwear = 11
        bdyAccessory = 12
    End Enum

    ''' <summary>Body type (udtGlobal.BodyType): 0 women, 1 men, 2 children.</summary>
    Friend Enum eBodyType
        Adult_Female = 0
        Men = 1
        btMale = 1
        Children = 2
    End Enum

    ''' <summary>Body type (udtGlobal.BodyType): 0 women, 1 men, 2 children, 3 accessories; dolls have no body type of their own.</summary>
    Friend Enum BodyType
        Women = 0
        btWomen = 0
        Men = 1
        Children = 2
        Accessories = 3
        Dolls = 105
    End Enum

    ''' <summary>Body type (udtGlobal.BodyType): 0 women (bust adjusted), 1 men.</summary>
    Friend Enum EnumBodyTypes
        btNotSet = 0
        btStandard = 1
    End Enum

    ''' <summary>Body type (udtGlobal.BodyType): 0 women.</summary>
    Friend Enum eBODY_TYPE
        WOMEN = 0
    End Enum

    ''' <summary>Body type (udtGlobal.BodyType): 0 women.</summary>
    Friend Enum mBody
        Female = 0
    End Enum

    ''' <summary>Body type (udtGlobal.BodyType): 0 women (hourglass, bust adjusted).</summary>
    Friend Enum F2
        Hourglass = 0
    End Enum

    ''' <summary>Body type (udtGlobal.BodyType): 1 men, 2 children.</summary>
    Friend Enum ModelType
        Men = 1
        Children = 2
    End Enum

    ''' <summary>Units (udtGlobal.iUnits): 1 centimetres, any other value inches.</summary>
    Friend Enum Units
        Inches = 0
        InchesDecimal = 0
        Centimeters = 1
        Cms = 1
    End Enum

    ''' <summary>Units (udtGlobal.iUnits): 0 inches, 1 centimetres.</summary>
    Friend Enum UnitType
        English = 0
        Metric = 1
    End Enum

    ''' <summary>Units (udtGlobal.iUnits): 0 inches, 1 centimetres.</summary>
    Friend Enum UnitTypeConstants
        English = 0
        Metric = 1
    End Enum

    ''' <summary>Units (udtGlobal.iUnits): 0 inches, 1 centimetres.</summary>
    Friend Enum eUnits
        Inches = 0
        Metric = 1
        CENTIMETERS = 1
    End Enum

    ''' <summary>Units (udtGlobal.iUnits): 0 inches, 1 centimetres.</summary>
    Friend Enum eMeasUnits
        iInches = 0
        iCentimeters = 1
    End Enum

    ''' <summary>Measurement index (giMeasIndex) of the measurement help, in the order of the chart.</summary>
    Friend Enum eBody
        Chest = 0
        CenterBackLength = 1
        BackWidth = 2
        Neck = 3
        Bicep = 4
        Waist = 5
        Hip = 6
        CrotchLength = 7
        Height = 8
        BraSize = 9
        CenterFrontLength = 10
        FrontWidth = 11
    End Enum

    ''' <summary>Pattern component (giComponentFlag): 0 the whole pattern, 1 to 3 one component.</summary>
    Friend Enum eComponent
        All = 0
        cDrawPattern = 0
        One = 1
        Two = 2
        Three = 3
    End Enum

    ''' <summary>Pattern component (giComponentFlag): 2 the skirt of a swimsuit, 5 the sloper.</summary>
    Friend Enum eComponents
        Skirt = 2
        Sloper = 5
    End Enum
    ''' <summary>Upper length (udtStyle.ULength), codes of SetULength; the short lengths it has no node for follow on.</summary>
    Friend Enum eULength
        Top = 0
        Mini = 1
        Cropped = 2
        Full = 4
        Micro_Mini = 5
        Mini_Short = 6
        LengthShort = 7
        LengthKnee = 8
        LengthEmpire = 3
    End Enum

    ''' <summary>Upper length (udtStyle.ULength) of the jumpsuits and pants: 0 hip, 1 waist (mini), 4 full.</summary>
    Friend Enum Length
        Hip = 0
        Mini = 1
        Full = 4
    End Enum

    ''' <summary>Upper length (udtStyle.ULength) of the shorts and overalls: 4 regular (full), knee follows on.</summary>
    Friend Enum eLength
        Regular = 4
        Knee = 8
    End Enum

    ''' <summary>Upper length (udtStyle.ULength) of the knit shorts: 1 finished at the waist.</summary>
    Friend Enum enumShortsLength
        Finished = 1
    End Enum

    ''' <summary>Upper length (udtStyle.ULength): 1 waist hem, 2 midriff.</summary>
    Friend Enum cboLengths
        WaistHem = 1
        Midriff = 2
    End Enum

    ''' <summary>Upper length (udtStyle.ULength), codes of SetULength: 3 empire.</summary>
    Friend Enum StyleLengths
        Empire = 3
    End Enum

    ''' <summary>Upper length (udtStyle.ULength): the bellhop length follows on.</summary>
    Friend Enum SkirtLength
        Bellhop = 9
    End Enum

    ''' <summary>Upper length (udtStyle.ULength) of the children's dresses: 1 mini.</summary>
    Friend Enum DressLength
        Mini = 1
    End Enum

    ''' <summary>Pant length option (udtStyle.PantLenOption), codes of SetPantLenOption: 4 capri, 6 pant.</summary>
    Friend Enum PantsLengths
        CapriShort = 4
        Pant = 6
    End Enum

    ''' <summary>Pant length option (udtStyle.PantLenOption), codes of SetPantLenOption.</summary>
    Friend Enum ePantLengths
        eShorts = 1
        eBermuda = 2
        eKnee = 3
        eCapri = 4
        eLong = 6
    End Enum

    ''' <summary>Dress length band of the back drawings (iLength): 1 short, 2 knee, 3 long.</summary>
    Friend Enum eSkirtLen
        eShortLen = 1
        eMedLen = 2
        eLongLen = 3
    End Enum

    ''' <summary>Pant leg cut (udtStyle.PantLegStyle), codes of SetPantLegCut.</summary>
    Friend Enum ePantsLegStyles
        eSlim = 1
        eTapered = 2
        eFlared = 3
        eStraight = 4
        eBootCut = 5
    End Enum

    ''' <summary>Pant leg cut (udtStyle.PantLegStyle), codes of SetPantLegCut, named by length.</summary>
    Friend Enum PantLegStyles
        SlimCapri = 1
        SlimLong = 1
        Capri = 2
        TaperedLong = 2
        FlaredCapri = 3
        FlaredTrouser = 3
        StraightCapri = 4
        StraightTrouser = 4
        BootCutCapri = 5
        BootCutTrouser = 5
    End Enum

    ''' <summary>Leotard leg style (udtStyle.LeotardLegStyle), codes of SetLeotardLegStyleOption.</summary>
    Friend Enum PantyLegStyleCodes
        Hip = 1
        HighHip = 2
        HighCut = 3
        Thigh = 4
        Shorty = 5
    End Enum

    ''' <summary>Leotard leg style (udtStyle.LeotardLegStyle), codes of SetLeotardLegStyleOption.</summary>
    Friend Enum eLegStyle
        HipCut = 1
        HighHipCut = 2
        HighCut = 3
        ThighCut = 4
    End Enum

    ''' <summary>Leotard leg style (udtStyle.LeotardLegStyle): 5 little boy.</summary>
    Friend Enum LeotardLegStyle
        IS_5 = 5
    End Enum

    ''' <summary>Leotard leg style (udtStyle.LeotardLegStyle): 0 no leg ends.</summary>
    Friend Enum ListleotardLegStyle
        NoLegEnds = 0
    End Enum

    ''' <summary>Lower waistline (udtStyle.LWaist) of the knit skirts, codes of SetLWaist.</summary>
    Friend Enum enumSkirtWaist
        Band = 1
        Set_in = 6
        Facing = 2
        Elastic = 3
        Casing = 10
        ElasticLine = 4
        Gathered = 7
    End Enum

    ''' <summary>Lower waistline (udtStyle.LWaist), codes of SetLWaist: the elastic waists.</summary>
    Friend Enum eLWsBnd
        Elastic = 3
        ElasticBack = 4
        ElasticSides = 7
        ElasticWButtons = 8
        FabricBandWElastic = 11
    End Enum

    ''' <summary>Lower waistline (udtStyle.LWaist) of the pants back drawings, codes of SetLWaist; the waists it has no node for follow on.</summary>
    Friend Enum Waist
        UndefinedWaist = 0
        FBStraight = 1
        FacedStraight = 2
        FBHighStraight = 5
        FBCurved = 6
        YokedWaist = 9
        FBSloped = 12
        FBSlopedAtEnds = 13
        InseamBand = 14
        NoWaist = 15
        FacedYoke = 16
        InnerFaceZipper = 17
    End Enum

    ''' <summary>Lower waistline (udtStyle.LWaist): a self rib band follows on.</summary>
    Friend Enum cboLWaist
        SelfRib = 18
    End Enum

    ''' <summary>Lower waistline (udtStyle.LWaist), codes of SetLWaist: 9 yoked.</summary>
    Friend Enum eWaistFinish
        Yoke = 9
    End Enum

    ''' <summary>Front and back waist shape (udtStyle.FWaistStyle, BWaistStyle): 0 unset, 1 natural.</summary>
    Friend Enum eWaistStyle
        eNaturalWaist = 1
        eFrontPeaked = 2
        eBackPeaked = 2
        eFrontDropped = 3
        eBackDropped = 3
    End Enum

    ''' <summary>Waist fit (udtStyle.WaistFit), codes of SetWaistFit.</summary>
    Friend Enum eWaistFit
        Fitted = 1
        Taper = 2
        Tapered = 2
    End Enum

    ''' <summary>Waist fit (udtStyle.WaistFit): 3 unfitted, no darts.</summary>
    Friend Enum WaistFit
        NoDarts = 3
    End Enum

    ''' <summary>Waist fit (udtStyle.WaistFit): 3 unfitted, no darts.</summary>
    Friend Enum eWaist
        NoDarts = 3
    End Enum

    ''' <summary>Waist fit (udtStyle.WaistFit): 3 unfitted, a regular waist.</summary>
    Friend Enum WaistFits
        RegularWaist = 3
    End Enum

    ''' <summary>Waist fit (udtStyle.WaistFit) of the swimwear backs.</summary>
    Friend Enum eWF
        TinyTeen = 1
        Narrow = 2
        Modest = 3
    End Enum

    ''' <summary>Waist fit (udtStyle.WaistFit) of the knit skirts: 2 graded.</summary>
    Friend Enum enumSkirtFit
        Graded = 2
    End Enum

    ''' <summary>Waist fit (udtStyle.WaistFit) of the sheath facings: 2 semi-fitted, 3 straight.</summary>
    Friend Enum Fit
        FittedSem = 2
        StraightF = 3
    End Enum

    ''' <summary>Waist fit (udtStyle.WaistFit): 1 your fit, 3 loose.</summary>
    Friend Enum BottomsWaistFit
        YourFit = 1
        Loose = 3
    End Enum

    ''' <summary>Waist fit (udtStyle.WaistFit): 3 loose.</summary>
    Friend Enum TopsWaistFit
        Loose = 3
    End Enum

    ''' <summary>Skirt hem shape (udtStyle.HemShape, the node index plus one).</summary>
    Friend Enum eHem
        Straight = 1
        Curved = 2
        Curved1 = 3
        Contour = 4
        Scallop = 5
        Asymmetric = 6
        Flare = 7
        FlatHem = 8
        SlantedHem = 9
        Fishtailed = 10
        Even = 11
    End Enum

    ''' <summary>Hem shape (udtStyle.HemShape) of the knit bodies.</summary>
    Friend Enum eHemShape
        Shaped = 2
        Half_Circle = 7
        Full_Round = 12
        Wide_Round = 13
        Shirttail = 14
    End Enum

    ''' <summary>Hem shape (udtStyle.HemShape): 1 straight.</summary>
    Friend Enum TopsHemShape
        Straight = 1
    End Enum

    ''' <summary>Hemline treatment (udtStyle.HemlineTreatment): 0 none.</summary>
    Friend Enum enumHemlineTreatment
        None = 0
        Flounced = 6
    End Enum

    ''' <summary>Hemline treatment (udtStyle.HemlineTreatment): a cut-on hem follows on.</summary>
    Friend Enum eHemlineTreatment
        Cut_On = 14
    End Enum

    ''' <summary>Pants hemline (udtStyle.PantsHemline): 0 hem.</summary>
    Friend Enum eHemlineOption
        NoHemLine = 0
    End Enum

    ''' <summary>Pants hemline (udtStyle.PantsHemline): 0 plain hem.</summary>
    Friend Enum Hem
        Blank = 0
    End Enum

    ''' <summary>Hemline sweep (udtStyle.HemlineSweep): 1 straight, 2 flared, 3 tapered.</summary>
    Friend Enum eHemlineSweep
        Straight = 1
        Flared = 2
        Tapered = 3
        Curved = 3
    End Enum

    ''' <summary>Hemline sweep (udtStyle.HemlineSweep): 2 flared.</summary>
    Friend Enum Sweep
        FlaredFM = 2
    End Enum

    ''' <summary>Train style (udtStyle.TrainStyle): 1 attached, 2 cut on.</summary>
    Friend Enum eTrain
        Attached = 1
        CutOn = 2
    End Enum

    ''' <summary>Train style (udtStyle.TrainStyle): 1 skirt train, 2 gown train.</summary>
    Friend Enum TRAIN_STYLE
        SKIRT_TRAIN = 1
        GOWN_TRAIN = 2
    End Enum

    ''' <summary>Shoulder dart treatment (udtStyle.BDarts and FDarts) of the draped necklines; codes of SetUpperBackDarts where it has the node.</summary>
    Friend Enum eDartStyle
        Flat = 0
        Dart = 1
        BackShoulderSiDrt = 15
        BackArmscyeDrt = 3
        EasedFWD = 10
        EasedSide = 11
        Gathered = 12
        Pleated = 13
        PleatsFoldedUp = 14
    End Enum

    ''' <summary>Front dart shape (udtStyle.FDartShape): 1 curved, 2 shaped.</summary>
    Friend Enum eDartShape
        eCurved = 1
        Curved = 1
        eShaped = 2
    End Enum

    ''' <summary>Front dart shape (udtStyle.FDartShape): 1 round, 2 concave.</summary>
    Friend Enum eFShape
        Round = 1
        Concave = 2
    End Enum

    ''' <summary>Front darts (udtStyle.FDarts), codes of SetUpperFrontDarts; dart shapes it has no node for follow on.</summary>
    Friend Enum FrontUpperDarts
        NoDarts = 0
        CuspDart = 16
        OpenDartIdaho = 17
        PeakedDart = 18
    End Enum

    ''' <summary>Front darts (udtStyle.FDarts), codes of SetUpperFrontDarts.</summary>
    Friend Enum eFrontTopDart
        NoDart = 0
        SideBust = 1
        ShoulderDart = 4
        ArmscyeDart = 5
        ArmscyeSide = 9
    End Enum

    ''' <summary>Front darts (udtStyle.FDarts), codes of SetUpperFrontDarts.</summary>
    Friend Enum eFD
        PrincessDarts = 8
        OffsetCurved = 9
        PrincessPanel = 13
        DolmanDarts = 19
    End Enum

    ''' <summary>Front darts (udtStyle.FDarts), codes of SetUpperFrontDarts: 1 side.</summary>
    Friend Enum iFD
        SideFrontOnly = 1
        SidePanel = 10
    End Enum

    ''' <summary>Front darts (udtStyle.FDarts) of the swimwear guide sheets, codes of SetUpperFrontDarts.</summary>
    Friend Enum cboFDarts
        CbSideFrontWaist = 3
        BackDartSide = 7
    End Enum

    ''' <summary>Back darts (udtStyle.BDarts) of the swimwear guide sheets, codes of SetUpperBackDarts.</summary>
    Friend Enum cboBDarts
        CbSideWaist = 1
        CbCenterSideWaist = 2
        CbCenterBackWaist = 4
    End Enum

    ''' <summary>Back darts (udtStyle.BDarts): 3 side (armscye) only.</summary>
    Friend Enum iBD
        SideBackOnly = 3
    End Enum

    ''' <summary>Back darts (udtStyle.BDarts): 0 no darts.</summary>
    Friend Enum enumBackDart
        NoBackDart = 0
    End Enum

    ''' <summary>Lower darts (udtStyle.LDarts), codes of SetLDarts.</summary>
    Friend Enum cboLDarts
        BackWaist = 1
        BackCenterWaist = 2
    End Enum

    ''' <summary>Lower darts (udtStyle.LDarts), codes of SetLDarts: 4 princess.</summary>
    Friend Enum DartCodes
        Princess = 4
    End Enum

    ''' <summary>Lower darts (udtStyle.LDarts): the body-line seams follow on.</summary>
    Friend Enum enumStyle
        geBodyLineYMJX = 5
    End Enum

    ''' <summary>Foundation styleline (udtStyle.Styleline), codes of SetFoundationStylelineOption.</summary>
    Friend Enum eLine
        Stright = 1
        Angular = 2
        Contoured = 3
        Tank = 4
    End Enum

    ''' <summary>Swimwear styleline (udtStyle.Styleline): the number in each name is its code.</summary>
    Friend Enum SwimwearStyleline
        swsAddSideSeamsStyleline_2 = 2
        swsAddPantySeamsStyleline_3 = 3
    End Enum

    ''' <summary>Bra back (udtStyle.BraBackStyle), codes of SetBraBackStyleOption.</summary>
    Friend Enum eBraLowerBackStyle
        FullLining = 1
        PartialLining = 2
        ShellTricot = 3
    End Enum

    ''' <summary>Bra upper cup (udtStyle.UCupStyle), codes of SetBraUpperCupStyleOption.</summary>
    Friend Enum eCupStyle
        Plain = 1
        Detailed = 2
        Disassembled = 3
    End Enum

    ''' <summary>Strap style (udtStyle.StrapStyle), codes of SetBraStrapStyleOption: 2 straight straps.</summary>
    Friend Enum eStrapStyle
        Straps = 2
    End Enum

    ''' <summary>Strap style (udtStyle.StrapStyle), codes of SetBraStrapStyleOption.</summary>
    Friend Enum StrapStyles
        StraightStrap = 2
        ShapedCurve = 3
    End Enum

    ''' <summary>Panty style (udtStyle.PantyStyle), codes of SetPantyStyleOption; the cuts it has no node for follow on.</summary>
    Friend Enum PantyStyleCodes
        BriefPanty = 1
        HipHuggerPanty = 2
        BikiniPanty = 3
        CheekyPanty = 4
        ShortyPanty = 5
        StringBikiniPanty = 6
        ThongPanty = 7
    End Enum

    ''' <summary>Number of gores (udtStyle.NumGores): 1 six gores, 2 eight gores.</summary>
    Friend Enum eNumGores
        Six = 1
        Eight = 2
    End Enum

    ''' <summary>Number of tiers (udtStyle.NumTiers), as SetTreeListOptions codes it: 2 four tiers, 3 five tiers.</summary>
    Friend Enum Tiers
        tier_4 = 2
        tier_5 = 3
    End Enum

    ''' <summary>Panel style (udtStyle.PanelStyle).</summary>
    Friend Enum ePanelStyles
        Panels = 1
        PartPanels = 2
    End Enum

    ''' <summary>Inset panel (udtStyle.InsetPanel).</summary>
    Friend Enum eInsetPanels
        Straight = 1
        Curved = 2
    End Enum

    ''' <summary>Lining (udtStyle.Lining): 2 lined.</summary>
    Friend Enum lining
        liYes = 2
    End Enum

    ''' <summary>Stretch type (udtSetting.StretchType): 0 not a stretch fabric.</summary>
    Friend Enum StretchFabric
        None = 0
    End Enum

    ''' <summary>Zipper type (udtSetting.ZipperType): 0 none chosen.</summary>
    Friend Enum ZipperType
        typZipperSelect = 0
    End Enum

    ''' <summary>Zipper type (udtSetting.ZipperType): 1 invisible.</summary>
    Friend Enum eZip
        Invisible = 1
    End Enum

    ''' <summary>Lapel style (udtStyle.LapelStyle): 1 notched without separation.</summary>
    Friend Enum cboLapel
        NotchedNoSep = 1
    End Enum

    ''' <summary>Upper style (udtStyle.UStyle) of the overalls: 1 halter.</summary>
    Friend Enum eSupportType
        Halter = 1
    End Enum

    ''' <summary>Lower style (udtStyle.LStyle) of the jumpsuit pants: 1 frontline.</summary>
    Friend Enum eSleeveType
        Frontline = 1
    End Enum

    ''' <summary>Peplum style (udtStyle.PeplumStyle): 1 jacket hem.</summary>
    Friend Enum eDressType
        Peplum_Jacket_Hem = 1
    End Enum

    ''' <summary>Lower style (udtStyle.LStyle): 2 gathered.</summary>
    Friend Enum LowerBodiceStyles
        Gathered = 2
    End Enum

    ''' <summary>Lower style (udtStyle.LStyle): 3 gored, 4 panty with a butt dart.</summary>
    Friend Enum enumSkirtStyle
        Gored = 3
        PantyButtDart = 4
    End Enum

    ''' <summary>Yoke style (udtStyle.YokeStyle): 2 curved, 3 straight, 4 pointed; the princess line follows on.</summary>
    Friend Enum YokeStyle
        Princess_Line = 5
    End Enum

    ''' <summary>Hemline treatment (udtStyle.HemlineTreatment): 0 none.</summary>
    Friend Enum StyleHemline
        htNone = 0
    End Enum

    ''' <summary>Front neckline (udtStyle.FNeckline) set by the hem drawings: 14 band (U closure).</summary>
    Friend Enum eFNeck
        UClosure = 14
    End Enum

    ''' <summary>Body side (giFBodySide, giBBodySide): 0 the first (right) half, 1 the mirrored (left) half.</summary>
    Friend Enum eSIDE
        FrontRight = 0
        Front = 0
        FrontLeft = 1
        Back = 1
    End Enum

    ''' <summary>Body side (giFBodySide, giBBodySide): 0 right, 1 left.</summary>
    Friend Enum eBodySide
        Right = 0
        Left = 1
    End Enum

    ''' <summary>Front body side (giFBodySide): 0 centre front.</summary>
    Friend Enum FrontBodySide
        Center = 0
    End Enum

    ''' <summary>Back body side (giBBodySide): 0 centre back.</summary>
    Friend Enum BackBodySide
        Center = 0
    End Enum

    ''' <summary>User tool of the CAD commands (glCurrUserTool): 0 the pointer, no command running.</summary>
    Friend Enum saveUserTool
        userPointer = 0
    End Enum

    ''' <summary>Crotch cut (udtStyle.CrotchCut) as SetCrotchCut sets it: 4 the culotte cut.</summary>
    Friend Enum Crotch
        FaceCut = 4
    End Enum

End Module
