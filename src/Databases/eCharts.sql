-- eCharts.sdf: program settings, measurement charts and fit defaults (modSettings.vb,
-- modMeasuresDB.vb, modPhotos.vb, modDefaultsDBRecords.vb). Flags are BIT: the code writes them
-- as 'True'/'False'.

-- Settings: the one row ID = 1 (LoadSettings, UpdateSettings). No licence: LicenseID 0, Password ''.
CREATE TABLE Settings (
    ID INT NOT NULL PRIMARY KEY,
    Name NVARCHAR, Email NVARCHAR, Telephone NVARCHAR, WindowState INT, ShowSloper BIT, Units INT,
    ChartName NVARCHAR, BodyType INT, LicenseID INT, Password NVARCHAR, SessionCode NVARCHAR,
    sComputerID NVARCHAR, ComputerID INT, AutoUpdate BIT, ExpandAll BIT, LicensedFree BIT,
    LastUpdate NVARCHAR, FontName NVARCHAR, TextHeight FLOAT, PrintText BIT, AllToBlack BIT,
    PrintMarks BIT, PrintMarkStyle SMALLINT, LineWidth INT,
    formMainX INT, formMainY INT, formMainWidth INT, formMainHeight INT,
    formHelpX INT, formHelpY INT, formHelpWidth INT, formHelpHeight INT
);

-- Charts: measurement charts, in inches (Units 0) or centimetres (Units 1).
CREATE TABLE Charts (
    ChartName NVARCHAR NOT NULL COLLATE NOCASE PRIMARY KEY,
    Chest FLOAT, Cb FLOAT, BWidth FLOAT, Neck FLOAT, Waist FLOAT, Hip FLOAT, CrotchLength FLOAT,
    Bicep FLOAT, Height FLOAT, BraSize NVARCHAR, Notes NTEXT, BodyType INT, Units INT, Seated BIT,
    Photo1 NVARCHAR, Photo2 NVARCHAR, Photo3 NVARCHAR, Image1Data IMAGE, Image2Data IMAGE, Image3Data IMAGE
);

-- Defaults: fit defaults of a chart (GarmentType 0).
CREATE TABLE Defaults (
    ChartName NVARCHAR NOT NULL COLLATE NOCASE, GarmentType INT NOT NULL,
    SideArmPoint FLOAT, SideWaistPoint FLOAT, SideHipPoint FLOAT, ArmholeDepth FLOAT, NeckPoint FLOAT, NeckWidth FLOAT,
    FLDart FLOAT, BLDart FLOAT, FUDart FLOAT, BUDart FLOAT, BShoulderDart FLOAT, DartOverride FLOAT,
    DartPtVert FLOAT, DartPtHorz FLOAT, FDartPosition FLOAT, BDartPosition FLOAT, BTorsoDartPosition FLOAT, FChestLevel FLOAT,
    FChestWidth FLOAT, BChestLevel FLOAT, BChestWidth FLOAT, SleeveWristLen FLOAT, KneeDepth FLOAT, PantKneeDepth FLOAT,
    HipDepth FLOAT, SsMove FLOAT, CfDrop FLOAT, CbDrop FLOAT, SsDrop FLOAT, FCrotchExt FLOAT,
    BCrotchExt FLOAT, WildCut BIT, LowWaist FLOAT, FCrotchHeight FLOAT, BCrotchHeight FLOAT, FCrotchWidth FLOAT,
    BCrotchWidth FLOAT, CfLength FLOAT, ShoulderLength FLOAT, ShoulderHeight FLOAT, ShoulderPoint FLOAT, BraCupShape INT,
    BraBustCir FLOAT, BraBustPt FLOAT, BraBustDepth FLOAT, BustCurve FLOAT, BustMound FLOAT, BustRadius FLOAT,
    FNeckDepth FLOAT, BNeckDepth FLOAT, FNeckHeight FLOAT, FNeckWidth FLOAT, BNeckHeight FLOAT, BNeckWidth FLOAT,
    FCrotchBreak FLOAT, BCrotchBreak FLOAT,
    PRIMARY KEY (ChartName, GarmentType)
);

INSERT INTO Settings (ID, Name, Email, Telephone, WindowState, ShowSloper, Units, ChartName, BodyType,
    LicenseID, Password, SessionCode, sComputerID, ComputerID, AutoUpdate, ExpandAll, LicensedFree,
    LastUpdate, FontName, TextHeight, PrintText, AllToBlack, PrintMarks, PrintMarkStyle, LineWidth,
    formMainX, formMainY, formMainWidth, formMainHeight, formHelpX, formHelpY, formHelpWidth, formHelpHeight)
VALUES (1, '', '', '', 0, 0, 0, 'Women Sample', 0,
    0, '', '', '', 0, 0, 0, 0,
    '', 'Verdana', 0.2, 1, 0, 1, 0, 1,
    200, 200, 1300, 900, 200, 200, 1000, 800);

-- A sample chart for each body type (0 women, 1 men, 2 children), in inches. Charts named
-- "Sample" cannot be changed or deleted on the chart screen.
INSERT INTO Charts (ChartName, Chest, Cb, BWidth, Neck, Waist, Hip, CrotchLength, Bicep, Height,
    BraSize, Notes, BodyType, Units, Seated, Photo1, Photo2, Photo3) VALUES
    ('Women Sample', 36, 16.5, 15.5, 13.5, 28, 38, 27, 11, 65, 'B', 'Sample chart', 0, 0, 0, '', '', ''),
    ('Men Sample', 40, 18, 17.5, 15.5, 34, 40, 28, 13, 70, '', 'Sample chart', 1, 0, 0, '', '', ''),
    ('Children Sample', 26, 11.5, 11.5, 11.5, 23, 27, 19, 7.5, 50, '', 'Sample chart', 2, 0, 0, '', '', '');
