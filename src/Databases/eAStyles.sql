-- eAStyles.sdf: accessories. None is listed without a licence; with a Licenses row the catalog
-- lists Y1101-A, a flat tote (GarmentType 12), whose sizes in inches are read from StyleOptions
-- (LoadAccessoryCatalogStyleRecord in modCatalogStyles.vb).
.read Styles.sql

INSERT INTO StyleOptions (StyleName, GarmentType, Active, ShortDesc, Description, DateEntered,
    Width, Height, StrapWidth, StrapLength) VALUES
    ('Y1101-A', 12, 1, 'Flat Tote', 'Flat tote bag with a pocket and two straps.', '2024-03-08', 12, 15, 1, 24);
