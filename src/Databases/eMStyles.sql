-- eMStyles.sdf: men's styles. T1100-M, a top (GarmentType 2), the one that the catalog lists
-- without a licence for this body type (IsLicensed in modCatalogStyles.vb). Option texts are those
-- of modStyleOptions.vb; the codes match them.
.read Styles.sql

INSERT INTO StyleOptions (StyleName, GarmentType, Active, ShortDesc, Description, DateEntered,
    FNeckline, BNeckline, SleeveStyle, SleeveLengthOption, ArmholeType, WaistFit, HemlineSweep, SleeveSeam, SleeveHemShape) VALUES
    ('T1100-M', 2, 1, 'Basic Top', 'Pullover top with a crew neckline and set-in sleeves.', '2024-03-08',
     33, 1, 2, 1, 1, 3, 1, 1, 1);

INSERT INTO StyleSettings (StyleName, FNeckDepth, BNeckDepth, ChestEase, WaistEase, HipEase, SleeveHemCir) VALUES
    ('T1100-M', 2.5, 0.75, 4, 4, 4, 14);

INSERT INTO StyleSettings2 (StyleName) VALUES ('T1100-M');

INSERT INTO StyleText (StyleName, FNeckline, BNeckline, UClosure, SleeveStyle, SleeveLength) VALUES
    ('T1100-M', 'Crew', 'Jewel', 'No Closure', 'Set In', 'Short');

INSERT INTO StyleComboCounts (StyleName, FNeckline, BNeckline, UClosure, SleeveStyle, SleeveLenOption) VALUES
    ('T1100-M', 2, 1, 1, 1, 2);

INSERT INTO StyleCombos (StyleName, FNeckline, BNeckline, UClosure, SleeveStyle, SleeveLenOption) VALUES
    ('T1100-M', 'Crew,Vee Neck,', 'Jewel', 'No Closure', 'Set In', 'Short,Wrist,');
