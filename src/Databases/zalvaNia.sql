-- zalvaNia.sdf: the styles licensed to this program (modLicense.vb, IsLicensed in
-- modCatalogStyles.vb). Empty: rows come only from the licence server.
CREATE TABLE Licenses (
    StyleName NVARCHAR NOT NULL COLLATE NOCASE PRIMARY KEY,
    LicenseID INT, Password NVARCHAR
);
