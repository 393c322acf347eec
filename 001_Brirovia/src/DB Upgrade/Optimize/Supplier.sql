-- Brirovia database: supplier views. Read by DB_Upgrade.optimizeSupplier (batches split on GO
-- lines). A supplier's balance (Saldo) is the opening balance plus what is still unpaid on its
-- purchases, less the payable payments.
CREATE VIEW [Supplier_Detail] AS
SELECT s.Kode, s.Nama, s.Alamat, s.Telepon,
       ISNULL(s.SaldoAwal, 0) + ISNULL(b.Sisa, 0) - ISNULL(h.Bayar, 0) AS Saldo,
       s.Margin, s.CP, s.Notes, ISNULL(b.Sisa, 0) AS Sisa, ISNULL(h.Bayar, 0) AS Bayar_Hutang
FROM Supplier s
     LEFT JOIN (SELECT Supplier, SUM(Sisa) AS Sisa FROM BeliHead GROUP BY Supplier) b ON b.Supplier = s.Kode
     LEFT JOIN (SELECT Supplier, SUM(Bayar) AS Bayar FROM Hutang GROUP BY Supplier) h ON h.Supplier = s.Kode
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
