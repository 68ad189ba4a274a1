-- Schema of the styles databases (eWStyles, eMStyles, eCStyles, eAStyles.sdf), read by the
-- script of each. Every table is keyed by StyleName; numbers and flags default to 0, so a style's
-- row names only what it sets.

-- StyleOptions: option codes of the style (modCatalogStyles.vb LoadCatalogStyleRecord, the nav
-- bar and catalog page) and the sizes of an accessory (LoadAccessoryCatalogStyleRecord).
CREATE TABLE StyleOptions (
    StyleName NVARCHAR NOT NULL COLLATE NOCASE PRIMARY KEY,
    StyleType INT DEFAULT 0, GarmentType INT DEFAULT 0, DraftType INT DEFAULT 0, FitGarment BIT DEFAULT 0,
    KnitStyle BIT DEFAULT 0, FitGarmentName NVARCHAR, SheathLengthOption INT DEFAULT 0, SkirtLengthOption INT DEFAULT 0,
    SleeveLengthOption INT DEFAULT 0, PantLengthOption INT DEFAULT 0, ShortDesc NVARCHAR, DateEntered NVARCHAR,
    Active BIT DEFAULT 0, UStyle INT DEFAULT 0, LStyle INT DEFAULT 0, ULength INT DEFAULT 0,
    LWaist INT DEFAULT 0, FNeckline INT DEFAULT 0, BNeckline INT DEFAULT 0, UClosure INT DEFAULT 0,
    LClosure INT DEFAULT 0, BClosure INT DEFAULT 0, UYoke INT DEFAULT 0, LYoke INT DEFAULT 0,
    YokeStyle INT DEFAULT 0, YokeSeam INT DEFAULT 0, NumFWaistDarts INT DEFAULT 0, NumBWaistDarts INT DEFAULT 0,
    NumFTorsoDarts INT DEFAULT 0, NumBTorsoDarts INT DEFAULT 0, FWaistPleats BIT DEFAULT 0, BWaistPleats BIT DEFAULT 0,
    FrontDarts INT DEFAULT 0, BackDarts INT DEFAULT 0, LDarts INT DEFAULT 0, SFBoxPleat BIT DEFAULT 0,
    CFBoxPleat BIT DEFAULT 0, CbBoxPleat BIT DEFAULT 0, FWaistShape INT DEFAULT 0, BWaistShape INT DEFAULT 0,
    CrotchCut INT DEFAULT 0, SkortPanel BIT DEFAULT 0, CollarStyle INT DEFAULT 0, CollarBand BIT DEFAULT 0,
    CollarStyleLine INT DEFAULT 0, ShawlType INT DEFAULT 0, NotchType INT DEFAULT 0, CollarRollType INT DEFAULT 0,
    SleeveStyle INT DEFAULT 0, SleeveCuff INT DEFAULT 0, SleevePlacket INT DEFAULT 0, SleeveHemShape INT DEFAULT 0,
    SleeveGodetStyle INT DEFAULT 0, SleevePleat INT DEFAULT 0, SleeveSeam INT DEFAULT 0, RaglanStyle INT DEFAULT 0,
    Ruching BIT DEFAULT 0, NumTiers INT DEFAULT 0, NumGores INT DEFAULT 0, SkirtWrapShape INT DEFAULT 0,
    SkirtFlounce INT DEFAULT 0, PeplumStyle INT DEFAULT 0, BeltFront BIT DEFAULT 0, BeltBack BIT DEFAULT 0,
    ArmholeType INT DEFAULT 0, Styleline INT DEFAULT 0, CbBackStyle INT DEFAULT 0, InsetPleats INT DEFAULT 0,
    NumPleats INT DEFAULT 0, Lining INT DEFAULT 0, MidriffStyle INT DEFAULT 0, BeltLoops BIT DEFAULT 0,
    KimonoStyle INT DEFAULT 0, LPocket INT DEFAULT 0, UPocket INT DEFAULT 0, LFlap INT DEFAULT 0,
    UFlap INT DEFAULT 0, HemlineSweep INT DEFAULT 0, HemlineTreatment INT DEFAULT 0, Silhouette INT DEFAULT 0,
    LeotardLegStyle INT DEFAULT 0, FKickPleat BIT DEFAULT 0, BKickPleat BIT DEFAULT 0, FHemShape INT DEFAULT 0,
    GodetStyle INT DEFAULT 0, LegCut INT DEFAULT 0, WildCut BIT DEFAULT 0, PantsHemline INT DEFAULT 0,
    Description NVARCHAR, WaistFit INT DEFAULT 0, BraAccessibility INT DEFAULT 0, BraCupCut INT DEFAULT 0,
    NumCupSeams INT DEFAULT 0, LowerBraBand INT DEFAULT 0, BraClosure INT DEFAULT 0, BraCupShape INT DEFAULT 0,
    UCupStyle INT DEFAULT 0, BraBackStyle INT DEFAULT 0, StrapStyle INT DEFAULT 0, Casing BIT DEFAULT 0,
    KneePleat BIT DEFAULT 0, PantGusset BIT DEFAULT 0, SleeveGusset BIT DEFAULT 0, ShoulderPlacket BIT DEFAULT 0,
    PantyStyle INT DEFAULT 0, LeotardStyle INT DEFAULT 0, CrotchPanel BIT DEFAULT 0, Length FLOAT DEFAULT 0,
    Width FLOAT DEFAULT 0, Height FLOAT DEFAULT 0, Circum FLOAT DEFAULT 0, Depth FLOAT DEFAULT 0,
    StrapWidth FLOAT DEFAULT 0, StrapLength FLOAT DEFAULT 0
);

