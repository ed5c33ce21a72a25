-- Jet file Whs1.Mdb (read as SQLite by the OleDb stand-in: "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=<path>\Whs1.Mdb").
-- Copied by Form43's income list (BtnIncmLst_Click) from DATA_PATH\Whs<Brn_NO>.Mdb to the temp folder.
-- The name carries Brn_NO; this is the file for branch 1.
CREATE TABLE IF NOT EXISTS Whs1 (
    BLNC REAL DEFAULT 0,
    INQNT REAL DEFAULT 0,
    ITMNAME1 NVARCHAR(255) DEFAULT '',
    ITMNAME2 NVARCHAR(255) DEFAULT '',
    ITMNO NVARCHAR(255) DEFAULT '',
    ITMPARNAME NVARCHAR(255) DEFAULT '',
    ITMPARNO NVARCHAR(255) DEFAULT '',
    OPENQNT REAL DEFAULT 0,
    OPENQNT4 REAL DEFAULT 0,
    OUTQNT REAL DEFAULT 0,
    RACKNO NVARCHAR(255) DEFAULT ''
);
