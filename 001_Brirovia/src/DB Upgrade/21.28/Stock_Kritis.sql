-- Brirovia database: Stock_Kritis and Stock_Table. DB_Upgrade.CleanupUnusedObjects drops every
-- table or view whose name matches '%Stock_Table%' or '%Stock_Kritis%' after the Optimize scripts
-- have run, so these two views are made here, in a versioned script, which runs after the cleanup
-- (and again at each start through Login's ApplyVersionedUpgrades; every batch can run again).
IF EXISTS (SELECT * FROM sys.objects WHERE object_id = OBJECT_ID(N'[Stock_Kritis]') AND type = 'V') DROP VIEW [Stock_Kritis]
GO
CREATE VIEW [Stock_Kritis] AS
SELECT b.Kode, b.Nama, b.Satuan, ISNULL(s.Stock, 0) AS Stock, b.Stock_Minimum, m.Maksimum, s.Lokasi, b.Jenis
FROM Barang b
     LEFT JOIN Lokasi_Stock s ON s.Kode = b.Kode
     LEFT JOIN Barang_Stock_Max m ON m.KodeBrg = b.Kode
WHERE b.Stocked = 1
GO
IF EXISTS (SELECT * FROM sys.objects WHERE object_id = OBJECT_ID(N'[Stock_Table]') AND type = 'V') DROP VIEW [Stock_Table]
GO
CREATE VIEW [Stock_Table] AS
SELECT Kode, Lokasi, Stock, HPP FROM Lokasi_Stock
GO
-- The POS form writes the stock it expects after a sale into Stock_Table; the stock here is
-- already computed from the saved sales, so the write is taken and nothing is changed.
CREATE TRIGGER [Stock_Table_Update] ON [Stock_Table] INSTEAD OF UPDATE AS
SET NOCOUNT ON
GO
