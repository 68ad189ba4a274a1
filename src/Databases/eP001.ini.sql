-- eP001.ini, beside the program: the settings database of the licence (modLicenseNET.vb). The
-- installation makes it with the one row of the program, not activated: LicenseID 0, Password ''
-- and no licence fields, so the start opens the activation screen.
CREATE TABLE Settings (
    Program NVARCHAR NOT NULL COLLATE NOCASE PRIMARY KEY,
    LicenseID INT, Password NVARCHAR, CompNo NVARCHAR, Status NVARCHAR, Code NVARCHAR
);

INSERT INTO Settings (Program, LicenseID, Password) VALUES ('EP1', 0, '');
