-- Jet file LandPhotos1.MDB (read as SQLite by the OleDb stand-in: "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=<path>\LandPhotos1.MDB").
-- Opened by Form50.ImportPhotos: DATA_PATH\LandPhotos<Brn_NO>.MDB, table LandPhotos.
-- The name carries Brn_NO; this is the file for branch 1.
CREATE TABLE IF NOT EXISTS LandPhotos (
    DATATYPE INTEGER DEFAULT 0,
    DNUM INTEGER PRIMARY KEY AUTOINCREMENT,
    LANDNO NVARCHAR(255) DEFAULT '',
    PHOTO BLOB,
    PHOTONOTES NVARCHAR(4000) DEFAULT ''
);