-- StyleSettings: measures of the style, in inches (LoadCatalogStyleSettings).
CREATE TABLE StyleSettings (
    StyleName NVARCHAR NOT NULL COLLATE NOCASE PRIMARY KEY,
    FNeckDepth FLOAT DEFAULT 0, BNeckDepth FLOAT DEFAULT 0, NeckWidth FLOAT DEFAULT 0, FYokeDepth FLOAT DEFAULT 0,
    BYokeDepth FLOAT DEFAULT 0, ButtonWidth FLOAT DEFAULT 0, NumButtons INT DEFAULT 0, CollarSpread FLOAT DEFAULT 0,
    CollarPoint FLOAT DEFAULT 0, CollarWidth FLOAT DEFAULT 0, CollarBandWidth FLOAT DEFAULT 0, NotchDepth FLOAT DEFAULT 0,
    NotchAngle FLOAT DEFAULT 0, NotchWidth FLOAT DEFAULT 0, PeakDepth FLOAT DEFAULT 0, LapelWidth FLOAT DEFAULT 0,
    LapelDepth FLOAT DEFAULT 0, LapelAngle FLOAT DEFAULT 0, NotchPoint FLOAT DEFAULT 0, ShoulderLength FLOAT DEFAULT 0,
    ArmDepth FLOAT DEFAULT 0, SleeveGathers FLOAT DEFAULT 0, SleeveHemCir FLOAT DEFAULT 0, SleeveCapHeight FLOAT DEFAULT 0,
    SleeveHemWidth FLOAT DEFAULT 0, SleeveFlare INT DEFAULT 0, SleeveCuffWidth FLOAT DEFAULT 0, SleeveCuffLength FLOAT DEFAULT 0,
    SleevePleatWidth FLOAT DEFAULT 0, SleeveCapEase FLOAT DEFAULT 0, SleeveElbowDepth FLOAT DEFAULT 0, SleeveElbowCir FLOAT DEFAULT 0,
    CfDrop FLOAT DEFAULT 0, CbDrop FLOAT DEFAULT 0, SsDrop FLOAT DEFAULT 0, PantCuffWidth FLOAT DEFAULT 0,
    PantHemCir INT DEFAULT 0, KneeCir FLOAT DEFAULT 0, PantPanelWidth INT DEFAULT 0, PantFlare INT DEFAULT 0,
    SkirtYokeDepth FLOAT DEFAULT 0, SkirtGathers FLOAT DEFAULT 0, HemFlare INT DEFAULT 0, WaistbandWidth FLOAT DEFAULT 0,
    Elastic FLOAT DEFAULT 0, PleatWidth FLOAT DEFAULT 0, KickPleatHeight FLOAT DEFAULT 0, FlareDepth INT DEFAULT 0,
    StrapWidth FLOAT DEFAULT 0, GodetHeight FLOAT DEFAULT 0, RuffleWidth FLOAT DEFAULT 0, RuffleGathers FLOAT DEFAULT 0,
    PointDepth FLOAT DEFAULT 0, FrontHemDepth INT DEFAULT 0, RaiseWaist FLOAT DEFAULT 0, Blousing INT DEFAULT 0,
    ChestEase FLOAT DEFAULT 0, WaistEase FLOAT DEFAULT 0, HipEase FLOAT DEFAULT 0, CrotchEase FLOAT DEFAULT 0,
    CfWaistDepth FLOAT DEFAULT 0, CbWaistDepth FLOAT DEFAULT 0, StretchType INT DEFAULT 0, YokeGathers FLOAT DEFAULT 0,
    CrotchWidth FLOAT DEFAULT 0, FootLength FLOAT DEFAULT 0
);

