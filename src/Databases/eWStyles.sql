-- eWStyles.sdf: women's styles. The two that the catalog lists without a licence (IsLicensed in
-- modCatalogStyles.vb): T1100-W, a top (GarmentType 2), and P1100-W, pants (GarmentType 6). Option
-- texts are those of modStyleOptions.vb; the codes match them.
.read Styles.sql

INSERT INTO StyleOptions (StyleName, GarmentType, Active, ShortDesc, Description, DateEntered,
    FNeckline, BNeckline, UClosure, LClosure, BClosure, SleeveStyle, SleeveLengthOption,
    NumFWaistDarts, NumBWaistDarts, NumFTorsoDarts, NumBTorsoDarts,
    ArmholeType, WaistFit, HemlineSweep, FHemShape, SleeveSeam, SleeveHemShape) VALUES
    ('T1100-W', 2, 1, 'Fitted Top', 'Fitted top with a jewel neckline, set-in sleeves and a back zipper.', '2024-03-08',
     1, 1, 0, 4, 1, 2, 1, 1, 1, 1, 1,
     1, 1, 1, 1, 1, 1);
INSERT INTO StyleOptions (StyleName, GarmentType, Active, ShortDesc, Description, DateEntered,
    LWaist, UClosure, LClosure, CrotchCut, PantLengthOption, NumFWaistDarts, NumBWaistDarts, LegCut) VALUES
    ('P1100-W', 6, 1, 'Fitted Pants', 'Fitted pants with a waistband, front and back darts and a side zipper.', '2024-03-08',
     1, 5, 5, 1, 6, 1, 1, 4);

INSERT INTO StyleSettings (StyleName, FNeckDepth, BNeckDepth, ChestEase, WaistEase, HipEase, SleeveHemCir) VALUES
    ('T1100-W', 3, 0.75, 3, 3, 3, 12.5);
INSERT INTO StyleSettings (StyleName, WaistEase, HipEase, CrotchEase, KneeCir, PantHemCir, WaistbandWidth) VALUES
    ('P1100-W', 1, 2, 0.5, 18, 17, 1.25);

INSERT INTO StyleSettings2 (StyleName) VALUES ('T1100-W'), ('P1100-W');

INSERT INTO StyleText (StyleName, FNeckline, BNeckline, UClosure, SleeveStyle, SleeveLength, SleeveHemShape) VALUES
    ('T1100-W', 'Jewel', 'Jewel', 'Back Zipper', 'Set In', 'Short', 'Straight');
INSERT INTO StyleText (StyleName, UStyle, LStyle, UClosure, LClosure, LWaistline, CrotchCut, PantLength) VALUES
    ('P1100-W', 'Fitting Pants', 'Classic', 'Side Zipper', 'Side Zipper', 'Waistband', 'Slack Cut', 'Pant');

INSERT INTO StyleComboCounts (StyleName, FNeckline, BNeckline, UClosure, SleeveStyle, SleeveLenOption) VALUES
    ('T1100-W', 3, 2, 2, 2, 4);
INSERT INTO StyleComboCounts (StyleName, LStyle, LClosure, LWaist, CrotchCut, PantLenOption) VALUES
    ('P1100-W', 1, 2, 2, 2, 3);

INSERT INTO StyleCombos (StyleName, FNeckline, BNeckline, UClosure, SleeveStyle, SleeveLenOption) VALUES
    ('T1100-W', 'Jewel,Scoop,Vee Neck,', 'Jewel,Scoop,', 'No Closure,Back Zipper,', 'No Sleeve,Set In,', 'Short,Elbow,Three Qtr,Wrist,');
INSERT INTO StyleCombos (StyleName, LStyle, LClosure, LWaist, CrotchCut, PantLenOption) VALUES
    ('P1100-W', 'Classic', 'Side Zipper,Back Zipper,', 'Waistband,Elastic,', 'Slack Cut,Trouser Cut,', 'Shorts,Capri,Pant,');
