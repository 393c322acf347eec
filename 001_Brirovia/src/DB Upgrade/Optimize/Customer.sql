-- Brirovia database: customer views. Read by DB_Upgrade.optimizeCustomer (batches split on GO
-- lines). A customer's balance (Saldo) is the opening balance plus what is still unpaid on its
-- sales, less the receivable payments. Jual, Discount and Bayar sum its sales' totals, discounts
-- (line and closing) and cash paid at sale; Joined and Conversion are its Point (member) row.
CREATE VIEW [Customer_Detail] AS
SELECT c.Kode, c.Nama, c.Alamat, c.Region, c.Telepon,
       ISNULL(c.SaldoAwal, 0) + ISNULL(j.Sisa, 0) - ISNULL(p.Bayar, 0) AS Saldo,
       c.Grosir, c.TipeHarga, c.NPWP, c.[Limit], ISNULL(j.Sisa, 0) AS Sisa, ISNULL(p.Bayar, 0) AS Bayar_Piutang,
       ISNULL(t.Point, 0) AS Point, t.Expired,
       ISNULL(c.[Limit], 0) - (ISNULL(c.SaldoAwal, 0) + ISNULL(j.Sisa, 0) - ISNULL(p.Bayar, 0)) AS Sisa_Limit,
       ISNULL(c.SaldoAwal, 0) AS SaldoAwal, ISNULL(j.Jual, 0) AS Jual, ISNULL(j.Discount, 0) AS Discount,
       ISNULL(j.Bayar, 0) AS Bayar, t.Joined, t.Conversion
FROM Customer c
     LEFT JOIN (SELECT Customer, SUM(Sisa) AS Sisa, SUM(Total) AS Jual, SUM(ISNULL(Discount, 0) + ISNULL(Disc_Akhir, 0)) AS Discount,
                       SUM(Bayar) AS Bayar FROM JualHead GROUP BY Customer) j ON j.Customer = c.Kode
     LEFT JOIN (SELECT Customer, SUM(Bayar) AS Bayar FROM Piutang GROUP BY Customer) p ON p.Customer = c.Kode
     LEFT JOIN Point t ON t.Kode = c.Kode
GO
CREATE VIEW [Customer_Find] AS
SELECT c.Kode, c.Nama, c.Alamat, c.Region, c.Telepon, c.TipeHarga, c.Grosir, e.KTP, e.email
FROM Customer c LEFT JOIN Customer_Extended e ON e.Kode = c.Kode
GO
CREATE VIEW [Customer_Periodic] AS
SELECT c.Kode, c.Nama, c.Alamat, ISNULL(c.SaldoAwal, 0) AS Saldo_Awal, ISNULL(j.Total, 0) AS Belanja,
       ISNULL(j.Bayar, 0) AS Bayar, ISNULL(j.Sisa, 0) AS Sisa, ISNULL(p.Bayar, 0) AS Bayar_Piutang,
       ISNULL(c.SaldoAwal, 0) + ISNULL(j.Sisa, 0) - ISNULL(p.Bayar, 0) AS Piutang
FROM Customer c
     LEFT JOIN (SELECT Customer, SUM(Total - Discount) AS Total, SUM(Bayar) AS Bayar, SUM(Sisa) AS Sisa
                FROM JualHead GROUP BY Customer) j ON j.Customer = c.Kode
     LEFT JOIN (SELECT Customer, SUM(Bayar) AS Bayar FROM Piutang GROUP BY Customer) p ON p.Customer = c.Kode
WHERE c.Kode <> '000'
GO
CREATE VIEW [Anggota_Daftar_Q] AS
SELECT c.Kode AS NoAnggota, c.Region AS CID, c.Nama, c.Alamat,
       ISNULL(s.SP, 0) AS SP, ISNULL(s.SW, 0) AS SW, ISNULL(s.SS, 0) AS SS
FROM Customer c
     LEFT JOIN (SELECT NoAnggota, SUM(SP) AS SP, SUM(SW) AS SW, SUM(SS) AS SS FROM Anggota_Simpanan GROUP BY NoAnggota) s
          ON s.NoAnggota = c.Kode
WHERE c.Kode <> '000'
GO
CREATE VIEW [Anggota_Simpanan_Jenis] AS
SELECT 1 AS Kode, 'Simpanan Pokok' AS Jenis
UNION ALL SELECT 2, 'Simpanan Wajib'
UNION ALL SELECT 3, 'Simpanan Sukarela'
GO
CREATE VIEW [Dokter_Detail] AS
SELECT d.Kode, d.Nama, d.Alamat, d.Telepon, ISNULL(j.Jumlah, 0) AS Jumlah_Resep
FROM Dokter d LEFT JOIN (SELECT Dokter, COUNT(*) AS Jumlah FROM JualHead_Dokter GROUP BY Dokter) j ON j.Dokter = d.Kode
GO