-- StyleSettings2: pocket and bra measures, in inches (LoadCatalogStyleSettings2).
CREATE TABLE StyleSettings2 (
    StyleName NVARCHAR NOT NULL COLLATE NOCASE PRIMARY KEY,
    LPocketHeight FLOAT DEFAULT 0, LPocketWidth FLOAT DEFAULT 0, UPocketHeight FLOAT DEFAULT 0, UPocketWidth FLOAT DEFAULT 0,
    UFlapHeight FLOAT DEFAULT 0, UFlapWidth FLOAT DEFAULT 0, LFlapHeight FLOAT DEFAULT 0, LFlapWidth FLOAT DEFAULT 0,
    PktOpen FLOAT DEFAULT 0, PktDepth FLOAT DEFAULT 0, PktBag FLOAT DEFAULT 0, BraHeight FLOAT DEFAULT 0,
    BraCfWidth FLOAT DEFAULT 0, BraCfHeight FLOAT DEFAULT 0, BraCbHeight FLOAT DEFAULT 0, BraBand FLOAT DEFAULT 0,
    BraUnderarmHeight FLOAT DEFAULT 0, FStrapOffset FLOAT DEFAULT 0, BStrapOffset FLOAT DEFAULT 0
);

-- StyleText: the option texts the style starts with (LoadCatalogStyleText).
CREATE TABLE StyleText (
    StyleName NVARCHAR NOT NULL COLLATE NOCASE PRIMARY KEY,
    UStyle NVARCHAR, LStyle NVARCHAR, FNeckline NVARCHAR, BNeckline NVARCHAR,
    UClosure NVARCHAR, LClosure NVARCHAR, BClosure NVARCHAR, FrontDarts NVARCHAR,
    BackDarts NVARCHAR, LWaistline NVARCHAR, LDarts NVARCHAR, WaistDart NVARCHAR,
    NumFWaistDarts NVARCHAR, NumBWaistDarts NVARCHAR, NumFTorsoDarts NVARCHAR, NumBTorsoDarts NVARCHAR,
    LPocket NVARCHAR, UPocket NVARCHAR, LFlap NVARCHAR, UFlap NVARCHAR,
    Collar NVARCHAR, CollarRollType NVARCHAR, CollarStyleLine NVARCHAR, NotchType NVARCHAR,
    ShawlType NVARCHAR, ULength NVARCHAR, SkirtLength NVARCHAR, SheathLength NVARCHAR,
    PantLength NVARCHAR, SleeveLength NVARCHAR, FHemShape NVARCHAR, HemlineTreatment NVARCHAR,
    HemlineSweep NVARCHAR, GodetStyle NVARCHAR, InsetPleats NVARCHAR, PantLegCut NVARCHAR,
    UYoke NVARCHAR, LYoke NVARCHAR, SleeveStyle NVARCHAR, SleeveCuff NVARCHAR,
    SleeveGodetStyle NVARCHAR, SleevePlacket NVARCHAR, SleeveSeam NVARCHAR, SleevePleat NVARCHAR,
    SleeveHemShape NVARCHAR, RaglanStyle NVARCHAR, NumTiers NVARCHAR, NumGores NVARCHAR,
    SkirtWrapShape NVARCHAR, SkirtFlounce NVARCHAR, CrotchCut NVARCHAR, PantsHemline NVARCHAR,
    CbBackStyle NVARCHAR, PeplumStyle NVARCHAR, Lining NVARCHAR, MidriffStyle NVARCHAR,
    KimonoStyle NVARCHAR, LeotardLegStyle NVARCHAR, Silhouette NVARCHAR, WaistFit NVARCHAR,
    Stretch NVARCHAR, YokeStyle NVARCHAR, YokeSeam NVARCHAR, BraAccessibility NVARCHAR,
    BraCupCut NVARCHAR, NumCupSeams NVARCHAR, LowerBraBand NVARCHAR, BraClosure NVARCHAR,
    BraCupShape NVARCHAR, UCupStyle NVARCHAR, BraBackStyle NVARCHAR, PantyStyle NVARCHAR,
    LeotardStyle NVARCHAR, CasingStyle NVARCHAR, Pleats NVARCHAR
);

