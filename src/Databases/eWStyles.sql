-- eWStyles.sdf: women's styles. The two that the catalog lists without a licence (IsLicensed in
-- modCatalogStyles.vb): T1100-W, a top (GarmentType 2), and P1100-W, pants (GarmentType 6). Listed
-- only with a Licenses row: S1100-W, a skirt (8), Sweatshirt, activewear (10), and W1101-W,
-- swimwear (11). Option texts are those of modStyleOptions.vb; the codes match them.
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
INSERT INTO StyleOptions (StyleName, GarmentType, Active, ShortDesc, Description, DateEntered,
    LWaist, LClosure, BClosure, NumFWaistDarts, NumBWaistDarts, HemlineSweep, FHemShape) VALUES
    ('S1100-W', 8, 1, 'Classic Skirt', 'Straight skirt with a waistband, front and back waist darts and a back zipper.', '2024-03-08',
     1, 4, 1, 1, 1, 1, 1);
INSERT INTO StyleOptions (StyleName, GarmentType, Active, ShortDesc, Description, DateEntered, FNeckline, ArmholeType) VALUES
    ('Sweatshirt', 10, 1, 'Pullover Sweatshirt', 'Pullover sweatshirt with a jewel neckline and a ribbed hem.', '2024-03-08', 1, 1);
INSERT INTO StyleOptions (StyleName, GarmentType, Active, ShortDesc, Description, DateEntered) VALUES
    ('W1101-W', 11, 1, 'Halter Tankini', 'Halter swimsuit top with a straight skirt and string bikini panties.', '2024-03-08');

INSERT INTO StyleSettings (StyleName, FNeckDepth, BNeckDepth, ChestEase, WaistEase, HipEase, SleeveHemCir) VALUES
    ('T1100-W', 3, 0.75, 3, 3, 3, 12.5);
INSERT INTO StyleSettings (StyleName, WaistEase, HipEase, CrotchEase, KneeCir, PantHemCir, WaistbandWidth) VALUES
    ('P1100-W', 1, 2, 0.5, 18, 17, 1.25);
INSERT INTO StyleSettings (StyleName, WaistEase, HipEase, WaistbandWidth) VALUES ('S1100-W', 1, 2, 1.25);
INSERT INTO StyleSettings (StyleName, ChestEase, WaistEase, HipEase) VALUES ('Sweatshirt', 4, 4, 4);
INSERT INTO StyleSettings (StyleName) VALUES ('W1101-W');

INSERT INTO StyleSettings2 (StyleName) VALUES ('T1100-W'), ('P1100-W'), ('S1100-W'), ('Sweatshirt'), ('W1101-W');

INSERT INTO StyleText (StyleName, FNeckline, BNeckline, UClosure, SleeveStyle, SleeveLength, SleeveHemShape) VALUES
    ('T1100-W', 'Jewel', 'Jewel', 'Back Zipper', 'Set In', 'Short', 'Straight');
INSERT INTO StyleText (StyleName, UStyle, LStyle, UClosure, LClosure, LWaistline, CrotchCut, PantLength) VALUES
    ('P1100-W', 'Fitting Pants', 'Classic', 'Side Zipper', 'Side Zipper', 'Waistband', 'Slack Cut', 'Pant');
INSERT INTO StyleText (StyleName, LStyle, LClosure, LWaistline, NumFWaistDarts, NumBWaistDarts, HemlineSweep, FHemShape) VALUES
    ('S1100-W', 'Classic', 'Back Zipper', 'Waistband', '1 Dart', '1 Dart', 'Straight', 'Straight');
INSERT INTO StyleText (StyleName, UStyle, FNeckline) VALUES ('Sweatshirt', 'Sweatshirt', 'Jewel');
INSERT INTO StyleText (StyleName, UStyle, LStyle, PantyStyle) VALUES ('W1101-W', 'Tankini', 'Classic', 'String Bikini');

INSERT INTO StyleComboCounts (StyleName, FNeckline, BNeckline, UClosure, SleeveStyle, SleeveLenOption) VALUES
    ('T1100-W', 3, 2, 2, 2, 4);
INSERT INTO StyleComboCounts (StyleName, LStyle, LClosure, LWaist, CrotchCut, PantLenOption) VALUES
    ('P1100-W', 1, 2, 2, 2, 3);
INSERT INTO StyleComboCounts (StyleName, NumFWaistDarts) VALUES ('S1100-W', 3);
INSERT INTO StyleComboCounts (StyleName, FNeckline) VALUES ('Sweatshirt', 2);
INSERT INTO StyleComboCounts (StyleName, PantyStyle) VALUES ('W1101-W', 2);

INSERT INTO StyleCombos (StyleName, FNeckline, BNeckline, UClosure, SleeveStyle, SleeveLenOption) VALUES
    ('T1100-W', 'Jewel,Scoop,Vee Neck,', 'Jewel,Scoop,', 'No Closure,Back Zipper,', 'No Sleeve,Set In,', 'Short,Elbow,Three Qtr,Wrist,');
INSERT INTO StyleCombos (StyleName, LStyle, LClosure, LWaist, CrotchCut, PantLenOption) VALUES
    ('P1100-W', 'Classic', 'Side Zipper,Back Zipper,', 'Waistband,Elastic,', 'Slack Cut,Trouser Cut,', 'Shorts,Capri,Pant,');
INSERT INTO StyleCombos (StyleName, NumFWaistDarts) VALUES ('S1100-W', '1 Dart,2 Darts,3 Darts,');
INSERT INTO StyleCombos (StyleName, FNeckline) VALUES ('Sweatshirt', 'Jewel,Scoop,');
INSERT INTO StyleCombos (StyleName, PantyStyle) VALUES ('W1101-W', 'String Bikini,Thong,');
