-- Brirovia database: supplier views. Read by DB_Upgrade.optimizeSupplier (batches split on GO
-- lines). Supplier_Detail has the shape of Customer_Detail, in the column order Find_Supplier reads
-- by position. A supplier's balance (Saldo) is the opening balance plus what is still unpaid on its
-- purchases, less what was paid off (Bayar_Hutang): the payable payments and the purchase returns
-- set against an invoice (no cash account, as Proses_Jurnal's Retur_Hutang journals them). Beli,
-- Discount and Bayar sum its purchases' totals, discounts (line and closing) and cash paid at purchase.
-- The view is dropped first, so a database that runs these scripts again (DB_Upgrade ignores
-- "already exists") gets this shape.
IF EXISTS (SELECT * FROM sys.objects WHERE object_id = OBJECT_ID(N'[Supplier_Detail]') AND type = 'V') DROP VIEW [Supplier_Detail]
GO
CREATE VIEW [Supplier_Detail] AS
SELECT s.Kode, s.Nama, s.Alamat, s.Telepon, ISNULL(s.SaldoAwal, 0) AS SaldoAwal, ISNULL(b.Beli, 0) AS Beli,
       ISNULL(b.Discount, 0) AS Discount, ISNULL(b.Bayar, 0) AS Bayar, ISNULL(b.Sisa, 0) AS Sisa,
       ISNULL(h.Bayar, 0) + ISNULL(r.Nominal, 0) AS Bayar_Hutang,
       ISNULL(s.SaldoAwal, 0) + ISNULL(b.Sisa, 0) - ISNULL(h.Bayar, 0) - ISNULL(r.Nominal, 0) AS Saldo,
       s.Margin, s.CP, s.Notes
FROM Supplier s
     LEFT JOIN (SELECT Supplier, SUM(Sisa) AS Sisa, SUM(Total) AS Beli, SUM(ISNULL(Discount, 0) + ISNULL(Disc_Akhir, 0)) AS Discount,
                       SUM(Bayar) AS Bayar FROM BeliHead GROUP BY Supplier) b ON b.Supplier = s.Kode
     LEFT JOIN (SELECT Supplier, SUM(Bayar) AS Bayar FROM Hutang GROUP BY Supplier) h ON h.Supplier = s.Kode
     LEFT JOIN (SELECT Supplier, SUM(Nominal) AS Nominal FROM ReturBeliHead WHERE Kas_ID IS NULL GROUP BY Supplier) r ON r.Supplier = s.Kode
GO
CREATE VIEW [Hutang_Query] AS
SELECT h.NoFaktur, h.TglFaktur, h.Supplier, s.Nama, h.Bayar, h.Keterangan, h.Jurnal_ID, h.Beli_ID, h.Kas_ID, h.User_ID
FROM Hutang h LEFT JOIN Supplier s ON s.Kode = h.Supplier
GO
-- Purchase returns whose head total (Head) differs from the sum of their lines (Detail).
CREATE VIEW [ReturBeli_HeadDetail] AS
SELECT h.NoTrx, h.Tanggal, ISNULL(h.Nominal, 0) AS Head, ISNULL(d.SubHPP, 0) AS Detail
FROM ReturBeliHead h LEFT JOIN (SELECT NoTrx, SUM(SubHPP) AS SubHPP FROM ReturBeli GROUP BY NoTrx) d ON d.NoTrx = h.NoTrx
GO