-- StyleComboCounts: how many options each style tree branch lists (modStyleCounts.vb).
CREATE TABLE StyleComboCounts (
    StyleName NVARCHAR NOT NULL COLLATE NOCASE PRIMARY KEY,
    UStyle INT DEFAULT 0, LStyle INT DEFAULT 0, ULength INT DEFAULT 0, LWaist INT DEFAULT 0, FNeckline INT DEFAULT 0, BNeckline INT DEFAULT 0,
    UClosure INT DEFAULT 0, LClosure INT DEFAULT 0, UYoke INT DEFAULT 0, LYoke INT DEFAULT 0, NumFWaistDarts INT DEFAULT 0, NumBWaistDarts INT DEFAULT 0,
    NumFTorsoDarts INT DEFAULT 0, NumBTorsoDarts INT DEFAULT 0, FrontDarts INT DEFAULT 0, BackDarts INT DEFAULT 0, LDarts INT DEFAULT 0, FWaistStyle INT DEFAULT 0,
    BWaistStyle INT DEFAULT 0, BCrotchCurve INT DEFAULT 0, FCrotchCurve INT DEFAULT 0, CrotchCut INT DEFAULT 0, CollarStyle INT DEFAULT 0, CollarStyleline INT DEFAULT 0,
    ShawlType INT DEFAULT 0, NotchType INT DEFAULT 0, CollarRollType INT DEFAULT 0, SleeveStyle INT DEFAULT 0, SleeveCuff INT DEFAULT 0, SleevePlacket INT DEFAULT 0,
    SleeveHemShape INT DEFAULT 0, SleeveGodetStyle INT DEFAULT 0, SleevePleat INT DEFAULT 0, SleeveSeam INT DEFAULT 0, RaglanStyle INT DEFAULT 0, NumTiers INT DEFAULT 0,
    NumGores INT DEFAULT 0, SleeveLenOption INT DEFAULT 0, SkirtLenOption INT DEFAULT 0, SheathLenOption INT DEFAULT 0, PantLenOption INT DEFAULT 0, PeplumStyle INT DEFAULT 0,
    DartStyle INT DEFAULT 0, ArmholeType INT DEFAULT 0, Styleline INT DEFAULT 0, CbBackStyle INT DEFAULT 0, InsetPleats INT DEFAULT 0, LPocket INT DEFAULT 0,
    UPocket INT DEFAULT 0, LFlap INT DEFAULT 0, UFlap INT DEFAULT 0, HemlineTreatment INT DEFAULT 0, HemlineSweep INT DEFAULT 0, FHemShape INT DEFAULT 0,
    GodetStyle INT DEFAULT 0, LegCut INT DEFAULT 0, PantsHemline INT DEFAULT 0, StrapStyle INT DEFAULT 0, TrainStyle INT DEFAULT 0, CasingStyle INT DEFAULT 0,
    SkirtWrapShape INT DEFAULT 0, SkirtFlounce INT DEFAULT 0, Silhouette INT DEFAULT 0, LeotardLegStyle INT DEFAULT 0, Lining INT DEFAULT 0, MidriffStyle INT DEFAULT 0,
    KimonoStyle INT DEFAULT 0, YokeStyle INT DEFAULT 0, YokeSeam INT DEFAULT 0, WaistFit INT DEFAULT 0, Pleats INT DEFAULT 0, CrotchPanel INT DEFAULT 0,
    PantyStyle INT DEFAULT 0, LeotardStyle INT DEFAULT 0, BraAccessibility INT DEFAULT 0, BraCupCut INT DEFAULT 0, NumCupSeams INT DEFAULT 0, LowerBraBand INT DEFAULT 0,
    BraClosure INT DEFAULT 0, BraCupShape INT DEFAULT 0, UCupStyle INT DEFAULT 0, BraBackStyle INT DEFAULT 0
);

