-- Brirovia database: stock views. Read by DB_Upgrade.optimizeStock (batches split on GO lines).
-- Stock is not stored: it is the sum of Stock_Mutasi (createView.sql) per item and location. A view
-- whose shape changed is dropped first, so a database that runs these scripts again (DB_Upgrade
-- ignores "already exists") gets the new one.
IF EXISTS (SELECT * FROM sys.objects WHERE object_id = OBJECT_ID(N'[Lokasi_Stock]') AND type = 'V') DROP VIEW [Lokasi_Stock]
GO
CREATE VIEW [Lokasi_Stock] AS
SELECT m.Lokasi, b.Kode, b.Nama, b.Satuan, b.HPP, SUM(ISNULL(m.Qty, 0)) AS Stock, b.Jenis, b.Stocked
FROM Barang b INNER JOIN Stock_Mutasi m ON m.Kode = b.Kode
GROUP BY m.Lokasi, b.Kode, b.Nama, b.Satuan, b.HPP, b.Jenis, b.Stocked
GO
-- Stock (the Dashboard's stock value, R_Stock's all-location report, the item forms' stock checks)
-- is Lokasi_Stock's stock; an older database's Stock table, which nothing fills, gives way to it.
IF EXISTS (SELECT * FROM sys.objects WHERE object_id = OBJECT_ID(N'[Stock]') AND type = 'U') DROP TABLE [Stock]
GO
CREATE VIEW [Stock] AS
SELECT Kode, Lokasi, Stock, HPP, Jenis, Stocked FROM Lokasi_Stock
GO
-- Deleting a sale (Sales_List_Faktur.Update_Many) writes the stock it expects back into Stock; the
-- stock here is already computed from the saved sales, so the write is taken and nothing is changed.
CREATE TRIGGER [Stock_Update] ON [Stock] INSTEAD OF UPDATE AS
SET NOCOUNT ON
GO
CREATE VIEW [Barangs] AS
SELECT b.Kode, b.Nama, b.Jenis, b.Satuan, b.Satuan_G, b.HPP, b.Harga_G, b.Harga, b.Harga_GS, b.Harga_DO,
       b.Disc, b.Status, b.Stocked, b.BKP, b.Point_Enabled, ISNULL(s.Stock, 0) AS Stock,
       ISNULL(o.Ongkos_Kerja, 0) AS Ongkos_Kerja
FROM Barang b
     LEFT JOIN (SELECT Kode, SUM(Stock) AS Stock FROM Lokasi_Stock GROUP BY Kode) s ON s.Kode = b.Kode
     LEFT JOIN Barang_Berat_Satuan o ON o.KodeBrg = b.Kode
GO
-- An item without a promo has Promo_X '0' and QP 0, which the POS reads as "no promo".
IF EXISTS (SELECT * FROM sys.objects WHERE object_id = OBJECT_ID(N'[Barangs_Multilokasi]') AND type = 'V') DROP VIEW [Barangs_Multilokasi]
GO
CREATE VIEW [Barangs_Multilokasi] AS
SELECT s.Lokasi, b.Kode, b.Nama, b.HPP, b.Harga, b.Harga_G, b.Harga_GS, b.Harga_DO, ISNULL(s.Stock, 0) AS Stock,
       b.Satuan, b.Status, b.BKP, k.Keterangan, b.Satuan_G, b.Stock_A, b.Disc, b.Stock_Minimum, b.Consignor,
       b.Stocked, b.Gambar, b.Point_Enabled, ISNULL(p.KP, '0') AS Promo_X, ISNULL(p.Qty, 0) AS QP, ISNULL(o.Ongkos_Kerja, 0) AS Ongkos_Kerja,
       b.Jenis
FROM Barang b
     LEFT JOIN Lokasi_Stock s ON s.Kode = b.Kode
     LEFT JOIN Barang_Keterangan k ON k.Kode = b.Kode
     LEFT JOIN Promo_X_Head p ON p.Kode = b.Kode
     LEFT JOIN Barang_Berat_Satuan o ON o.KodeBrg = b.Kode
GO
CREATE VIEW [Lokasi_Stock_Sales] AS
SELECT s.Lokasi, b.Kode, b.Nama, b.HPP, b.Harga, b.Satuan, ISNULL(s.Stock, 0) AS Stock,
       ISNULL(j.Jual, 0) AS Jual, ISNULL(o.Qty, 0) AS [Order], ISNULL(o.Total, 0) AS [Total Order],
       b.Jenis AS JENIS, b.Consignor
FROM Barang b
     LEFT JOIN Lokasi_Stock s ON s.Kode = b.Kode
     LEFT JOIN (SELECT KodeBrg, Lokasi, SUM(Qty) AS Jual FROM JualDetail GROUP BY KodeBrg, Lokasi) j
          ON j.KodeBrg = b.Kode AND j.Lokasi = s.Lokasi
     LEFT JOIN (SELECT d.KodeBrg, d.Lokasi, SUM(d.Qty) AS Qty, SUM(d.SubTotal) AS Total
                FROM JualDetailOrder d INNER JOIN JualHeadOrder h ON h.NoFaktur = d.NoFak
                WHERE h.Terkirim = 0 OR h.Terkirim IS NULL
                GROUP BY d.KodeBrg, d.Lokasi) o
          ON o.KodeBrg = b.Kode AND o.Lokasi = s.Lokasi
GO
