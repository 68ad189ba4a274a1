-- eCStyles.sdf: children's styles. None is listed without a licence; with a Licenses row the
-- catalog lists D1101-C, a jumpsuit (GarmentType 5), and I1101-C, infants' wear (9). Option texts
-- are those of modStyleOptions.vb; the codes match them.
.read Styles.sql

INSERT INTO StyleOptions (StyleName, GarmentType, Active, ShortDesc, Description, DateEntered, CrotchCut, LegCut) VALUES
    ('D1101-C', 5, 1, 'Tie Top Jumpsuit', 'Jumpsuit with a tie top bodice and slack cut pants.', '2024-03-08', 1, 1);
INSERT INTO StyleOptions (StyleName, GarmentType, Active, ShortDesc, Description, DateEntered,
    SleeveStyle, SleeveLengthOption, SleeveSeam, SleeveHemShape) VALUES
    ('I1101-C', 9, 1, 'Infant Tee Shirt', 'Infant tee shirt with short set-in sleeves and a bound neckline.', '2024-03-08',
     2, 1, 1, 1);

INSERT INTO StyleSettings (StyleName, ChestEase, WaistEase, HipEase, CrotchEase) VALUES ('D1101-C', 2, 2, 2, 0.5);
INSERT INTO StyleSettings (StyleName, ChestEase, WaistEase, HipEase) VALUES ('I1101-C', 2, 2, 2);

INSERT INTO StyleSettings2 (StyleName) VALUES ('D1101-C'), ('I1101-C');

INSERT INTO StyleText (StyleName, UStyle, LStyle, CrotchCut, PantLegCut) VALUES
    ('D1101-C', 'Tie Top', 'Classic', 'Slack Cut', 'Slim Cut');
INSERT INTO StyleText (StyleName, UStyle, SleeveStyle, SleeveLength, SleeveHemShape, HemlineTreatment) VALUES
    ('I1101-C', 'Tee Shirt', 'Set In', 'Short', 'Straight', 'None');

INSERT INTO StyleComboCounts (StyleName, CrotchCut) VALUES ('D1101-C', 2);
INSERT INTO StyleComboCounts (StyleName, HemlineTreatment) VALUES ('I1101-C', 2);

INSERT INTO StyleCombos (StyleName, CrotchCut) VALUES ('D1101-C', 'Slack Cut,Culotte Cut,');
INSERT INTO StyleCombos (StyleName, HemlineTreatment) VALUES ('I1101-C', 'None,Ribbing,');