-- StyleCombos: the options of each branch: one, or that many each followed by a comma
-- (modStyleCombos.vb).
CREATE TABLE StyleCombos (
    StyleName NVARCHAR NOT NULL COLLATE NOCASE PRIMARY KEY,
    UStyle NTEXT, LStyle NTEXT, ULength NTEXT, LWaist NTEXT, FNeckline NTEXT, BNeckline NTEXT,
    UClosure NTEXT, LClosure NTEXT, BClosure NTEXT, UYoke NTEXT, LYoke NTEXT, NumFTorsoDarts NTEXT,
    NumBTorsoDarts NTEXT, NumFWaistDarts NTEXT, NumBWaistDarts NTEXT, FrontDarts NTEXT, BackDarts NTEXT, LDarts NTEXT,
    FWaistStyle NTEXT, BWaistStyle NTEXT, FCrotchCurve NTEXT, BCrotchCurve NTEXT, CrotchCut NTEXT, CollarStyle NTEXT,
    CollarRollType NTEXT, ShawlType NTEXT, NotchType NTEXT, SleeveStyle NTEXT, SleeveCuff NTEXT, SleevePlacket NTEXT,
    SleeveHemShape NTEXT, SleeveGodetStyle NTEXT, SleeveSeam NTEXT, RaglanStyle NTEXT, NumTiers NTEXT, NumGores NTEXT,
    SkirtLenOption NTEXT, SheathLenOption NTEXT, PantLenOption NTEXT, SleeveLenOption NTEXT, PeplumStyle NTEXT, Styleline NTEXT,
    UPocket NTEXT, LPocket NTEXT, HemlineTreatment NTEXT, HemlineSweep NTEXT, FHemShape NTEXT, LegCut NTEXT,
    PantsHemline NTEXT, StrapStyle NTEXT, TrainStyle NTEXT, SkirtWrapShape NTEXT, SkirtFlounce NTEXT, LeotardLegStyle NTEXT,
    MidriffStyle NTEXT, KimonoStyle NTEXT, YokeSeam NTEXT, YokeStyle NTEXT, WaistFit NTEXT, Pleats NTEXT,
    BraAccessibility NTEXT, BraCupCut NTEXT, NumCupSeams NTEXT, LowerBraBand NTEXT, BraClosure NTEXT, BraCupShape NTEXT,
    UCupStyle NTEXT, BraBackStyle NTEXT, CrotchPanel NTEXT, PantyStyle NTEXT, Silhouette NTEXT, LeotardStyle NTEXT
);
